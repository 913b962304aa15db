' Runs the periodic data exchange between this form and a board over Modbus, and takes the form
' offline when that exchange fails. Each timer tick reads every device's holding and coil ranges
' into WriteReg_g and CoilReg_g, calls executeAllScript, then writes back the ReadReg_g,
' DiscreteReg_g and EnableCom_g data whose _Modified flags are set. getDeviceSetting picks each
' device's range layout by field name. A failed call stops the timer and hands control to
' returnOffLine, which resets the menu, status and diagram shapes. The menu handlers open MDI
' child windows and drop the tab pages for devices beyond DeviceQty.
Imports WSMBS
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form
#Region "module private functions"

    ''' <summary>
    ''' Undoes the online state after a communication failure: closes ModbusCtrl, restores the
    ''' Connect caption and status text, and resets each device's diagram shape at index
    ''' ActivateState.
    ''' </summary>
    Private Sub returnOffLine()
        MsgBox("PC communication broken", MsgBoxStyle.Critical, "PC COM problem")
        ModbusCtrl.Close()
        menuItemComOnline.Text = "Connect"
        ' With this flag cleared, timControl_Tick returns at its first check even if another tick
        ' arrives.
        DeviceComPort_Is_open = False
        statusLabel.Text = "Disconnected with Simulator"
        OpenToolStripMenuItem.Enabled = True
        For deviceloop As Integer = 0 To ConFigDevice.DeviceQty - 1
            Dim shape As Shape = frmDevice(deviceloop).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(deviceloop))
            changeShapeColor(shape, False)
            ' The cast comes before the template checks, so every shape at that index must
            ' implement ICaptionedShape.
            Dim ics As ICaptionedShape = shape
            ' Templates are matched by their ToString text. Only "Verify" and "Delay" shapes get
            ' their caption restored from Text4ResumeDisplay.
            If shape.Template.ToString.Equals("Verify") Then
                ics.SetCaptionText(0, Text4ResumeDisplay(deviceloop))
            End If
            If shape.Template.ToString.Equals("Delay") Then
                ics.SetCaptionText(0, Text4ResumeDisplay(deviceloop))
            End If
        Next
    End Sub

    ' Function codes of the run cycle's exchange with the board, one per table and direction.
    Private Const FC_READ_HOLDING As Byte = &H41
    Private Const FC_READ_COIL As Byte = &H42
    Private Const FC_WRITE_INPUT As Byte = &H43
    Private Const FC_WRITE_DISCRETE As Byte = &H44
    Private Const FC_WRITE_ENABLECOM As Byte = &H45

    ''' <summary>
    ''' Reads a ConFigDevice field in device i's layout: the _1to4 field for devices 0 to 3 and the
    ''' _5 field for device 4. For example "CoilRegAddrRange2_length" of device 4 reads
    ''' CoilRegAddrRange2_length_5.
    ''' </summary>
    Private Function getDeviceSetting(ByVal name As String, ByVal i As Integer) As Integer
        ' The field is read by reflection. A name with no matching public field makes GetField
        ' return Nothing, and the call then throws. The Object result is converted to Integer
        ' late-bound.
        Return GetType(ConFigDeviceStru).GetField(name & IIf(i < 4, "_1to4", "_5")).GetValue(ConFigDevice)
    End Function

    ''' <summary>
    ''' One run cycle while the link is open: reads every configured device's holding and coil
    ''' ranges from the board, steps the state machines, then writes back the input and discrete
    ''' ranges and the EnableCom flags marked modified, clearing their marks. Each range is one call
    ''' to the device's Modbus ID, and a boolean takes one register (1 or 0). A call that fails
    ''' stops the timer and takes the program offline.
    ''' </summary>
    Private Sub timControl_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timControl.Tick
        ' Nothing is exchanged while the link is closed.
        If Not DeviceComPort_Is_open Then Exit Sub
        ' Devices are addressed by position in this five-entry array, so DeviceQty must not exceed
        ' 5.
        Dim ids() As Byte = {ConFigDevice.MODBUS_ID1, ConFigDevice.MODBUS_ID2, ConFigDevice.MODBUS_ID3, ConFigDevice.MODBUS_ID4, ConFigDevice.MODBUS_ID5}
        ' This one 65536-entry buffer is reused for every read and write, so any range length up
        ' to the full 16-bit address space fits.
        Dim regs(65535) As Short
        Dim start, length As Integer
        For i As Integer = 0 To ConFigDevice.DeviceQty - 1
            ' A segment count of 0 makes this loop run zero times, and no request is sent for that
            ' table.
            For r As Integer = 1 To getDeviceSetting("HoldingRegSegmQty", i)
                start = getDeviceSetting("HoldingRegAddrRange" & r & "_startAddr", i)
                length = getDeviceSetting("HoldingRegAddrRange" & r & "_length", i)
                ' Any result other than OK jumps to linkBroken, skipping the remaining reads, the
                ' scripts and all writes. Values already copied are kept.
                If ModbusCtrl.ReadUserDefinedRegisters(ids(i), FC_READ_HOLDING, start, length, regs) <> Result.OK Then GoTo linkBroken
                For n As Integer = 0 To length - 1
                    ' Masking the Short to 16 bits stores it unsigned, so -1 becomes 65535. Values
                    ' land at absolute addresses: start 100, length 3 fills addresses 100 to 102.
                    WriteReg_g(i, start + n) = regs(n) And &HFFFF
                Next
            Next
            For r As Integer = 1 To getDeviceSetting("CoilRegSegmQty", i)
                start = getDeviceSetting("CoilRegAddrRange" & r & "_startAddr", i)
                length = getDeviceSetting("CoilRegAddrRange" & r & "_length", i)
                If ModbusCtrl.ReadUserDefinedRegisters(ids(i), FC_READ_COIL, start, length, regs) <> Result.OK Then GoTo linkBroken
                For n As Integer = 0 To length - 1
                    ' Any nonzero register reads as True.
                    CoilReg_g(i, start + n) = regs(n) <> 0
                Next
            Next
        Next

        ' The scripts run after all reads and before all writes. They see this cycle's values, and
        ' any range flagged by the time they return is sent in the same tick.
        executeAllScript()

        For i As Integer = 0 To ConFigDevice.DeviceQty - 1
            For r As Integer = 1 To getDeviceSetting("InputRegSegmQty", i)
                ' Modified flags are indexed by zero-based range number, hence r - 1.
                If ReadReg_Modified(i)(r - 1) Then
                    start = getDeviceSetting("InputRegAddrRange" & r & "_startAddr", i)
                    length = getDeviceSetting("InputRegAddrRange" & r & "_length", i)
                    For n As Integer = 0 To length - 1
                        ' Converts 0..65535 back to a signed Short for the buffer. For example,
                        ' 40000 exceeds 32767 and becomes 40000 - 65536 = -25536, while 1000
                        ' passes unchanged.
                        regs(n) = IIf(ReadReg_g(i, start + n) > &H7FFF, ReadReg_g(i, start + n) - &H10000, ReadReg_g(i, start + n))
                    Next
                    If ModbusCtrl.WriteUserDefinedRegisters(ids(i), FC_WRITE_INPUT, start, length, regs) <> Result.OK Then GoTo linkBroken
                    ' The flag is cleared only after a successful write, so a range whose write
                    ' failed stays marked.
                    ReadReg_Modified(i)(r - 1) = False
                End If
            Next
            For r As Integer = 1 To getDeviceSetting("DiscreteRegSegmQty", i)
                If DiscreteReg_Modified(i)(r - 1) Then
                    start = getDeviceSetting("DiscreteRegAddrRange" & r & "_startAddr", i)
                    length = getDeviceSetting("DiscreteRegAddrRange" & r & "_length", i)
                    For n As Integer = 0 To length - 1
                        ' Each boolean goes out as one register holding 1 or 0.
                        regs(n) = IIf(DiscreteReg_g(i, start + n), 1, 0)
                    Next
                    If ModbusCtrl.WriteUserDefinedRegisters(ids(i), FC_WRITE_DISCRETE, start, length, regs) <> Result.OK Then GoTo linkBroken
                    DiscreteReg_Modified(i)(r - 1) = False
                End If
            Next
            If EnableCom_Modified(i) Then
                regs(0) = IIf(EnableCom_g(i), 1, 0)
                ' EnableCom is a single register written at address 0 with its own function code.
                If ModbusCtrl.WriteUserDefinedRegisters(ids(i), FC_WRITE_ENABLECOM, 0, 1, regs) <> Result.OK Then GoTo linkBroken
                EnableCom_Modified(i) = False
            End If
        Next
        ' Keeps the successful path from falling into the failure handling below.
        Exit Sub

linkBroken:
        ' The timer is stopped before returnOffLine shows its modal message box, so no further
        ' tick starts while the box is open.
        timControl.Enabled = False
        returnOffLine()
    End Sub

#End Region
#Region "menu item events"
    ''' <summary>
    ''' End terminates the process at once, after closed_App has run.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        closed_App()
        End
    End Sub
    ''' <summary>
    ''' Opens the fault-input window as an MDI child, passing this form. After it is shown, tabs for
    ''' devices beyond DeviceQty are removed: for example, DeviceQty 2 removes tabs 3 to 5. A count
    ''' of 5, or any value outside 1 to 4, keeps all five tabs.
    ''' </summary>
    Private Sub FaultInputsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaultInputsToolStripMenuItem.Click
        Dim openfault As New frmFaultInput(Me)
        openfault.MdiParent = Me
        openfault.tabControl1.SelectedIndex = 0
        openfault.Show()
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
    ''' <summary>
    ''' Uses the same tab-trimming pattern as the fault-input window, applied to the register
    ''' monitor's tabMonitor.
    ''' </summary>
    Private Sub MonitorRegsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorRegsToolStripMenuItem.Click
        Dim monitorreg As New frmMonitorReg(Me)
        monitorreg.MdiParent = Me
        monitorreg.tabMonitor.SelectedIndex = 0
        monitorreg.Show()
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
    ''' <summary>
    ''' Uses the same tab-trimming pattern for the warning-input window. Each click creates a new
    ''' window instance.
    ''' </summary>
    Private Sub WarningInputsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WarningInputsToolStripMenuItem.Click
        Dim openwrn As New frmWarning(Me)
        openwrn.MdiParent = Me
        openwrn.tabControl1.SelectedIndex = 0
        openwrn.Show()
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
