' Drives the watchdog and digital-input controls suffixed _5 on the device settings form. The
' watchdog enable box gates the period, address, preset and type controls. The in-write-register
' box decides whether the third watchdog type can be chosen, and rewrites the address's leading
' digit to 4 or 3. Validating handlers keep period and preset within 1 to 65535, and address
' checks are handed to Verify_txtWatchdogAddr_5. The input-quantity combo enables that many name
' boxes and fills blank ones with default names.
Imports System.Text.RegularExpressions

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disabling only greys the controls, leaving their text and checked states as they were, so
    ''' re-enabling brings back the earlier values.
    ''' </summary>
    Private Sub chkWatchdogEnable_5_CheckedChanged(sender As Object, e As EventArgs) Handles chkWatchdogEnable_5.CheckedChanged
        If chkWatchdogEnable_5.Checked = True Then
            txtWatchdogPeriods_5.Enabled = True

            chkWatchdogInWriteReg_5.Enabled = True
            txtWatchdogAddr_5.Enabled = True

            txtWatchdogPreset_5.Enabled = True

            rdoWatchdogType0_5.Enabled = True
            rdoWatchdogType1_5.Enabled = True

            ' Type 2 is only offered alongside the in-write-register option; clearing it before
            ' disabling stops a greyed-out choice from staying selected.
            If chkWatchdogInWriteReg_5.Checked = True Then
                rdoWatchdogType2_5.Enabled = True
            Else
                rdoWatchdogType2_5.Checked = False
                rdoWatchdogType2_5.Enabled = False
            End If

            ' The address box has just become editable, so its content is checked again straight
            ' away.
            Call Verify_txtWatchdogAddr_5()
        Else
            txtWatchdogPeriods_5.Enabled = False

            chkWatchdogInWriteReg_5.Enabled = False
            txtWatchdogAddr_5.Enabled = False

            txtWatchdogPreset_5.Enabled = False

            rdoWatchdogType0_5.Enabled = False
            rdoWatchdogType1_5.Enabled = False
            rdoWatchdogType2_5.Enabled = False
        End If
    End Sub

    Private Sub txtWatchdogPeriods_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWatchdogPeriods_5.Validating
        ' The pattern allows any leading zeros followed by one to five digits, so it checks format
        ' only. "70000" passes here but fails the range test below, and "0" or "00000" pass here
        ' but are rejected as zero.
        Dim objRegex As New Regex("^[0]*\d{1,5}$")
        If Not objRegex.IsMatch(Trim(txtWatchdogPeriods_5.Text)) Then
            MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Periods")
            txtWatchdogPeriods_5.SelectAll()
            txtWatchdogPeriods_5.Focus()
            ' e.Cancel is never set. Instead the text is selected, focus is pulled back and the
            ' box turns yellow so the bad entry stands out.
            txtWatchdogPeriods_5.BackColor = Color.Yellow
            Exit Sub
        Else
            If CInt(txtWatchdogPeriods_5.Text) > 65535 OrElse CInt(txtWatchdogPeriods_5.Text) = 0 Then
                MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Periods")
                txtWatchdogPeriods_5.SelectAll()
                txtWatchdogPeriods_5.Focus()
                txtWatchdogPeriods_5.BackColor = Color.Yellow
                Exit Sub
            Else
                ' A valid entry clears any yellow left over from an earlier failed check.
                txtWatchdogPeriods_5.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
    End Sub

    Private Sub chkWatchdogInWriteReg_5_CheckedChanged(sender As Object, e As EventArgs) Handles chkWatchdogInWriteReg_5.CheckedChanged
        If chkWatchdogInWriteReg_5.Checked = True Then
            rdoWatchdogType2_5.Enabled = True

            ' The address keeps everything after its first character and gets a new leading digit,
            ' e.g. "30010" becomes "40010". The length check avoids calling Substring(1) on empty
            ' text, which would throw.
            If Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                txtWatchdogAddr_5.Text = "4" & Trim(txtWatchdogAddr_5.Text).Substring(1)
                Call Verify_txtWatchdogAddr_5()
            End If
        Else
            rdoWatchdogType2_5.Checked = False
            rdoWatchdogType2_5.Enabled = False

            ' With write-register unchecked, the leading digit becomes "4" when holding registers
            ' replace inputs and "3" otherwise, e.g. "40010" becomes "30010".
            If chkUseHoldingReplaceInput_5.Checked = True Then
                If Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                    txtWatchdogAddr_5.Text = "4" & Trim(txtWatchdogAddr_5.Text).Substring(1)
                    Call Verify_txtWatchdogAddr_5()
                End If
            Else
                If Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                    txtWatchdogAddr_5.Text = "3" & Trim(txtWatchdogAddr_5.Text).Substring(1)
                    Call Verify_txtWatchdogAddr_5()
                End If
            End If
        End If

        ' This runs on every path, including an empty address. When the address was rewritten
        ' above, the check therefore runs twice.
        Call Verify_txtWatchdogAddr_5()
    End Sub

    Private Sub txtWatchdogAddr_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWatchdogAddr_5.Validating
        ' All address rules live in Verify_txtWatchdogAddr_5, so the checkbox handlers and this
        ' handler apply the same check.
        Call Verify_txtWatchdogAddr_5()
    End Sub

    Private Sub txtWatchdogPreset_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWatchdogPreset_5.Validating
        ' Same format and range rules as the period box: "0" is rejected, "065535" is accepted as
        ' 65535.
        Dim objRegex As New Regex("^[0]*\d{1,5}$")
        If Not objRegex.IsMatch(Trim(txtWatchdogPreset_5.Text)) Then
            MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Preset")
            txtWatchdogPreset_5.SelectAll()
            txtWatchdogPreset_5.Focus()
            txtWatchdogPreset_5.BackColor = Color.Yellow
            Exit Sub
        Else
            If CInt(txtWatchdogPreset_5.Text) > 65535 OrElse CInt(txtWatchdogPreset_5.Text) = 0 Then
                MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Preset")
                txtWatchdogPreset_5.SelectAll()
                txtWatchdogPreset_5.Focus()
                txtWatchdogPreset_5.BackColor = Color.Yellow
                Exit Sub
            Else
                txtWatchdogPreset_5.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
    End Sub

    Private Sub cmbDigitalInputQty_5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDigitalInputQty_5.SelectedIndexChanged
        ' The selected index is the number of name boxes enabled, in order. Boxes beyond that
        ' count are disabled but keep their text. Enabled boxes that are blank get DIN1 to DIN4,
        ' while existing names are kept. For example, index 2 with box 1 holding "Pump" and box 2
        ' blank gives "Pump" and "DIN2". An index outside 0 to 4, such as -1 after the selection
        ' is cleared, matches no case and changes nothing.
        Select Case cmbDigitalInputQty_5.SelectedIndex
            Case 0
                txtDInput1_5.Enabled = False
                txtDInput2_5.Enabled = False
                txtDInput3_5.Enabled = False
                txtDInput4_5.Enabled = False
            Case 1
                txtDInput1_5.Enabled = True
                txtDInput2_5.Enabled = False
                txtDInput3_5.Enabled = False
                txtDInput4_5.Enabled = False
                If Trim(txtDInput1_5.Text) = "" Then
                    txtDInput1_5.Text = "DIN1"
                End If
            Case 2
                txtDInput1_5.Enabled = True
                txtDInput2_5.Enabled = True
                txtDInput3_5.Enabled = False
                txtDInput4_5.Enabled = False
                If Trim(txtDInput1_5.Text) = "" Then
                    txtDInput1_5.Text = "DIN1"
                End If
                If Trim(txtDInput2_5.Text) = "" Then
                    txtDInput2_5.Text = "DIN2"
                End If
            Case 3
                txtDInput1_5.Enabled = True
                txtDInput2_5.Enabled = True
                txtDInput3_5.Enabled = True
                txtDInput4_5.Enabled = False
                If Trim(txtDInput1_5.Text) = "" Then
                    txtDInput1_5.Text = "DIN1"
                End If
                If Trim(txtDInput2_5.Text) = "" Then
                    txtDInput2_5.Text = "DIN2"
                End If
                If Trim(txtDInput3_5.Text) = "" Then
                    txtDInput3_5.Text = "DIN3"
                End If
            Case 4
                txtDInput1_5.Enabled = True
                txtDInput2_5.Enabled = True
                txtDInput3_5.Enabled = True
                txtDInput4_5.Enabled = True
                If Trim(txtDInput1_5.Text) = "" Then
                    txtDInput1_5.Text = "DIN1"
                End If
                If Trim(txtDInput2_5.Text) = "" Then
                    txtDInput2_5.Text = "DIN2"
                End If
                If Trim(txtDInput3_5.Text) = "" Then
                    txtDInput3_5.Text = "DIN3"
                End If
                If Trim(txtDInput4_5.Text) = "" Then
                    txtDInput4_5.Text = "DIN4"
                End If
        End Select
    End Sub

End Class
