Imports System.Reflection

Public Class ModbusTests
    Implements IDisposable

    Private ReadOnly main As frmPCUtility = StartMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
    End Sub

    <Fact>
    Public Sub ConnectStopsAtTheLicenceCheckAndStaysOffline()
        ' Every device window is shown before Connect runs.
        For Each device In main.frmDevice
            device.Show()
        Next
        Dim messages As New List(Of String)
        Using AnswerMessageBoxes(messages)
            CallPrivate(main, "menuItemComOnline_Click", main, EventArgs.Empty)
        End Using
        ' Single means exactly one box appeared, and its text begins with the control's last
        ' error.
        Assert.StartsWith(main.ModbusCtrl.GetLastErrorString(), messages.Single())
        Assert.Contains("licence key", main.ModbusCtrl.GetLastErrorString())
        ' After the failed Connect the form is back in its offline state: port closed, menu
        ' caption, status text, Open enabled and the control timer stopped.
        Assert.False(main.DeviceComPort_Is_open)
        Assert.Equal("Connect", main.menuItemComOnline.Text)
        Assert.Equal("Disconnected with Simulator", main.statusLabel.Text)
        Assert.True(main.OpenToolStripMenuItem.Enabled)
        Assert.False(main.timControl.Enabled)
    End Sub

    <Fact>
    Public Sub Param2RegsPacksTheDialogIntoTheImageThatRegs2ParamReadsBack()
        Dim cfg As ConFigDeviceStru = SampleDeviceSettings()
        cfg.MODBUS_ID5 = 247  ' as a high byte, puts its word above &H7FFF
        cfg.HoldingRegAddrRange1_startAddr_5 = 40000  ' above &H7FFF: travels sign-folded
        ' The image carries no input counts.
        cfg.FaultQty_1to4 = 0 : cfg.WarningQty_1to4 = 0 : cfg.DinQty_1to4 = 0
        cfg.FaultQty_5 = 0 : cfg.WarningQty_5 = 0 : cfg.DinQty_5 = 0
        main.ConFigDevice = cfg
        ' The struct goes through the dialog and back first. The baseline is then what the form
        ' produces, not cfg, so any normalising the form does is excluded from the comparison.
        main.diaDeviceConfig.Param2Form()
        main.diaDeviceConfig.Form2Param()
        Dim configured As ConFigDeviceStru = main.ConFigDevice
        ' The register image holds 179 shorts, indices 0 to 178.
        Dim regs(178) As Short
        CallPrivate(main.diaDeviceConfig, "Param2Regs", regs)

        ' The structure is cleared, so every value after Regs2Param must come from the image
        ' alone.
        main.ConFigDevice = New ConFigDeviceStru()
        main.diaDeviceConfig.Regs2Param(regs)
        For Each f As FieldInfo In GetType(ConFigDeviceStru).GetFields()
            ' Only string fields are left out of the comparison. The field name is the failure
            ' message, so a mismatch names the field that differs.
            If f.FieldType IsNot GetType(String) Then Assert.True(f.GetValue(configured).Equals(f.GetValue(main.ConFigDevice)), f.Name)
        Next
        ' The value 40000 travelled in a Short but comes back as the unsigned 40000.
        Assert.Equal(40000US, main.ConFigDevice.HoldingRegAddrRange1_startAddr_5)
        Assert.Equal(CByte(247), main.ConFigDevice.MODBUS_ID5)
    End Sub

End Class
