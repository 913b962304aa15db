' Validates the device-settings dialog and, if every entry passes, writes the settings to the
' device over a Modbus serial link through the WSMBS control held by the parent form. The one
' click handler runs in fixed stages: Modbus IDs, then the address ranges of each register group
' through the Verify_ helpers, then total register counts against two limits, then watchdog
' fields, then opening the port, then the register writes and confirmation, and last the cleanup.
' A failed check shows a message, turns the offending text box yellow and leaves the handler
' before the port is touched. State is shared with the parent form through myParent: the stored
' port name, its open flag, the timControl timer, the Modbus control and the device windows. Three
' other forms are told to refresh through their changed flags.
Imports WSMBS
Imports System.Text.RegularExpressions


Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Both OK_Button1 and btnProgramDeviceSettings2 run this handler, so the two buttons behave the
   ''' same. Work happens in strict order: every validation comes before any port work, and every
   ''' port change comes before any register write. Each check that fails leaves with Exit Sub or
   ''' Return, so a later stage always sees input that passed every earlier stage. A failed register
   ''' write is different: it only shows a message, and the handler still runs the port cleanup and
   ''' hides the dialog.
   ''' </summary>
   Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button1.Click, btnProgramDeviceSettings2.Click

        ' Shared loop counter. It is reused by the four 1-to-4 address loops, the four device-5
        ' address loops, the copy into regs2 and the device-window loop, so a later loop
        ' overwrites whatever an earlier loop left in it.
        Dim i As Integer
        ' Running total of simulated registers. It is built twice: first for input plus holding
        ' registers against the 720 limit, then reset and rebuilt for discrete plus coil registers
        ' against the 1024 limit.
        Dim sim_reg_qty As Integer
        ' Holds the already scaled subtotal of the first register kind in each pair (input, then
        ' discrete). The code can then take the second kind's contribution as sim_reg_qty minus
        ' this value and scale only that part by the device count.
        Dim sim_reg_qty_guess As Integer
        ' Result code from the WSMBS control. Each Open and WriteUserDefinedRegisters call is
        ' compared with Result.OK, and GetLastErrorString supplies the message text when it
        ' differs.
        Dim res As Result
        ' Despite its name, this is True when the port chosen in cmbComPort equals the parent's
        ' stored DeviceComPort. It is False when the port differs or when no port has been stored
        ' yet. The port-opening branches and the final cleanup both depend on this reading.
        Dim lastCOMchanged As Boolean
        ' Accepts any number of leading zeros followed by one to three digits, after Trim. "0042"
        ' matches and becomes 42. "1000" fails because four significant digits cannot fit \d{1,3}.
        ' "0000" matches because [0]* takes three zeros and \d takes the last one, so the separate
        ' numeric test below is still needed to reject zero and values 256 to 999.
        Dim myRegex As New Regex("^[0]*\d{1,3}$")

        '==== set 1 to 4 device Modbus ID ==================
        If myRegex.IsMatch(Trim(txtModbusID1.Text)) = False Then
            ' Every rejection in this handler follows the same pattern: show a message, select the
            ' box's text, focus the box, paint it yellow, then leave. The user lands on the bad
            ' field with its content ready to overwrite.
            MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
            txtModbusID1.SelectAll()
            txtModbusID1.Focus()
            txtModbusID1.BackColor = Color.Yellow
            Exit Sub
        Else
            ' The regex alone lets through 0 and 256 to 999. For example "300" passes the pattern
            ' but is rejected here. The check uses CInt on the untrimmed text, but it runs only
            ' after the pattern has matched the trimmed text.
            If CInt(txtModbusID1.Text) > 255 OrElse CInt(txtModbusID1.Text) = 0 Then
                MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                txtModbusID1.SelectAll()
                txtModbusID1.Focus()
                txtModbusID1.BackColor = Color.Yellow
                Exit Sub
            Else
                ' A valid entry gets the normal window colour back, so yellow left over from an
                ' earlier failed attempt disappears once the field is corrected.
                txtModbusID1.BackColor = System.Drawing.SystemColors.Window
            End If
        End If

        ' cmbDeviceQty.SelectedIndex is the device count minus one: index 0 means one device,
        ' index 4 means five. Each nested block below checks one more ID only when the chosen
        ' count reaches it. Index 2 checks IDs 1, 2 and 3, and leaves IDs 4 and 5 unread.
        If cmbDeviceQty.SelectedIndex <> 0 Then
            If myRegex.IsMatch(Trim(txtModbusID2.Text)) = False Then
                MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                txtModbusID2.SelectAll()
                txtModbusID2.Focus()
                txtModbusID2.BackColor = Color.Yellow
                Exit Sub
            Else
                If CInt(txtModbusID2.Text) > 255 OrElse CInt(txtModbusID2.Text) = 0 Then
                    MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                    txtModbusID2.SelectAll()
                    txtModbusID2.Focus()
                    txtModbusID2.BackColor = Color.Yellow
                    Exit Sub
                Else
                    ' Duplicate test. Each newly checked ID is compared with every ID checked
                    ' before it, so once this ladder completes, all active IDs are pairwise
                    ' different. ID2 needs one comparison, ID3 two, ID4 three and ID5 four.
                    If CInt(txtModbusID1.Text) = CInt(txtModbusID2.Text) Then
                        MsgBox("Modbus ID2 is equal to Modbus ID1, Please use different number ", , "Mod bus ID")
                        txtModbusID2.SelectAll()
                        txtModbusID2.Focus()
                        txtModbusID2.BackColor = Color.Yellow
                        Exit Sub
                    End If
                    ' The neutral colour is restored only after both the range test and the
                    ' duplicate test have passed.
                    txtModbusID2.BackColor = System.Drawing.SystemColors.Window
                End If
            End If
            ' Entered only when at least three devices are chosen. Index 1 stops the ladder here,
            ' after IDs 1 and 2.
            If cmbDeviceQty.SelectedIndex <> 1 Then
                If myRegex.IsMatch(Trim(txtModbusID3.Text)) = False Then
                    MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                    txtModbusID3.SelectAll()
                    txtModbusID3.Focus()
                    txtModbusID3.BackColor = Color.Yellow
                    Exit Sub
                Else
                    If CInt(txtModbusID3.Text) > 255 OrElse CInt(txtModbusID3.Text) = 0 Then
                        MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                        txtModbusID3.SelectAll()
                        txtModbusID3.Focus()
                        txtModbusID3.BackColor = Color.Yellow
                        Exit Sub
                    Else
                        ' ID3 is compared first with ID2, then with ID1. If both clash, the
                        ' message names ID2, because the nearer earlier ID is always tested first.
                        If CInt(txtModbusID2.Text) = CInt(txtModbusID3.Text) Then
                            MsgBox("Modbus ID3 is equal to Modbus ID2, Please use different number ", , "Mod bus ID")
                            txtModbusID3.SelectAll()
                            txtModbusID3.Focus()
                            txtModbusID3.BackColor = Color.Yellow
                            Exit Sub
                        End If
                        If CInt(txtModbusID1.Text) = CInt(txtModbusID3.Text) Then
                            MsgBox("Modbus ID3 is equal to Modbus ID1, Please use different number ", , "Mod bus ID")
                            txtModbusID3.SelectAll()
                            txtModbusID3.Focus()
                            txtModbusID3.BackColor = Color.Yellow
                            Exit Sub
                        End If
                        txtModbusID3.BackColor = System.Drawing.SystemColors.Window
                    End If
                End If
                ' Entered only for four or more devices (index 3 or 4). ID4 is then checked for
                ' range and against IDs 3, 2 and 1 in that order.
                If cmbDeviceQty.SelectedIndex <> 2 Then
                    If myRegex.IsMatch(Trim(txtModbusID4.Text)) = False Then
                        MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                        txtModbusID4.SelectAll()
                        txtModbusID4.Focus()
                        txtModbusID4.BackColor = Color.Yellow
                        Exit Sub
                    Else
                        If CInt(txtModbusID4.Text) > 255 OrElse CInt(txtModbusID4.Text) = 0 Then
                            MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                            txtModbusID4.SelectAll()
                            txtModbusID4.Focus()
                            txtModbusID4.BackColor = Color.Yellow
                            Exit Sub
                        Else
                            If CInt(txtModbusID3.Text) = CInt(txtModbusID4.Text) Then
                                MsgBox("Modbus ID4 is equal to Modbus ID3, Please use different number ", , "Mod bus ID")
                                txtModbusID4.SelectAll()
                                txtModbusID4.Focus()
                                txtModbusID4.BackColor = Color.Yellow
                                Exit Sub
                            End If
                            If CInt(txtModbusID2.Text) = CInt(txtModbusID4.Text) Then
                                MsgBox("Modbus ID4 is equal to Modbus ID2, Please use different number ", , "Mod bus ID")
                                txtModbusID4.SelectAll()
                                txtModbusID4.Focus()
                                txtModbusID4.BackColor = Color.Yellow
                                Exit Sub
                            End If
                            If CInt(txtModbusID1.Text) = CInt(txtModbusID4.Text) Then
                                MsgBox("Modbus ID4 is equal to Modbus ID1, Please use different number ", , "Mod bus ID")
                                txtModbusID4.SelectAll()
                                txtModbusID4.Focus()
                                txtModbusID4.BackColor = Color.Yellow
                                Exit Sub
                            End If
                            txtModbusID4.BackColor = System.Drawing.SystemColors.Window
                        End If
                    End If
                    ' Reached only when SelectedIndex is 4, the five-device case. A selection
                    ' beyond index 4, if the combo held one, would follow this same path.
                    If cmbDeviceQty.SelectedIndex <> 3 Then
                        If myRegex.IsMatch(Trim(txtModbusID5.Text)) = False Then
                            MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                            txtModbusID5.SelectAll()
                            txtModbusID5.Focus()
                            txtModbusID5.BackColor = Color.Yellow
                            Exit Sub
                        Else
                            If CInt(txtModbusID5.Text) > 255 OrElse CInt(txtModbusID5.Text) = 0 Then
                                MsgBox("Please use 1 to 255 decimal number", , "Mod bus ID")
                                txtModbusID5.SelectAll()
                                txtModbusID5.Focus()
                                txtModbusID5.BackColor = Color.Yellow
                                Exit Sub
                            Else
                                If CInt(txtModbusID4.Text) = CInt(txtModbusID5.Text) Then
                                    MsgBox("Modbus ID5 is equal to Modbus ID4, Please use different number ", , "Mod bus ID")
                                    txtModbusID5.SelectAll()
                                    txtModbusID5.Focus()
                                    txtModbusID5.BackColor = Color.Yellow
                                    Exit Sub
                                End If
                                If CInt(txtModbusID3.Text) = CInt(txtModbusID5.Text) Then
                                    MsgBox("Modbus ID5 is equal to Modbus ID3, Please use different number ", , "Mod bus ID")
                                    txtModbusID5.SelectAll()
                                    txtModbusID5.Focus()
                                    txtModbusID5.BackColor = Color.Yellow
                                    Exit Sub
                                End If
                                If CInt(txtModbusID2.Text) = CInt(txtModbusID5.Text) Then
                                    MsgBox("Modbus ID5 is equal to Modbus ID2, Please use different number ", , "Mod bus ID")
                                    txtModbusID5.SelectAll()
                                    txtModbusID5.Focus()
                                    txtModbusID5.BackColor = Color.Yellow
                                    Exit Sub
                                End If
                                If CInt(txtModbusID1.Text) = CInt(txtModbusID5.Text) Then
                                    MsgBox("Modbus ID5 is equal to Modbus ID1, Please use different number ", , "Mod bus ID")
                                    txtModbusID5.SelectAll()
                                    txtModbusID5.Focus()
                                    txtModbusID5.BackColor = Color.Yellow
                                    Exit Sub
                                End If
                                txtModbusID5.BackColor = System.Drawing.SystemColors.Window
                            End If
                        End If
                    End If
                End If
            End If
        End If

        '==== set 1 to 4 device Input register address ========

        Dim txtArrA() As Object                      'FOR WRITE ADRESS 1 TO 4 DEVCIE, 用于节约代码行数的循环变量
        ' Both arrays hold Object so the same loop can take any group of text boxes. txtArrA takes
        ' the start-address boxes and txtArrB the matching end-address boxes of the current group.
        ' Both are refilled for each of the eight groups below.
        Dim txtArrB() As Object

        ' ReDim(10) gives eleven slots, 0 to 10. Slot 0 stays unused, so slot n holds range row n
        ' and the loop index lines up with the combo's count.
        ReDim txtArrA(10)
        ReDim txtArrB(10)

        ' Row n of the input-register group for devices 1 to 4 goes into slot n. The combo
        ' cmbQTYInputReg_1to4 says how many of these ten rows are active.
        txtArrA(1) = txtInputStart1_1to4
        txtArrA(2) = txtInputStart2_1to4
        txtArrA(3) = txtInputStart3_1to4
        txtArrA(4) = txtInputStart4_1to4
        txtArrA(5) = txtInputStart5_1to4
        txtArrA(6) = txtInputStart6_1to4
        txtArrA(7) = txtInputStart7_1to4
        txtArrA(8) = txtInputStart8_1to4
        txtArrA(9) = txtInputStart9_1to4
        txtArrA(10) = txtInputStart10_1to4

        txtArrB(1) = txtInputEnd1_1to4
        txtArrB(2) = txtInputEnd2_1to4
        txtArrB(3) = txtInputEnd3_1to4
        txtArrB(4) = txtInputEnd4_1to4
        txtArrB(5) = txtInputEnd5_1to4
        txtArrB(6) = txtInputEnd6_1to4
        txtArrB(7) = txtInputEnd7_1to4
        txtArrB(8) = txtInputEnd8_1to4
        txtArrB(9) = txtInputEnd9_1to4
        txtArrB(10) = txtInputEnd10_1to4

        ' SelectedIndex is the number of active ranges. Zero, or -1 with nothing selected, skips
        ' validation entirely. For 3, rows 1, 2 and 3 are checked, and rows 4 to 10 are ignored
        ' whatever they contain.
        If (cmbQTYInputReg_1to4.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYInputReg_1to4.SelectedIndex
                ' The Boolean argument tells the helper whether it gets a start box (True) or an
                ' end box (False), and i tells it which row. The handler stops at the first False,
                ' so later rows and groups are not checked until this one is fixed.
                If Verify_ReadAddress_1to4(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_ReadAddress_1to4(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If

        '==== set  1 to 4 device holding register address ========
        txtArrA(1) = txtHoldingStart1_1to4
        ' The same two arrays are overwritten with the holding-register boxes for devices 1 to 4.
        ' The input-register references stored before are no longer needed, because those rows
        ' were fully validated above.
        txtArrA(2) = txtHoldingStart2_1to4
        txtArrA(3) = txtHoldingStart3_1to4
        txtArrA(4) = txtHoldingStart4_1to4
        txtArrA(5) = txtHoldingStart5_1to4
        txtArrA(6) = txtHoldingStart6_1to4
        txtArrA(7) = txtHoldingStart7_1to4
        txtArrA(8) = txtHoldingStart8_1to4
        txtArrA(9) = txtHoldingStart9_1to4
        txtArrA(10) = txtHoldingStart10_1to4

        txtArrB(1) = txtHoldingEnd1_1to4
        txtArrB(2) = txtHoldingEnd2_1to4
        txtArrB(3) = txtHoldingEnd3_1to4
        txtArrB(4) = txtHoldingEnd4_1to4
        txtArrB(5) = txtHoldingEnd5_1to4
        txtArrB(6) = txtHoldingEnd6_1to4
        txtArrB(7) = txtHoldingEnd7_1to4
        txtArrB(8) = txtHoldingEnd8_1to4
        txtArrB(9) = txtHoldingEnd9_1to4
        txtArrB(10) = txtHoldingEnd10_1to4

        ' Holding ranges go through Verify_WriteAddress_1to4 rather than the read helper. Each
        ' register kind has its own Verify_ function, so the rules for each kind live in that
        ' function and not here.
        If (cmbQTYHoldingReg_1to4.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYHoldingReg_1to4.SelectedIndex
                If Verify_WriteAddress_1to4(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_WriteAddress_1to4(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If

        '==== set 1 to 4 device discrete input register address ========

        txtArrA(1) = txtDiscreteStart1_1to4
        ' Discrete-input rows for devices 1 to 4 are loaded the same way, slot n for row n.
        txtArrA(2) = txtDiscreteStart2_1to4
        txtArrA(3) = txtDiscreteStart3_1to4
        txtArrA(4) = txtDiscreteStart4_1to4
        txtArrA(5) = txtDiscreteStart5_1to4
        txtArrA(6) = txtDiscreteStart6_1to4
        txtArrA(7) = txtDiscreteStart7_1to4
        txtArrA(8) = txtDiscreteStart8_1to4
        txtArrA(9) = txtDiscreteStart9_1to4
        txtArrA(10) = txtDiscreteStart10_1to4

        txtArrB(1) = txtDiscreteEnd1_1to4
        txtArrB(2) = txtDiscreteEnd2_1to4
        txtArrB(3) = txtDiscreteEnd3_1to4
        txtArrB(4) = txtDiscreteEnd4_1to4
        txtArrB(5) = txtDiscreteEnd5_1to4
        txtArrB(6) = txtDiscreteEnd6_1to4
        txtArrB(7) = txtDiscreteEnd7_1to4
        txtArrB(8) = txtDiscreteEnd8_1to4
        txtArrB(9) = txtDiscreteEnd9_1to4
        txtArrB(10) = txtDiscreteEnd10_1to4

        ' The count comes from cmbQTYDiscreteReg_1to4, and only that many rows are passed to
        ' Verify_DiscreteAddress_1to4, start box then end box.
        If (cmbQTYDiscreteReg_1to4.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYDiscreteReg_1to4.SelectedIndex
                If Verify_DiscreteAddress_1to4(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_DiscreteAddress_1to4(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If

        '==== set 1 to 4 device coil register address ========

        txtArrA(1) = txtCoilStart1_1to4
        ' Coil rows for devices 1 to 4 take the last turn of the shared arrays for this device
        ' set.
        txtArrA(2) = txtCoilStart2_1to4
        txtArrA(3) = txtCoilStart3_1to4
        txtArrA(4) = txtCoilStart4_1to4
        txtArrA(5) = txtCoilStart5_1to4
        txtArrA(6) = txtCoilStart6_1to4
        txtArrA(7) = txtCoilStart7_1to4
        txtArrA(8) = txtCoilStart8_1to4
        txtArrA(9) = txtCoilStart9_1to4
        txtArrA(10) = txtCoilStart10_1to4

        txtArrB(1) = txtCoilEnd1_1to4
        txtArrB(2) = txtCoilEnd2_1to4
        txtArrB(3) = txtCoilEnd3_1to4
        txtArrB(4) = txtCoilEnd4_1to4
        txtArrB(5) = txtCoilEnd5_1to4
        txtArrB(6) = txtCoilEnd6_1to4
        txtArrB(7) = txtCoilEnd7_1to4
        txtArrB(8) = txtCoilEnd8_1to4
        txtArrB(9) = txtCoilEnd9_1to4
        txtArrB(10) = txtCoilEnd10_1to4

        ' Coil ranges are validated last among the 1-to-4 groups. A coil error is therefore
        ' reported only after all input, holding and discrete rows have passed.
        If (cmbQTYCoilReg_1to4.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYCoilReg_1to4.SelectedIndex
                If Verify_CoilAddress_1to4(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_CoilAddress_1to4(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If



        '==== set 5 device Input register address ========


        txtArrA(1) = txtInputStart1_5
        ' The device-5 groups use their own text boxes, combos and Verify_..._5 helpers. They are
        ' validated whatever cmbDeviceQty says, so a bad device-5 row blocks programming even when
        ' fewer than five devices are chosen. The count further down uses these rows only in the
        ' five-device case.
        txtArrA(2) = txtInputStart2_5
        txtArrA(3) = txtInputStart3_5
        txtArrA(4) = txtInputStart4_5
        txtArrA(5) = txtInputStart5_5
        txtArrA(6) = txtInputStart6_5
        txtArrA(7) = txtInputStart7_5
        txtArrA(8) = txtInputStart8_5
        txtArrA(9) = txtInputStart9_5
        txtArrA(10) = txtInputStart10_5

        txtArrB(1) = txtInputEnd1_5
        txtArrB(2) = txtInputEnd2_5
        txtArrB(3) = txtInputEnd3_5
        txtArrB(4) = txtInputEnd4_5
        txtArrB(5) = txtInputEnd5_5
        txtArrB(6) = txtInputEnd6_5
        txtArrB(7) = txtInputEnd7_5
        txtArrB(8) = txtInputEnd8_5
        txtArrB(9) = txtInputEnd9_5
        txtArrB(10) = txtInputEnd10_5

        ' Device-5 input ranges. As above, the combo index is the number of active rows.
        If (cmbQTYInputReg_5.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYInputReg_5.SelectedIndex
                If Verify_ReadAddress_5(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_ReadAddress_5(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If

        '==== set 5 device holding register address ========
        txtArrA(1) = txtHoldingStart1_5
        ' Device-5 holding-register boxes replace the input boxes in the shared arrays.
        txtArrA(2) = txtHoldingStart2_5
        txtArrA(3) = txtHoldingStart3_5
        txtArrA(4) = txtHoldingStart4_5
        txtArrA(5) = txtHoldingStart5_5
        txtArrA(6) = txtHoldingStart6_5
        txtArrA(7) = txtHoldingStart7_5
        txtArrA(8) = txtHoldingStart8_5
        txtArrA(9) = txtHoldingStart9_5
        txtArrA(10) = txtHoldingStart10_5


        txtArrB(1) = txtHoldingEnd1_5
        txtArrB(2) = txtHoldingEnd2_5
        txtArrB(3) = txtHoldingEnd3_5
        txtArrB(4) = txtHoldingEnd4_5
        txtArrB(5) = txtHoldingEnd5_5
        txtArrB(6) = txtHoldingEnd6_5
        txtArrB(7) = txtHoldingEnd7_5
        txtArrB(8) = txtHoldingEnd8_5
        txtArrB(9) = txtHoldingEnd9_5
        txtArrB(10) = txtHoldingEnd10_5

        ' Validated with Verify_WriteAddress_5, the device-5 counterpart of the holding check.
        If (cmbQTYHoldingReg_5.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYHoldingReg_5.SelectedIndex
                If Verify_WriteAddress_5(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_WriteAddress_5(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If

        '==== set 5 device discrete input register address ========


        txtArrA(1) = txtDiscreteStart1_5
        ' Device-5 discrete-input boxes are loaded into slots 1 to 10.
        txtArrA(2) = txtDiscreteStart2_5
        txtArrA(3) = txtDiscreteStart3_5
        txtArrA(4) = txtDiscreteStart4_5
        txtArrA(5) = txtDiscreteStart5_5
        txtArrA(6) = txtDiscreteStart6_5
        txtArrA(7) = txtDiscreteStart7_5
        txtArrA(8) = txtDiscreteStart8_5
        txtArrA(9) = txtDiscreteStart9_5
        txtArrA(10) = txtDiscreteStart10_5

        txtArrB(1) = txtDiscreteEnd1_5
        txtArrB(2) = txtDiscreteEnd2_5
        txtArrB(3) = txtDiscreteEnd3_5
        txtArrB(4) = txtDiscreteEnd4_5
        txtArrB(5) = txtDiscreteEnd5_5
        txtArrB(6) = txtDiscreteEnd6_5
        txtArrB(7) = txtDiscreteEnd7_5
        txtArrB(8) = txtDiscreteEnd8_5
        txtArrB(9) = txtDiscreteEnd9_5
        txtArrB(10) = txtDiscreteEnd10_5


        ' Device-5 discrete ranges use Verify_DiscreteAddress_5.
        If (cmbQTYDiscreteReg_5.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYDiscreteReg_5.SelectedIndex
                If Verify_DiscreteAddress_5(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_DiscreteAddress_5(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If

        '==== set 5 device coil register address ========


        txtArrA(1) = txtCoilStart1_5
        ' Device-5 coil boxes are the last group loaded into the shared arrays.
        txtArrA(2) = txtCoilStart2_5
        txtArrA(3) = txtCoilStart3_5
        txtArrA(4) = txtCoilStart4_5
        txtArrA(5) = txtCoilStart5_5
        txtArrA(6) = txtCoilStart6_5
        txtArrA(7) = txtCoilStart7_5
        txtArrA(8) = txtCoilStart8_5
        txtArrA(9) = txtCoilStart9_5
        txtArrA(10) = txtCoilStart10_5

        txtArrB(1) = txtCoilEnd1_5
        txtArrB(2) = txtCoilEnd2_5
        txtArrB(3) = txtCoilEnd3_5
        txtArrB(4) = txtCoilEnd4_5
        txtArrB(5) = txtCoilEnd5_5
        txtArrB(6) = txtCoilEnd6_5
        txtArrB(7) = txtCoilEnd7_5
        txtArrB(8) = txtCoilEnd8_5
        txtArrB(9) = txtCoilEnd9_5
        txtArrB(10) = txtCoilEnd10_5


        ' After this loop every active range of all eight groups has passed its Verify_ helper.
        ' The count stage below reads exactly those rows, using the same combos to decide how
        ' many.
        If (cmbQTYCoilReg_5.SelectedIndex >= 1) Then
            For i = 1 To cmbQTYCoilReg_5.SelectedIndex
                If Verify_CoilAddress_5(txtArrA(i), True, i) = False Then Exit Sub   'verify start address
                If Verify_CoilAddress_5(txtArrB(i), False, i) = False Then Exit Sub  'verify end address
            Next
        End If
        '检查模拟寄存器数
        sim_reg_qty = 0
        ' Each Case adds the inclusive size of the first n ranges, where n is the combo index, so
        ' the total is the sum over active rows of end - start + 1. With two rows 100-109 and
        ' 200-204, the subtotal is 10 + 5 = 15. Rows beyond n are never parsed. An index of -1
        ' matches no Case and adds nothing.
        Select Case cmbQTYInputReg_1to4.SelectedIndex
            ' Zero active ranges add nothing. This Case keeps the Select explicit for the empty
            ' group.
            Case 0
                sim_reg_qty = sim_reg_qty + 0
            Case 1
                ' The + 1 makes the count inclusive. A range whose start and end are both 40
                ' counts as one register, and 40 to 49 counts as ten. An end smaller than its
                ' start would make the sum smaller here.
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
            Case 2
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
            Case 3
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
            Case 4
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
            Case 5
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_1to4.Text) - CInt(txtInputStart5_1to4.Text) + 1
            Case 6
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_1to4.Text) - CInt(txtInputStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_1to4.Text) - CInt(txtInputStart6_1to4.Text) + 1
            Case 7
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_1to4.Text) - CInt(txtInputStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_1to4.Text) - CInt(txtInputStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_1to4.Text) - CInt(txtInputStart7_1to4.Text) + 1
            Case 8
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_1to4.Text) - CInt(txtInputStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_1to4.Text) - CInt(txtInputStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_1to4.Text) - CInt(txtInputStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd8_1to4.Text) - CInt(txtInputStart8_1to4.Text) + 1
            Case 9
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_1to4.Text) - CInt(txtInputStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_1to4.Text) - CInt(txtInputStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_1to4.Text) - CInt(txtInputStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd8_1to4.Text) - CInt(txtInputStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd9_1to4.Text) - CInt(txtInputStart9_1to4.Text) + 1
            Case 10
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_1to4.Text) - CInt(txtInputStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_1to4.Text) - CInt(txtInputStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_1to4.Text) - CInt(txtInputStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_1to4.Text) - CInt(txtInputStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_1to4.Text) - CInt(txtInputStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_1to4.Text) - CInt(txtInputStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_1to4.Text) - CInt(txtInputStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd8_1to4.Text) - CInt(txtInputStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd9_1to4.Text) - CInt(txtInputStart9_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtInputEnd10_1to4.Text) - CInt(txtInputStart10_1to4.Text) + 1
        End Select
        ' The 1-to-4 ranges apply to each of devices 1 to 4, while device 5 has its own ranges.
        ' For five devices (index 4 or more), the shared subtotal is multiplied by 4 and the
        ' device-5 ranges are added once.
        If cmbDeviceQty.SelectedIndex >= 4 Then
            ' For example, a shared input subtotal of 15 becomes 60 for four devices. The device-5
            ' Select below then adds that device's own ranges.
            sim_reg_qty = sim_reg_qty * 4
            ' Same inclusive summing as above, applied to the device-5 input rows chosen by
            ' cmbQTYInputReg_5.
            Select Case cmbQTYInputReg_5.SelectedIndex
                Case 0
                    sim_reg_qty = sim_reg_qty + 0
                Case 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                Case 2
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                Case 3
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                Case 4
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                Case 5
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_5.Text) - CInt(txtInputStart5_5.Text) + 1
                Case 6
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_5.Text) - CInt(txtInputStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_5.Text) - CInt(txtInputStart6_5.Text) + 1
                Case 7
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_5.Text) - CInt(txtInputStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_5.Text) - CInt(txtInputStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_5.Text) - CInt(txtInputStart7_5.Text) + 1
                Case 8
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_5.Text) - CInt(txtInputStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_5.Text) - CInt(txtInputStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_5.Text) - CInt(txtInputStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd8_5.Text) - CInt(txtInputStart8_5.Text) + 1
                Case 9
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_5.Text) - CInt(txtInputStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_5.Text) - CInt(txtInputStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_5.Text) - CInt(txtInputStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd8_5.Text) - CInt(txtInputStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd9_5.Text) - CInt(txtInputStart9_5.Text) + 1
                Case 10
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd1_5.Text) - CInt(txtInputStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd2_5.Text) - CInt(txtInputStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd3_5.Text) - CInt(txtInputStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd4_5.Text) - CInt(txtInputStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd5_5.Text) - CInt(txtInputStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd6_5.Text) - CInt(txtInputStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd7_5.Text) - CInt(txtInputStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd8_5.Text) - CInt(txtInputStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd9_5.Text) - CInt(txtInputStart9_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtInputEnd10_5.Text) - CInt(txtInputStart10_5.Text) + 1
            End Select
        Else
            ' With one to four devices, the shared subtotal is scaled by the device count,
            ' SelectedIndex + 1. A subtotal of 15 with index 2 gives 45, and the device-5 rows are
            ' not counted.
            sim_reg_qty = sim_reg_qty * (cmbDeviceQty.SelectedIndex + 1)
        End If
        ' Snapshot of the scaled input total. Holding ranges are now added on top, and this
        ' snapshot lets the code scale only the holding part afterwards.
        sim_reg_qty_guess = sim_reg_qty

        ' Adds the holding ranges for devices 1 to 4, unscaled, to the already scaled input total.
        ' The scaling is corrected after the Select.
        Select Case cmbQTYHoldingReg_1to4.SelectedIndex
            Case 0
                sim_reg_qty = sim_reg_qty + 0
            Case 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
            Case 2
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
            Case 3
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
            Case 4
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
            Case 5
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_1to4.Text) - CInt(txtHoldingStart5_1to4.Text) + 1
            Case 6
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_1to4.Text) - CInt(txtHoldingStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_1to4.Text) - CInt(txtHoldingStart6_1to4.Text) + 1
            Case 7
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_1to4.Text) - CInt(txtHoldingStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_1to4.Text) - CInt(txtHoldingStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_1to4.Text) - CInt(txtHoldingStart7_1to4.Text) + 1
            Case 8
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_1to4.Text) - CInt(txtHoldingStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_1to4.Text) - CInt(txtHoldingStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_1to4.Text) - CInt(txtHoldingStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd8_1to4.Text) - CInt(txtHoldingStart8_1to4.Text) + 1
            Case 9
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_1to4.Text) - CInt(txtHoldingStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_1to4.Text) - CInt(txtHoldingStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_1to4.Text) - CInt(txtHoldingStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd8_1to4.Text) - CInt(txtHoldingStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd9_1to4.Text) - CInt(txtHoldingStart9_1to4.Text) + 1
            Case 10
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_1to4.Text) - CInt(txtHoldingStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_1to4.Text) - CInt(txtHoldingStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_1to4.Text) - CInt(txtHoldingStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_1to4.Text) - CInt(txtHoldingStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_1to4.Text) - CInt(txtHoldingStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_1to4.Text) - CInt(txtHoldingStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_1to4.Text) - CInt(txtHoldingStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd8_1to4.Text) - CInt(txtHoldingStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd9_1to4.Text) - CInt(txtHoldingStart9_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd10_1to4.Text) - CInt(txtHoldingStart10_1to4.Text) + 1
        End Select

        ' Five-device case: sim_reg_qty minus the snapshot is the raw holding subtotal, which is
        ' scaled by 4 and put back on the snapshot. With snapshot 60 and 20 holding registers: 60
        ' + 20 * 4 = 140. The device-5 holding ranges are then added once.
        If cmbDeviceQty.SelectedIndex >= 4 Then
            sim_reg_qty = sim_reg_qty_guess + (sim_reg_qty - sim_reg_qty_guess) * 4
            ' Device-5 holding rows are added without scaling, because they belong to that device
            ' alone.
            Select Case cmbQTYHoldingReg_5.SelectedIndex
                Case 0
                    sim_reg_qty = sim_reg_qty + 0
                Case 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                Case 2
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                Case 3
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                Case 4
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                Case 5
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_5.Text) - CInt(txtHoldingStart5_5.Text) + 1
                Case 6
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_5.Text) - CInt(txtHoldingStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_5.Text) - CInt(txtHoldingStart6_5.Text) + 1
                Case 7
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_5.Text) - CInt(txtHoldingStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_5.Text) - CInt(txtHoldingStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_5.Text) - CInt(txtHoldingStart7_5.Text) + 1
                Case 8
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_5.Text) - CInt(txtHoldingStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_5.Text) - CInt(txtHoldingStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_5.Text) - CInt(txtHoldingStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd8_5.Text) - CInt(txtHoldingStart8_5.Text) + 1
                Case 9
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_5.Text) - CInt(txtHoldingStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_5.Text) - CInt(txtHoldingStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_5.Text) - CInt(txtHoldingStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd8_5.Text) - CInt(txtHoldingStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd9_5.Text) - CInt(txtHoldingStart9_5.Text) + 1
                Case 10
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd1_5.Text) - CInt(txtHoldingStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd2_5.Text) - CInt(txtHoldingStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd3_5.Text) - CInt(txtHoldingStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd4_5.Text) - CInt(txtHoldingStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd5_5.Text) - CInt(txtHoldingStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd6_5.Text) - CInt(txtHoldingStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd7_5.Text) - CInt(txtHoldingStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd8_5.Text) - CInt(txtHoldingStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd9_5.Text) - CInt(txtHoldingStart9_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtHoldingEnd10_5.Text) - CInt(txtHoldingStart10_5.Text) + 1
            End Select
        Else
            ' Fewer than five devices: only the holding part is multiplied by the device count.
            ' With snapshot 45, holding 20 and three devices: 45 + 20 * 3 = 105.
            sim_reg_qty = sim_reg_qty_guess + (sim_reg_qty - sim_reg_qty_guess) * (cmbDeviceQty.SelectedIndex + 1)
        End If

        ' Combined input plus holding count across all active devices must not exceed 720. Exactly
        ' 720 passes, 721 is rejected. Nothing has been opened or written yet, so leaving here
        ' changes no state.
        If sim_reg_qty > 720 Then
            MsgBox("Total Quantities of Read and write Register are over 720, please decrease simulated read/write registers", MsgBoxStyle.Critical, "Too many Register Error")
            ' Return in a Sub leaves just like Exit Sub. No field is highlighted, because the
            ' excess comes from the combined ranges and no single box is at fault.
            Return
        End If

        '检查离散和线圈寄存器
        sim_reg_qty = 0
        ' The counter was reset to zero just above. Discrete ranges for devices 1 to 4 now play
        ' the role the input ranges played in the first count.
        Select Case cmbQTYDiscreteReg_1to4.SelectedIndex
            Case 0
                sim_reg_qty = sim_reg_qty + 0
            Case 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
            Case 2
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
            Case 3
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
            Case 4
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
            Case 5
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_1to4.Text) - CInt(txtDiscreteStart5_1to4.Text) + 1
            Case 6
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_1to4.Text) - CInt(txtDiscreteStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_1to4.Text) - CInt(txtDiscreteStart6_1to4.Text) + 1
            Case 7
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_1to4.Text) - CInt(txtDiscreteStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_1to4.Text) - CInt(txtDiscreteStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_1to4.Text) - CInt(txtDiscreteStart7_1to4.Text) + 1
            Case 8
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_1to4.Text) - CInt(txtDiscreteStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_1to4.Text) - CInt(txtDiscreteStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_1to4.Text) - CInt(txtDiscreteStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd8_1to4.Text) - CInt(txtDiscreteStart8_1to4.Text) + 1
            Case 9
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_1to4.Text) - CInt(txtDiscreteStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_1to4.Text) - CInt(txtDiscreteStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_1to4.Text) - CInt(txtDiscreteStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd8_1to4.Text) - CInt(txtDiscreteStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd9_1to4.Text) - CInt(txtDiscreteStart9_1to4.Text) + 1
            Case 10
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_1to4.Text) - CInt(txtDiscreteStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_1to4.Text) - CInt(txtDiscreteStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_1to4.Text) - CInt(txtDiscreteStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_1to4.Text) - CInt(txtDiscreteStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_1to4.Text) - CInt(txtDiscreteStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_1to4.Text) - CInt(txtDiscreteStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_1to4.Text) - CInt(txtDiscreteStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd8_1to4.Text) - CInt(txtDiscreteStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd9_1to4.Text) - CInt(txtDiscreteStart9_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd10_1to4.Text) - CInt(txtDiscreteStart10_1to4.Text) + 1
        End Select

        ' Same scaling as the input count: the shared discrete subtotal is multiplied by 4 with
        ' five devices, otherwise by SelectedIndex + 1.
        If cmbDeviceQty.SelectedIndex >= 4 Then
            sim_reg_qty = sim_reg_qty * 4
            Select Case cmbQTYDiscreteReg_5.SelectedIndex
                Case 0
                    sim_reg_qty = sim_reg_qty + 0
                Case 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                Case 2
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                Case 3
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                Case 4
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                Case 5
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_5.Text) - CInt(txtDiscreteStart5_5.Text) + 1
                Case 6
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_5.Text) - CInt(txtDiscreteStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_5.Text) - CInt(txtDiscreteStart6_5.Text) + 1
                Case 7
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_5.Text) - CInt(txtDiscreteStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_5.Text) - CInt(txtDiscreteStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_5.Text) - CInt(txtDiscreteStart7_5.Text) + 1
                Case 8
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_5.Text) - CInt(txtDiscreteStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_5.Text) - CInt(txtDiscreteStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_5.Text) - CInt(txtDiscreteStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd8_5.Text) - CInt(txtDiscreteStart8_5.Text) + 1
                Case 9
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_5.Text) - CInt(txtDiscreteStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_5.Text) - CInt(txtDiscreteStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_5.Text) - CInt(txtDiscreteStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd8_5.Text) - CInt(txtDiscreteStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd9_5.Text) - CInt(txtDiscreteStart9_5.Text) + 1
                Case 10
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd1_5.Text) - CInt(txtDiscreteStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd2_5.Text) - CInt(txtDiscreteStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd3_5.Text) - CInt(txtDiscreteStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd4_5.Text) - CInt(txtDiscreteStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd5_5.Text) - CInt(txtDiscreteStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd6_5.Text) - CInt(txtDiscreteStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd7_5.Text) - CInt(txtDiscreteStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd8_5.Text) - CInt(txtDiscreteStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd9_5.Text) - CInt(txtDiscreteStart9_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtDiscreteEnd10_5.Text) - CInt(txtDiscreteStart10_5.Text) + 1
            End Select
        Else
            sim_reg_qty = sim_reg_qty * (cmbDeviceQty.SelectedIndex + 1)
        End If
        ' Snapshot of the scaled discrete total, so the coil part can be isolated and scaled on
        ' its own.
        sim_reg_qty_guess = sim_reg_qty

        ' Coil ranges for devices 1 to 4 are added raw on top of the scaled discrete total.
        Select Case cmbQTYCoilReg_1to4.SelectedIndex
            Case 0
                sim_reg_qty = sim_reg_qty + 0
            Case 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
            Case 2
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
            Case 3
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
            Case 4
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
            Case 5
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_1to4.Text) - CInt(txtCoilStart5_1to4.Text) + 1
            Case 6
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_1to4.Text) - CInt(txtCoilStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_1to4.Text) - CInt(txtCoilStart6_1to4.Text) + 1
            Case 7
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_1to4.Text) - CInt(txtCoilStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_1to4.Text) - CInt(txtCoilStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_1to4.Text) - CInt(txtCoilStart7_1to4.Text) + 1
            Case 8
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_1to4.Text) - CInt(txtCoilStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_1to4.Text) - CInt(txtCoilStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_1to4.Text) - CInt(txtCoilStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd8_1to4.Text) - CInt(txtCoilStart8_1to4.Text) + 1
            Case 9
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_1to4.Text) - CInt(txtCoilStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_1to4.Text) - CInt(txtCoilStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_1to4.Text) - CInt(txtCoilStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd8_1to4.Text) - CInt(txtCoilStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd9_1to4.Text) - CInt(txtCoilStart9_1to4.Text) + 1
            Case 10
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_1to4.Text) - CInt(txtCoilStart1_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_1to4.Text) - CInt(txtCoilStart2_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_1to4.Text) - CInt(txtCoilStart3_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_1to4.Text) - CInt(txtCoilStart4_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_1to4.Text) - CInt(txtCoilStart5_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_1to4.Text) - CInt(txtCoilStart6_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_1to4.Text) - CInt(txtCoilStart7_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd8_1to4.Text) - CInt(txtCoilStart8_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd9_1to4.Text) - CInt(txtCoilStart9_1to4.Text) + 1
                sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd10_1to4.Text) - CInt(txtCoilStart10_1to4.Text) + 1
        End Select

        If cmbDeviceQty.SelectedIndex >= 4 Then
            ' For five devices: snapshot plus four times the coil subtotal, then the device-5 coil
            ' rows once. With discrete 40 and coils 30: 40 + 30 * 4 = 160 before device 5.
            sim_reg_qty = sim_reg_qty_guess + (sim_reg_qty - sim_reg_qty_guess) * 4
            Select Case cmbQTYCoilReg_5.SelectedIndex
                Case 0
                    sim_reg_qty = sim_reg_qty + 0
                Case 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                Case 2
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                Case 3
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                Case 4
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                Case 5
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_5.Text) - CInt(txtCoilStart5_5.Text) + 1
                Case 6
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_5.Text) - CInt(txtCoilStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_5.Text) - CInt(txtCoilStart6_5.Text) + 1
                Case 7
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_5.Text) - CInt(txtCoilStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_5.Text) - CInt(txtCoilStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_5.Text) - CInt(txtCoilStart7_5.Text) + 1
                Case 8
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_5.Text) - CInt(txtCoilStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_5.Text) - CInt(txtCoilStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_5.Text) - CInt(txtCoilStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd8_5.Text) - CInt(txtCoilStart8_5.Text) + 1
                Case 9
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_5.Text) - CInt(txtCoilStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_5.Text) - CInt(txtCoilStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_5.Text) - CInt(txtCoilStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd8_5.Text) - CInt(txtCoilStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd9_5.Text) - CInt(txtCoilStart9_5.Text) + 1
                Case 10
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd1_5.Text) - CInt(txtCoilStart1_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd2_5.Text) - CInt(txtCoilStart2_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd3_5.Text) - CInt(txtCoilStart3_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd4_5.Text) - CInt(txtCoilStart4_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd5_5.Text) - CInt(txtCoilStart5_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd6_5.Text) - CInt(txtCoilStart6_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd7_5.Text) - CInt(txtCoilStart7_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd8_5.Text) - CInt(txtCoilStart8_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd9_5.Text) - CInt(txtCoilStart9_5.Text) + 1
                    sim_reg_qty = sim_reg_qty + CInt(txtCoilEnd10_5.Text) - CInt(txtCoilStart10_5.Text) + 1
            End Select
        Else
            ' For one to four devices, the coil subtotal is scaled by SelectedIndex + 1 and added
            ' to the discrete snapshot.
            sim_reg_qty = sim_reg_qty_guess + (sim_reg_qty - sim_reg_qty_guess) * (cmbDeviceQty.SelectedIndex + 1)
        End If

        ' The discrete plus coil limit is 1024, separate from the 720 limit on input plus holding.
        ' Exactly 1024 is accepted.
        If sim_reg_qty > 1024 Then
            MsgBox("Total Quantities of Discrete and Coil Register are over 1024, please decrease simulated Discrete/Coil registers", MsgBoxStyle.Critical, "Too many Register Error")
            Return
        End If

        '检查watchdog寄存器参数是否符合要求
        If chkWatchdogEnable_1to4.Checked = True Then
            ' Watchdog fields are checked only when that device set's watchdog box is ticked. An
            ' unticked watchdog leaves its address, period and preset boxes unchecked, whatever
            ' they hold.
            If Verify_txtWatchdogAddr_1to4() = False Then Exit Sub   'verify start address
            '=======检查Watchdog Periods的输入是否符合要求 范围1 - 65535===========
            myRegex = New Regex("^[0]*\d{1,5}$")
            ' Up to five significant digits after any leading zeros, so the pattern admits 0 to
            ' 99999. Zero and 65536 to 99999 are caught by the numeric test below. For example
            ' "070000" passes the pattern and fails as 70000.
            If myRegex.IsMatch(Trim(txtWatchdogPeriods_1to4.Text)) = False Then
                MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Periods")
                txtWatchdogPeriods_1to4.SelectAll()
                txtWatchdogPeriods_1to4.Focus()
                txtWatchdogPeriods_1to4.BackColor = Color.Yellow
                Exit Sub
            Else
                ' Period must lie in 1 to 65535. Both ends are inclusive, so 65535 passes and 0
                ' fails.
                If CInt(txtWatchdogPeriods_1to4.Text) > 65535 OrElse CInt(txtWatchdogPeriods_1to4.Text) = 0 Then
                    MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Periods")
                    txtWatchdogPeriods_1to4.SelectAll()
                    txtWatchdogPeriods_1to4.Focus()
                    txtWatchdogPeriods_1to4.BackColor = Color.Yellow
                    Exit Sub
                End If
                ' Neutral colour is restored only once both tests have passed.
                txtWatchdogPeriods_1to4.BackColor = System.Drawing.SystemColors.Window
            End If
            '=======检查Watchdog preset的输入是否符合要求 范围1 - 65535===========
            myRegex = New Regex("^[0]*\d{1,5}$")
            ' Preset uses the same 1 to 65535 rule and the same recreated pattern as the period.
            If myRegex.IsMatch(Trim(txtWatchdogPreset_1to4.Text)) = False Then
                MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Preset")
                txtWatchdogPreset_1to4.SelectAll()
                txtWatchdogPreset_1to4.Focus()
                txtWatchdogPreset_1to4.BackColor = Color.Yellow
                Exit Sub
            Else
                If CInt(txtWatchdogPreset_1to4.Text) > 65535 OrElse CInt(txtWatchdogPreset_1to4.Text) = 0 Then
                    MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Preset")
                    txtWatchdogPreset_1to4.SelectAll()
                    txtWatchdogPreset_1to4.Focus()
                    txtWatchdogPreset_1to4.BackColor = Color.Yellow
                    Exit Sub
                End If
                txtWatchdogPreset_1to4.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
        ' Device-5 watchdog is checked independently of the 1-to-4 watchdog, with its own address
        ' helper and its own period and preset boxes.
        If chkWatchdogEnable_5.Checked = True Then
            If Verify_txtWatchdogAddr_5() = False Then Exit Sub   'verify start address
            '=======检查Watchdog Periods的输入是否符合要求 范围1 - 65535===========
            myRegex = New Regex("^[0]*\d{1,5}$")
            If myRegex.IsMatch(Trim(txtWatchdogPeriods_5.Text)) = False Then
                MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Periods")
                txtWatchdogPeriods_5.SelectAll()
                txtWatchdogPeriods_5.Focus()
                txtWatchdogPeriods_5.BackColor = Color.Yellow
                Exit Sub
            Else
                If CInt(txtWatchdogPeriods_5.Text) > 65535 OrElse CInt(txtWatchdogPeriods_5.Text) = 0 Then
                    MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Periods")
                    txtWatchdogPeriods_5.SelectAll()
                    txtWatchdogPeriods_5.Focus()
                    txtWatchdogPeriods_5.BackColor = Color.Yellow
                    Exit Sub
                End If
                txtWatchdogPeriods_5.BackColor = System.Drawing.SystemColors.Window
            End If
            '=======检查Watchdog preset的输入是否符合要求 范围1 - 65535===========
            myRegex = New Regex("^[0]*\d{1,5}$")
            If myRegex.IsMatch(Trim(txtWatchdogPreset_5.Text)) = False Then
                MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Preset")
                txtWatchdogPreset_5.SelectAll()
                txtWatchdogPreset_5.Focus()
                txtWatchdogPreset_5.BackColor = Color.Yellow
                Exit Sub
            Else
                If CInt(txtWatchdogPreset_5.Text) > 65535 OrElse CInt(txtWatchdogPreset_5.Text) = 0 Then
                    MsgBox("Please use 1 to 65535 decimal number", , "Watchdog Preset")
                    txtWatchdogPreset_5.SelectAll()
                    txtWatchdogPreset_5.Focus()
                    txtWatchdogPreset_5.BackColor = Color.Yellow
                    Exit Sub
                End If
                txtWatchdogPreset_5.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
        ' All validation has passed. Both buttons are disabled so neither can start another run
        ' during the port and write work below. Every path that leaves from here on sets them
        ' enabled again.
        OK_Button1.Enabled = False
        btnProgramDeviceSettings2.Enabled = False
        ' timControl is stopped before the port may be closed or reopened. It is started again
        ' only where DeviceComPort_Is_open is True at the point of leaving.
        myParent.timControl.Enabled = False
        '运行到这步检查工作完全没问题
        If myParent.DeviceComPort Is Nothing Then
            ' No port has been stored yet, so any choice counts as a different port and takes the
            ' close-and-open path below.
            lastCOMchanged = False
        Else
            ' Equals compares the stored port with the combo's selected item. A match sets the
            ' flag True, meaning the same port is chosen again.
            If myParent.DeviceComPort.Equals(cmbComPort.SelectedItem) Then
                lastCOMchanged = True
            Else
                lastCOMchanged = False
            End If
        End If

        ' Same port, but the connection is currently closed. The port is opened just for this
        ' programming run and closed again in the final cleanup. If the same port is already open,
        ' neither branch runs and the open connection is used as it stands.
        If lastCOMchanged = True AndAlso myParent.DeviceComPort_Is_open = False Then 'COM口没改变，但此时COM口已经关闭，现在只需打开即可。
            ' The same six settings and the LicenseKey call appear in all three open sequences of
            ' this handler: port name, no parity, 115200 baud, no echo removal, a 1000 response
            ' timeout, one stop bit. A change to one sequence must be copied to the others, or the
            ' fallback reopen would use different line settings.
            myParent.ModbusCtrl.PortName = cmbComPort.SelectedItem
            myParent.ModbusCtrl.Parity = WSMBS.Parity.NoParity
            myParent.ModbusCtrl.BaudRate = 115200
            myParent.ModbusCtrl.RemoveEcho = False
            myParent.ModbusCtrl.ResponseTimeout = 1000
            myParent.ModbusCtrl.StopBits = 1
            myParent.ModbusCtrl.LicenseKey("XXXX-XXXX-XXXX-XXXX-XXXX-XXXX")
            ' Open returns a Result. Anything other than Result.OK means the port is not usable,
            ' and nothing may be written.
            res = myParent.ModbusCtrl.Open
            ' On this path the port was closed to begin with. After the error the buttons are
            ' enabled again and the handler leaves, while timControl stays stopped, matching the
            ' closed state.
            If res <> Result.OK Then
                MsgBox(myParent.ModbusCtrl.GetLastErrorString, MsgBoxStyle.Critical, "ERROR for open COM")
                OK_Button1.Enabled = True
                btnProgramDeviceSettings2.Enabled = True
                Exit Sub
            End If
        ElseIf lastCOMchanged = False Then
            ' A different port was chosen. The old connection must be closed first, since the one
            ' control holds a single port at a time.
            If myParent.DeviceComPort_Is_open = True Then 'COM口改变，需要先关闭原COM口，才能打开新COM口。
                myParent.ModbusCtrl.Close()
            End If
            ' Retargets the shared control to the newly chosen port with the fixed line settings.
            myParent.ModbusCtrl.PortName = cmbComPort.SelectedItem
            myParent.ModbusCtrl.Parity = WSMBS.Parity.NoParity
            myParent.ModbusCtrl.BaudRate = 115200
            myParent.ModbusCtrl.RemoveEcho = False
            myParent.ModbusCtrl.ResponseTimeout = 1000
            myParent.ModbusCtrl.StopBits = 1
            myParent.ModbusCtrl.LicenseKey("XXXX-XXXX-XXXX-XXXX-XXXX-XXXX")
            res = myParent.ModbusCtrl.Open
            ' The new port could not be opened. DeviceComPort_Is_open still describes the state
            ' before this run, so it is used to decide whether the old port must be restored.
            If res <> Result.OK Then 'open COM failed, re-open the old COM
                MsgBox(myParent.ModbusCtrl.GetLastErrorString, MsgBoxStyle.Critical, "ERROR for open COM")
                If myParent.DeviceComPort_Is_open = True Then
                    ' The old port was open before the switch attempt, so it is reopened under its
                    ' stored name. The connection the parent relied on is then back, even though
                    ' the new choice failed.
                    myParent.ModbusCtrl.PortName = myParent.DeviceComPort
                    myParent.ModbusCtrl.Parity = WSMBS.Parity.NoParity
                    myParent.ModbusCtrl.BaudRate = 115200
                    myParent.ModbusCtrl.RemoveEcho = False
                    myParent.ModbusCtrl.ResponseTimeout = 1000
                    myParent.ModbusCtrl.StopBits = 1
                    myParent.ModbusCtrl.LicenseKey("XXXX-XXXX-XXXX-XXXX-XXXX-XXXX")
                    res = myParent.ModbusCtrl.Open
                    ' The old port cannot be reopened either. The parent's menu item goes back to
                    ' "Connect" and the open flag is cleared, so the parent's state shows there is
                    ' no connection.
                    If res <> Result.OK Then
                        MsgBox(myParent.ModbusCtrl.GetLastErrorString, MsgBoxStyle.Critical, "ERROR for open COM")
                        OK_Button1.Enabled = True
                        btnProgramDeviceSettings2.Enabled = True
                        myParent.menuItemComOnline.Text = "Connect"
                        myParent.DeviceComPort_Is_open = False
                        Exit Sub
                    End If
                End If
                ' The new port failed, but either the old port was restored or none had been open.
                ' The buttons are enabled again and the handler leaves without programming
                ' anything.
                OK_Button1.Enabled = True
                btnProgramDeviceSettings2.Enabled = True
                If myParent.DeviceComPort_Is_open = False Then
                    Exit Sub
                Else
                    ' timControl is restarted only when the old connection is still marked open,
                    ' because it was stopped just before the port work.
                    myParent.timControl.Enabled = True
                    Exit Sub
                End If
            End If
        End If


        '========================== 将所有数据保存到COM口========================

        Form2Param()    '将Form中的数据保存到每一个设备的Parameter中

        ' Element range 0 to 178, so 179 Shorts. Param2Regs fills them from the parameters
        ' Form2Param has just stored.
        Dim regs(178) As Short

        ' Element range 0 to 89, so 90 Shorts. It carries the upper part of regs for the second
        ' write, and later the single confirmation word.
        Dim regs2(89) As Short

        ' Runs only after every check has passed and a port is open, so rejected input never
        ' reaches the register image.
        Param2Regs(regs)

        ' Copies regs(89) to regs(178) into regs2(0) to regs2(89). For example regs(100) lands in
        ' regs2(11). Together with the first 89 elements, this covers all 179 values: 89 + 90 =
        ' 179.
        For i = 89 To 178
            regs2(i - 89) = regs(i)
        Next

        'WRITE REGISTER
        res = myParent.ModbusCtrl.WriteUserDefinedRegisters(1, 14, 0, 89, regs)
        ' The first write sends the lower 89 values with 0 and 89 as its third and fourth
        ' arguments. The second write is attempted only if this one succeeds, so an early failure
        ' never leaves only the upper part sent.
        If res <> Result.OK Then
            MsgBox(myParent.ModbusCtrl.GetLastErrorString, MsgBoxStyle.Critical, "Programming Device Config Settings Error")
        Else
            ' The second write uses 89 and 90, continuing exactly where the first block ended.
            res = myParent.ModbusCtrl.WriteUserDefinedRegisters(1, 14, 89, 90, regs2)
            If res <> Result.OK Then
                MsgBox(myParent.ModbusCtrl.GetLastErrorString, MsgBoxStyle.Critical, "Programming Device Config Settings Error")
            Else
                ' Both blocks were accepted. These three forms are flagged so they can refresh
                ' against the new configuration.
                frmMonitorReg.changed = True
                frmFaultInput.changed = True
                frmWarning.changed = True

                'SEND CONFIRMATION COMMAND
                regs2(0) = &HFFFFS
                ' &HFFFFS is a Short literal with all 16 bits set, which is -1 as a Short. Only
                ' regs2(0) is sent, as a single register, after both data blocks succeeded. The
                ' error text below ties a failure here to saving to flash.
                res = myParent.ModbusCtrl.WriteUserDefinedRegisters(1, 14, 65295, 1, regs2)
                If res <> Result.OK Then
                    MsgBox(myParent.ModbusCtrl.GetLastErrorString & vbNewLine & "Device Settings Save to Flash error", MsgBoxStyle.Critical, "Programming Device Config Settings Error")
                Else
                    ' Success is reported only after the confirmation write returned Result.OK.
                    MsgBox("Programming Device Settings Successfully", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Programming Result")

                    ' Five device windows, indices 0 to 4. Those below the parent's
                    ' ConFigDevice.DeviceQty are shown and the rest hidden. With DeviceQty 3,
                    ' windows 0, 1 and 2 are shown and 3 and 4 hidden.
                    For i = 0 To 4
                        If i <= myParent.ConFigDevice.DeviceQty - 1 Then '1-5 device
                            ' A window the user closed is disposed and cannot be shown again. A
                            ' new frmState is built in its place, named "Device n" with n
                            ' one-based, and attached to the parent as an MDI child.
                            If myParent.frmDevice(i).IsDisposed = True Then
                                myParent.frmDevice(i) = New frmState(myParent)
                                myParent.frmDevice(i).Text = "Device " & i + 1
                                myParent.frmDevice(i).MdiParent = myParent
                            End If
                            myParent.frmDevice(i).Show()
                        Else
                            myParent.frmDevice(i).Hide()
                        End If
                    Next
                    ' The parent's connect menu item is enabled only after a fully successful
                    ' programming run.
                    myParent.menuItemComOnline.Enabled = True
                End If
            End If
        End If

        ' Cleanup runs after success or after a write failure. A port that was opened only for
        ' this run (same port, previously closed) is closed again, leaving the connection as the
        ' user had it.
        If lastCOMchanged = True AndAlso myParent.DeviceComPort_Is_open = False Then
            myParent.ModbusCtrl.Close()
        ElseIf lastCOMchanged = False Then
            ' A new port was chosen: it is closed again unless the parent was already connected,
            ' and in every case it becomes the parent's stored DeviceComPort. The next run then
            ' compares against it.
            If myParent.DeviceComPort_Is_open = False Then myParent.ModbusCtrl.Close()
            myParent.DeviceComPort = cmbComPort.SelectedItem
        End If

        ' Polling resumes only when the parent considers the connection open, matching the stop
        ' done before the port work.
        If myParent.DeviceComPort_Is_open = True Then
            myParent.timControl.Enabled = True
        End If
        ' Buttons are enabled again before the dialog hides, so they work the next time the dialog
        ' is shown.
        OK_Button1.Enabled = True
        btnProgramDeviceSettings2.Enabled = True
        ' DialogResult is set to OK even when one of the writes failed. Callers cannot tell
        ' success from a write failure by this value alone.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' myHideForm runs before Me.Hide. Whatever it does happens while the dialog is still
        ' visible.
        myHideForm()
        Me.Hide()

        myParent.menuItemComOnline.Visible = True
        ' The three forms are flagged again here, so they are marked changed on every path that
        ' reaches this point, including runs where a write failed.
        frmMonitorReg.changed = True
        frmFaultInput.changed = True
        frmWarning.changed = True

    End Sub
End Class
