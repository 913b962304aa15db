Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Job 9: Devices Settings shows ConFigDevice in its controls (Param2Form), reads them back
''' (Form2Param) and checks each field as the user leaves it; job 6 for .dcfg files.
''' </summary>
Public Class DeviceSettingTests

    Private ReadOnly messages As New List(Of String)

    ' Runs one field's own Validating handler as leaving the box does, and returns the message it
    ' showed ("" for none) after checking that a refused box turns yellow.
    Private Function Leave(dia As diaDeviceSetting, box As TextBox, text As String) As String
        box.Text = text
        messages.Clear()
        Using AnswerMessageBoxes(messages)
            CallPrivate(dia, box.Name & "_Validating", box, New CancelEventArgs())
        End Using
        Assert.Equal(messages.Count > 0, box.BackColor = Drawing.Color.Yellow)
        Return String.Join(" | ", messages)
    End Function

    <Fact>
    Public Sub EachFieldCheckRefusesItsBadValues()
        Dim main As New frmPCUtility()
        Dim dia As New diaDeviceSetting(main)
        Try
            main.ConFigDevice = SampleDeviceSettings()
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
            Assert.Equal("", Leave(dia, dia.txtModbusID2, "12"))
            ' Discrete 1to4 is 10005-10020; 6-digit addresses are compared without the prefix.
            Assert.StartsWith("Modbus Segmens are overlapped", Leave(dia, dia.txtDiscreteStart2_1to4, "100010"))
            Assert.Equal("Please use 1xxxx or 1xxxxx as address", Leave(dia, dia.txtDiscreteEnd1_1to4, "165537"))
        Finally
            dia.Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ARangeCountChangeGivesADefaultForTextThatIsNoAddress()
        Dim main As New frmPCUtility()
        Dim dia As New diaDeviceSetting(main)
        Try
            main.ConFigDevice = SampleDeviceSettings()
            dia.Param2Form()
            dia.txtHoldingEnd1_1to4.Text = "4000x"
            dia.cmbQTYHoldingReg_1to4.SelectedIndex = 2
            Assert.Equal("40005", dia.txtHoldingEnd1_1to4.Text)
            Assert.Equal("40010", dia.txtHoldingStart2_1to4.Text)
        Finally
            dia.Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DcfgSavedAsAndOpenedRestoresTheSettings()
        Dim oldDir As String = EnterScratchFolder()
        Dim fileName As String = Path.Combine(Environment.CurrentDirectory, "bench.dcfg")
        Dim main As frmPCUtility = StartMain()
        Try
            CallPrivate(main, "DevicesSettingsToolStripMenuItem_Click", main, EventArgs.Empty)
            Dim dia As diaDeviceSetting = main.diaDeviceConfig
            main.ConFigDevice = SampleDeviceSettings()
            dia.Param2Form()
            Assert.Equal("40010", dia.txtInputStart1_1to4.Text)
            Assert.Equal("365536", dia.txtInputEnd1_5.Text)
            Assert.Equal("N/A", dia.txtInputStart3_1to4.Text)
            AnswerFileDialog(fileName)
            CallPrivate(main, "SaveAsToolStripMenuItem_Click", main, EventArgs.Empty)
            dia.txtModbusID2.Text = "99"
            main.ConFigDevice = New ConFigDeviceStru
            AnswerFileDialog(fileName)
            CallPrivate(main, "OpenToolStripMenuItem_Click", main, EventArgs.Empty)
            Assert.Equal(SampleDeviceSettings(), main.ConFigDevice)
            Assert.Equal("12", dia.txtModbusID2.Text)
            ' A .dcfg holding another type is refused before any object of that type is built.
            Using s As New FileStream("other.dcfg", FileMode.Create)
                Dim b As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                b.Serialize(s, New NotAConfig())
            End Using
            AnswerFileDialog(Path.Combine(Environment.CurrentDirectory, "other.dcfg"))
            Assert.ThrowsAny(Of Exception)(Sub() CallPrivate(main, "OpenToolStripMenuItem_Click", main, EventArgs.Empty))
            Assert.False(NotAConfig.Built)
            Assert.Equal(SampleDeviceSettings(), main.ConFigDevice)
        Finally
            main.Dispose()
            LeaveScratchFolder(oldDir)
        End Try
    End Sub

    <Serializable>
    Private Class NotAConfig
        Public Shared Built As Boolean

        <Runtime.Serialization.OnDeserialized>
        Private Sub Deserialized(context As Runtime.Serialization.StreamingContext)
            Built = True
        End Sub
    End Class

End Class
