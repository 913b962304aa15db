' Validates the watchdog register address typed into the dialog's 1-to-4 group before it is
' accepted. Two check boxes decide which address form is required: 4xxxx or 4xxxxx holding-style
' numbers when the write-register box is ticked, otherwise 3xxxx/3xxxxx or, with the replace box
' ticked, 4xxxx/4xxxxx. After the format check, the address must fall inside at least one of the
' start/end ranges typed into the form. How many ranges are consulted is taken from the selected
' index of a quantity combo box. Any failure shows a message, turns the text box yellow and
' returns False. Success restores the normal colour and returns True.
Imports System.Text.RegularExpressions
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the watchdog address passes both the format test and the range test for
    ''' the chosen register side, otherwise False. The result is built purely from the form's
    ''' controls: two check boxes pick the branch, a regular expression checks the digit pattern,
    ''' and a quantity combo box selects how many start/end text-box pairs are tested. Every False
    ''' path returns immediately after notifying the user. Reaching the end of the method therefore
    ''' means no check rejected the address.
    ''' </summary>
    Private Function Verify_txtWatchdogAddr_1to4() As Boolean
        ' Write-register mode: the watchdog must be a holding-style address inside one of the
        ' holding ranges. When this box is ticked, chkUseHoldingReplaceInput is not consulted at
        ' all, so this branch takes precedence over it.
        If chkWatchdogInWriteReg_1to4.Checked = True Then
            ' Anchored pattern: a literal 4 followed by four or five digits, so five or six
            ' characters in total. For example "40001" and "400001" pass, while "4000", "4000001"
            ' and "30001" fail. The {1} quantifier adds nothing beyond the single 4.
            Dim rxWatcdogAddrToCheck As New Regex("^[4]{1}\d{4,5}$")
            ' Trim is applied only for the pattern test. The CInt calls further down read
            ' txtWatchdogAddr_1to4.Text as it stands. Passing here means the text is all digits,
            ' and any six-digit value fits comfortably in an Integer.
            If Not rxWatcdogAddrToCheck.IsMatch(Trim(txtWatchdogAddr_1to4.Text)) Then
                ' MsgBox is modal, so the method waits here until the user presses OK and then
                ' continues to the highlighting steps.
                MsgBox("Please use 4xxxx or 4xxxxx decimal number", MsgBoxStyle.OkOnly, "Watchdog address")
                ' Selecting the whole entry before focusing lets the user overwrite the rejected
                ' value straight away.
                txtWatchdogAddr_1to4.SelectAll()
                txtWatchdogAddr_1to4.Focus()
                ' Yellow marks the field as invalid. It stays yellow until a later call reaches
                ' the colour reset at the end of the method.
                txtWatchdogAddr_1to4.BackColor = Color.Yellow
                ' Leaving here guarantees that the range checks below only ever convert text that
                ' matched the digit pattern.
                Return False
            End If

            ' SelectedIndex is used as a count of configured holding ranges: index n means ranges
            ' 1 through n are tested. An index of -1 (nothing selected) or anything above 10
            ' matches no Case. In that situation the Select is skipped and the method falls
            ' through to success without any range test.
            Select Case cmbQTYHoldingReg_1to4.SelectedIndex
                Case 0
                    ' A count of zero holding ranges means no write-side address can be valid, so
                    ' the entry is rejected outright. Unlike the other failures, this path only
                    ' colours the box and does not select or focus it.
                    MsgBox("Simulator does not support any Write registers, please use Read register address as watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                    Return False

                Case 1
                    ' A single inclusive range, so both ends are accepted. Example: start 40001
                    ' and end 40100 accept 40001 and 40100 but reject 40101. The start and end
                    ' boxes must contain integer text. CInt raises an exception on empty or
                    ' non-numeric text, and nothing here catches it, so it reaches the caller.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                        txtWatchdogAddr_1to4.SelectAll()
                        txtWatchdogAddr_1to4.Focus()
                        txtWatchdogAddr_1to4.BackColor = Color.Yellow
                        Return False
                    End If

                Case 2
                    ' Nested checks implement "inside any range". Each inner test runs only when
                    ' the address lies outside every earlier range. The message is therefore
                    ' reached only when the address is outside all of them. An address inside any
                    ' range leaves the Select with no action.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        ' Trace: range 1 is 40001-40010, range 2 is 40101-40120, address 40105.
                        ' The address is above 40010, so it is outside range 1 and this test runs.
                        ' It is inside range 2, so the condition is False and no message is shown.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                            txtWatchdogAddr_1to4.SelectAll()
                            txtWatchdogAddr_1to4.Focus()
                            txtWatchdogAddr_1to4.BackColor = Color.Yellow
                            Return False
                        End If
                    End If

                ' Three ranges are tested. Because each range is checked independently, the ranges
                ' may overlap or appear in any order. A range whose start exceeds its end matches
                ' nothing, since no value can be both at or above the start and at or below the
                ' end.
                Case 3
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                txtWatchdogAddr_1to4.SelectAll()
                                txtWatchdogAddr_1to4.Focus()
                                txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                Return False
                            End If
                        End If
                    End If

                Case 4
                    ' Four ranges. Boxes belonging to ranges beyond the selected count are never
                    ' read by this method. They may therefore hold stale or empty text without
                    ' causing a conversion error.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                    txtWatchdogAddr_1to4.SelectAll()
                                    txtWatchdogAddr_1to4.Focus()
                                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                    Return False
                                End If
                            End If
                        End If
                    End If

                Case 5
                    ' Five ranges. The structure is the same as the smaller cases, with one more
                    ' nesting level for range 5.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd5_1to4.Text) Then
                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                        txtWatchdogAddr_1to4.SelectAll()
                                        txtWatchdogAddr_1to4.Focus()
                                        txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                    End If

                Case 6
                    ' Six ranges. The address is rejected only after failing every range from 1 to
                    ' 6.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd5_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd6_1to4.Text) Then
                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                            txtWatchdogAddr_1to4.SelectAll()
                                            txtWatchdogAddr_1to4.Focus()
                                            txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                            Return False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Case 7
                    ' Seven ranges. The address is compared against each pair in turn until one
                    ' contains it.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd5_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd6_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd7_1to4.Text) Then
                                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                txtWatchdogAddr_1to4.SelectAll()
                                                txtWatchdogAddr_1to4.Focus()
                                                txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                                Return False
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Case 8
                    ' Eight ranges. Each extra level adds one start/end pair to the set that can
                    ' accept the address.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd5_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd6_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd7_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart8_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd8_1to4.Text) Then
                                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                    txtWatchdogAddr_1to4.SelectAll()
                                                    txtWatchdogAddr_1to4.Focus()
                                                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                                    Return False
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Case 9
                    ' Nine ranges. The address has to be outside all nine pairs for the message to
                    ' appear.
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd5_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd6_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd7_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart8_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd8_1to4.Text) Then
                                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart9_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd9_1to4.Text) Then
                                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                        txtWatchdogAddr_1to4.SelectAll()
                                                        txtWatchdogAddr_1to4.Focus()
                                                        txtWatchdogAddr_1to4.BackColor = Color.Yellow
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

                ' Ten is the largest count this Select handles, and it reads the Start10/End10
                ' pair. Any higher index would match no Case and be accepted without a range test.
                Case 10
                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd1_1to4.Text) Then
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd2_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd3_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd4_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd5_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd6_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd7_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart8_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd8_1to4.Text) Then
                                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart9_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd9_1to4.Text) Then
                                                        ' Innermost test. It is reached only when the
                                                        ' address lay outside ranges 1 to 9, and it fails
                                                        ' the address if range 10 does not contain it
                                                        ' either.
                                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtHoldingStart10_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtHoldingEnd10_1to4.Text) Then
                                                            ' The message text is identical for every count, so
                                                            ' it does not say which ranges were tried.
                                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                            txtWatchdogAddr_1to4.SelectAll()
                                                            txtWatchdogAddr_1to4.Focus()
                                                            txtWatchdogAddr_1to4.BackColor = Color.Yellow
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
            ' Read-side branch, used when the write-register box is cleared. With the replace box
            ' ticked, a 4xxxx-style number is expected. Either way, the range test below uses the
            ' input-range boxes, not the holding ones.
            If chkUseHoldingReplaceInput_1to4.Checked = True Then
                ' Same anchored pattern as the write-side check: 4 plus four or five digits, e.g.
                ' "40001" or "400001".
                Dim rxWatcdogAddrToCheck As New Regex("^[4]{1}\d{4,5}$")
                If Not rxWatcdogAddrToCheck.IsMatch(Trim(txtWatchdogAddr_1to4.Text)) Then
                    MsgBox("Please use 4xxxx or 4xxxxx decimal number", MsgBoxStyle.OkOnly, "Watchdog address")
                    txtWatchdogAddr_1to4.SelectAll()
                    txtWatchdogAddr_1to4.Focus()
                    ' Assigning to the function's name sets its implicit return variable. The
                    ' Return that follows exits with the same False value.
                    Verify_txtWatchdogAddr_1to4 = False
                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                    Return False
                Else
                    ' Sets the implicit return variable to True so that the test below lets the
                    ' range check run.
                    Verify_txtWatchdogAddr_1to4 = True
                End If

            Else
                ' Read-side pattern: a literal 3 followed by four or five digits, e.g. "30001" or
                ' "300001". A 4xxxx number is rejected in this sub-branch.
                Dim rxWatcdogAddrToCheck As New Regex("^[3]{1}\d{4,5}$")
                If Not rxWatcdogAddrToCheck.IsMatch(Trim(txtWatchdogAddr_1to4.Text)) Then
                    MsgBox("Please use 3xxxx or 3xxxxx decimal number", MsgBoxStyle.OkOnly, "Watchdog address")
                    txtWatchdogAddr_1to4.SelectAll()
                    txtWatchdogAddr_1to4.Focus()
                    ' Sets the implicit return value to False before highlighting and leaving,
                    ' matching the replace-box sub-branch above.
                    Verify_txtWatchdogAddr_1to4 = False
                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                    Return False
                Else
                    ' Marks the format check as passed for the test below.
                    Verify_txtWatchdogAddr_1to4 = True
                End If
            End If

            ' Without parentheses, the function's name refers to its own return variable; this is
            ' not a recursive call. Both sub-branches that get this far have just set it to True,
            ' so the range check runs whenever execution reaches this point.
            If Verify_txtWatchdogAddr_1to4 = True Then

                ' The count of input ranges comes from cmbQTYInputReg_1to4, regardless of which of
                ' the two formats was accepted above. Index -1 or an index above 10 matches no
                ' Case and skips the range check.
                Select Case cmbQTYInputReg_1to4.SelectedIndex
                    Case 0
                        ' No input ranges configured means no read-side address can be valid. The
                        ' message steers the user toward a write register, and the box is coloured
                        ' but not focused.
                        MsgBox("Simulator does not support any read registers, please use Write register address as watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                        txtWatchdogAddr_1to4.BackColor = Color.Yellow
                        Return False

                    Case 1
                        ' Single inclusive range. Example: start 30001 and end 30050 accept 30050
                        ' but reject 30051. Both boxes must hold integer text for CInt to succeed.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                            txtWatchdogAddr_1to4.SelectAll()
                            txtWatchdogAddr_1to4.Focus()
                            txtWatchdogAddr_1to4.BackColor = Color.Yellow
                            Return False
                        End If

                    Case 2
                        ' Trace: range 1 is 30001-30010, range 2 is 30100-30199, address 30150.
                        ' The address is above 30010, so it is outside range 1 and the next test
                        ' runs.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            ' Continuing the trace, 30150 lies within 30100-30199, so this
                            ' condition is False and the address is accepted.
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                txtWatchdogAddr_1to4.SelectAll()
                                txtWatchdogAddr_1to4.Focus()
                                txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                Return False
                            End If
                        End If

                    Case 3
                        ' Three input ranges, tested in order. An address in any one of them ends
                        ' the checks for this count.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                    txtWatchdogAddr_1to4.SelectAll()
                                    txtWatchdogAddr_1to4.Focus()
                                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                    Return False
                                End If
                            End If
                        End If

                    Case 4
                        ' Four input ranges. Pairs 5 to 10 are not read for this count.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                        txtWatchdogAddr_1to4.SelectAll()
                                        txtWatchdogAddr_1to4.Focus()
                                        txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                        Return False
                                    End If
                                End If
                            End If
                        End If

                    Case 5
                        ' Five input ranges, using the same nested "outside all" structure as the
                        ' holding side.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd5_1to4.Text) Then
                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                            txtWatchdogAddr_1to4.SelectAll()
                                            txtWatchdogAddr_1to4.Focus()
                                            txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                            Return False
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Case 6
                        ' Six input ranges. Rejection requires the address to be outside each of
                        ' pairs 1 to 6.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd5_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd6_1to4.Text) Then
                                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                txtWatchdogAddr_1to4.SelectAll()
                                                txtWatchdogAddr_1to4.Focus()
                                                txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                                Return False
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Case 7
                        ' Seven input ranges. Each nesting level adds the next start/end pair.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd5_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd6_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd7_1to4.Text) Then
                                                    MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                    txtWatchdogAddr_1to4.SelectAll()
                                                    txtWatchdogAddr_1to4.Focus()
                                                    txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                                    Return False
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Case 8
                        ' Eight input ranges. The message is reached only after all eight
                        ' comparisons fail.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd5_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd6_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd7_1to4.Text) Then
                                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart8_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd8_1to4.Text) Then
                                                        MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                        txtWatchdogAddr_1to4.SelectAll()
                                                        txtWatchdogAddr_1to4.Focus()
                                                        txtWatchdogAddr_1to4.BackColor = Color.Yellow
                                                        Return False
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Case 9
                        ' Nine input ranges, checked against pairs 1 through 9.
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd5_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd6_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd7_1to4.Text) Then
                                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart8_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd8_1to4.Text) Then
                                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart9_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd9_1to4.Text) Then
                                                            MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                            txtWatchdogAddr_1to4.SelectAll()
                                                            txtWatchdogAddr_1to4.Focus()
                                                            txtWatchdogAddr_1to4.BackColor = Color.Yellow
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

                    ' Ten input ranges, the highest count handled, ending with the Start10/End10
                    ' pair.
                    Case 10
                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart1_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd1_1to4.Text) Then
                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart2_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd2_1to4.Text) Then
                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart3_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd3_1to4.Text) Then
                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart4_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd4_1to4.Text) Then
                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart5_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd5_1to4.Text) Then
                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart6_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd6_1to4.Text) Then
                                                If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart7_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd7_1to4.Text) Then
                                                    If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart8_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd8_1to4.Text) Then
                                                        If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart9_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd9_1to4.Text) Then
                                                            ' Innermost input-side test. It is reached only when
                                                            ' the address was outside ranges 1 to 9.
                                                            If CInt(txtWatchdogAddr_1to4.Text) < CInt(txtInputStart10_1to4.Text) OrElse CInt(txtWatchdogAddr_1to4.Text) > CInt(txtInputEnd10_1to4.Text) Then
                                                                MsgBox("Watchdog addres is not in the range of simulator supported, please use other watchdog address", MsgBoxStyle.OkOnly, "Watchdog address")
                                                                txtWatchdogAddr_1to4.SelectAll()
                                                                txtWatchdogAddr_1to4.Focus()
                                                                txtWatchdogAddr_1to4.BackColor = Color.Yellow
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

        ' Reached by every accepted path, including an unmatched combo index. It clears any yellow
        ' highlight left by an earlier failed call.
        txtWatchdogAddr_1to4.BackColor = SystemColors.Window
        ' True means no check rejected the address under the current combination of check boxes
        ' and range counts.
        Return True
    End Function

End Class
