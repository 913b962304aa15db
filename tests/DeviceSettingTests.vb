Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Job 9: Devices Settings shows ConFigDevice in its controls (Param2Form), reads them back
''' (Form2Param) and checks each field as the user leaves it; job 6 for .dcfg files.
''' </summary>
Public Class DeviceSettingTests

    Private ReadOnly messages As New List(Of String)

    ' Settings for every group: input ranges behind the 4 prefix, a six-digit read address for
    ' device 5, names, IDs and both watchdogs in their write registers.
    Private Shared Function Sample() As ConFigDeviceStru
        Dim c As New ConFigDeviceStru
        c.DeviceComPort = "COM3"
        c.InputRegSegmQty_1to4 = 2
        c.InputRegAddrRange1_startAddr_1to4 = 9
        c.InputRegAddrRange1_length_1to4 = 10
        c.InputRegAddrRange2_startAddr_1to4 = 99
        c.InputRegAddrRange2_length_1to4 = 1
        c.HoldingRegSegmQty_1to4 = 1
        c.HoldingRegAddrRange1_length_1to4 = 60
        c.DiscreteRegSegmQty_1to4 = 1
        c.DiscreteRegAddrRange1_startAddr_1to4 = 4
        c.DiscreteRegAddrRange1_length_1to4 = 16
        c.InputRegSegmQty_5 = 1
        c.InputRegAddrRange1_startAddr_5 = 65534
        c.InputRegAddrRange1_length_5 = 2
        c.HoldingRegSegmQty_5 = 3
        c.HoldingRegAddrRange1_length_5 = 5
        c.HoldingRegAddrRange2_startAddr_5 = 20
        c.HoldingRegAddrRange2_length_5 = 5
        c.HoldingRegAddrRange3_startAddr_5 = 1000
        c.HoldingRegAddrRange3_length_5 = 24
        c.CoilRegSegmQty_5 = 2
        c.CoilRegAddrRange1_length_5 = 8
        c.CoilRegAddrRange2_startAddr_5 = 100
        c.CoilRegAddrRange2_length_5 = 3
        c.DeviceQty = 5
        c.MODBUS_ID1 = 11 : c.MODBUS_ID2 = 12 : c.MODBUS_ID3 = 13 : c.MODBUS_ID4 = 14 : c.MODBUS_ID5 = 15
        c.DeviceCtrlSetting = &H10 + &H40 + &H80
        c.Watchdog_type = &H1 + &H4 + &H40 + &H2 + &H20 + &H80
        c.Watchdog_addr_1to4 = 10
        c.Watchdog_addr_5 = 1010
        c.Watchdog_PresetValue_1to4 = 3000
        c.Watchdog_PresetValue_5 = 7
        c.Watchdog_Periods_1to4 = 500
        c.Watchdog_Periods_5 = 250
        c.FaultQty_1to4 = 2 : c.Fault1Name1_1to4 = "Heat" : c.Fault1Name2_1to4 = "Load"
        c.WarningQty_1to4 = 1 : c.Warning1Name1_1to4 = "Oil"
        c.DinQty_1to4 = 4 : c.Din1Name_1to4 = "A" : c.Din2Name_1to4 = "B" : c.Din3Name_1to4 = "C" : c.Din4Name_1to4 = "D"
        c.FaultQty_5 = 1 : c.Fault1Name1_5 = "Door"
        c.WarningQty_5 = 2 : c.Warning1Name1_5 = "Fan" : c.Warning1Name2_5 = "Dust"
        c.DinQty_5 = 1 : c.Din1Name_5 = "Key"
        Return c
    End Function

    <Fact>
    Public Sub Param2FormThenForm2ParamGivesBackTheSettings()
        Dim main As New frmPCUtility()
        Dim dia As New diaDeviceSetting(main)
        Try
            main.ConFigDevice = Sample()
            dia.Param2Form()
            Assert.Equal("40010", dia.txtInputStart1_1to4.Text)
            Assert.Equal("365536", dia.txtInputEnd1_5.Text)
            Assert.Equal("N/A", dia.txtInputStart3_1to4.Text)
            main.ConFigDevice = New ConFigDeviceStru
            dia.Form2Param()
            Assert.Equal(Sample(), main.ConFigDevice)
        Finally
            dia.Dispose()
            main.Dispose()
        End Try
    End Sub

    ' Runs one field's own Validating handler as leaving the box does, and returns the message it
    ' showed ("" for none) after checking that a refused box turns yellow.
    Private Function Leave(dia As diaDeviceSetting, box As TextBox, text As String) As String
        box.Text = text
        messages.Clear()
        Dim closer As New Timer()
        closer.Interval = 100
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            messages.Add(CStr(GetPrivate(f, "msgbox_text")))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            CallPrivate(dia, box.Name & "_Validating", box, New CancelEventArgs())
        Finally
            closer.Dispose()
        End Try
        Assert.Equal(messages.Count > 0, box.BackColor = Drawing.Color.Yellow)
        Return String.Join(" | ", messages)
    End Function

    <Fact>
    Public Sub EachFieldCheckRefusesItsBadValues()
        Dim main As New frmPCUtility()
        Dim dia As New diaDeviceSetting(main)
        Try
            main.ConFigDevice = Sample()
            dia.Param2Form()
            ' Read ranges 1to4 are 40010-40019 and 40100-40100.
            Assert.Equal("", Leave(dia, dia.txtInputStart2_1to4, "40050"))
            Assert.StartsWith("Modbus Segmens end address cannot be less", Leave(dia, dia.txtInputEnd2_1to4, "40049"))
            Assert.StartsWith("Modbus Segmens are overlapped", Leave(dia, dia.txtInputStart2_1to4, "40019"))
            Assert.Equal("Please use 4xxxx or 4xxxxx as address", Leave(dia, dia.txtInputEnd2_1to4, "30060"))
            Assert.Equal("Modbus first address cannot be 40000 or 400000, please change this start address", Leave(dia, dia.txtInputStart1_1to4, "40000"))
            Assert.Equal("Please use 1 to 65535 as address", Leave(dia, dia.txtCoilEnd2_5, "70000"))
            ' Watchdog 1to4 lives in the write range 40001-40060.
            Assert.Equal("", Leave(dia, dia.txtWatchdogAddr_1to4, "40060"))
            Assert.StartsWith("Watchdog addres is not in the range", Leave(dia, dia.txtWatchdogAddr_1to4, "40061"))
            Assert.StartsWith("Modbus ID3 is equal to Modbus ID1", Leave(dia, dia.txtModbusID3, "11"))
            Assert.Equal("Please use 1 to 255 decimal number", Leave(dia, dia.txtModbusID1, ""))
        Finally
            dia.Dispose()
            main.Dispose()
        End Try
    End Sub

    ' Answers the next file dialog (under Mono a form of its own) with a file name, as a user does.
    Private Shared Sub AnswerFileDialog(fileName As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                               If dialog Is Nothing Then Return
                               t.Stop()
                               dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                               dialog.AcceptButton.PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub DcfgSavedAsAndOpenedRestoresTheSettings()
        Dim oldDir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        For Each ext In {".nspj", ".scr"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Garneza_Empty" & ext), "Garneza_Cur" & ext)
        Next
        Dim fileName As String = Path.Combine(Environment.CurrentDirectory, "bench.dcfg")
        Dim main As New frmPCUtility()
        Try
            main.Show()
            CallPrivate(main, "DevicesSettingsToolStripMenuItem_Click", main, EventArgs.Empty)
            Dim dia As diaDeviceSetting = main.diaDeviceConfig
            main.ConFigDevice = Sample()
            dia.Param2Form()
            AnswerFileDialog(fileName)
            CallPrivate(main, "SaveAsToolStripMenuItem_Click", main, EventArgs.Empty)
            dia.txtModbusID2.Text = "99"
            main.ConFigDevice = New ConFigDeviceStru
            AnswerFileDialog(fileName)
            CallPrivate(main, "OpenToolStripMenuItem_Click", main, EventArgs.Empty)
            Assert.Equal(Sample(), main.ConFigDevice)
            Assert.Equal("12", dia.txtModbusID2.Text)
        Finally
            main.Dispose()
            Dim dir As String = Environment.CurrentDirectory
            Environment.CurrentDirectory = oldDir
            Directory.Delete(dir, True)
        End Try
    End Sub

End Class
