Imports System.Reflection

Public Class ModbusTests

    <Fact>
    Public Sub ConnectStopsAtTheLicenceCheckAndStaysOffline()
        Dim main As New frmPCUtility()
        main.Show()
        For Each device In main.frmDevice
            device.Show()
        Next
        Dim shown As String = Nothing
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Text = "ERROR for open COM" Then
                                            shown = f.Text
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            CallPrivate(main, "menuItemComOnline_Click", main, EventArgs.Empty)
            Assert.Equal("ERROR for open COM", shown)
            Assert.Contains("licence key", main.ModbusCtrl.GetLastErrorString())
            Assert.False(main.DeviceComPort_Is_open)
            Assert.Equal("Connect", main.menuItemComOnline.Text)
            Assert.Equal("Disconnected with Simulator", main.statusLabel.Text)
            Assert.True(main.OpenToolStripMenuItem.Enabled)
            Assert.False(main.timControl.Enabled)
        Finally
            closer.Dispose()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Param2RegsPacksTheDialogIntoTheImageThatRegs2ParamReadsBack()
        Dim main As New frmPCUtility()
        main.Show()
        Try
            Dim cfg As New ConFigDeviceStru()
            cfg.DeviceQty = 5
            cfg.MODBUS_ID1 = 11
            cfg.MODBUS_ID2 = 12
            cfg.MODBUS_ID3 = 13
            cfg.MODBUS_ID4 = 14
            cfg.MODBUS_ID5 = 247
            cfg.DeviceCtrlSetting = &HC0
            cfg.InputRegSegmQty_1to4 = 2
            cfg.InputRegAddrRange1_length_1to4 = 60
            cfg.InputRegAddrRange2_startAddr_1to4 = 100
            cfg.InputRegAddrRange2_length_1to4 = 8
            cfg.HoldingRegSegmQty_1to4 = 1
            cfg.HoldingRegAddrRange1_length_1to4 = 60
            cfg.DiscreteRegSegmQty_1to4 = 1
            cfg.DiscreteRegAddrRange1_length_1to4 = 60
            cfg.CoilRegSegmQty_1to4 = 1
            cfg.CoilRegAddrRange1_startAddr_1to4 = 5
            cfg.CoilRegAddrRange1_length_1to4 = 20
            cfg.InputRegSegmQty_5 = 1
            cfg.InputRegAddrRange1_length_5 = 60
            cfg.HoldingRegSegmQty_5 = 1
            cfg.HoldingRegAddrRange1_startAddr_5 = 40000  ' above &H7FFF: travels sign-folded
            cfg.HoldingRegAddrRange1_length_5 = 16
            cfg.DiscreteRegSegmQty_5 = 1
            cfg.DiscreteRegAddrRange1_length_5 = 60
            cfg.CoilRegSegmQty_5 = 1
            cfg.CoilRegAddrRange1_length_5 = 60
            cfg.Watchdog_type = &HD3
            cfg.Watchdog_addr_1to4 = 10
            cfg.Watchdog_addr_5 = 40005
            cfg.Watchdog_PresetValue_1to4 = 50000
            cfg.Watchdog_PresetValue_5 = 3000
            cfg.Watchdog_Periods_1to4 = 500
            cfg.Watchdog_Periods_5 = 500
            main.ConFigDevice = cfg
            main.diaDeviceConfig.Param2Form()
            main.diaDeviceConfig.Form2Param()
            Dim configured As ConFigDeviceStru = main.ConFigDevice
            Dim regs(178) As Short
            CallPrivate(main.diaDeviceConfig, "Param2Regs", regs)

            main.ConFigDevice = New ConFigDeviceStru()
            main.diaDeviceConfig.Regs2Param(regs)
            For Each f As FieldInfo In GetType(ConFigDeviceStru).GetFields()
                If f.FieldType IsNot GetType(String) Then Assert.True(f.GetValue(configured).Equals(f.GetValue(main.ConFigDevice)), f.Name)
            Next
            Assert.Equal(40000US, main.ConFigDevice.HoldingRegAddrRange1_startAddr_5)
            Assert.Equal(CByte(247), main.ConFigDevice.MODBUS_ID5)
        Finally
            main.Close()
        End Try
    End Sub

End Class
