' Keeps the Input 5 device's address fields in step with the checkbox that swaps input registers
' for holding registers. Whenever the checkbox changes, each of the ten start/end address pairs is
' rewritten in place: its first character is replaced with "4" when checked or "3" when unchecked,
' and boxes that are empty or read "N/A" are skipped. The watchdog address box gets the same
' prefix swap. When unchecked, though, it keeps a "4" prefix if the watchdog-in-write-register
' checkbox is ticked, and every watchdog rewrite is followed by a call to
' Verify_txtWatchdogAddr_5. The handler works only from what the textboxes show at the moment of
' the toggle and stores nothing of its own.
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    '* 將Input5 Device的"是否使用Holding Register代替Input Register"的checkbox狀態傳換成Text顯示在對應的TextBox上....
    Private Sub chkUseHoldingReplaceInput_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseHoldingReplaceInput_5.CheckedChanged
        ' Holds the trimmed text minus its first character; it is reused by every block, so each
        ' block sets it just before building the new value.
        Dim Temp As String
        If chkUseHoldingReplaceInput_5.Checked Then     '* 勾選holding register代替input register時將input register address轉換為holding register address存到textbox中....
            ' Both guards matter: Substring(1) on an empty string throws, and "N/A" marks an
            ' unused range that must stay as it is. Example: "30001" becomes "40001"; "  30010 "
            ' is trimmed to "30010" and written back as "40010", so surrounding spaces are dropped
            ' from the box.
            If Trim(txtInputStart1_5.Text) <> "N/A" AndAlso Trim(txtInputStart1_5.Text).Length > 0 Then
                ' Only the first character is dropped, whatever it is, so a value already starting
                ' with "4" comes out unchanged and a one-character value such as "3" becomes just
                ' "4".
                Temp = Trim(txtInputStart1_5.Text).Substring(1)
                txtInputStart1_5.Text = "4" & Temp
            End If
            ' End boxes get the same rewrite as start boxes, so both ends of a range carry the
            ' same register-type prefix.
            If Trim(txtInputEnd1_5.Text) <> "N/A" AndAlso Trim(txtInputEnd1_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd1_5.Text).Substring(1)
                txtInputEnd1_5.Text = "4" & Temp
            End If
            ' The same block repeats for pairs 2 through 10; a new pair needs a block here and a
            ' matching one in the Else branch, or it will keep its old prefix on one of the two
            ' toggles.
            If Trim(txtInputStart2_5.Text) <> "N/A" AndAlso Trim(txtInputStart2_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart2_5.Text).Substring(1)
                txtInputStart2_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd2_5.Text) <> "N/A" AndAlso Trim(txtInputEnd2_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd2_5.Text).Substring(1)
                txtInputEnd2_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart3_5.Text) <> "N/A" AndAlso Trim(txtInputStart3_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart3_5.Text).Substring(1)
                txtInputStart3_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd3_5.Text) <> "N/A" AndAlso Trim(txtInputEnd3_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd3_5.Text).Substring(1)
                txtInputEnd3_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart4_5.Text) <> "N/A" AndAlso Trim(txtInputStart4_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart4_5.Text).Substring(1)
                txtInputStart4_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd4_5.Text) <> "N/A" AndAlso Trim(txtInputEnd4_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd4_5.Text).Substring(1)
                txtInputEnd4_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart5_5.Text) <> "N/A" AndAlso Trim(txtInputStart5_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart5_5.Text).Substring(1)
                txtInputStart5_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd5_5.Text) <> "N/A" AndAlso Trim(txtInputEnd5_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd5_5.Text).Substring(1)
                txtInputEnd5_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart6_5.Text) <> "N/A" AndAlso Trim(txtInputStart6_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart6_5.Text).Substring(1)
                txtInputStart6_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd6_5.Text) <> "N/A" AndAlso Trim(txtInputEnd6_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd6_5.Text).Substring(1)
                txtInputEnd6_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart7_5.Text) <> "N/A" AndAlso Trim(txtInputStart7_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart7_5.Text).Substring(1)
                txtInputStart7_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd7_5.Text) <> "N/A" AndAlso Trim(txtInputEnd7_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd7_5.Text).Substring(1)
                txtInputEnd7_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart8_5.Text) <> "N/A" AndAlso Trim(txtInputStart8_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart8_5.Text).Substring(1)
                txtInputStart8_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd8_5.Text) <> "N/A" AndAlso Trim(txtInputEnd8_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd8_5.Text).Substring(1)
                txtInputEnd8_5.Text = "4" & Temp
            End If
            If Trim(txtInputStart9_5.Text) <> "N/A" AndAlso Trim(txtInputStart9_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart9_5.Text).Substring(1)
                txtInputStart9_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd9_5.Text) <> "N/A" AndAlso Trim(txtInputEnd9_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd9_5.Text).Substring(1)
                txtInputEnd9_5.Text = "4" & Temp
            End If
            ' Pair 10 is the last range handled; the watchdog box follows separately because its
            ' rules differ when unchecking.
            If Trim(txtInputStart10_5.Text) <> "N/A" AndAlso Trim(txtInputStart10_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart10_5.Text).Substring(1)
                txtInputStart10_5.Text = "4" & Temp
            End If
            If Trim(txtInputEnd10_5.Text) <> "N/A" AndAlso Trim(txtInputEnd10_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd10_5.Text).Substring(1)
                txtInputEnd10_5.Text = "4" & Temp
            End If
            ' Only emptiness is tested here, not "N/A", so any non-empty watchdog text has its
            ' first character replaced.
            If Trim(txtWatchdogAddr_5.Text).Length > 0 Then   '* 勾選holding register代替input register時同時要將watchdog address由input register address轉換成holding register address存到textbox中....
                ' Same one-character strip as the range boxes, e.g. "30100" gives Temp "0100" and
                ' the box becomes "40100".
                Temp = Trim(txtWatchdogAddr_5.Text).Substring(1)
                txtWatchdogAddr_5.Text = "4" & Temp
                ' Verify_txtWatchdogAddr_5 is called only after the new text is written, so it
                ' sees the new prefix; when the box is empty it is not called at all.
                Verify_txtWatchdogAddr_5()
            End If
        Else        '* 取消勾選holding register代替input register時將holding register address轉換為input register address存到textbox中....
            ' This mirrors the checked branch over the same ten pairs in the same order, writing
            ' "3" as the first character, e.g. "40001" back to "30001", so checking then
            ' unchecking restores any value that began with "3".
            If Trim(txtInputStart1_5.Text) <> "N/A" AndAlso Trim(txtInputStart1_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart1_5.Text).Substring(1)
                ' Like the checked branch, the old first character is not examined, so a value
                ' starting with any digit ends up starting with "3".
                txtInputStart1_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd1_5.Text) <> "N/A" AndAlso Trim(txtInputEnd1_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd1_5.Text).Substring(1)
                txtInputEnd1_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart2_5.Text) <> "N/A" AndAlso Trim(txtInputStart2_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart2_5.Text).Substring(1)
                txtInputStart2_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd2_5.Text) <> "N/A" AndAlso Trim(txtInputEnd2_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd2_5.Text).Substring(1)
                txtInputEnd2_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart3_5.Text) <> "N/A" AndAlso Trim(txtInputStart3_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart3_5.Text).Substring(1)
                txtInputStart3_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd3_5.Text) <> "N/A" AndAlso Trim(txtInputEnd3_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd3_5.Text).Substring(1)
                txtInputEnd3_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart4_5.Text) <> "N/A" AndAlso Trim(txtInputStart4_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart4_5.Text).Substring(1)
                txtInputStart4_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd4_5.Text) <> "N/A" AndAlso Trim(txtInputEnd4_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd4_5.Text).Substring(1)
                txtInputEnd4_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart5_5.Text) <> "N/A" AndAlso Trim(txtInputStart5_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart5_5.Text).Substring(1)
                txtInputStart5_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd5_5.Text) <> "N/A" AndAlso Trim(txtInputEnd5_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd5_5.Text).Substring(1)
                txtInputEnd5_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart6_5.Text) <> "N/A" AndAlso Trim(txtInputStart6_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart6_5.Text).Substring(1)
                txtInputStart6_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd6_5.Text) <> "N/A" AndAlso Trim(txtInputEnd6_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd6_5.Text).Substring(1)
                txtInputEnd6_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart7_5.Text) <> "N/A" AndAlso Trim(txtInputStart7_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart7_5.Text).Substring(1)
                txtInputStart7_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd7_5.Text) <> "N/A" AndAlso Trim(txtInputEnd7_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd7_5.Text).Substring(1)
                txtInputEnd7_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart8_5.Text) <> "N/A" AndAlso Trim(txtInputStart8_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart8_5.Text).Substring(1)
                txtInputStart8_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd8_5.Text) <> "N/A" AndAlso Trim(txtInputEnd8_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd8_5.Text).Substring(1)
                txtInputEnd8_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart9_5.Text) <> "N/A" AndAlso Trim(txtInputStart9_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart9_5.Text).Substring(1)
                txtInputStart9_5.Text = "3" & Temp
            End If
            If Trim(txtInputEnd9_5.Text) <> "N/A" AndAlso Trim(txtInputEnd9_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd9_5.Text).Substring(1)
                txtInputEnd9_5.Text = "3" & Temp
            End If
            If Trim(txtInputStart10_5.Text) <> "N/A" AndAlso Trim(txtInputStart10_5.Text).Length > 0 Then
                Temp = Trim(txtInputStart10_5.Text).Substring(1)
                txtInputStart10_5.Text = "3" & Temp
            End If
            ' Last range box; after this only the watchdog address remains, and it does not always
            ' follow the inputs back to "3".
            If Trim(txtInputEnd10_5.Text) <> "N/A" AndAlso Trim(txtInputEnd10_5.Text).Length > 0 Then
                Temp = Trim(txtInputEnd10_5.Text).Substring(1)
                txtInputEnd10_5.Text = "3" & Temp
            End If
            If Trim(txtWatchdogAddr_5.Text).Length > 0 Then   '* 未勾選holding register代替input register時同時要將watchdog address是否在write register範圍予input register address轉換為holding register address存到textbox中.... 
                ' With the write-register box unticked, the watchdog follows the inputs to "3",
                ' e.g. "40100" to "30100".
                If chkWatchdogInWriteReg_5.Checked = False Then
                    Temp = Trim(txtWatchdogAddr_5.Text).Substring(1)
                    txtWatchdogAddr_5.Text = "3" & Temp
                    ' Each branch calls Verify_txtWatchdogAddr_5 after its own rewrite, so the
                    ' check always runs on the text just written.
                    Verify_txtWatchdogAddr_5()
                Else
                    ' This branch reads the chkWatchdogInWriteReg_5 state at the moment of the
                    ' toggle; ticking that box later does not rerun this code.
                    Temp = Trim(txtWatchdogAddr_5.Text).Substring(1)
                    ' The watchdog keeps the holding-register prefix even though the input ranges
                    ' revert. A "3"-prefixed address such as "30100" becomes "40100" here, so
                    ' unchecking the main box can still raise the watchdog prefix.
                    txtWatchdogAddr_5.Text = "4" & Temp
                    Verify_txtWatchdogAddr_5()
                End If
            End If
        End If
    End Sub
End Class
