' Checks the start and end address boxes of numbered Modbus segments in three groups (read/input
' analog, write/holding analog, discrete) as each box raises Validating. Every handler passes its
' box, a start-or-end flag and its segment number to its group's verifier. The verifier matches
' the text pattern, stores the value in that group's start or end array, and tests it against the
' previous segment's end or the same segment's start. A failure shows a message, refocuses the box
' and paints it yellow. After a valid analog end address, the watchdog address is rechecked when
' the watchdog is enabled and its address is filled in.
Imports System.Text.RegularExpressions
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

#Region " Section for Modbus 1-4 Read/Input Analog Registers"

    ''' <summary>
    ''' Returns True when the box holds an acceptable read-group address. Once the pattern matches,
    ''' the parsed value is written into SegReadAddrStart_1to4 or SegReadAddrEnd_1to4 at index
    ''' SegmentNo for every case except segment 1's start, and that happens whether or not the
    ''' ordering test then passes. The arrays are indexed by segment number from 1. A start of
    ''' segment N reads the stored end of segment N-1, so segment 1's start has a rule of its own.
    ''' </summary>
    Private Function Verify_ReadAddress_1to4(ByVal sender As System.Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        Dim reRange As Regex
        Dim tb As TextBox

        ' The prefix depends on chkUseHoldingReplaceInput_1to4. When it is checked, the read group
        ' takes 4-prefixed holding addresses; otherwise it takes 3-prefixed input addresses. The
        ' pattern allows one prefix digit and then four or five digits, so 31234 and 312345 match
        ' while 3123, 3123456 and (with the box unchecked) 41234 do not.
        If chkUseHoldingReplaceInput_1to4.Checked = True Then
            reRange = New Regex("^[4]{1}\d{4,5}$")
        Else
            reRange = New Regex("^[3]{1}\d{4,5}$")
        End If

        ' DirectCast throws unless sender is a TextBox; each handler in this region passes the box
        ' whose Validating event fired.
        tb = DirectCast(sender, TextBox)
        ' The pattern is anchored at both ends, so leading or trailing spaces fail here, and the
        ' Trim calls further down never change a text that got past this test.
        If (Not reRange.IsMatch(tb.Text)) Then
            If chkUseHoldingReplaceInput_1to4.Checked = True Then
                MsgBox("Please use 4xxxx or 4xxxxx as address", , "Segment Start/End address")
            Else
                MsgBox("Please use 3xxxx or 3xxxxx as address", , "Segment Start/End address")
            End If
            ' Every failure path repeats the same sequence: select the text so the next keystrokes
            ' replace it, move focus back to the box, and mark it yellow until a later pass resets
            ' it to SystemColors.Window.
            tb.SelectAll()
            tb.Focus()
            tb.BackColor = Color.Yellow
            Return False
        End If
        ' Everything except segment 1's start goes through the ordering checks. Segment 1's start
        ' has no earlier segment to compare with and falls to the Else branch.
        If ((SegmentNo > 1) OrElse (Not IsStartAddr)) Then
            If (IsStartAddr) Then
                ' The value is stored before the overlap test. A rejected start therefore stays in
                ' the array, and this segment's end check later compares against it.
                SegReadAddrStart_1to4(SegmentNo) = CInt(tb.Text)
                ' The start must be strictly greater than the previous end, compared as whole
                ' integers with the prefix digit included. After an end of 30010, a start of 30010
                ' is refused and 30011 is accepted; a six-digit 300005 also counts as above 30010.
                ' The previous end is whatever the array holds at this moment, so it reflects the
                ' box only if that end box was validated earlier.
                If SegReadAddrStart_1to4(SegmentNo) <= SegReadAddrEnd_1to4(SegmentNo - 1) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", , "Segment Start/End address")

                    tb.SelectAll()
                    tb.Focus()
                    tb.BackColor = Color.Yellow

                    Return False
                End If
            Else
                ' Like the start, the end is stored before its test. This path also covers segment
                ' 1, whose start was stored by the first-address branch.
                SegReadAddrEnd_1to4(SegmentNo) = CInt(tb.Text)
                ' An end equal to the start is accepted, which gives a one-register segment. With
                ' start 30020, an end of 30020 passes and 30019 is refused.
                If SegReadAddrEnd_1to4(SegmentNo) < SegReadAddrStart_1to4(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", , "Segment Start/End address")

                    tb.SelectAll()
                    tb.Focus()
                    tb.BackColor = Color.Yellow

                    Return False
                End If
            End If
        Else
            ' Only the digits after the prefix are checked. 30000 leaves 0000 and 300000 leaves
            ' 00000, both of which parse to zero and are refused; 30001 leaves 1 and passes.
            If (CInt(Trim(tb.Text).Substring(1)) = 0) Then
                If chkUseHoldingReplaceInput_1to4.Checked = True Then
                    MsgBox("Modbus first address cannot be 40000 or 400000, please change this start address", , "Segment Start/End address")
                Else
                    MsgBox("Modbus first address cannot be 30000 or 300000, please change this start address", , "Segment Start/End address")
                End If
                tb.SelectAll()
                tb.Focus()
                tb.BackColor = Color.Yellow

                Return False
            Else
                ' Segment 1's start is stored only once it is accepted, so a refused first address
                ' leaves index 1 unchanged, unlike the starts of later segments.
                SegReadAddrStart_1to4(1) = CInt(tb.Text)
                tb.BackColor = SystemColors.Window

                Return True
            End If
        End If
        ' This line is reached only after an ordering check has passed, and it clears any yellow
        ' mark left by an earlier failure on this box.
        tb.BackColor = SystemColors.Window
        Return True
    End Function

    ''' <summary>
    ''' Segment 1's start box is judged by the first-address rule alone and sets the start that
    ''' txtInputEnd1_1to4 compares against. The CancelEventArgs is never touched, so Validating is
    ''' not cancelled; the Focus call inside the verifier is what brings the user back to a bad box.
    ''' </summary>
    Private Sub txtInputStart1_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart1_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 1)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Segment 1's end box. It is compared against SegReadAddrStart_1to4(1), and the value it
    ''' stores is what txtInputStart2_1to4's overlap check reads.
    ''' </summary>
    Private Sub txtInputEnd1_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd1_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 1)
        ' The watchdog recheck needs all of the following: a valid end, the watchdog enabled,
        ' chkWatchdogInWriteReg_1to4 unchecked so the watchdog belongs to the read group, and a
        ' watchdog address box that is not blank after trimming.
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 2's start must be greater than the end stored by txtInputEnd1_1to4.
    ''' </summary>
    Private Sub txtInputStart2_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart2_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 2)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 2's end must be at least the start stored by txtInputStart2_1to4, and it becomes the
    ''' bound for segment 3's start.
    ''' </summary>
    Private Sub txtInputEnd2_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd2_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 2)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 3's start must be greater than the end stored by txtInputEnd2_1to4.
    ''' </summary>
    Private Sub txtInputStart3_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart3_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 3)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 3's end is checked against txtInputStart3_1to4's stored start and feeds segment 4's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd3_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd3_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 3)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 4's start must be greater than the end stored by txtInputEnd3_1to4.
    ''' </summary>
    Private Sub txtInputStart4_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart4_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 4)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Segment 4's end is checked against txtInputStart4_1to4's stored start and feeds segment 5's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd4_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd4_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 4)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 5's start must be greater than the end stored by txtInputEnd4_1to4.
    ''' </summary>
    Private Sub txtInputStart5_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart5_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 5)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 5's end is checked against txtInputStart5_1to4's stored start and feeds segment 6's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd5_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd5_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 5)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 6's start must be greater than the end stored by txtInputEnd5_1to4.
    ''' </summary>
    Private Sub txtInputStart6_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart6_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 6)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 6's end is checked against txtInputStart6_1to4's stored start and feeds segment 7's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd6_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd6_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 6)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 7's start must be greater than the end stored by txtInputEnd6_1to4.
    ''' </summary>
    Private Sub txtInputStart7_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart7_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 7)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 7's end is checked against txtInputStart7_1to4's stored start and feeds segment 8's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd7_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd7_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 7)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 8's start must be greater than the end stored by txtInputEnd7_1to4.
    ''' </summary>
    Private Sub txtInputStart8_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart8_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 8)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 8's end is checked against txtInputStart8_1to4's stored start and feeds segment 9's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd8_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd8_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 8)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 9's start must be greater than the end stored by txtInputEnd8_1to4.
    ''' </summary>
    Private Sub txtInputStart9_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart9_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 9)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 9's end is checked against txtInputStart9_1to4's stored start and feeds segment 10's
    ''' overlap check.
    ''' </summary>
    Private Sub txtInputEnd9_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd9_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 9)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 10's start must be greater than the end stored by txtInputEnd9_1to4.
    ''' </summary>
    Private Sub txtInputStart10_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputStart10_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, True, 10)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 10's end is checked only against txtInputStart10_1to4's stored start; no handler in
    ''' this region reads it as a previous end.
    ''' </summary>
    Private Sub txtInputEnd10_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInputEnd10_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_ReadAddress_1to4(sender, False, 10)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = False Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub


#End Region

#Region " Section for Modbus 1-4 Write/Holding Analog Registers "

    ''' <summary>
    ''' Follows the same steps as Verify_ReadAddress_1to4, but over SegWriteAddrStart_1to4 and
    ''' SegWriteAddrEnd_1to4. The prefix here is fixed at 4 regardless of
    ''' chkUseHoldingReplaceInput_1to4, so 41234 and 412345 match and 31234 never does.
    ''' </summary>
    Private Function Verify_WriteAddress_1to4(ByVal sender As System.Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        Dim reRange As New Regex("^[4]{1}\d{4,5}$")
        Dim tb As TextBox

        tb = DirectCast(sender, TextBox)
        ' Text that fails the anchored pattern is refused before anything is stored, so the write
        ' arrays keep their earlier values.
        If (Not reRange.IsMatch(tb.Text)) Then
            MsgBox("Please use 4xxxx or 4xxxxx as address", , "Segment Start/End address")
            tb.SelectAll()
            tb.Focus()
            tb.BackColor = Color.Yellow
            Return False
        End If
        ' Segment 1's start skips the ordering tests. Every other start and every end, segment 1's
        ' included, is stored and then ordered below.
        If ((SegmentNo > 1) OrElse (Not IsStartAddr)) Then
            If (IsStartAddr) Then
                ' The start is stored before the overlap test, so a refused start still stays in
                ' SegWriteAddrStart_1to4 and becomes the value this segment's end is later
                ' compared with.
                SegWriteAddrStart_1to4(SegmentNo) = CInt(tb.Text)
                ' Strictly greater is required, using whole integers: after a previous end of
                ' 40010, a start of 40010 is refused and 40011 passes.
                If SegWriteAddrStart_1to4(SegmentNo) <= SegWriteAddrEnd_1to4(SegmentNo - 1) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", , "Segment Start/End address")

                    tb.SelectAll()
                    tb.Focus()
                    tb.BackColor = Color.Yellow

                    Return False
                End If
            Else
                ' The end is stored before its test, and the next segment's start will compare
                ' against it.
                SegWriteAddrEnd_1to4(SegmentNo) = CInt(tb.Text)
                ' An end equal to the start passes. With start 40100, an end of 40100 is accepted
                ' and 40099 is refused.
                If SegWriteAddrEnd_1to4(SegmentNo) < SegWriteAddrStart_1to4(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", , "Segment Start/End address")

                    tb.SelectAll()
                    tb.Focus()
                    tb.BackColor = Color.Yellow

                    Return False
                End If
            End If
        Else
            ' Dropping the prefix leaves all zeros for both 40000 and 400000, so both are refused;
            ' 40001 leaves 1 and passes.
            If (CInt(Trim(tb.Text).Substring(1)) = 0) Then
                MsgBox("Modbus first address cannot be 40000 or 400000, please change this start address", , "Segment Start/End address")
                tb.SelectAll()
                tb.Focus()
                tb.BackColor = Color.Yellow

                Return False
            Else
                ' Index 1 is written only when the first address is accepted.
                SegWriteAddrStart_1to4(1) = CInt(tb.Text)
                tb.BackColor = SystemColors.Window

                Return True
            End If
        End If
        ' Reached after a passed ordering check, so this clears a yellow mark left on the box by
        ' an earlier failure.
        tb.BackColor = SystemColors.Window
        Return True
    End Function

    ''' <summary>
    ''' Segment 1's holding start box is judged only by the first-address rule and sets the bound
    ''' for txtHoldingEnd1_1to4. The event's cancel flag is left alone.
    ''' </summary>
    Private Sub txtHoldingStart1_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart1_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 1)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 1's holding end is checked against SegWriteAddrStart_1to4(1) and bounds
    ''' txtHoldingStart2_1to4's start.
    ''' </summary>
    Private Sub txtHoldingEnd1_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd1_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 1)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            ' Here the recheck runs when chkWatchdogInWriteReg_1to4 is checked, the opposite of
            ' the read-group handlers, so at most one group's end boxes trigger
            ' Verify_txtWatchdogAddr_1to4 for a given checkbox state.
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 2's holding start must be greater than the end stored by txtHoldingEnd1_1to4.
    ''' </summary>
    Private Sub txtHoldingStart2_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart2_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 2)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 2's holding end is checked against txtHoldingStart2_1to4's stored start and bounds
    ''' segment 3's start.
    ''' </summary>
    Private Sub txtHoldingEnd2_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd2_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 2)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 3's holding start must be greater than the end stored by txtHoldingEnd2_1to4.
    ''' </summary>
    Private Sub txtHoldingStart3_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart3_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 3)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 3's holding end is checked against txtHoldingStart3_1to4's stored start and bounds
    ''' segment 4's start.
    ''' </summary>
    Private Sub txtHoldingEnd3_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd3_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 3)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 4's holding start must be greater than the end stored by txtHoldingEnd3_1to4.
    ''' </summary>
    Private Sub txtHoldingStart4_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart4_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 4)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 4's holding end is checked against txtHoldingStart4_1to4's stored start and bounds
    ''' segment 5's start.
    ''' </summary>
    Private Sub txtHoldingEnd4_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd4_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 4)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 5's holding start must be greater than the end stored by txtHoldingEnd4_1to4.
    ''' </summary>
    Private Sub txtHoldingStart5_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart5_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 5)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 5's holding end is checked against txtHoldingStart5_1to4's stored start and bounds
    ''' segment 6's start.
    ''' </summary>
    Private Sub txtHoldingEnd5_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd5_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 5)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 6's holding start must be greater than the end stored by txtHoldingEnd5_1to4.
    ''' </summary>
    Private Sub txtHoldingStart6_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart6_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 6)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 6's holding end is checked against txtHoldingStart6_1to4's stored start and bounds
    ''' segment 7's start.
    ''' </summary>
    Private Sub txtHoldingEnd6_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd6_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 6)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 7's holding start must be greater than the end stored by txtHoldingEnd6_1to4.
    ''' </summary>
    Private Sub txtHoldingStart7_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart7_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 7)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Segment 7's holding end is checked against txtHoldingStart7_1to4's stored start and bounds
    ''' segment 8's start.
    ''' </summary>
    Private Sub txtHoldingEnd7_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd7_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 7)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 8's holding start must be greater than the end stored by txtHoldingEnd7_1to4.
    ''' </summary>
    Private Sub txtHoldingStart8_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart8_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 8)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 8's holding end is checked against txtHoldingStart8_1to4's stored start and bounds
    ''' segment 9's start.
    ''' </summary>
    Private Sub txtHoldingEnd8_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd8_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 8)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 9's holding start must be greater than the end stored by txtHoldingEnd8_1to4.
    ''' </summary>
    Private Sub txtHoldingStart9_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart9_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 9)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 9's holding end is checked against txtHoldingStart9_1to4's stored start and bounds
    ''' segment 10's start.
    ''' </summary>
    Private Sub txtHoldingEnd9_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd9_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 9)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 10's holding start must be greater than the end stored by txtHoldingEnd9_1to4.
    ''' </summary>
    Private Sub txtHoldingStart10_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingStart10_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, True, 10)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Segment 10's holding end is checked only against txtHoldingStart10_1to4's stored start; no
    ''' handler here uses it as a previous end.
    ''' </summary>
    Private Sub txtHoldingEnd10_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoldingEnd10_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_WriteAddress_1to4(sender, False, 10)
        If (VeriyResult = True) AndAlso (chkWatchdogEnable_1to4.Checked = True) Then
            If chkWatchdogInWriteReg_1to4.Checked = True Then
                If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
                    Verify_txtWatchdogAddr_1to4()
                End If
            End If
        End If
    End Sub


#End Region

#Region " Section for Modbus 1-4 Discrete Registers "

    ''' <summary>
    ''' Same steps as the analog verifiers over SegDiscreteAddrStart_1to4 and
    ''' SegDiscreteAddrEnd_1to4, with two differences. It adds an upper limit on the digits after
    ''' the prefix, and the overlap test compares DiscreteRealAddr results rather than the raw
    ''' stored integers.
    ''' </summary>
    Private Function Verify_DiscreteAddress_1to4(ByVal sender As System.Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        ' Only 1-prefixed addresses of five or six characters match, such as 10001 or 100001. No
        ' checkbox changes the prefix.
        Dim reRange As New Regex("^[1]{1}\d{4,5}$")
        Dim tb As TextBox

        tb = DirectCast(sender, TextBox)
        ' OrElse short-circuits, so CInt runs only on text that already matched the pattern. The
        ' digits after the prefix may not exceed &H10000 (65536): 165536 passes, 165537 is
        ' refused, and every five-digit form stays under the limit.
        If (Not reRange.IsMatch(tb.Text)) OrElse CInt(tb.Text.Substring(1)) > &H10000 Then
            MsgBox("Please use 1xxxx or 1xxxxx as address", , "Segment Start/End address")
            tb.SelectAll()
            tb.Focus()
            tb.BackColor = Color.Yellow
            Return False
        End If
        ' As in the analog verifiers, segment 1's start goes to the first-address branch, and
        ' every other box is ordered against its neighbour.
        If ((SegmentNo > 1) OrElse (Not IsStartAddr)) Then
            If (IsStartAddr) Then
                ' The start is stored before the overlap test, so a refused value remains in the
                ' array.
                SegDiscreteAddrStart_1to4(SegmentNo) = CInt(tb.Text)
                ' A start must be strictly above the previous discrete segment's end, compared
                ' without the prefix digit: after an end of 10008, a start of 10008 is refused.
                If DiscreteRealAddr(SegDiscreteAddrStart_1to4(SegmentNo)) <= DiscreteRealAddr(SegDiscreteAddrEnd_1to4(SegmentNo - 1)) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", , "Segment Start/End address")

                    tb.SelectAll()
                    tb.Focus()
                    tb.BackColor = Color.Yellow

                    Return False
                End If
            Else
                ' The end is stored before its test and becomes the previous end for the next
                ' segment's start.
                SegDiscreteAddrEnd_1to4(SegmentNo) = CInt(tb.Text)
                ' Unlike the start test, this compares the whole stored integers with the prefix
                ' included. Start 10020 with end 10020 passes, and end 10019 is refused.
                If SegDiscreteAddrEnd_1to4(SegmentNo) < SegDiscreteAddrStart_1to4(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", , "Segment Start/End address")

                    tb.SelectAll()
                    tb.Focus()
                    tb.BackColor = Color.Yellow

                    Return False
                End If
            End If
        Else
            ' 10000 and 100000 both leave all zeros after the prefix and are refused; 10001
            ' passes.
            If (CInt(Trim(tb.Text).Substring(1)) = 0) Then
                MsgBox("Modbus first address cannot be 10000 or 100000, please change this start address", , "Segment Start/End address")
                tb.SelectAll()
                tb.Focus()
                tb.BackColor = Color.Yellow
                Return False
            Else
                ' Index 1 is written only for an accepted first address.
                SegDiscreteAddrStart_1to4(1) = CInt(tb.Text)
                tb.BackColor = SystemColors.Window

                Return True
            End If
        End If
        tb.BackColor = SystemColors.Window
        Return True
    End Function

    ''' <summary>
    ''' Discrete segment 1's start is judged by the first-address rule and bounds
    ''' txtDiscreteEnd1_1to4. The returned result is not acted on, and no watchdog recheck follows a
    ''' discrete change.
    ''' </summary>
    Private Sub txtDiscreteStart1_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart1_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_DiscreteAddress_1to4(sender, True, 1)
    End Sub

    ''' <summary>
    ''' Discrete segment 1's end is checked against SegDiscreteAddrStart_1to4(1) and becomes the
    ''' bound for txtDiscreteStart2_1to4.
    ''' </summary>
    Private Sub txtDiscreteEnd1_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd1_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_DiscreteAddress_1to4(sender, False, 1)
    End Sub

    ''' <summary>
    ''' Discrete segment 2's start must map, through DiscreteRealAddr, above the end stored by
    ''' txtDiscreteEnd1_1to4.
    ''' </summary>
    Private Sub txtDiscreteStart2_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteStart2_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_DiscreteAddress_1to4(sender, True, 2)
    End Sub

    ''' <summary>
    ''' Discrete segment 2's end is checked against the start stored by txtDiscreteStart2_1to4. Only
    ''' the verifier's message, highlight and stored value take effect.
    ''' </summary>
    Private Sub txtDiscreteEnd2_1to4_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDiscreteEnd2_1to4.Validating
        Dim VeriyResult As Boolean
        VeriyResult = Verify_DiscreteAddress_1to4(sender, False, 2)
    End Sub


#End Region

End Class
