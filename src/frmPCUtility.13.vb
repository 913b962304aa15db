Imports WSMBS
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form
#Region "module private functions"

    ''' <summary>
    ''' Shows the alert, closes the Modbus link and puts the menu and status back to the
    ''' disconnected state. It then clears the active highlight on every device diagram.
    ''' </summary>
    Private Sub returnOffLine()
        MsgBox("PC communication broken", MsgBoxStyle.Critical, "PC COM problem")
        ModbusCtrl.Close()
        menuItemComOnline.Text = "Connect"
        DeviceComPort_Is_open = False
        statusLabel.Text = "Disconnected with Simulator"
        OpenToolStripMenuItem.Enabled = True
        For deviceloop As Integer = 0 To ConFigDevice.DeviceQty - 1
            ' ActivateState holds, per device, the index in its diagram's shape collection of the
            ' currently active shape. frmDevice, ActivateState and Text4ResumeDisplay each need at
            ' least DeviceQty entries.
            Dim shape As Shape = frmDevice(deviceloop).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(deviceloop))
            changeShapeColor(shape, False)
            Dim ics As ICaptionedShape = shape
            ' Only Verify and Delay shapes get their first caption replaced with the saved resume
            ' text. Other templates keep their caption and only lose the active colour.
            If shape.Template.ToString.Equals("Verify") Then
                ics.SetCaptionText(0, Text4ResumeDisplay(deviceloop))
            End If
            If shape.Template.ToString.Equals("Delay") Then
                ics.SetCaptionText(0, Text4ResumeDisplay(deviceloop))
            End If
        Next
    End Sub

#End Region
#Region "menu item events"
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        closed_App()
        End
    End Sub
    Private Sub FaultInputsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaultInputsToolStripMenuItem.Click
        Dim openfault As New frmFaultInput(Me)
        openfault.MdiParent = Me
        openfault.tabControl1.SelectedIndex = 0
        openfault.Show()
        ' Tabs past the configured device count are removed, so one device keeps only tab 1. A
        ' count of 5 or any value outside 1 to 4 keeps all five tabs.
        If ConFigDevice.DeviceQty = 1 Then
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice2)
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice3)
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice4)
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice3)
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice4)
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice4)
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 4 Then
            openfault.tabControl1.TabPages.Remove(openfault.tabDevice5)
        End If
    End Sub
    Private Sub MonitorRegsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorRegsToolStripMenuItem.Click
        Dim monitorreg As New frmMonitorReg(Me)
        monitorreg.MdiParent = Me
        monitorreg.tabMonitor.SelectedIndex = 0
        monitorreg.Show()
        ' Trims tabs to the device count in the same way as the fault input window.
        If ConFigDevice.DeviceQty = 1 Then
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice2)
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice3)
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice4)
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice3)
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice4)
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice4)
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 4 Then
            monitorreg.tabMonitor.TabPages.Remove(monitorreg.tabDevice5)
        End If
    End Sub
    Private Sub WarningInputsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WarningInputsToolStripMenuItem.Click
        Dim openwrn As New frmWarning(Me)
        openwrn.MdiParent = Me
        openwrn.tabControl1.SelectedIndex = 0
        openwrn.Show()
        ' Trims tabs to the device count in the same way as the fault input window.
        If ConFigDevice.DeviceQty = 1 Then
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice2)
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice3)
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice4)
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice3)
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice4)
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice4)
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice5)
        ElseIf ConFigDevice.DeviceQty = 4 Then
            openwrn.tabControl1.TabPages.Remove(openwrn.tabDevice5)
        End If
    End Sub
#End Region

End Class
