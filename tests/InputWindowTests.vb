''' <summary>
''' External Inputs and Monitor Regs windows, opened through the main window's menu handlers.
''' </summary>
Public Class InputWindowTests
    Implements IDisposable

    Private ReadOnly main As frmPCUtility = StartMain()

    Public Sub New()
        ' Drop what Load read from a Garneza_Cur.dcfg in the folder; each test sets its own.
        main.ConFigDevice = New ConFigDeviceStru()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
    End Sub

    Private Function OpenChild(Of T As Form)(handler As String) As T
        CallPrivate(main, handler, main, EventArgs.Empty)
        Return main.MdiChildren.OfType(Of T)().Single()
    End Function

    Private Shared Function Boxes(grp As GroupBox) As CheckBox()
        Return grp.Controls.OfType(Of CheckBox)().ToArray()
    End Function

    <Fact>
    Public Sub FaultWindowMakesNamedBoxesThatSetInputsAndRebuildsOnChange()
        main.ConFigDevice.DeviceQty = 5
        main.ConFigDevice.FaultQty_1to4 = 2
        main.ConFigDevice.Fault1Name1_1to4 = "Overheat"
        main.ConFigDevice.Fault1Name2_1to4 = "Overload"
        main.ConFigDevice.FaultQty_5 = 1
        main.ConFigDevice.Fault1Name1_5 = "Door"
        main.ConFigDevice.DinQty_1to4 = 1
        main.ConFigDevice.Din1Name_1to4 = "Start"
        Dim frm As frmFaultInput = OpenChild(Of frmFaultInput)("FaultInputsToolStripMenuItem_Click")
        Assert.Equal({"Overheat", "Overload"}, Boxes(frm.grpDevice2Fault).Select(Function(c) c.Text))
        Assert.Equal({"Door"}, Boxes(frm.grpDevice5Fault).Select(Function(c) c.Text))
        Assert.Equal({"Start"}, Boxes(frm.grpDevice3Discrete).Select(Function(c) c.Text))
        Assert.Empty(Boxes(frm.grpDevice5Discrete))

        Boxes(frm.grpDevice2Fault)(1).Checked = True
        Boxes(frm.grpDevice3Discrete)(0).Checked = True
        Assert.True(main.FaultInput_g(1, 1))
        Assert.True(main.DigitalInput_g(2, 0))

        ' A settings change raises the flag; the window's next tick rebuilds its boxes.
        main.ConFigDevice.FaultQty_1to4 = 3
        main.ConFigDevice.Fault1Name3_1to4 = "Pressure"
        frmFaultInput.changed = True
        CallPrivate(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Equal({"Overheat", "Overload", "Pressure"}, Boxes(frm.grpDevice1Fault).Select(Function(c) c.Text))
        Assert.True(Boxes(frm.grpDevice2Fault)(1).Checked)
    End Sub

    <Fact>
    Public Sub WarningWindowMakesNamedBoxesThatSetInputs()
        main.ConFigDevice.DeviceQty = 5
        main.ConFigDevice.WarningQty_1to4 = 1
        main.ConFigDevice.Warning1Name1_1to4 = "Low oil"
        main.ConFigDevice.WarningQty_5 = 2
        main.ConFigDevice.Warning1Name2_5 = "Fan"
        Dim frm As frmWarning = OpenChild(Of frmWarning)("WarningInputsToolStripMenuItem_Click")
        Assert.Equal({"Low oil"}, Boxes(frm.grpDevice4Warning).Select(Function(c) c.Text))
        Dim dev5 As CheckBox() = Boxes(frm.grpDevice5Warning)
        Assert.Equal(2, dev5.Length)
        Assert.Equal("Fan", dev5(1).Text)

        dev5(1).Checked = True
        Assert.True(main.WarningInput_g(4, 1))
        Assert.False(main.WarningInput_g(4, 0))
    End Sub

    <Fact>
    Public Sub MonitorWindowShowsEachDevicesHoldingValues()
        main.ConFigDevice.DeviceQty = 2
        main.ConFigDevice.HoldingRegSegmQty_1to4 = 1
        main.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = 10
        main.ConFigDevice.HoldingRegAddrRange1_length_1to4 = 2
        main.WriteReg_g(1, 11) = 1234
        Dim frm As frmMonitorReg = OpenChild(Of frmMonitorReg)("MonitorRegsToolStripMenuItem_Click")
        Assert.Equal(2, frm.tabMonitor.TabPages.Count)
        CallPrivate(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Contains("40012 | 1234 |0x4d2", frm.richDevice2WriteReg.Text)
        Assert.Contains("40012 | 0    |0x0", frm.richDevice1WriteReg.Text)
    End Sub

End Class
