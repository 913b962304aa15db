' Responds to the segment-count combo box. It decides which of ten start/end address text-box
' pairs can be edited and what each one shows, then copies the visible addresses into the
' class-level arrays SegReadAddrStart_1to4 and SegReadAddrEnd_1to4 at indexes 1 to 10. Twenty
' Static locals, one per box, keep their values between calls, so addresses typed into segments
' that a smaller count hid come back when the count is raised again. Each call runs in a fixed
' order: record what the boxes show, rebuild every box for the new count from those records or
' from generated defaults, then copy every box not showing "N/A" into the arrays. Generated
' defaults form a chain in which each start is five above the previous end and each end is five
' above its own start. The base values for the first pair are chosen by
' chkUseHoldingReplaceInput_1to4.
Imports myRichtext
Imports PC_Utility.FormFunction
Imports Dataweb.NShape
Imports Dataweb.NShape.WinFormsUI
Imports Dataweb.NShape.Advanced

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SelectedIndex also serves as the number of active segments: index k enables pairs 1 to k and
    ''' writes "N/A" into pairs k+1 to 10. An index outside 0 to 10, such as -1 when the list has no
    ''' selection, matches no Case. In that case the boxes keep their texts, but the capture and the
    ''' final array copy still run. In WinForms, setting SelectedIndex from code raises this event
    ''' too, so the handler also runs when the combo box is set during loading.
    ''' </summary>
    Private Sub cmbQTYInputReg_1to4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbQTYInputReg_1to4.SelectedIndexChanged
        ' Static locals in an instance method have one copy per form instance and live as long as
        ' that form object. Their starting value of "N/A" is the marker the Case blocks test for,
        ' so a segment with no earlier entry counts as unset and gets a generated default.
        Static lastStart1 As String = "N/A"
        Static lastStart2 As String = "N/A"
        Static lastStart3 As String = "N/A"
        Static lastStart4 As String = "N/A"
        Static lastStart5 As String = "N/A"
        Static lastStart6 As String = "N/A"
        Static lastStart7 As String = "N/A"
        Static lastStart8 As String = "N/A"
        Static lastStart9 As String = "N/A"
        Static lastStart10 As String = "N/A"
        ' End records pair with start records by number, and segment k is restored from lastStartk
        ' and lastEndk separately. One side of a pair can therefore be restored while the other is
        ' regenerated.
        Static lastEnd1 As String = "N/A"
        Static lastEnd2 As String = "N/A"
        Static lastEnd3 As String = "N/A"
        Static lastEnd4 As String = "N/A"
        Static lastEnd5 As String = "N/A"
        Static lastEnd6 As String = "N/A"
        Static lastEnd7 As String = "N/A"
        Static lastEnd8 As String = "N/A"
        Static lastEnd9 As String = "N/A"
        Static lastEnd10 As String = "N/A"

        ' This capture has to run before the Select Case below, because every case overwrites the
        ' field texts. Reading them afterwards would record the "N/A" just written to hidden
        ' fields and the defaults just generated. A field showing "N/A" leaves its remembered
        ' value as it was, so lowering the count and raising it again brings back what the user
        ' had typed in the segments that were hidden. A field left empty or holding only spaces is
        ' recorded as it is, and the Trim checks below then treat it as unset and generate a
        ' default for it. Text that CUInt cannot convert is recorded as an empty string.
        lastStart1 = CapturedAddressText(txtInputStart1_1to4.Text, lastStart1)
        lastStart2 = CapturedAddressText(txtInputStart2_1to4.Text, lastStart2)
        lastStart3 = CapturedAddressText(txtInputStart3_1to4.Text, lastStart3)
        lastStart4 = CapturedAddressText(txtInputStart4_1to4.Text, lastStart4)
        lastStart5 = CapturedAddressText(txtInputStart5_1to4.Text, lastStart5)
        lastStart6 = CapturedAddressText(txtInputStart6_1to4.Text, lastStart6)
        lastStart7 = CapturedAddressText(txtInputStart7_1to4.Text, lastStart7)
        lastStart8 = CapturedAddressText(txtInputStart8_1to4.Text, lastStart8)
        lastStart9 = CapturedAddressText(txtInputStart9_1to4.Text, lastStart9)
        lastStart10 = CapturedAddressText(txtInputStart10_1to4.Text, lastStart10)
        ' All twenty captures run on every call, whatever count follows. They all read the boxes
        ' before any box is rewritten, so the start and end of one segment are recorded from the
        ' same on-screen state.
        lastEnd1 = CapturedAddressText(txtInputEnd1_1to4.Text, lastEnd1)
        lastEnd2 = CapturedAddressText(txtInputEnd2_1to4.Text, lastEnd2)
        lastEnd3 = CapturedAddressText(txtInputEnd3_1to4.Text, lastEnd3)
        lastEnd4 = CapturedAddressText(txtInputEnd4_1to4.Text, lastEnd4)
        lastEnd5 = CapturedAddressText(txtInputEnd5_1to4.Text, lastEnd5)
        lastEnd6 = CapturedAddressText(txtInputEnd6_1to4.Text, lastEnd6)
        lastEnd7 = CapturedAddressText(txtInputEnd7_1to4.Text, lastEnd7)
        lastEnd8 = CapturedAddressText(txtInputEnd8_1to4.Text, lastEnd8)
        lastEnd9 = CapturedAddressText(txtInputEnd9_1to4.Text, lastEnd9)
        lastEnd10 = CapturedAddressText(txtInputEnd10_1to4.Text, lastEnd10)

        ' Each Case repeats one pattern for its count k. It sets Enabled on all twenty boxes,
        ' fills pairs 1 to k in ascending order from the records or defaults, then writes "N/A"
        ' into the rest. The ascending order matters because every generated default after the
        ' first pair is computed from the box filled just before it. Reordering the blocks inside
        ' a Case would make a default read a box that still holds the previous call's text.
        Select Case cmbQTYInputReg_1to4.SelectedIndex
            ' With no segments, all twenty boxes are disabled and show "N/A". The Static records
            ' are neither read nor cleared here, so choosing a nonzero count later restores what
            ' this call captured.
            Case 0
                txtInputStart1_1to4.Enabled = False
                txtInputStart2_1to4.Enabled = False
                txtInputStart3_1to4.Enabled = False
                txtInputStart4_1to4.Enabled = False
                txtInputStart5_1to4.Enabled = False
                txtInputStart6_1to4.Enabled = False
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = False
                txtInputEnd2_1to4.Enabled = False
                txtInputEnd3_1to4.Enabled = False
                txtInputEnd4_1to4.Enabled = False
                txtInputEnd5_1to4.Enabled = False
                txtInputEnd6_1to4.Enabled = False
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                ' The literal "N/A" marks a hidden segment. The next capture leaves records alone
                ' for boxes holding it, the restore tests compare against it, and the final array
                ' copy skips any box holding it. A different marker text would have to change in
                ' every one of those places in this handler.
                txtInputStart1_1to4.Text = "N/A"
                txtInputStart2_1to4.Text = "N/A"
                txtInputStart3_1to4.Text = "N/A"
                txtInputStart4_1to4.Text = "N/A"
                txtInputStart5_1to4.Text = "N/A"
                txtInputStart6_1to4.Text = "N/A"
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd1_1to4.Text = "N/A"
                txtInputEnd2_1to4.Text = "N/A"
                txtInputEnd3_1to4.Text = "N/A"
                txtInputEnd4_1to4.Text = "N/A"
                txtInputEnd5_1to4.Text = "N/A"
                txtInputEnd6_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' One segment, so only pair 1 can be edited. With no records and the checkbox
            ' unchecked, it shows 30001 to 30005; with the checkbox checked, it shows 40001 to
            ' 40005.
            Case 1
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = False
                txtInputStart3_1to4.Enabled = False
                txtInputStart4_1to4.Enabled = False
                txtInputStart5_1to4.Enabled = False
                txtInputStart6_1to4.Enabled = False
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = False
                txtInputEnd3_1to4.Enabled = False
                txtInputEnd4_1to4.Enabled = False
                txtInputEnd5_1to4.Enabled = False
                txtInputEnd6_1to4.Enabled = False
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                ' A record of "N/A", or a blank one, means no usable earlier entry, so IIf picks a
                ' base value from the checkbox instead. The checkbox is read only on this default
                ' path. A restored record is shown exactly as captured, even if the checkbox has
                ' been changed since it was typed.
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                ' Hidden start boxes get the marker only after their Enabled flags were turned off
                ' above, so a box showing "N/A" can never be edited within a matched Case.
                txtInputStart2_1to4.Text = "N/A"
                txtInputStart3_1to4.Text = "N/A"
                txtInputStart4_1to4.Text = "N/A"
                txtInputStart5_1to4.Text = "N/A"
                txtInputStart6_1to4.Text = "N/A"
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                ' End 1 has its own base value (30005, or 40005 when checked) and is not derived
                ' from start 1. A restored start 1 of 30200 therefore still pairs with a generated
                ' end 1 of 30005.
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                txtInputEnd2_1to4.Text = "N/A"
                txtInputEnd3_1to4.Text = "N/A"
                txtInputEnd4_1to4.Text = "N/A"
                txtInputEnd5_1to4.Text = "N/A"
                txtInputEnd6_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Two segments: pairs 1 and 2 are enabled. With the checkbox unchecked and no records,
            ' the defaults are 30001-30005 and 30010-30015.
            Case 2
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = False
                txtInputStart4_1to4.Enabled = False
                txtInputStart5_1to4.Enabled = False
                txtInputStart6_1to4.Enabled = False
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = False
                txtInputEnd4_1to4.Enabled = False
                txtInputEnd5_1to4.Enabled = False
                txtInputEnd6_1to4.Enabled = False
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                ' Pair 1 is handled in every nonzero Case with the same two blocks as in Case 1.
                ' Changing the base values or the unset test means editing all ten copies.
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                ' From the second pair on, a missing start comes from the end box written just
                ' above, not from a constant. CUInt reads that text, 5 is added, and the sum turns
                ' back into text on assignment. With end 1 restored as 30100, start 2 becomes
                ' 30105 and end 2 becomes 30110. The chain needs the previous box to hold text
                ' that CUInt can convert.
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    ' A missing end is its own start plus 5, using the start just set, whether
                    ' that start was restored or generated. A restored start 2 of 31000 with no
                    ' end record gives end 2 = 31005.
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                ' Pairs 3 to 10 get the marker. Their records are untouched by this Case.
                txtInputStart3_1to4.Text = "N/A"
                txtInputStart4_1to4.Text = "N/A"
                txtInputStart5_1to4.Text = "N/A"
                txtInputStart6_1to4.Text = "N/A"
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd3_1to4.Text = "N/A"
                txtInputEnd4_1to4.Text = "N/A"
                txtInputEnd5_1to4.Text = "N/A"
                txtInputEnd6_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Three segments. Defaults with the checkbox unchecked are 30001-30005, 30010-30015
            ' and 30020-30025; with it checked, 40001-40005, 40010-40015 and 40020-40025.
            Case 3
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = False
                txtInputStart5_1to4.Enabled = False
                txtInputStart6_1to4.Enabled = False
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = False
                txtInputEnd5_1to4.Enabled = False
                txtInputEnd6_1to4.Enabled = False
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                ' Start 3 continues the chain from end 2, so a change earlier in the chain moves
                ' every generated address after it. A restored start 2 of 31000 with nothing else
                ' recorded gives end 2 = 31005, start 3 = 31010 and end 3 = 31015.
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    ' End 3 is start 3 plus 5, for example 30020 + 5 = 30025 when every box is
                    ' generated.
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                ' Pairs 4 to 10 get the marker.
                txtInputStart4_1to4.Text = "N/A"
                txtInputStart5_1to4.Text = "N/A"
                txtInputStart6_1to4.Text = "N/A"
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd4_1to4.Text = "N/A"
                txtInputEnd5_1to4.Text = "N/A"
                txtInputEnd6_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Four segments. With all defaults and the checkbox unchecked, pair 4 is 30030-30035.
            Case 4
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = False
                txtInputStart6_1to4.Enabled = False
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = False
                txtInputEnd6_1to4.Enabled = False
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                ' Start 4 is end 3 plus 5: 30025 + 5 = 30030 when nothing earlier was recorded.
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    ' End 4 follows start 4. If only start 4 was recorded, say 32000, end 4
                    ' becomes 32005 whatever pairs 1 to 3 hold.
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                ' Pairs 5 to 10, six start and six end boxes, get the marker.
                txtInputStart5_1to4.Text = "N/A"
                txtInputStart6_1to4.Text = "N/A"
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd5_1to4.Text = "N/A"
                txtInputEnd6_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Five segments. Pair 5 defaults to 30040-30045 with the checkbox unchecked, or
            ' 40040-40045 with it checked.
            Case 5
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = True
                txtInputStart6_1to4.Enabled = False
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = True
                txtInputEnd6_1to4.Enabled = False
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                ' Start 5 follows end 4. A record for start 5 that is lower than end 4 is restored
                ' as it is, because nothing in this handler orders or compares pairs against each
                ' other.
                If lastStart5 = "N/A" Or Trim(lastStart5) = "" Then
                    txtInputStart5_1to4.Text = CUInt(txtInputEnd4_1to4.Text) + 5
                Else
                    txtInputStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" Or Trim(lastEnd5) = "" Then
                    ' End 5 is start 5 plus 5, 30045 with all defaults.
                    txtInputEnd5_1to4.Text = CUInt(txtInputStart5_1to4.Text) + 5
                Else
                    txtInputEnd5_1to4.Text = lastEnd5
                End If
                ' Pairs 6 to 10 get the marker.
                txtInputStart6_1to4.Text = "N/A"
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd6_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Six segments. Pair 6 defaults to 30050-30055 with the checkbox unchecked.
            Case 6
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = True
                txtInputStart6_1to4.Enabled = True
                txtInputStart7_1to4.Enabled = False
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = True
                txtInputEnd6_1to4.Enabled = True
                txtInputEnd7_1to4.Enabled = False
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" Or Trim(lastStart5) = "" Then
                    txtInputStart5_1to4.Text = CUInt(txtInputEnd4_1to4.Text) + 5
                Else
                    txtInputStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" Or Trim(lastEnd5) = "" Then
                    txtInputEnd5_1to4.Text = CUInt(txtInputStart5_1to4.Text) + 5
                Else
                    txtInputEnd5_1to4.Text = lastEnd5
                End If
                ' Start 6 is end 5 plus 5: 30045 + 5 = 30050 with all defaults, or 30105 if end 5
                ' was restored as 30100.
                If lastStart6 = "N/A" Or Trim(lastStart6) = "" Then
                    txtInputStart6_1to4.Text = CUInt(txtInputEnd5_1to4.Text) + 5
                Else
                    txtInputStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" Or Trim(lastEnd6) = "" Then
                    ' End 6 is start 6 plus 5.
                    txtInputEnd6_1to4.Text = CUInt(txtInputStart6_1to4.Text) + 5
                Else
                    txtInputEnd6_1to4.Text = lastEnd6
                End If
                ' Pairs 7 to 10 get the marker.
                txtInputStart7_1to4.Text = "N/A"
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd7_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Seven segments. Pair 7 defaults to 30060-30065 with the checkbox unchecked, or
            ' 40060-40065 with it checked.
            Case 7
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = True
                txtInputStart6_1to4.Enabled = True
                txtInputStart7_1to4.Enabled = True
                txtInputStart8_1to4.Enabled = False
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = True
                txtInputEnd6_1to4.Enabled = True
                txtInputEnd7_1to4.Enabled = True
                txtInputEnd8_1to4.Enabled = False
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" Or Trim(lastStart5) = "" Then
                    txtInputStart5_1to4.Text = CUInt(txtInputEnd4_1to4.Text) + 5
                Else
                    txtInputStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" Or Trim(lastEnd5) = "" Then
                    txtInputEnd5_1to4.Text = CUInt(txtInputStart5_1to4.Text) + 5
                Else
                    txtInputEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" Or Trim(lastStart6) = "" Then
                    txtInputStart6_1to4.Text = CUInt(txtInputEnd5_1to4.Text) + 5
                Else
                    txtInputStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" Or Trim(lastEnd6) = "" Then
                    txtInputEnd6_1to4.Text = CUInt(txtInputStart6_1to4.Text) + 5
                Else
                    txtInputEnd6_1to4.Text = lastEnd6
                End If
                ' Start 7 is end 6 plus 5: 30055 + 5 = 30060 with all defaults.
                If lastStart7 = "N/A" Or Trim(lastStart7) = "" Then
                    txtInputStart7_1to4.Text = CUInt(txtInputEnd6_1to4.Text) + 5
                Else
                    txtInputStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" Or Trim(lastEnd7) = "" Then
                    ' End 7 is start 7 plus 5, 30065 with all defaults.
                    txtInputEnd7_1to4.Text = CUInt(txtInputStart7_1to4.Text) + 5
                Else
                    txtInputEnd7_1to4.Text = lastEnd7
                End If
                ' Pairs 8 to 10 get the marker.
                txtInputStart8_1to4.Text = "N/A"
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd8_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Eight segments. Pair 8 defaults to 30070-30075 with the checkbox unchecked.
            Case 8
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = True
                txtInputStart6_1to4.Enabled = True
                txtInputStart7_1to4.Enabled = True
                txtInputStart8_1to4.Enabled = True
                txtInputStart9_1to4.Enabled = False
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = True
                txtInputEnd6_1to4.Enabled = True
                txtInputEnd7_1to4.Enabled = True
                txtInputEnd8_1to4.Enabled = True
                txtInputEnd9_1to4.Enabled = False
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" Or Trim(lastStart5) = "" Then
                    txtInputStart5_1to4.Text = CUInt(txtInputEnd4_1to4.Text) + 5
                Else
                    txtInputStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" Or Trim(lastEnd5) = "" Then
                    txtInputEnd5_1to4.Text = CUInt(txtInputStart5_1to4.Text) + 5
                Else
                    txtInputEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" Or Trim(lastStart6) = "" Then
                    txtInputStart6_1to4.Text = CUInt(txtInputEnd5_1to4.Text) + 5
                Else
                    txtInputStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" Or Trim(lastEnd6) = "" Then
                    txtInputEnd6_1to4.Text = CUInt(txtInputStart6_1to4.Text) + 5
                Else
                    txtInputEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" Or Trim(lastStart7) = "" Then
                    txtInputStart7_1to4.Text = CUInt(txtInputEnd6_1to4.Text) + 5
                Else
                    txtInputStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" Or Trim(lastEnd7) = "" Then
                    txtInputEnd7_1to4.Text = CUInt(txtInputStart7_1to4.Text) + 5
                Else
                    txtInputEnd7_1to4.Text = lastEnd7
                End If
                ' Start 8 is end 7 plus 5: 30065 + 5 = 30070 with all defaults.
                If lastStart8 = "N/A" Or Trim(lastStart8) = "" Then
                    txtInputStart8_1to4.Text = CUInt(txtInputEnd7_1to4.Text) + 5
                Else
                    txtInputStart8_1to4.Text = lastStart8
                End If
                If lastEnd8 = "N/A" Or Trim(lastEnd8) = "" Then
                    ' End 8 is start 8 plus 5, 30075 with all defaults.
                    txtInputEnd8_1to4.Text = CUInt(txtInputStart8_1to4.Text) + 5
                Else
                    txtInputEnd8_1to4.Text = lastEnd8
                End If
                ' Only pairs 9 and 10 get the marker.
                txtInputStart9_1to4.Text = "N/A"
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd9_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Nine segments. Pair 9 defaults to 30080-30085 with the checkbox unchecked.
            Case 9
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = True
                txtInputStart6_1to4.Enabled = True
                txtInputStart7_1to4.Enabled = True
                txtInputStart8_1to4.Enabled = True
                txtInputStart9_1to4.Enabled = True
                txtInputStart10_1to4.Enabled = False
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = True
                txtInputEnd6_1to4.Enabled = True
                txtInputEnd7_1to4.Enabled = True
                txtInputEnd8_1to4.Enabled = True
                txtInputEnd9_1to4.Enabled = True
                txtInputEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" Or Trim(lastStart5) = "" Then
                    txtInputStart5_1to4.Text = CUInt(txtInputEnd4_1to4.Text) + 5
                Else
                    txtInputStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" Or Trim(lastEnd5) = "" Then
                    txtInputEnd5_1to4.Text = CUInt(txtInputStart5_1to4.Text) + 5
                Else
                    txtInputEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" Or Trim(lastStart6) = "" Then
                    txtInputStart6_1to4.Text = CUInt(txtInputEnd5_1to4.Text) + 5
                Else
                    txtInputStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" Or Trim(lastEnd6) = "" Then
                    txtInputEnd6_1to4.Text = CUInt(txtInputStart6_1to4.Text) + 5
                Else
                    txtInputEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" Or Trim(lastStart7) = "" Then
                    txtInputStart7_1to4.Text = CUInt(txtInputEnd6_1to4.Text) + 5
                Else
                    txtInputStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" Or Trim(lastEnd7) = "" Then
                    txtInputEnd7_1to4.Text = CUInt(txtInputStart7_1to4.Text) + 5
                Else
                    txtInputEnd7_1to4.Text = lastEnd7
                End If
                If lastStart8 = "N/A" Or Trim(lastStart8) = "" Then
                    txtInputStart8_1to4.Text = CUInt(txtInputEnd7_1to4.Text) + 5
                Else
                    txtInputStart8_1to4.Text = lastStart8
                End If
                If lastEnd8 = "N/A" Or Trim(lastEnd8) = "" Then
                    txtInputEnd8_1to4.Text = CUInt(txtInputStart8_1to4.Text) + 5
                Else
                    txtInputEnd8_1to4.Text = lastEnd8
                End If
                ' Start 9 is end 8 plus 5: 30075 + 5 = 30080 with all defaults.
                If lastStart9 = "N/A" Or Trim(lastStart9) = "" Then
                    txtInputStart9_1to4.Text = CUInt(txtInputEnd8_1to4.Text) + 5
                Else
                    txtInputStart9_1to4.Text = lastStart9
                End If
                If lastEnd9 = "N/A" Or Trim(lastEnd9) = "" Then
                    ' End 9 is start 9 plus 5, 30085 with all defaults.
                    txtInputEnd9_1to4.Text = CUInt(txtInputStart9_1to4.Text) + 5
                Else
                    txtInputEnd9_1to4.Text = lastEnd9
                End If
                ' Only pair 10 is hidden in this Case.
                txtInputStart10_1to4.Text = "N/A"
                txtInputEnd10_1to4.Text = "N/A"
            ' Ten segments, the largest count handled. Every box is enabled and no "N/A" is
            ' written, so the array copy below updates all ten slots of both arrays. With the
            ' checkbox unchecked, defaults end at 30090-30095.
            Case 10
                txtInputStart1_1to4.Enabled = True
                txtInputStart2_1to4.Enabled = True
                txtInputStart3_1to4.Enabled = True
                txtInputStart4_1to4.Enabled = True
                txtInputStart5_1to4.Enabled = True
                txtInputStart6_1to4.Enabled = True
                txtInputStart7_1to4.Enabled = True
                txtInputStart8_1to4.Enabled = True
                txtInputStart9_1to4.Enabled = True
                txtInputStart10_1to4.Enabled = True
                txtInputEnd1_1to4.Enabled = True
                txtInputEnd2_1to4.Enabled = True
                txtInputEnd3_1to4.Enabled = True
                txtInputEnd4_1to4.Enabled = True
                txtInputEnd5_1to4.Enabled = True
                txtInputEnd6_1to4.Enabled = True
                txtInputEnd7_1to4.Enabled = True
                txtInputEnd8_1to4.Enabled = True
                txtInputEnd9_1to4.Enabled = True
                txtInputEnd10_1to4.Enabled = True
                If lastStart1 = "N/A" Or Trim(lastStart1) = "" Then
                    txtInputStart1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_1to4.Text = lastStart1
                End If
                If lastEnd1 = "N/A" Or Trim(lastEnd1) = "" Then
                    txtInputEnd1_1to4.Text = IIf(chkUseHoldingReplaceInput_1to4.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" Or Trim(lastStart2) = "" Then
                    txtInputStart2_1to4.Text = CUInt(txtInputEnd1_1to4.Text) + 5
                Else
                    txtInputStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" Or Trim(lastEnd2) = "" Then
                    txtInputEnd2_1to4.Text = CUInt(txtInputStart2_1to4.Text) + 5
                Else
                    txtInputEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" Or Trim(lastStart3) = "" Then
                    txtInputStart3_1to4.Text = CUInt(txtInputEnd2_1to4.Text) + 5
                Else
                    txtInputStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" Or Trim(lastEnd3) = "" Then
                    txtInputEnd3_1to4.Text = CUInt(txtInputStart3_1to4.Text) + 5
                Else
                    txtInputEnd3_1to4.Text = lastEnd3
                End If
                If lastStart4 = "N/A" Or Trim(lastStart4) = "" Then
                    txtInputStart4_1to4.Text = CUInt(txtInputEnd3_1to4.Text) + 5
                Else
                    txtInputStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" Or Trim(lastEnd4) = "" Then
                    txtInputEnd4_1to4.Text = CUInt(txtInputStart4_1to4.Text) + 5
                Else
                    txtInputEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" Or Trim(lastStart5) = "" Then
                    txtInputStart5_1to4.Text = CUInt(txtInputEnd4_1to4.Text) + 5
                Else
                    txtInputStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" Or Trim(lastEnd5) = "" Then
                    txtInputEnd5_1to4.Text = CUInt(txtInputStart5_1to4.Text) + 5
                Else
                    txtInputEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" Or Trim(lastStart6) = "" Then
                    txtInputStart6_1to4.Text = CUInt(txtInputEnd5_1to4.Text) + 5
                Else
                    txtInputStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" Or Trim(lastEnd6) = "" Then
                    txtInputEnd6_1to4.Text = CUInt(txtInputStart6_1to4.Text) + 5
                Else
                    txtInputEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" Or Trim(lastStart7) = "" Then
                    txtInputStart7_1to4.Text = CUInt(txtInputEnd6_1to4.Text) + 5
                Else
                    txtInputStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" Or Trim(lastEnd7) = "" Then
                    txtInputEnd7_1to4.Text = CUInt(txtInputStart7_1to4.Text) + 5
                Else
                    txtInputEnd7_1to4.Text = lastEnd7
                End If
                If lastStart8 = "N/A" Or Trim(lastStart8) = "" Then
                    txtInputStart8_1to4.Text = CUInt(txtInputEnd7_1to4.Text) + 5
                Else
                    txtInputStart8_1to4.Text = lastStart8
                End If
                If lastEnd8 = "N/A" Or Trim(lastEnd8) = "" Then
                    txtInputEnd8_1to4.Text = CUInt(txtInputStart8_1to4.Text) + 5
                Else
                    txtInputEnd8_1to4.Text = lastEnd8
                End If
                If lastStart9 = "N/A" Or Trim(lastStart9) = "" Then
                    txtInputStart9_1to4.Text = CUInt(txtInputEnd8_1to4.Text) + 5
                Else
                    txtInputStart9_1to4.Text = lastStart9
                End If
                If lastEnd9 = "N/A" Or Trim(lastEnd9) = "" Then
                    txtInputEnd9_1to4.Text = CUInt(txtInputStart9_1to4.Text) + 5
                Else
                    txtInputEnd9_1to4.Text = lastEnd9
                End If
                ' Start 10 ends the chain: end 9 plus 5, or 30085 + 5 = 30090 with all defaults.
                If lastStart10 = "N/A" Or Trim(lastStart10) = "" Then
                    txtInputStart10_1to4.Text = CUInt(txtInputEnd9_1to4.Text) + 5
                Else
                    txtInputStart10_1to4.Text = lastStart10
                End If
                ' End 10 is start 10 plus 5. No later pair reads it, so within this handler only
                ' the array copy uses it.
                If lastEnd10 = "N/A" Or Trim(lastEnd10) = "" Then
                    txtInputEnd10_1to4.Text = CUInt(txtInputStart10_1to4.Text) + 5
                Else
                    txtInputEnd10_1to4.Text = lastEnd10
                End If
        End Select

        'txtInputStart1_1to4
        If txtInputStart1_1to4.Text <> "N/A" Then
            ' The copy runs after the Select, so it sees the final texts, restored and generated
            ' alike. Boxes showing "N/A" are skipped, so slots for hidden segments keep whatever
            ' they last held. After the count drops from 5 to 2, slots 3 to 5 still hold the
            ' earlier addresses. Segment k always goes to index k, and index 0 is never written
            ' here.
            SegReadAddrStart_1to4(1) = txtInputStart1_1to4.Text
        End If
        'txtInputStart2_1to4
        If txtInputStart2_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(2) = txtInputStart2_1to4.Text
        End If
        'txtInputStart3_1to4
        If txtInputStart3_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(3) = txtInputStart3_1to4.Text
        End If
        'txtInputStart4_1to4
        If txtInputStart4_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(4) = txtInputStart4_1to4.Text
        End If
        'txtInputStart5_1to4
        If txtInputStart5_1to4.Text <> "N/A" Then
            ' Slot 5 changes only when the count is 5 or more, or when no Case matched and the box
            ' already held an address.
            SegReadAddrStart_1to4(5) = txtInputStart5_1to4.Text
        End If
        'txtInputStart6_1to4
        If txtInputStart6_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(6) = txtInputStart6_1to4.Text
        End If
        'txtInputStart7_1to4
        If txtInputStart7_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(7) = txtInputStart7_1to4.Text
        End If
        'txtInputStart8_1to4
        If txtInputStart8_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(8) = txtInputStart8_1to4.Text
        End If
        'txtInputStart9_1to4
        If txtInputStart9_1to4.Text <> "N/A" Then
            SegReadAddrStart_1to4(9) = txtInputStart9_1to4.Text
        End If
        'txtInputStart10_1to4
        If txtInputStart10_1to4.Text <> "N/A" Then
            ' Slot 10 of the start array changes only when the count is 10, or when no Case
            ' matched and the box held an address.
            SegReadAddrStart_1to4(10) = txtInputStart10_1to4.Text
        End If
        ''''''''''end start

        'txtInputEnd1_1to4
        If txtInputEnd1_1to4.Text <> "N/A" Then
            ' End addresses are copied under the same rule. After a matched Case, start k and end
            ' k are either both "N/A" or both addresses, so the two slots of a segment change
            ' together.
            SegReadAddrEnd_1to4(1) = txtInputEnd1_1to4.Text
        End If
        'txtInputEnd2_1to4
        If txtInputEnd2_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(2) = txtInputEnd2_1to4.Text
        End If
        'txtInputEnd3_1to4
        If txtInputEnd3_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(3) = txtInputEnd3_1to4.Text
        End If
        'txtInputEnd4_1to4
        If txtInputEnd4_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(4) = txtInputEnd4_1to4.Text
        End If
        'txtInputEnd5_1to4
        If txtInputEnd5_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(5) = txtInputEnd5_1to4.Text
        End If
        'txtInputEnd6_1to4
        If txtInputEnd6_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(6) = txtInputEnd6_1to4.Text
        End If
        'txtInputEnd7_1to4
        If txtInputEnd7_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(7) = txtInputEnd7_1to4.Text
        End If
        'txtInputEnd8_1to4
        If txtInputEnd8_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(8) = txtInputEnd8_1to4.Text
        End If
        'txtInputEnd9_1to4
        If txtInputEnd9_1to4.Text <> "N/A" Then
            SegReadAddrEnd_1to4(9) = txtInputEnd9_1to4.Text
        End If
        'txtInputEnd10_1to4
        If txtInputEnd10_1to4.Text <> "N/A" Then
            ' The text goes into the array as it appears in the box, with no conversion or range
            ' check in this handler.
            SegReadAddrEnd_1to4(10) = txtInputEnd10_1to4.Text
        End If
    End Sub

End Class
