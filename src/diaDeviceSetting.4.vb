' Handles part of the device settings dialog: choosing which Modbus ID boxes can be edited for the
' selected device count, keeping the dialog scrolled to the top, and reading the device's
' configuration registers over a serial Modbus link. The read handler borrows the parent form's
' shared ModbusCtrl connection. It pauses the parent's timControl while it runs, opens or switches
' the COM port as needed, and restores the parent's port state afterward. Register values go from
' the device through Regs2Param into the parameter set, then back onto the form through
' Param2Form.
Imports WSMBS.Result
Imports System.Runtime.InteropServices
Imports WSMBS

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    Private Sub cmbDeviceQty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDeviceQty.SelectedIndexChanged
        ' Indices 0 to 3 (one to four devices) show grpcommand1; only index 4 (five devices) shows
        ' the fifth device's settings group instead.
        If cmbDeviceQty.SelectedIndex <= 3 Then
            grpDevice5Settings.Hide()
            grpcommand1.Show()
        Else
            grpDevice5Settings.Show()
            grpcommand1.Hide()
        End If

        ' Each case enables ID boxes 1 through index+1 and fills any blank enabled box with its
        ' position number, so index 2 enables boxes 1 to 3 and fills blanks with 1, 2 and 3. Boxes
        ' that already hold text keep their values.
        Select Case cmbDeviceQty.SelectedIndex
            Case 0
                txtModbusID1.Enabled = True
                txtModbusID2.Enabled = False
                txtModbusID3.Enabled = False
                txtModbusID4.Enabled = False
                txtModbusID5.Enabled = False

                If Trim(txtModbusID1.Text) = "" Then txtModbusID1.Text = "1"

            Case 1
                txtModbusID1.Enabled = True
                txtModbusID2.Enabled = True
                txtModbusID3.Enabled = False
                txtModbusID4.Enabled = False
                txtModbusID5.Enabled = False

                If Trim(txtModbusID1.Text) = "" Then txtModbusID1.Text = "1"
                If Trim(txtModbusID2.Text) = "" Then txtModbusID2.Text = "2"

                ' Only the two-device case guards against duplicate IDs: if both boxes hold 3, box
                ' 2 becomes 4. The check is skipped when either box holds non-numeric text.
                If IsNumeric(txtModbusID1.Text) AndAlso IsNumeric(txtModbusID2.Text) AndAlso CInt(txtModbusID1.Text) = CInt(txtModbusID2.Text) Then
                    txtModbusID2.Text = CInt(txtModbusID1.Text) + 1
                End If

            Case 2
                txtModbusID1.Enabled = True
                txtModbusID2.Enabled = True
                txtModbusID3.Enabled = True
                txtModbusID4.Enabled = False
                txtModbusID5.Enabled = False

                If Trim(txtModbusID1.Text) = "" Then txtModbusID1.Text = "1"
                If Trim(txtModbusID2.Text) = "" Then txtModbusID2.Text = "2"
                If Trim(txtModbusID3.Text) = "" Then txtModbusID3.Text = "3"

            Case 3
                txtModbusID1.Enabled = True
                txtModbusID2.Enabled = True
                txtModbusID3.Enabled = True
                txtModbusID4.Enabled = True
                txtModbusID5.Enabled = False

                If Trim(txtModbusID1.Text) = "" Then txtModbusID1.Text = "1"
                If Trim(txtModbusID2.Text) = "" Then txtModbusID2.Text = "2"
                If Trim(txtModbusID3.Text) = "" Then txtModbusID3.Text = "3"
                If Trim(txtModbusID4.Text) = "" Then txtModbusID4.Text = "4"
            Case 4
                txtModbusID1.Enabled = True
                txtModbusID2.Enabled = True
                txtModbusID3.Enabled = True
                txtModbusID4.Enabled = True
                txtModbusID5.Enabled = True

                If Trim(txtModbusID1.Text) = "" Then txtModbusID1.Text = "1"
                If Trim(txtModbusID2.Text) = "" Then txtModbusID2.Text = "2"
                If Trim(txtModbusID3.Text) = "" Then txtModbusID3.Text = "3"
                If Trim(txtModbusID4.Text) = "" Then txtModbusID4.Text = "4"
                If Trim(txtModbusID5.Text) = "" Then txtModbusID5.Text = "5"

        End Select
    End Sub

    Private Sub diaDeviceSetting_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Resets the dialog's scroll position to the top whenever it is shown or hidden.
        Me.VerticalScroll.Value = 0
    End Sub

    ''' <summary>
    ''' Both read buttons share this handler.
    ''' </summary>
    Private Sub btnReadDeviceConfig1_Click(sender As Object, e As EventArgs) Handles btnReadDeviceConfig1.Click, btnReadDeviceConfig2.Click
        Dim i As Integer
        Dim Results As Result
        Dim RegValues(178) As Short
        Dim DevValues(89) As Short
        Dim iport As Boolean


        ' Pausing the parent's timer stops it from using ModbusCtrl while this read runs. It is
        ' turned back on only if the parent's port is still open at the end.
        myParent.timControl.Enabled = False

        ' iport is True only when the combo box selects the port the parent already uses. A parent
        ' with no port always counts as a different port.
        If myParent.DeviceComPort Is Nothing Then
            iport = False
        Else
            If myParent.DeviceComPort.Equals(cmbComPort.SelectedItem) Then
                iport = True
            Else
                iport = False
            End If

        End If

        ' Same port but closed: the port is opened just for this read and closed again afterward.
        If iport = True And (myParent.DeviceComPort_Is_open = False) Then
            'follow the new system comport, open first
            myParent.ModbusCtrl.PortName = cmbComPort.SelectedItem
            myParent.ModbusCtrl.Parity = Parity.None
            myParent.ModbusCtrl.BaudRate = 115200
            myParent.ModbusCtrl.RemoveEcho = False
            myParent.ModbusCtrl.ResponseTimeout = 1000
            myParent.ModbusCtrl.StopBits = 1
            myParent.ModbusCtrl.LicenseKey("<WSMBS_LICENSE_KEY>")
            Results = myParent.ModbusCtrl.Open

            If Results <> Result.OK Then
                MsgBox(myParent.ModbusCtrl.GetLastErrorString, vbOKOnly + vbCritical, "ERROR for open COM")
                Exit Sub
            End If

        ElseIf iport = False Then
            ' Different port: the parent's open connection is closed so the single ModbusCtrl can
            ' be pointed at the selected port.
            If myParent.DeviceComPort_Is_open Then myParent.ModbusCtrl.Close()

            'follow the new system comport, open first
            myParent.ModbusCtrl.PortName = cmbComPort.SelectedItem
            myParent.ModbusCtrl.Parity = Parity.None
            myParent.ModbusCtrl.BaudRate = 115200
            myParent.ModbusCtrl.RemoveEcho = False
            myParent.ModbusCtrl.ResponseTimeout = 1000
            myParent.ModbusCtrl.StopBits = 1
            myParent.ModbusCtrl.LicenseKey("<WSMBS_LICENSE_KEY>")
            Results = myParent.ModbusCtrl.Open

            If Results <> Result.OK Then
                MsgBox(myParent.ModbusCtrl.GetLastErrorString, vbOKOnly + vbCritical, "ERROR for open COM")

                '---recovery
                If myParent.DeviceComPort_Is_open Then
                    ' Opening the new port failed, so the parent's previous port is reopened. If
                    ' that also fails, the parent is marked disconnected and its menu item offers
                    ' "Connect" again.
                    myParent.ModbusCtrl.PortName = myParent.DeviceComPort
                    myParent.ModbusCtrl.Parity = Parity.None
                    myParent.ModbusCtrl.BaudRate = 115200
                    myParent.ModbusCtrl.RemoveEcho = False
                    myParent.ModbusCtrl.ResponseTimeout = 1000
                    myParent.ModbusCtrl.StopBits = 1
                    myParent.ModbusCtrl.LicenseKey("<WSMBS_LICENSE_KEY>")
                    Results = myParent.ModbusCtrl.Open

                    If Results <> Result.OK Then
                        MsgBox(myParent.ModbusCtrl.GetLastErrorString, vbOKOnly + vbCritical, "ERROR for open COM")

                        myParent.menuItemComOnline.Text = "Connect"
                        myParent.DeviceComPort_Is_open = False
                        Exit Sub
                    End If
                End If

                If myParent.DeviceComPort_Is_open Then
                    myParent.timControl.Enabled = True
                End If

                ' No read happens after a failed open, whether or not the previous port was
                ' restored.
                Exit Sub

            End If

        End If

        myParent.ConFigDevice.DeviceComPort = cmbComPort.SelectedItem

        Call Form2Param()

        'For some reason DataFormat 5 (modbus ID) does not follow the format order of the device config settings.
        'In this case modbus ID will not included in the registers
        Results = myParent.ModbusCtrl.ReadUserDefinedRegisters(1, 13, 0, 89, RegValues)
        If Results <> Result.OK Then
            MsgBox(myParent.ModbusCtrl.GetLastErrorString, vbOKOnly + vbCritical, "Read Device Config Settings Error")

        Else
            ' The 179 registers are read in two blocks: 89 registers from offset 0 into
            ' RegValues(0..88), then 90 registers from offset 89 into DevValues.
            Results = myParent.ModbusCtrl.ReadUserDefinedRegisters(1, 13, 89, 90, DevValues)
            If Results <> Result.OK Then
                MsgBox(myParent.ModbusCtrl.GetLastErrorString, vbOKOnly + vbCritical, "Read Device Config Settings Error")

            Else
                ' DevValues(0..89) is copied into RegValues(89..178), giving Regs2Param one
                ' continuous 179-element array.
                For i = 89 To 178
                    RegValues(i) = DevValues(i - 89)
                Next

                Call Regs2Param(RegValues)

                MsgBox("Reading Device Settings Successfully", vbOKOnly + vbInformation, "Reading Result")
                ' Param2Form runs only after both reads succeed, so a failed read leaves the form
                ' unchanged.
                Call Param2Form()

            End If

        End If

        ' A port opened only for this read is closed again. When a different port was chosen, it
        ' is closed only if the parent had no open connection. Either way the parent's
        ' DeviceComPort becomes the selected port, so a parent that was online stays open on the
        ' new port.
        If iport = True And (myParent.DeviceComPort_Is_open = False) Then
            myParent.ModbusCtrl.Close()
        ElseIf iport = False Then
            If myParent.DeviceComPort_Is_open = False Then
                myParent.ModbusCtrl.Close()
            End If
            myParent.DeviceComPort = cmbComPort.SelectedItem
        End If

        If myParent.DeviceComPort_Is_open Then
            myParent.timControl.Enabled = True
        End If

        'change the display
        'usually global changes, for easy process, it will be global overlap others
        frmMonitorReg.changed = True
        ' These flags are set on every pass through here, including when either register read
        ' failed.
        frmFaultInput.changed = True
        frmWarning.changed = True

    End Sub

End Class
