''' <summary>
''' External Inputs and Monitor Regs windows, opened through the main window's menu handlers.
''' </summary>
Public Class InputWindowTests
    Implements IDisposable

    Private ReadOnly main As frmPCUtility = StartMain()

    Public Sub New()
        ' Drop what Load read from a Garneza_Cur.dcfg in the folder; each test starts from these.
        main.ConFigDevice = SampleDeviceSettings()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Single fails if the handler opened no child of type T or more than one.
    ''' </summary>
    Private Function OpenChild(Of T As Form)(handler As String) As T
        CallPrivate(main, handler, main, EventArgs.Empty)
        Return main.MdiChildren.OfType(Of T)().Single()
    End Function

    ' Changes the settings in Devices Settings and closes it with its X, in a scratch folder whose
    ' Garneza_Cur.dcfg (which the dialog loads, and writes on closing) holds the current ones.
    Private Sub ChangeSettings(change As Action(Of diaDeviceSetting))
        Dim oldDir As String = EnterScratchFolder()
        Try
            ' FileMode.Create overwrites any file of that name, so the dialog loads exactly the
            ' settings serialized here.
            Using fs As New IO.FileStream("Garneza_Cur.dcfg", IO.FileMode.Create)
                Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(fs, main.ConFigDevice)
            End Using
            CallPrivate(main, "DevicesSettingsToolStripMenuItem_Click", main, EventArgs.Empty)
            ' The change is made and the dialog is then closed with Close, not OK. The test
            ' therefore depends on the save-on-close path.
            change(main.diaDeviceConfig)
            main.diaDeviceConfig.Close()
        Finally
            LeaveScratchFolder(oldDir)
        End Try
    End Sub

    Private Shared Function Boxes(grp As GroupBox) As CheckBox()
        ' The boxes are taken in the order of the group's control collection. The name lists and
        ' index picks below rely on that order.
        Return grp.Controls.OfType(Of CheckBox)().ToArray()
    End Function

    <Fact>
    Public Sub FaultWindowMakesNamedBoxesThatSetInputsAndRebuildsOnChange()
        Dim frm As frmFaultInput = OpenChild(Of frmFaultInput)("FaultInputsToolStripMenuItem_Click")
        Assert.Equal({"Heat", "Load"}, Boxes(frm.grpDevice2Fault).Select(Function(c) c.Text))
        Assert.Equal({"Door"}, Boxes(frm.grpDevice5Fault).Select(Function(c) c.Text))
        Assert.Equal({"A", "B", "C", "D"}, Boxes(frm.grpDevice3Discrete).Select(Function(c) c.Text))
        Assert.Equal({"Key"}, Boxes(frm.grpDevice5Discrete).Select(Function(c) c.Text))

        ' Box 1 of device 2's fault group maps to FaultInput_g(1, 1), and box 0 of device 3's
        ' discrete group maps to DigitalInput_g(2, 0). Both indices are zero-based.
        Boxes(frm.grpDevice2Fault)(1).Checked = True
        Boxes(frm.grpDevice3Discrete)(0).Checked = True
        Assert.True(main.FaultInput_g(1, 1))
        Assert.True(main.DigitalInput_g(2, 0))

        ' Closing Devices Settings applies the change; the window's next tick rebuilds its boxes.
        ChangeSettings(Sub(dia)
                           ' These are the settings for devices 1–4. The assert after the tick
                           ' checks device 1's group, which now lists Heat, Load and then the new
                           ' third name.
                           dia.cmbFaultQty_1to4.SelectedIndex = 3
                           dia.txtFault3_1to4.Text = "Pressure"
                       End Sub)
        CallPrivate(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Equal({"Heat", "Load", "Pressure"}, Boxes(frm.grpDevice1Fault).Select(Function(c) c.Text))
        ' The box ticked before the rebuild is still ticked afterwards, so rebuilding keeps the
        ' input state.
        Assert.True(Boxes(frm.grpDevice2Fault)(1).Checked)
    End Sub

    <Fact>
    Public Sub WarningWindowMakesNamedBoxesThatSetInputsAndRebuildsOnChange()
        Dim frm As frmWarning = OpenChild(Of frmWarning)("WarningInputsToolStripMenuItem_Click")
        Assert.Equal({"Oil"}, Boxes(frm.grpDevice4Warning).Select(Function(c) c.Text))
        Assert.Equal({"Fan", "Dust"}, Boxes(frm.grpDevice5Warning).Select(Function(c) c.Text))

        Boxes(frm.grpDevice5Warning)(1).Checked = True
        ' Box 1 of device 5 maps to WarningInput_g(4, 1). Its neighbour at index 0 stays False.
        Assert.True(main.WarningInput_g(4, 1))
        Assert.False(main.WarningInput_g(4, 0))

        ChangeSettings(Sub(dia)
                           ' The _5 settings change only device 5's warnings, and the new third
                           ' name is appended after Fan and Dust.
                           dia.cmbWarningQty_5.SelectedIndex = 3
                           dia.txtWarning3_5.Text = "Smoke"
                       End Sub)
        CallPrivate(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Equal({"Fan", "Dust", "Smoke"}, Boxes(frm.grpDevice5Warning).Select(Function(c) c.Text))
        Assert.True(Boxes(frm.grpDevice5Warning)(1).Checked)
    End Sub

    <Fact>
    Public Sub MonitorWindowShowsEachDevicesHoldingValues()
        ' Two devices make two tabs. The holding range starts at 10 with length 2, so it covers
        ' addresses 40011–40012.
        main.ConFigDevice.DeviceQty = 2
        main.ConFigDevice.HoldingRegSegmQty_1to4 = 1
        main.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = 10
        main.ConFigDevice.HoldingRegAddrRange1_length_1to4 = 2
        ' Index 11 on device 2 (row 1) is shown as 40012, that is 40001 plus 11. The value 1234 is
        ' 0x4d2 in hex.
        main.WriteReg_g(1, 11) = 1234
        Dim frm As frmMonitorReg = OpenChild(Of frmMonitorReg)("MonitorRegsToolStripMenuItem_Click")
        Assert.Equal(2, frm.tabMonitor.TabPages.Count)
        CallPrivate(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Contains("40012 | 1234 |0x4d2", frm.richDevice2WriteReg.Text)
        ' Device 1 has no value set, so the same address shows 0.
        Assert.Contains("40012 | 0    |0x0", frm.richDevice1WriteReg.Text)
        ' A segment above the last one keeps the six-digit base its own end needs.
        main.ConFigDevice.HoldingRegSegmQty_1to4 = 2
        main.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = 60000
        main.ConFigDevice.HoldingRegAddrRange2_length_1to4 = 1
        ' Setting changed makes the next tick rebuild the texts for the new segments.
        frmMonitorReg.changed = True
        CallPrivate(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Contains("460001| 0", frm.richDevice1WriteReg.Text)
        ' Segment 2's start is left unset, so it is shown in five-digit form at 40001.
        Assert.Contains("40001 | 0", frm.richDevice1WriteReg.Text)
    End Sub

End Class
