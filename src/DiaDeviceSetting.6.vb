' Keeps the leading digit of a set of address text boxes on the device-setting form in step with
' the chkUseHoldingReplaceInput_1to4 check box. When the box changes, ten start/end pairs of input
' boxes have their first character replaced: "4" when it is checked and "3" when it is cleared,
' with the rest of the text kept. Input boxes holding "N/A" or only blanks are left alone. The
' watchdog address box follows the same rule, except that when the box is cleared
' chkWatchdogInWriteReg_1to4 picks its digit. After each watchdog rewrite,
' Verify_txtWatchdogAddr_1to4 is called so it checks the new value.
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Checked to choose the direction, because the event fires on both checking and
    ''' clearing. The first character is overwritten rather than inserted, so repeated toggling
    ''' never grows the text: "30010" becomes "40010" and then "30010" again, never "430010".
    ''' </summary>
    Private Sub chkUseHoldingReplaceInput_1to4_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseHoldingReplaceInput_1to4.CheckedChanged
        ' Holds the trimmed text minus its first character. Every block below reuses it and
        ' assigns it before use, so no value carries over from one box to the next.
        Dim strTmp As String
        ' In the checked branch, every input box that passes the guards gets "4" as its first
        ' character.
        If chkUseHoldingReplaceInput_1to4.Checked Then
            ' The "N/A" test compares the trimmed text and is case-sensitive. So "N/A" is skipped,
            ' but "n/a" would pass and become "4/a".
            If Trim(txtInputStart1_1to4.Text) <> "N/A" Then
                ' Guards the Substring(1) call, which throws ArgumentOutOfRangeException on an
                ' empty string. A one-character string passes and yields an empty remainder, so
                ' "3" becomes just "4".
                If Trim(txtInputStart1_1to4.Text).Length > 0 Then
                    ' Trim runs first, so the character dropped is the first visible one. The box
                    ' is also written back without its surrounding spaces: " 30001 " becomes
                    ' "40001".
                    strTmp = Trim(txtInputStart1_1to4.Text).Substring(1)
                    ' Whatever the first character was, it is replaced, not only "3". So "50001"
                    ' also becomes "40001", and the length of the trimmed text is unchanged.
                    txtInputStart1_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd1_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd1_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd1_1to4.Text).Substring(1)
                    txtInputEnd1_1to4.Text = "4" + strTmp
                End If
            End If

            ' Repeats the first pair's pattern for each of the ten start/end pairs. Each box is
            ' tested on its own, so an "N/A" or blank box does not stop the others from changing.
            If Trim(txtInputStart2_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart2_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart2_1to4.Text).Substring(1)
                    txtInputStart2_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd2_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd2_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd2_1to4.Text).Substring(1)
                    txtInputEnd2_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart3_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart3_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart3_1to4.Text).Substring(1)
                    txtInputStart3_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd3_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd3_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd3_1to4.Text).Substring(1)
                    txtInputEnd3_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart4_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart4_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart4_1to4.Text).Substring(1)
                    txtInputStart4_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd4_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd4_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd4_1to4.Text).Substring(1)
                    txtInputEnd4_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart5_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart5_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart5_1to4.Text).Substring(1)
                    txtInputStart5_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd5_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd5_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd5_1to4.Text).Substring(1)
                    txtInputEnd5_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart6_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart6_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart6_1to4.Text).Substring(1)
                    txtInputStart6_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd6_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd6_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd6_1to4.Text).Substring(1)
                    txtInputEnd6_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart7_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart7_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart7_1to4.Text).Substring(1)
                    txtInputStart7_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd7_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd7_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd7_1to4.Text).Substring(1)
                    txtInputEnd7_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart8_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart8_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart8_1to4.Text).Substring(1)
                    txtInputStart8_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd8_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd8_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd8_1to4.Text).Substring(1)
                    txtInputEnd8_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart9_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart9_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart9_1to4.Text).Substring(1)
                    txtInputStart9_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputEnd9_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd9_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd9_1to4.Text).Substring(1)
                    txtInputEnd9_1to4.Text = "4" + strTmp
                End If
            End If

            If Trim(txtInputStart10_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart10_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart10_1to4.Text).Substring(1)
                    txtInputStart10_1to4.Text = "4" + strTmp
                End If
            End If

            ' The tenth end box is the last input box in this branch. A further pair would need
            ' its own block here and a matching one in the cleared branch.
            If Trim(txtInputEnd10_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd10_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd10_1to4.Text).Substring(1)
                    txtInputEnd10_1to4.Text = "4" + strTmp
                End If
            End If

            ' Unlike the input boxes, the watchdog box is tested only for non-blank text. Any
            ' non-blank content gets its first character replaced.
            If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                strTmp = Trim(txtWatchdogAddr_1to4.Text).Substring(1)
                txtWatchdogAddr_1to4.Text = "4" + strTmp
                ' Runs after the new text is in place, so verification sees the rewritten address.
                ' It is not reached when the watchdog box is blank.
                Call Verify_txtWatchdogAddr_1to4()
            End If
        Else
            ' The cleared branch mirrors the checked branch block for block, with "3" in place of
            ' "4". A check-then-clear returns a box to its trimmed original only if that original
            ' began with "3": "30001" goes to "40001" and back to "30001", but "40001" ends as
            ' "30001".
            If Trim(txtInputStart1_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart1_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart1_1to4.Text).Substring(1)
                    txtInputStart1_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd1_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd1_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd1_1to4.Text).Substring(1)
                    txtInputEnd1_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart2_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart2_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart2_1to4.Text).Substring(1)
                    txtInputStart2_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd2_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd2_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd2_1to4.Text).Substring(1)
                    txtInputEnd2_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart3_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart3_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart3_1to4.Text).Substring(1)
                    txtInputStart3_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd3_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd3_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd3_1to4.Text).Substring(1)
                    txtInputEnd3_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart4_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart4_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart4_1to4.Text).Substring(1)
                    txtInputStart4_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd4_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd4_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd4_1to4.Text).Substring(1)
                    txtInputEnd4_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart5_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart5_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart5_1to4.Text).Substring(1)
                    txtInputStart5_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd5_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd5_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd5_1to4.Text).Substring(1)
                    txtInputEnd5_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart6_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart6_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart6_1to4.Text).Substring(1)
                    txtInputStart6_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd6_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd6_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd6_1to4.Text).Substring(1)
                    txtInputEnd6_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart7_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart7_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart7_1to4.Text).Substring(1)
                    txtInputStart7_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd7_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd7_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd7_1to4.Text).Substring(1)
                    txtInputEnd7_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart8_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart8_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart8_1to4.Text).Substring(1)
                    txtInputStart8_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd8_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd8_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd8_1to4.Text).Substring(1)
                    txtInputEnd8_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart9_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart9_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart9_1to4.Text).Substring(1)
                    txtInputStart9_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputEnd9_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd9_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd9_1to4.Text).Substring(1)
                    txtInputEnd9_1to4.Text = "3" + strTmp
                End If
            End If

            If Trim(txtInputStart10_1to4.Text) <> "N/A" Then
                If Trim(txtInputStart10_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputStart10_1to4.Text).Substring(1)
                    txtInputStart10_1to4.Text = "3" + strTmp
                End If
            End If

            ' The tenth end box is the last of the twenty input boxes rewritten to "3".
            If Trim(txtInputEnd10_1to4.Text) <> "N/A" Then
                If Trim(txtInputEnd10_1to4.Text).Length > 0 Then
                    strTmp = Trim(txtInputEnd10_1to4.Text).Substring(1)
                    txtInputEnd10_1to4.Text = "3" + strTmp
                End If
            End If


            ' In the cleared state the watchdog digit is not fixed. It depends on
            ' chkWatchdogInWriteReg_1to4 as it stands at this moment, and a later change to that
            ' box is not applied by this handler.
            If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                ' With the write-register option off, the watchdog address takes "3", like the
                ' input boxes.
                If chkWatchdogInWriteReg_1to4.Checked = False Then
                    strTmp = Trim(txtWatchdogAddr_1to4.Text).Substring(1)
                    txtWatchdogAddr_1to4.Text = "3" + strTmp
                    Call Verify_txtWatchdogAddr_1to4()
                Else
                    ' With the option on, the address keeps a leading "4" even though the input
                    ' boxes just switched to "3". For example, "40020" stays "40020" and "30020"
                    ' becomes "40020".
                    strTmp = Trim(txtWatchdogAddr_1to4.Text).Substring(1)
                    txtWatchdogAddr_1to4.Text = "4" + strTmp
                    ' Both cleared-state paths verify after rewriting, so whenever the watchdog
                    ' box has text, verification runs once per event.
                    Call Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub
End Class
