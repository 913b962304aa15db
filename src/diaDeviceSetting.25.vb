Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    '***************************************************************
    'Validate text boxes for data range and address range check
    '***************************************************************
    Private Sub txtHoldingEnd3_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd3_5.Validating
        ' Only the End boxes re-run the watchdog check after the write-address check succeeds.
        ' This happens only when the watchdog is enabled, placed in the write registers, and its
        ' address box holds non-blank text.
        Dim bReturn As Boolean

        ' A failed address check skips the watchdog recheck entirely.
        bReturn = Verify_WriteAddress_5(sender, False, 3)
        ' Verify_WriteAddress_5 gets False to mark this box as an end address, and 3 as its
        ' segment number.
        If bReturn Then
            ' Trim makes a box holding only spaces count as empty, so no watchdog check runs for
            ' it.
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                ' Re-running the watchdog address check after an end address passes means the
                ' watchdog box is evaluated again without the user having to revisit it.
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Start handlers pass True and their own segment number to Verify_WriteAddress_5. The End
    ''' handler just below passes the same number, so each Start and End pair refers to one segment.
    ''' </summary>
    Private Sub txtHoldingStart4_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart4_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 4)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' End handler for segment 4. It works like the segment 3 handler at the top: the watchdog
    ''' check runs again under the same three conditions once the end address passes.
    ''' </summary>
    Private Sub txtHoldingEnd4_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd4_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 4)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 5 start. Only the write-address check runs for this box.
    ''' </summary>
    Private Sub txtHoldingStart5_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart5_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 5)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 5 end. The watchdog address check is repeated after every end box that passes, so it
    ''' can run several times as the user tabs through a column of end boxes.
    ''' </summary>
    Private Sub txtHoldingEnd5_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd5_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 5)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 6 start. It uses the same helper and arguments pattern as the other Start boxes:
    ''' True, then the segment number.
    ''' </summary>
    Private Sub txtHoldingStart6_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart6_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 6)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 6 end. The sender is passed through unchanged, so the helper sees the actual end box
    ''' that is being validated.
    ''' </summary>
    Private Sub txtHoldingEnd6_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd6_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 6)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    Private Sub txtHoldingStart7_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart7_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 7)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 7 end. Same sequence as the other End handlers: the write-address check runs first,
    ''' and the watchdog recheck follows only on success.
    ''' </summary>
    Private Sub txtHoldingEnd7_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd7_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 7)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    Private Sub txtHoldingStart8_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart8_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 8)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 8 end. If the watchdog enable or write-register box is unchecked, only the
    ''' write-address check runs.
    ''' </summary>
    Private Sub txtHoldingEnd8_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd8_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 8)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    Private Sub txtHoldingStart9_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart9_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 9)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 9 end. A watchdog address box holding only spaces skips the recheck, because of the
    ''' Trim in the condition.
    ''' </summary>
    Private Sub txtHoldingEnd9_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd9_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 9)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 10 start. 10 is the highest segment number passed to Verify_WriteAddress_5 in these
    ''' handlers.
    ''' </summary>
    Private Sub txtHoldingStart10_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart10_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, True, 10)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 10 end, the last of the write-range boxes. Its success also triggers the watchdog
    ''' recheck.
    ''' </summary>
    Private Sub txtHoldingEnd10_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd10_5.Validating
        Dim bReturn As Boolean

        bReturn = Verify_WriteAddress_5(sender, False, 10)
        If bReturn Then
            If chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
                Verify_txtWatchdogAddr_5()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks one discrete-input address box for segment SegmentNo (1 to 10). On failure it marks
    ''' the box yellow, refocuses it and returns False. A later segment's start must be greater than
    ''' the previous segment's end, and each end must be at least its own start.
    ''' </summary>
    Private Function Verify_DiscreteAddress_5(ByVal sender As System.Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        Dim TB As TextBox
        Dim RE As System.Text.RegularExpressions.Regex

        ' This pattern needs exactly one leading 1 followed by four or five digits. "10001" and
        ' "100001" pass, while "1234" and "20001" fail. The whole text, prefix included, is what
        ' gets stored.
        RE = New System.Text.RegularExpressions.Regex("^[1]{1}\d{4,5}$")
        ' Assigning sender to a TextBox variable throws InvalidCastException for any other
        ' control, so this function must only be called with a TextBox as sender.
        TB = sender
        ' OrElse means the Substring and CInt part runs only after the pattern has matched, so the
        ' text is known to be all digits with at least five of them. After the prefix digit the
        ' limit is &H10000, which is 65536: "165536" passes and "165537" fails. Any five-digit
        ' form such as "19999" is always within the limit.
        If RE.IsMatch(TB.Text) = False OrElse CInt(TB.Text.Substring(1)) > &H10000 Then
            MsgBox("Please use 1xxxx or 1xxxxx as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            TB.SelectAll()
            TB.Focus()
            TB.BackColor = Color.Yellow
            Return False
        End If
        ' Save start/end address
        If SegmentNo > 1 OrElse IsStartAddr = False Then
            ' Every case except segment 1's start comes through here. The arrays are indexed by
            ' segment number, and SegmentNo - 1 is read only when SegmentNo is at least 2, so
            ' index 0 is never read or written by this function.
            If IsStartAddr Then
                ' The value is written to the array before the comparison, so it stays there even
                ' when the check below fails.
                SegDiscreteAddrStart_5(SegmentNo) = CInt(TB.Text)
                ' The comparison uses the address without its prefix digit. For example, a
                ' previous end of 19999 and a start of 100000 fails, because 0 <= 9999.
                If DiscreteRealAddr(SegDiscreteAddrStart_5(SegmentNo)) <= DiscreteRealAddr(SegDiscreteAddrEnd_5(SegmentNo - 1)) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    TB.SelectAll()
                    TB.Focus()
                    TB.BackColor = Color.Yellow
                    Return False
                End If
            Else
                ' The end value is also stored before it is compared. The comparison reads
                ' whatever start is stored for this segment at that moment, which is the value
                ' saved when the start box last validated. It compares the full stored values,
                ' prefix digit included. For example, start 10010 and end 10005 fail because 10005
                ' < 10010.
                SegDiscreteAddrEnd_5(SegmentNo) = CInt(TB.Text)
                ' Equal start and end are accepted, giving a one-address segment.
                If SegDiscreteAddrEnd_5(SegmentNo) < SegDiscreteAddrStart_5(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    TB.SelectAll()
                    TB.Focus()
                    TB.BackColor = Color.Yellow
                    Return False
                End If
            End If
        Else
            ' First start address cannot 0
            If CInt(Trim(TB.Text).Substring(1)) = 0 Then
                MsgBox("Modbus first address cannot be 10000 or 100000, please change this start address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                TB.SelectAll()
                TB.Focus()
                TB.BackColor = Color.Yellow
                Return False
            Else
                ' The stored start keeps the leading 1, so it is 10001 rather than the 1 tested
                ' above.
                SegDiscreteAddrStart_5(1) = CInt(TB.Text)
                ' Segment 1's start has no earlier segment to compare against, so it clears the
                ' yellow marking and returns here directly.
                TB.BackColor = SystemColors.Window
                Return True
            End If
        End If

        ' Only the segment-comparison paths reach this point, after their comparison has passed.
        ' Any yellow left by an earlier failure on this box is cleared here.
        TB.BackColor = SystemColors.Window
        Return True
    End Function
    ''' <summary>
    ''' Strips the prefix digit by size. 100005 and 10005 both give 5, and 19999 gives 9999. The
    ''' 100000 test must come first; otherwise 100005 would give 90005. Values below 10000 are
    ''' returned unchanged.
    ''' </summary>
    Private Function DiscreteRealAddr(ByVal Addr As Integer) As Integer
        If Addr >= 100000 Then Return Addr - 100000
        If Addr >= 10000 Then Return Addr - 10000
        Return Addr
    End Function
    ''' <summary>
    ''' The result is not used here, and e.Cancel is left unchanged. The yellow background and the
    ''' focus set inside the helper are the only feedback.
    ''' </summary>
    Private Sub txtDiscreteStart1_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart1_5.Validating
        ' Segment 1's start goes through the branch that rejects 10000 and 100000, and it is never
        ' compared with another segment.
        Verify_DiscreteAddress_5(sender, True, 1)
    End Sub
    Private Sub txtDiscreteEnd1_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd1_5.Validating
        ' Segment 1's end is compared with SegDiscreteAddrStart_5(1), which is set only when
        ' segment 1's start box passes validation.
        Verify_DiscreteAddress_5(sender, False, 1)
    End Sub
    Private Sub txtDiscreteStart2_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart2_5.Validating
        ' Segment 2's start is compared with segment 1's end as it was stored when that box last
        ' validated. Editing segment 1's end later does not re-run this check.
        Verify_DiscreteAddress_5(sender, True, 2)
    End Sub
    Private Sub txtDiscreteEnd2_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd2_5.Validating
        Verify_DiscreteAddress_5(sender, False, 2)
    End Sub
    Private Sub txtDiscreteStart3_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart3_5.Validating
        ' Segment 3's start is compared against segment 2's end, following the same chain as every
        ' later start box.
        Verify_DiscreteAddress_5(sender, True, 3)
    End Sub
    Private Sub txtDiscreteEnd3_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd3_5.Validating
        Verify_DiscreteAddress_5(sender, False, 3)
    End Sub
    Private Sub txtDiscreteStart4_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart4_5.Validating
        Verify_DiscreteAddress_5(sender, True, 4)
    End Sub
    Private Sub txtDiscreteEnd4_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd4_5.Validating
        Verify_DiscreteAddress_5(sender, False, 4)
    End Sub
    Private Sub txtDiscreteStart5_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart5_5.Validating
        Verify_DiscreteAddress_5(sender, True, 5)
    End Sub
    Private Sub txtDiscreteEnd5_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd5_5.Validating
        Verify_DiscreteAddress_5(sender, False, 5)
    End Sub
    Private Sub txtDiscreteStart6_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart6_5.Validating
        ' Segment 6 start. Each start handler reads only the end of the segment directly before
        ' it, never any earlier one.
        Verify_DiscreteAddress_5(sender, True, 6)
    End Sub
    Private Sub txtDiscreteEnd6_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd6_5.Validating
        Verify_DiscreteAddress_5(sender, False, 6)
    End Sub
    Private Sub txtDiscreteStart7_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart7_5.Validating
        Verify_DiscreteAddress_5(sender, True, 7)
    End Sub
    Private Sub txtDiscreteEnd7_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd7_5.Validating
        Verify_DiscreteAddress_5(sender, False, 7)
    End Sub
    Private Sub txtDiscreteStart8_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart8_5.Validating
        Verify_DiscreteAddress_5(sender, True, 8)
    End Sub
    Private Sub txtDiscreteEnd8_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd8_5.Validating
        Verify_DiscreteAddress_5(sender, False, 8)
    End Sub
    Private Sub txtDiscreteStart9_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart9_5.Validating
        Verify_DiscreteAddress_5(sender, True, 9)
    End Sub
    Private Sub txtDiscreteEnd9_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd9_5.Validating
        Verify_DiscreteAddress_5(sender, False, 9)
    End Sub
    Private Sub txtDiscreteStart10_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart10_5.Validating
        ' Segment 10's start is compared with segment 9's end. 10 is the highest index these
        ' handlers use, so the discrete arrays need room for indexes 1 through 10.
        Verify_DiscreteAddress_5(sender, True, 10)
    End Sub
    Private Sub txtDiscreteEnd10_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd10_5.Validating
        ' Segment 10's end is the last discrete box. No other box is compared against it in this
        ' code.
        Verify_DiscreteAddress_5(sender, False, 10)
    End Sub
    ''' <summary>
    ''' This applies the same segment rules as the discrete check, but to plain numbers without a
    ''' prefix digit.
    ''' </summary>
    Private Function Verify_CoilAddress_5(ByVal sender As System.Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        Dim TB As TextBox
        Dim RE As System.Text.RegularExpressions.Regex

        ' The pattern allows any number of leading zeros and then one to five digits, so "0065535"
        ' passes. "99999" also passes here and is caught by the range test below.
        RE = New System.Text.RegularExpressions.Regex("^[0]*\d{1,5}$")
        ' As in the discrete check, sender must be a TextBox, or this assignment throws.
        TB = sender
        ' The pattern rejects empty text, spaces, signs and more than five significant digits. For
        ' example, "123456" fails, while "012345" passes and is then caught by the range test as
        ' 12345.
        If RE.IsMatch(TB.Text) = False Then
            MsgBox("Please use 1 to 65535 as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            TB.SelectAll()
            TB.Focus()
            TB.BackColor = Color.Yellow
            Return False

        End If
        ' &HFFFF is 65535. CInt cannot overflow here, because at most five significant digits get
        ' past the pattern.
        If CInt(TB.Text) > &HFFFF Then
            MsgBox("Please use 1 to 65535 as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            TB.SelectAll()
            TB.Focus()
            TB.BackColor = Color.Yellow
            Return False

        End If
        ' Save start/end address
        If SegmentNo > 1 OrElse IsStartAddr = False Then
            ' This uses the same stored-state rules as the discrete check: the value is written
            ' before the comparison, and index 0 is never read. The comparison uses plain numbers.
            ' For example, with a previous end of 100, a start of 100 fails and a start of 101
            ' passes.
            If IsStartAddr Then
                SegCoilAddrStart_5(SegmentNo) = CInt(TB.Text)
                If SegCoilAddrStart_5(SegmentNo) <= SegCoilAddrEnd_5(SegmentNo - 1) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    TB.SelectAll()
                    TB.Focus()
                    TB.BackColor = Color.Yellow
                    Return False
                End If
            Else
                ' An end equal to its start is accepted, giving a one-address segment. An end of
                ' 50 with a start of 60 fails.
                SegCoilAddrEnd_5(SegmentNo) = CInt(TB.Text)
                If SegCoilAddrEnd_5(SegmentNo) < SegCoilAddrStart_5(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    TB.SelectAll()
                    TB.Focus()
                    TB.BackColor = Color.Yellow
                    Return False
                End If
            End If
        Else
            ' First start address cannot 0
            If CInt(Trim(TB.Text)) = 0 Then
                MsgBox("Modbus first address cannot be 0, please change this start address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                TB.SelectAll()
                TB.Focus()
                TB.BackColor = Color.Yellow
                Return False
            Else
                ' Only a first start from 1 to 65535 reaches this store. Zero, written as "0" or
                ' "000", is rejected just above, because CInt ignores the leading zeros.
                SegCoilAddrStart_5(1) = CInt(TB.Text)
                TB.BackColor = SystemColors.Window
                Return True
            End If
        End If

        ' This is the shared success exit for the segment-comparison paths. It clears any yellow
        ' left by an earlier failure.
        TB.BackColor = SystemColors.Window
        Return True
    End Function
    ''' <summary>
    ''' The result is not used, and e.Cancel is left unchanged, as in the discrete handlers.
    ''' </summary>
    Private Sub txtCoilStart1_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart1_5.Validating
        ' Segment 1's coil start goes through the zero check and is never compared with another
        ' segment.
        Verify_CoilAddress_5(sender, True, 1)
    End Sub
    Private Sub txtCoilEnd1_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd1_5.Validating
        ' Segment 1's coil end is compared with SegCoilAddrStart_5(1), which is stored by the
        ' start box above.
        Verify_CoilAddress_5(sender, False, 1)
    End Sub
    Private Sub txtCoilStart2_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart2_5.Validating
        ' Segment 2's coil start must be greater than segment 1's coil end as last stored.
        Verify_CoilAddress_5(sender, True, 2)
    End Sub
    Private Sub txtCoilEnd2_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd2_5.Validating
        Verify_CoilAddress_5(sender, False, 2)
    End Sub
    Private Sub txtCoilStart3_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart3_5.Validating
        Verify_CoilAddress_5(sender, True, 3)
    End Sub
    Private Sub txtCoilEnd3_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd3_5.Validating
        Verify_CoilAddress_5(sender, False, 3)
    End Sub
    Private Sub txtCoilStart4_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart4_5.Validating
        Verify_CoilAddress_5(sender, True, 4)
    End Sub
    Private Sub txtCoilEnd4_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd4_5.Validating
        Verify_CoilAddress_5(sender, False, 4)
    End Sub
    Private Sub txtCoilStart5_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart5_5.Validating
        Verify_CoilAddress_5(sender, True, 5)
    End Sub
    Private Sub txtCoilEnd5_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd5_5.Validating
        Verify_CoilAddress_5(sender, False, 5)
    End Sub
    Private Sub txtCoilStart6_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart6_5.Validating
        ' Segment 6 start. It reads SegCoilAddrEnd_5(5), which is written only by the segment 5
        ' end handler.
        Verify_CoilAddress_5(sender, True, 6)
    End Sub
    Private Sub txtCoilEnd6_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd6_5.Validating
        Verify_CoilAddress_5(sender, False, 6)
    End Sub
    Private Sub txtCoilStart7_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart7_5.Validating
        Verify_CoilAddress_5(sender, True, 7)
    End Sub
    Private Sub txtCoilEnd7_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd7_5.Validating
        Verify_CoilAddress_5(sender, False, 7)
    End Sub
    Private Sub txtCoilStart8_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart8_5.Validating
        Verify_CoilAddress_5(sender, True, 8)
    End Sub
    Private Sub txtCoilEnd8_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd8_5.Validating
        Verify_CoilAddress_5(sender, False, 8)
    End Sub
    Private Sub txtCoilStart9_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart9_5.Validating
        Verify_CoilAddress_5(sender, True, 9)
    End Sub
    Private Sub txtCoilEnd9_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd9_5.Validating
        Verify_CoilAddress_5(sender, False, 9)
    End Sub
    Private Sub txtCoilStart10_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilStart10_5.Validating
        ' Segment 10's coil start is compared with segment 9's end. The coil arrays also need
        ' indexes 1 through 10.
        Verify_CoilAddress_5(sender, True, 10)
    End Sub
    Private Sub txtCoilEnd10_5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCoilEnd10_5.Validating
        ' This is the last coil box. Nothing else in this code compares against its stored end.
        Verify_CoilAddress_5(sender, False, 10)
    End Sub

    ''' <summary>
    ''' This runs every time focus leaves the button, whether or not a search is still running.
    ''' </summary>
    Private Sub btnSearch_Leave(sender As Object, e As System.EventArgs) Handles btnSearch.Leave
        ' myParent must already be assigned when focus leaves the button. This handler hides the
        ' status progress control on it but never shows it again.
        myParent.statusProgress.Visible = False
    End Sub
End Class
