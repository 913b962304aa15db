Imports System.Text.RegularExpressions

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

#Region "Device Validation"
#Region "             5"
    ''' <summary>
    ''' Checks the watchdog address against the register kind chosen by the check boxes: first by
    ''' its written form, then by the configured ranges. It returns False at the first failure,
    ''' after showing a message and painting the box yellow. Otherwise it restores the normal
    ''' background and returns True.
    ''' </summary>
    Private Function Verify_txtWatchdogAddr_5() As Boolean
        '---------------- WatchDog ----------------
        If chkWatchdogInWriteReg_5.Checked Then
            ' This pattern is one leading 4 followed by four or five digits, anchored at both
            ' ends. So 40001 and 400001 pass, while 4001, 4000001 and 40a01 fail. The pattern is
            ' applied to the trimmed text, so surrounding spaces do not cause a mismatch.
            Dim Reg As Regex = New Regex("^[4]{1}\d{4,5}$")
            ' This form check must come before the range checks, because CInt below throws on text
            ' that is not a whole number. Passing the pattern guarantees digits only, at most six
            ' of them, so the conversion cannot overflow an Integer.
            If Not Reg.IsMatch(Trim(txtWatchdogAddr_5.Text)) Then
                ' MsgBox is modal, so SelectAll and Focus run only after the user closes the
                ' message. This leaves the rejected text selected for retyping.
                MsgBox("Please use 4xxxx or 4xxxxx decimal number", , "Watchdog address")
                ' These two calls, followed by the yellow background, make up the failure steps
                ' that every range refusal below repeats. The two Case 0 refusals paint the box
                ' yellow but do not select the text or move focus.
                txtWatchdogAddr_5.SelectAll()
                txtWatchdogAddr_5.Focus()
                ' The yellow marks the failing box. The success path at the end of this function
                ' sets the background back to the window colour.
                txtWatchdogAddr_5.BackColor = Color.Yellow
                ' Returning here skips the Select Case, so no start or end box is converted. A
                ' malformed address is therefore reported even when some range boxes are empty or
                ' hold text that CInt could not read.
                Return False
            End If
            'Verify watchdog is in range of write hodling register
            Select Case cmbQTYHoldingReg_5.SelectedIndex
                ' The selected index is used as the count of configured write ranges, and each
                ' Case N tests ranges 1 to N. Index 0 means none exist, so every write address is
                ' refused. An index outside 0 to 10, including -1 when nothing is selected,
                ' matches no Case, and the address passes on its form alone.
                Case 0
                    ' Here the user is pointed at a read address, which means clearing
                    ' chkWatchdogInWriteReg_5 so the Else branch below runs instead.
                    MsgBox("Simulator does not support any Write registers, please use Read register address as watchdog address", , "Watchdog address")
                    ' No CInt call comes before this refusal, so any well-formed 4xxxx address is
                    ' turned away without reading a single range box. Unlike the other failures,
                    ' this path paints the box yellow but leaves the selection and focus as they
                    ' were.
                    txtWatchdogAddr_5.BackColor = Color.Yellow
                    ' This False is returned for every write address while the count index is 0,
                    ' whatever its value. Only a change to the count or to the write check box
                    ' lets a later call get past it.
                    Return False
                ' Each Case N reads only the first N pairs of start and end boxes. Boxes numbered
                ' above the selected count can hold anything, even empty text, without affecting
                ' the result or raising an exception.
                Case 1
                    ' Bounds are inclusive. With range 1 set to 40001 and 40010, both ends pass
                    ' and 40011 fails. The start and end boxes must hold numbers, since CInt
                    ' throws on empty or non-numeric text. A range whose start is above its end
                    ' accepts nothing.
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        ' OrElse short-circuits, so when the address is below the start the end
                        ' box is never converted. For example, with range 1 at 40001 to 40010 and
                        ' an address of 40000, the first comparison is true, the end box is not
                        ' read, and this message appears.
                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                        ' SelectAll covers the whole text as typed, so the user sees exactly what
                        ' the range comparisons were given.
                        txtWatchdogAddr_5.SelectAll()
                        txtWatchdogAddr_5.Focus()
                        txtWatchdogAddr_5.BackColor = Color.Yellow
                        ' A refused address keeps the yellow background after this return. Only a
                        ' later call that reaches the success lines at the end of the function
                        ' sets it back to the window colour.
                        Return False
                    End If
                Case 2
                    ' The nesting means "outside range 1 and outside range 2". The message appears
                    ' only when every configured range rejects the address. With range 1 at 40001
                    ' to 40010 and range 2 at 40101 to 40120, 40105 passes through range 2, while
                    ' 40050 lies in neither and is refused.
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        ' Range 2 is read only after range 1 has rejected the address. Because the
                        ' test is an AND of "outside" conditions, overlapping or out-of-order
                        ' ranges do not change the result.
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            ' Every count uses the same message text, so the user is not told how
                            ' many ranges were compared. With two ranges, this line runs only when
                            ' both nested tests are true.
                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                            txtWatchdogAddr_5.SelectAll()
                            txtWatchdogAddr_5.Focus()
                            txtWatchdogAddr_5.BackColor = Color.Yellow
                            Return False
                        End If
                    End If
                ' Case 3 adds one more level of nesting. Each deeper If runs only after every
                ' shallower range has rejected the address. With ranges at 40001 to 40010, 40021
                ' to 40030 and 40041 to 40050, the address 40045 fails ranges 1 and 2 but lies in
                ' range 3. The innermost If is false, so nothing is shown.
                Case 3
                    ' Range 1 is tested first in every Case. An address inside range 1 leaves the
                    ' nest at once, so boxes 2 and up are never converted and need not hold
                    ' numbers for the call to succeed.
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                txtWatchdogAddr_5.SelectAll()
                                txtWatchdogAddr_5.Focus()
                                txtWatchdogAddr_5.BackColor = Color.Yellow
                                ' This Return leaves the whole function. An address accepted at
                                ' any level drops out of the nest to End Select and then reaches
                                ' the success lines at the end.
                                Return False
                            End If
                        End If
                    End If
                ' Each count repeats the Case before it and wraps one more If around the message,
                ' so the nesting depth equals the Case value. The index selected in
                ' cmbQTYHoldingReg_5 must therefore match the number of filled range pairs that
                ' the check is meant to read.
                Case 4
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                ' Take an address outside ranges 1 to 3 but inside range 4, such
                                ' as 40305 with range 4 set to 40300 and 40310. This test is false
                                ' for that address, so the function goes on to succeed.
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                    txtWatchdogAddr_5.SelectAll()
                                    txtWatchdogAddr_5.Focus()
                                    txtWatchdogAddr_5.BackColor = Color.Yellow
                                    Return False
                                End If
                            End If
                        End If
                    End If
                ' Suppose the address lies above every end. Each level then converts the address
                ' and the start box, finds the first comparison false, and converts the address
                ' and the end box. That is four conversions per level, so Case 5 makes 20
                ' conversions before it shows the message.
                Case 5
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    ' This innermost test is the only place in Case 5 that reads
                                    ' range 5. It runs only after ranges 1 to 4 have each rejected
                                    ' the address.
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd5_5.Text) Then
                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                        txtWatchdogAddr_5.SelectAll()
                                        txtWatchdogAddr_5.Focus()
                                        txtWatchdogAddr_5.BackColor = Color.Yellow
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' Ranges are examined strictly in order. If an earlier box holds text that is not
                ' a number, CInt throws there, before a later range that would have accepted the
                ' address is ever reached. This happens only when the address is outside every
                ' earlier range.
                Case 6
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd5_5.Text) Then
                                        ' The sixth pair is read only here. With range 6 at 40501
                                        ' to 40600, an address of 40550 that missed ranges 1 to 5
                                        ' makes this test false and is accepted.
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd6_5.Text) Then
                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                            txtWatchdogAddr_5.SelectAll()
                                            txtWatchdogAddr_5.Focus()
                                            txtWatchdogAddr_5.BackColor = Color.Yellow
                                            Return False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' In each Case, a true result at an outer If does not refuse the address. It only
                ' moves the check to the next range. Only the innermost If of each Case can show
                ' the message and return False.
                Case 7
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd5_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd6_5.Text) Then
                                            ' The seventh pair is read only here, and only for an
                                            ' address outside ranges 1 to 6.
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd7_5.Text) Then
                                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                txtWatchdogAddr_5.SelectAll()
                                                txtWatchdogAddr_5.Focus()
                                                txtWatchdogAddr_5.BackColor = Color.Yellow
                                                Return False
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' Here is an example of the ordering rule. Suppose the count is 8,
                ' txtHoldingStart3_5 is empty and the address lies in range 5 but outside ranges 1
                ' and 2. CInt on the empty box throws before range 5 is compared, so the function
                ' neither returns nor shows a message.
                Case 8
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd5_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd6_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd7_5.Text) Then
                                                ' This is the eighth and innermost test for this
                                                ' count. Passing it means the address lies between
                                                ' txtHoldingStart8_5 and txtHoldingEnd8_5, both ends
                                                ' included.
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart8_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd8_5.Text) Then
                                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                    txtWatchdogAddr_5.SelectAll()
                                                    txtWatchdogAddr_5.Focus()
                                                    txtWatchdogAddr_5.BackColor = Color.Yellow
                                                    Return False
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' At this count, the pairs from txtHoldingStart1_5 and txtHoldingEnd1_5 through
                ' txtHoldingStart9_5 and txtHoldingEnd9_5 may be read. The tenth pair is left
                ' untouched, even if it holds text that is not a number.
                Case 9
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd5_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd6_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd7_5.Text) Then
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart8_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd8_5.Text) Then
                                                    ' Suppose range 9 is 40901 to 40999 and the address
                                                    ' is 40950, outside ranges 1 to 8. This test is
                                                    ' false, so nothing is shown and the Select Case
                                                    ' ends.
                                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart9_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd9_5.Text) Then
                                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                        txtWatchdogAddr_5.SelectAll()
                                                        txtWatchdogAddr_5.Focus()
                                                        txtWatchdogAddr_5.BackColor = Color.Yellow
                                                        Return False
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' Ten ranges is the most this check reads. With the count at ten, the address must
                ' lie inside one of ranges 1 to 10, and each of those twenty boxes must hold a
                ' number.
                Case 10
                    ' Case 10 makes the same first nine tests as Case 9, then adds one level for
                    ' the tenth pair.
                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd1_5.Text) Then
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd2_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd3_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd4_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd5_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd6_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd7_5.Text) Then
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart8_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd8_5.Text) Then
                                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart9_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd9_5.Text) Then
                                                        ' This is the only test that reads the tenth pair.
                                                        ' It runs only when the address lies outside all of
                                                        ' the first nine ranges.
                                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtHoldingStart10_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtHoldingEnd10_5.Text) Then
                                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                            txtWatchdogAddr_5.SelectAll()
                                                            txtWatchdogAddr_5.Focus()
                                                            txtWatchdogAddr_5.BackColor = Color.Yellow
                                                            ' Like every refusal, this Return comes before the
                                                            ' success lines at the end, so the yellow set just
                                                            ' above stays in place.
                                                            Return False
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
            End Select
        Else
            ' A VB Boolean starts as False. Each format branch below sets isValid to True only
            ' after its pattern matches, and both failure paths return before the value is read.
            Dim isValid As Boolean
            ' With this box checked, a read watchdog is entered in the 4xxxx form. It is still
            ' compared with the input range boxes below, so a match needs those boxes to hold
            ' 4xxxx numbers in this mode.
            If chkUseHoldingReplaceInput_5.Checked Then
                ' This is the same pattern as on the write side. In this mode, 40001 and 400001
                ' pass and 30001 is refused.
                Dim Reg As Regex = New Regex("^[4]{1}\d{4,5}$")
                ' The trimmed text is matched here, but the range tests that follow convert the
                ' untrimmed Text property, as the write branch does.
                If Not Reg.IsMatch(Trim(txtWatchdogAddr_5.Text)) Then
                    MsgBox("Please use 4xxxx or 4xxxxx decimal number", , "Watchdog address")
                    txtWatchdogAddr_5.SelectAll()
                    txtWatchdogAddr_5.Focus()
                    ' isValid is set here but not read before the Return that follows, so the
                    ' result comes only from the Return value.
                    isValid = False
                    txtWatchdogAddr_5.BackColor = Color.Yellow
                    ' As on the write side, a format failure returns before any input range box is
                    ' converted.
                    Return False
                End If
                ' Reaching here means the address matched the 4xxxx pattern. The range check below
                ' still uses the input range boxes, not the holding ones.
                isValid = True
            Else
                ' This pattern is one leading 3 followed by four or five digits, such as 30001 or
                ' 300001. A 4xxxx address is refused in this branch.
                Dim Reg As Regex = New Regex("^[3]{1}\d{4,5}$")
                ' 3001 and 3000001 fail on length, and 3a001 fails on its letter. Each pattern
                ' rejects these the same way, differing only in the leading digit.
                If Not Reg.IsMatch(Trim(txtWatchdogAddr_5.Text)) Then
                    MsgBox("Please use 3xxxx or 3xxxxx decimal number", , "Watchdog address")
                    txtWatchdogAddr_5.SelectAll()
                    txtWatchdogAddr_5.Focus()
                    isValid = False
                    txtWatchdogAddr_5.BackColor = Color.Yellow
                    ' Every failure in this branch ends here with False and a yellow box. The
                    ' input range count is never read for an address that fails the pattern.
                    Return False
                End If
                ' Both format paths lead to this same True, so the input range check below cannot
                ' tell which pattern the address passed.
                isValid = True
            End If
            ' Both format branches return on a mismatch, so this point is reached only with a
            ' well-formed address.
            If isValid Then
                'Verify watchdog is in range of write Input register
                Select Case cmbQTYInputReg_5.SelectedIndex
                    ' The same count rule applies as on the write side. Index 0 means no read
                    ' ranges are configured and every read address is refused. Index -1, or any
                    ' index above 10, skips the range check.
                    Case 0
                        ' Here the user is pointed at a write address, which means checking
                        ' chkWatchdogInWriteReg_5 so the branch above runs instead.
                        MsgBox("Simulator does not support any read registers, please use Write register address as watchdog address", , "Watchdog address")
                        ' This matches the write-side Case 0: the box turns yellow, but the
                        ' selection and focus are left unchanged. No range box is read first.
                        txtWatchdogAddr_5.BackColor = Color.Yellow
                        ' False is returned for every read address while the input count index is
                        ' 0. Only a change to the count or to the write check box lets a later
                        ' call get past it.
                        Return False
                    ' Only the input range boxes are read in this Select Case, never the holding
                    ' ones, whichever pattern the address passed.
                    Case 1
                        ' This is the same inclusive test as on the write side, now against the
                        ' input range boxes. With range 1 at 30001 to 30020, 30020 passes and
                        ' 30021 is refused.
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            ' Short-circuiting works as it does on the write side. For example, an
                            ' address of 30000 against range 1 at 30001 to 30020 is refused
                            ' without txtInputEnd1_5 being converted.
                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                            txtWatchdogAddr_5.SelectAll()
                            txtWatchdogAddr_5.Focus()
                            txtWatchdogAddr_5.BackColor = Color.Yellow
                            Return False
                        End If
                    ' Two input ranges mean at most eight conversions before the message: four for
                    ' range 1 and four for range 2, when the address is above both ends.
                    Case 2
                        ' The address is refused only when it lies outside both ranges. With
                        ' ranges 30001 to 30050 and 30201 to 30210, 30205 is accepted and 30100 is
                        ' refused.
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            ' This test is reached only when range 1 rejected the address, so an
                            ' address inside range 1 never reads the second pair.
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                txtWatchdogAddr_5.SelectAll()
                                txtWatchdogAddr_5.Focus()
                                txtWatchdogAddr_5.BackColor = Color.Yellow
                                Return False
                            End If
                        End If
                    ' Suppose the ranges are 30001 to 30010, 30021 to 30030 and 30041 to 30050.
                    ' Then 30025 passes at the second level, 30045 passes at the third, and 30015
                    ' is refused after all three tests.
                    Case 3
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                    txtWatchdogAddr_5.SelectAll()
                                    txtWatchdogAddr_5.Focus()
                                    txtWatchdogAddr_5.BackColor = Color.Yellow
                                    Return False
                                End If
                            End If
                        End If
                    ' As on the write side, the nesting depth equals the Case value. Here four
                    ' input pairs may be read, in order from 1 to 4.
                    Case 4
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                        txtWatchdogAddr_5.SelectAll()
                                        txtWatchdogAddr_5.Focus()
                                        txtWatchdogAddr_5.BackColor = Color.Yellow
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                    ' Input boxes 6 to 10 are not read at this count, so they may be empty or hold
                    ' any text.
                    Case 5
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd5_5.Text) Then
                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                            txtWatchdogAddr_5.SelectAll()
                                            txtWatchdogAddr_5.Focus()
                                            txtWatchdogAddr_5.BackColor = Color.Yellow
                                            Return False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ' If txtInputStart2_5 holds text that is not a number and the address lies
                    ' outside range 1, CInt throws at the second level. Ranges 3 to 6 are never
                    ' compared.
                    Case 6
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd5_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd6_5.Text) Then
                                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                txtWatchdogAddr_5.SelectAll()
                                                txtWatchdogAddr_5.Focus()
                                                txtWatchdogAddr_5.BackColor = Color.Yellow
                                                Return False
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ' Each added level only narrows the refusal. The address must now lie outside
                    ' all seven input ranges before the message is shown.
                    Case 7
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd5_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd6_5.Text) Then
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd7_5.Text) Then
                                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                    txtWatchdogAddr_5.SelectAll()
                                                    txtWatchdogAddr_5.Focus()
                                                    txtWatchdogAddr_5.BackColor = Color.Yellow
                                                    Return False
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ' At this count, up to 32 conversions happen when the address is above every
                    ' end: four for each of the eight ranges.
                    Case 8
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd5_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd6_5.Text) Then
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd7_5.Text) Then
                                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart8_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd8_5.Text) Then
                                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                        txtWatchdogAddr_5.SelectAll()
                                                        txtWatchdogAddr_5.Focus()
                                                        txtWatchdogAddr_5.BackColor = Color.Yellow
                                                        Return False
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ' Nine input pairs may be read here, and the tenth is left untouched, just as
                    ' with nine write ranges.
                    Case 9
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd5_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd6_5.Text) Then
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd7_5.Text) Then
                                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart8_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd8_5.Text) Then
                                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart9_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd9_5.Text) Then
                                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                            txtWatchdogAddr_5.SelectAll()
                                                            txtWatchdogAddr_5.Focus()
                                                            txtWatchdogAddr_5.BackColor = Color.Yellow
                                                            Return False
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ' Ten is the largest input range count read here, matching the write side.
                    ' Every start and end box from 1 to 10 must hold a number, or CInt throws.
                    Case 10
                        ' The largest input count repeats Case 9 and adds one more level for the
                        ' tenth pair, matching the write-side Case 10.
                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart1_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd1_5.Text) Then
                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart2_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd2_5.Text) Then
                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart3_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd3_5.Text) Then
                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart4_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd4_5.Text) Then
                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart5_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd5_5.Text) Then
                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart6_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd6_5.Text) Then
                                                If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart7_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd7_5.Text) Then
                                                    If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart8_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd8_5.Text) Then
                                                        If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart9_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd9_5.Text) Then
                                                            ' The tenth input pair is converted only when the
                                                            ' address lies outside input ranges 1 to 9.
                                                            If CInt(txtWatchdogAddr_5.Text) < CInt(txtInputStart10_5.Text) OrElse CInt(txtWatchdogAddr_5.Text) > CInt(txtInputEnd10_5.Text) Then
                                                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", , "Watchdog address")
                                                                txtWatchdogAddr_5.SelectAll()
                                                                txtWatchdogAddr_5.Focus()
                                                                txtWatchdogAddr_5.BackColor = Color.Yellow
                                                                ' This is the last refusal path in the function.
                                                                ' Like the others, it leaves the box yellow and
                                                                ' skips the reset at the end.
                                                                Return False
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            End If
        End If
        ' This line is reached only when every applicable check passed, including the case of an
        ' index with no matching Case. Any yellow left by an earlier failed call is cleared here.
        txtWatchdogAddr_5.BackColor = SystemColors.Window
        ' True means no message was shown during this call, because every MsgBox in the function
        ' is followed by a Return False.
        Return True
    End Function
#End Region
#End Region

End Class
