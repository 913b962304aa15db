Imports myRichtext
Imports WSMBS

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the number of input-register ranges changes. It enables that many start/end box
    ''' pairs and fills each enabled pair from its remembered value or a default. It resets the
    ''' remaining boxes to "N/A", then copies every box that is not "N/A" into SegReadAddrStart_5
    ''' and SegReadAddrEnd_5. The selected index is the number of ranges, from 0 to 10.
    ''' </summary>
    Private Sub cmbQTYInputReg_5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQTYInputReg_5.SelectedIndexChanged

        ' Static locals in an instance method keep their values between calls for the same form
        ' instance, so these remembered addresses survive every change of range count while the
        ' dialog stays open. They start as "N/A", which the code below reads as "nothing
        ' remembered". The first time a range is enabled with nothing remembered, it gets its
        ' default address.
        Static PrevInputStart1_5 As String = "N/A"
        ' Each of these statics belongs to one form instance, and its initializer runs only on the
        ' first call for that instance. Every later call sees whatever the previous call left. The
        ' number in each name ties it to the box with the same number and to the array slot of
        ' that number written at the end of this method. All three must be kept in step when
        ' ranges are added or renumbered.
        Static PrevInputStart2_5 As String = "N/A"
        Static PrevInputStart3_5 As String = "N/A"
        Static PrevInputStart4_5 As String = "N/A"
        Static PrevInputStart5_5 As String = "N/A"
        ' Statics 6 to 10 are read only by the cases that enable their range. With a lower count
        ' they just hold the last captured text, unused, until a count high enough to show them is
        ' selected.
        Static PrevInputStart6_5 As String = "N/A"
        Static PrevInputStart7_5 As String = "N/A"
        Static PrevInputStart8_5 As String = "N/A"
        Static PrevInputStart9_5 As String = "N/A"
        ' The range 10 start is read by Case 10 alone, the only case that shows this pair. At
        ' every other count it only collects captures.
        Static PrevInputStart10_5 As String = "N/A"
        ' End addresses are remembered separately from starts. A range can therefore come back
        ' with its start restored and its end defaulted, or the other way round.
        Static PrevInputEnd1_5 As String = "N/A"
        ' The end statics match the start statics one for one. Each starts as "N/A" and lasts as
        ' long as the form instance. PrevInputEnd2_5, for instance, is read in Cases 2 through 10.
        Static PrevInputEnd2_5 As String = "N/A"
        Static PrevInputEnd3_5 As String = "N/A"
        Static PrevInputEnd4_5 As String = "N/A"
        Static PrevInputEnd5_5 As String = "N/A"
        ' As with the starts, end statics 5 to 10 are used only once the selected count reaches
        ' their range number. Below that they are carried along unchanged unless their box shows
        ' new text at capture time.
        Static PrevInputEnd6_5 As String = "N/A"
        Static PrevInputEnd7_5 As String = "N/A"
        Static PrevInputEnd8_5 As String = "N/A"
        Static PrevInputEnd9_5 As String = "N/A"
        ' The range 10 end static is read only in Case 10, where it ends the chain of defaults.
        Static PrevInputEnd10_5 As String = "N/A"

        'Get last inputstart values
        PrevInputStart1_5 = CapturedAddressText(txtInputStart1_5.Text, PrevInputStart1_5)
        ' A box showing "N/A" leaves its remembered value alone. That is what lets a range hidden
        ' by a lower count reappear with its old address when the count goes up again. An empty
        ' box is remembered as an empty string, which the cases below treat the same as "N/A", and
        ' so is text that CUInt cannot convert.
        ' Values are taken from the boxes only when this event fires, so edits count only once the
        ' selection changes.
        PrevInputStart2_5 = CapturedAddressText(txtInputStart2_5.Text, PrevInputStart2_5)
        ' Every box is captured on every call, whether it is enabled or not. Once this handler has
        ' run, each box above the count shows "N/A" and so leaves its static alone. Setting
        ' SelectedIndex from code raises this event as well, so the capture, the filling and the
        ' write-back also happen when the count is set programmatically.
        PrevInputStart3_5 = CapturedAddressText(txtInputStart3_5.Text, PrevInputStart3_5)
        PrevInputStart4_5 = CapturedAddressText(txtInputStart4_5.Text, PrevInputStart4_5)
        PrevInputStart5_5 = CapturedAddressText(txtInputStart5_5.Text, PrevInputStart5_5)
        PrevInputStart6_5 = CapturedAddressText(txtInputStart6_5.Text, PrevInputStart6_5)
        ' The capture reads the boxes as they stood before the new selection is applied. The
        ' values saved are therefore those shown under the previous count, including any addresses
        ' typed since then.
        PrevInputStart7_5 = CapturedAddressText(txtInputStart7_5.Text, PrevInputStart7_5)
        PrevInputStart8_5 = CapturedAddressText(txtInputStart8_5.Text, PrevInputStart8_5)
        PrevInputStart9_5 = CapturedAddressText(txtInputStart9_5.Text, PrevInputStart9_5)
        ' The tenth start is captured like the others, but its value comes back to the screen only
        ' when Case 10 runs.
        PrevInputStart10_5 = CapturedAddressText(txtInputStart10_5.Text, PrevInputStart10_5)

        'Get last inputend values
        PrevInputEnd1_5 = CapturedAddressText(txtInputEnd1_5.Text, PrevInputEnd1_5)
        ' Same rule as for the start values: only text other than "N/A" replaces the remembered
        ' end.
        PrevInputEnd2_5 = CapturedAddressText(txtInputEnd2_5.Text, PrevInputEnd2_5)
        ' End boxes are captured after all the starts. The two groups touch different statics, so
        ' this order has no effect on the result.
        PrevInputEnd3_5 = CapturedAddressText(txtInputEnd3_5.Text, PrevInputEnd3_5)
        PrevInputEnd4_5 = CapturedAddressText(txtInputEnd4_5.Text, PrevInputEnd4_5)
        PrevInputEnd5_5 = CapturedAddressText(txtInputEnd5_5.Text, PrevInputEnd5_5)
        ' Ends 5 to 10 are captured here even when their boxes are disabled. A disabled box still
        ' showing "N/A" from an earlier call leaves its static unchanged.
        PrevInputEnd6_5 = CapturedAddressText(txtInputEnd6_5.Text, PrevInputEnd6_5)
        PrevInputEnd7_5 = CapturedAddressText(txtInputEnd7_5.Text, PrevInputEnd7_5)
        PrevInputEnd8_5 = CapturedAddressText(txtInputEnd8_5.Text, PrevInputEnd8_5)
        PrevInputEnd9_5 = CapturedAddressText(txtInputEnd9_5.Text, PrevInputEnd9_5)
        ' After this line the statics hold the latest text for all twenty boxes. The cases below
        ' read only the statics, the checkbox and the box text they write themselves, never the
        ' text the boxes held before this call.
        PrevInputEnd10_5 = CapturedAddressText(txtInputEnd10_5.Text, PrevInputEnd10_5)


        ' The capture above must run before this Select, because every case overwrites some boxes
        ' with "N/A" and the typed addresses would otherwise be lost. There is no Case Else. With
        ' SelectedIndex -1 or any index above 10 the boxes are left as they are, and only the
        ' write-back after End Select runs.
        Select Case cmbQTYInputReg_5.SelectedIndex
            ' Zero ranges: every box is disabled and shows "N/A". The remembered values are kept
            ' in the statics, so selecting a count again restores them.
            Case 0
                ' Case 0 turns off editing for all twenty boxes before it sets their text, so the
                ' user cannot type into a range that is not counted.
                txtInputStart1_5.Enabled = False
                txtInputStart2_5.Enabled = False
                txtInputStart3_5.Enabled = False
                txtInputStart4_5.Enabled = False
                txtInputStart5_5.Enabled = False
                txtInputStart6_5.Enabled = False
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                ' A disabled TextBox cannot be edited by the user, so these end boxes keep "N/A"
                ' until another count is selected.
                txtInputEnd1_5.Enabled = False
                txtInputEnd2_5.Enabled = False
                txtInputEnd3_5.Enabled = False
                txtInputEnd4_5.Enabled = False
                txtInputEnd5_5.Enabled = False
                txtInputEnd6_5.Enabled = False
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                ' With every box reading "N/A", the write-back after End Select skips all twenty
                ' slots. Both arrays keep the addresses left by the previous count.
                txtInputStart1_5.Text = "N/A"
                txtInputStart2_5.Text = "N/A"
                txtInputStart3_5.Text = "N/A"
                txtInputStart4_5.Text = "N/A"
                txtInputStart5_5.Text = "N/A"
                txtInputStart6_5.Text = "N/A"
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                ' The end resets finish Case 0. No defaults are worked out, and the checkbox is
                ' not read in this case.
                txtInputEnd1_5.Text = "N/A"
                txtInputEnd2_5.Text = "N/A"
                txtInputEnd3_5.Text = "N/A"
                txtInputEnd4_5.Text = "N/A"
                txtInputEnd5_5.Text = "N/A"
                txtInputEnd6_5.Text = "N/A"
                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' One range. Each enabled box takes its remembered value when there is one. Only a
            ' remembered "N/A", or one that is blank after trimming, gives the default.
            Case 1
                ' Only the first pair is enabled. Pairs 2 to 10 become read-only for the user
                ' until a higher count is chosen.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = False
                txtInputStart3_5.Enabled = False
                txtInputStart4_5.Enabled = False
                txtInputStart5_5.Enabled = False
                txtInputStart6_5.Enabled = False
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                ' End box 1 is enabled together with start box 1, so the one visible range has
                ' both limits editable.
                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = False
                txtInputEnd3_5.Enabled = False
                txtInputEnd4_5.Enabled = False
                txtInputEnd5_5.Enabled = False
                txtInputEnd6_5.Enabled = False
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                ' The Trim check matters because an emptied box is remembered as "", not "N/A".
                ' Without it an empty start would be kept and later conversions of this box would
                ' fail.
                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    ' The range 1 default start is 30001, or 40001 when
                    ' chkUseHoldingReplaceInput_5 is checked. The checkbox is read only when a
                    ' default is needed, so ticking it does not rewrite an address that was
                    ' remembered. IIf evaluates both arguments before choosing. That is harmless
                    ' with constants but matters if either becomes an expression with side effects
                    ' or one that can throw.
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    ' A remembered start is put back exactly as captured, with no check or
                    ' conversion here. The write-back after End Select turns it into an Integer.
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If
                ' Ranges 2 to 10 are blanked to "N/A" here. The write-back skips their slots,
                ' while their statics still hold the old text.
                txtInputStart2_5.Text = "N/A"
                txtInputStart3_5.Text = "N/A"
                txtInputStart4_5.Text = "N/A"
                txtInputStart5_5.Text = "N/A"
                txtInputStart6_5.Text = "N/A"
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                ' This check looks only at PrevInputEnd1_5, never at the start just written. With
                ' start 1 remembered as 30100 and no remembered end, this case shows 30100 and
                ' 30005.
                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    ' The default end of range 1 is 30005, or 40005 when the checkbox is checked.
                    ' That is four above the default start under the same checkbox rule.
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    ' A remembered end 1 is restored as typed. The user's span of the first range
                    ' is kept, whatever the checkbox now says.
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If
                ' The end resets match the start resets for pairs 2 to 10, so the write-back
                ' refreshes slot 1 of each array and nothing else.
                txtInputEnd2_5.Text = "N/A"
                txtInputEnd3_5.Text = "N/A"
                txtInputEnd4_5.Text = "N/A"
                txtInputEnd5_5.Text = "N/A"
                txtInputEnd6_5.Text = "N/A"
                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' From two ranges on, each default is chained from the box filled just before it. The
            ' pairs must be filled in this order: start 1, end 1, start 2, end 2, and so on.
            ' Moving a later pair ahead of its predecessor would read text not yet set for this
            ' selection.
            Case 2
                ' Case 2 enables two pairs. From here on, each case repeats the range 1 block
                ' unchanged and then adds one derived pair for each extra range.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = False
                txtInputStart4_5.Enabled = False
                txtInputStart5_5.Enabled = False
                txtInputStart6_5.Enabled = False
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                ' End boxes 1 and 2 are enabled together with their starts, so both visible ranges
                ' can be edited at both limits.
                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = False
                txtInputEnd4_5.Enabled = False
                txtInputEnd5_5.Enabled = False
                txtInputEnd6_5.Enabled = False
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                ' The range 1 block is the same text in Cases 1 to 10. A new default for range 1
                ' has to be written into each of those cases, or the counts will disagree.
                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                ' End 1 is set before start 2 is worked out, because start 2 is derived from this
                ' box's text.
                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                ' The default start of range 2 is five above the end of range 1 as it now reads,
                ' whether that end was remembered or defaulted. Example: end 1 = 30005 gives start
                ' 2 = 30010. A remembered end 1 of 30100 gives 30105 instead, and every later
                ' default shifts with it.
                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    ' CUInt needs the text of end 1 to be a non-negative whole number, which the
                    ' capture step makes sure of by remembering other text as empty. Assigning
                    ' the numeric sum straight to Text relies on implicit conversion, which
                    ' compiles only with Option Strict Off.
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    ' No ordering between ranges is checked here. A remembered start 2 of 30003 is
                    ' restored even when end 1 reads 30005.
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    ' The default end of range 2 is five above its own start: start 30010 gives
                    ' end 30015. The first range spans four (30001 to 30005), while every derived
                    ' range spans five.
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    ' A remembered end 2 is used even when start 2 was just derived, so one pair
                    ' can combine a computed start with a typed end.
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If


                ' Boxes past the selected count always show "N/A", whatever they held. Their
                ' earlier contents stay in the statics for the next time the count goes up.
                txtInputStart3_5.Text = "N/A"
                ' Pairs 3 to 10 are blanked. If the count rises to 3 with nothing remembered for
                ' it, pair 3 is the next one to be defaulted.
                txtInputStart4_5.Text = "N/A"
                txtInputStart5_5.Text = "N/A"
                txtInputStart6_5.Text = "N/A"
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd3_5.Text = "N/A"
                txtInputEnd4_5.Text = "N/A"
                txtInputEnd5_5.Text = "N/A"
                txtInputEnd6_5.Text = "N/A"
                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Three ranges: the same chain carried one pair further. With no remembered values and
            ' the checkbox clear, this gives 30001-30005, 30010-30015 and 30020-30025.
            Case 3
                ' Case 3 enables three pairs. The blocks for pairs 1 and 2 are the same as in Case
                ' 2, so pair 3's default depends on how pair 2 resolves in this run.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = False
                txtInputStart5_5.Enabled = False
                txtInputStart6_5.Enabled = False
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = False
                txtInputEnd5_5.Enabled = False
                txtInputEnd6_5.Enabled = False
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                ' Range 1 is resolved first in this case as well. Every later default depends on
                ' the text written here and in the end 1 block.
                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                ' Start 2 reads the txtInputEnd1_5.Text written just above in this same case, not
                ' the text the box showed before the event. A remembered end 1 therefore flows
                ' into every later default.
                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    ' End 2 reads the start 2 text just set, whether that text came from the
                    ' statics or from the chain.
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    ' The start of range 3 follows end 2 the same way. With defaults, 30015 + 5 =
                    ' 30020.
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                ' End 3 defaults to start 3 + 5. With all defaults that is 30020 + 5 = 30025.
                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                ' Pairs 4 to 10 become "N/A". Their statics are untouched, so Case 4 or higher can
                ' restore them later.
                txtInputStart4_5.Text = "N/A"
                txtInputStart5_5.Text = "N/A"
                txtInputStart6_5.Text = "N/A"
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd4_5.Text = "N/A"
                txtInputEnd5_5.Text = "N/A"
                txtInputEnd6_5.Text = "N/A"
                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Four ranges. The defaults continue with 30030-30035, or 40030-40035 with the
            ' checkbox checked.
            Case 4
                ' In Case 4, with the checkbox checked and nothing remembered, the boxes are
                ' filled with 40001-40005, 40010-40015, 40020-40025 and 40030-40035. Only range 1
                ' reads the checkbox. The other ranges pick up the 40000 base through the chain.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = False
                txtInputStart6_5.Enabled = False
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = False
                txtInputEnd6_5.Enabled = False
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                ' Only this block and the end 1 block below it read chkUseHoldingReplaceInput_5.
                ' Suppose end 1 was remembered as 30005 and the box is now checked. Start 1 may
                ' default to 40001, but start 2 still derives 30010 from end 1.
                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                ' Start 2 is again end 1 + 5, exactly as in the lower counts, so a pair keeps the
                ' same default whatever count brought it into view.
                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                ' Start 4 is end 3 + 5. With all defaults that is 30025 + 5 = 30030.
                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                ' End 4 is start 4 + 5, which gives 30035 with all defaults.
                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                ' Pairs 5 to 10 are blanked. Their slots are skipped by the write-back and keep
                ' any values from an earlier higher count.
                txtInputStart5_5.Text = "N/A"
                txtInputStart6_5.Text = "N/A"
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd5_5.Text = "N/A"
                txtInputEnd6_5.Text = "N/A"
                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Five ranges. The default fifth pair is 30040-30045.
            Case 5
                ' Case 5 enables five pairs. The first four resolve just as in Case 4, and the
                ' fifth is chained from end 4.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = True
                txtInputStart6_5.Enabled = False
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = True
                txtInputEnd6_5.Enabled = False
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                ' Start 5 follows end 4. If end 4 was remembered as 30200, start 5 defaults to
                ' 30205 and end 5 to 30210, and every default after it moves by the same amount.
                If PrevInputStart5_5 = "N/A" OrElse Trim(PrevInputStart5_5) = "" Then
                    txtInputStart5_5.Text = CUInt(txtInputEnd4_5.Text) + 5
                Else
                    txtInputStart5_5.Text = PrevInputStart5_5
                End If

                If PrevInputEnd5_5 = "N/A" OrElse Trim(PrevInputEnd5_5) = "" Then
                    txtInputEnd5_5.Text = CUInt(txtInputStart5_5.Text) + 5
                Else
                    txtInputEnd5_5.Text = PrevInputEnd5_5
                End If

                ' Pairs 6 to 10 are reset, leaving five live ranges for the write-back.
                txtInputStart6_5.Text = "N/A"
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd6_5.Text = "N/A"
                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Six ranges. The default sixth pair is 30050-30055.
            Case 6
                ' Case 6 enables six pairs. Pairs 1 to 5 repeat Case 5, and pair 6 is added at the
                ' end of the chain.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = True
                txtInputStart6_5.Enabled = True
                txtInputStart7_5.Enabled = False
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = True
                txtInputEnd6_5.Enabled = True
                txtInputEnd7_5.Enabled = False
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                If PrevInputStart5_5 = "N/A" OrElse Trim(PrevInputStart5_5) = "" Then
                    txtInputStart5_5.Text = CUInt(txtInputEnd4_5.Text) + 5
                Else
                    txtInputStart5_5.Text = PrevInputStart5_5
                End If

                If PrevInputEnd5_5 = "N/A" OrElse Trim(PrevInputEnd5_5) = "" Then
                    txtInputEnd5_5.Text = CUInt(txtInputStart5_5.Text) + 5
                Else
                    txtInputEnd5_5.Text = PrevInputEnd5_5
                End If

                ' Start 6 is end 5 + 5. With all defaults that is 30045 + 5 = 30050.
                If PrevInputStart6_5 = "N/A" OrElse Trim(PrevInputStart6_5) = "" Then
                    txtInputStart6_5.Text = CUInt(txtInputEnd5_5.Text) + 5
                Else
                    txtInputStart6_5.Text = PrevInputStart6_5
                End If

                If PrevInputEnd6_5 = "N/A" OrElse Trim(PrevInputEnd6_5) = "" Then
                    txtInputEnd6_5.Text = CUInt(txtInputStart6_5.Text) + 5
                Else
                    txtInputEnd6_5.Text = PrevInputEnd6_5
                End If

                ' Only pairs 7 to 10 are reset in this case.
                txtInputStart7_5.Text = "N/A"
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd7_5.Text = "N/A"
                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Seven ranges. The default seventh pair is 30060-30065.
            Case 7
                ' Case 7 enables seven pairs. Because of the chain, a remembered value in any
                ' earlier pair moves the defaults of all the unremembered pairs after it.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = True
                txtInputStart6_5.Enabled = True
                txtInputStart7_5.Enabled = True
                txtInputStart8_5.Enabled = False
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = True
                txtInputEnd6_5.Enabled = True
                txtInputEnd7_5.Enabled = True
                txtInputEnd8_5.Enabled = False
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                If PrevInputStart5_5 = "N/A" OrElse Trim(PrevInputStart5_5) = "" Then
                    txtInputStart5_5.Text = CUInt(txtInputEnd4_5.Text) + 5
                Else
                    txtInputStart5_5.Text = PrevInputStart5_5
                End If

                If PrevInputEnd5_5 = "N/A" OrElse Trim(PrevInputEnd5_5) = "" Then
                    txtInputEnd5_5.Text = CUInt(txtInputStart5_5.Text) + 5
                Else
                    txtInputEnd5_5.Text = PrevInputEnd5_5
                End If

                If PrevInputStart6_5 = "N/A" OrElse Trim(PrevInputStart6_5) = "" Then
                    txtInputStart6_5.Text = CUInt(txtInputEnd5_5.Text) + 5
                Else
                    txtInputStart6_5.Text = PrevInputStart6_5
                End If

                If PrevInputEnd6_5 = "N/A" OrElse Trim(PrevInputEnd6_5) = "" Then
                    txtInputEnd6_5.Text = CUInt(txtInputStart6_5.Text) + 5
                Else
                    txtInputEnd6_5.Text = PrevInputEnd6_5
                End If

                ' Start 7 is end 6 + 5, so 30060 with all defaults. End 7 below then gives 30065.
                If PrevInputStart7_5 = "N/A" OrElse Trim(PrevInputStart7_5) = "" Then
                    txtInputStart7_5.Text = CUInt(txtInputEnd6_5.Text) + 5
                Else
                    txtInputStart7_5.Text = PrevInputStart7_5
                End If

                If PrevInputEnd7_5 = "N/A" OrElse Trim(PrevInputEnd7_5) = "" Then
                    txtInputEnd7_5.Text = CUInt(txtInputStart7_5.Text) + 5
                Else
                    txtInputEnd7_5.Text = PrevInputEnd7_5
                End If

                ' Pairs 8 to 10 are reset. Their statics keep any earlier text for a higher count
                ' later.
                txtInputStart8_5.Text = "N/A"
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd8_5.Text = "N/A"
                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Eight ranges. The default eighth pair is 30070-30075.
            Case 8
                ' Case 8 enables eight pairs. The chain now runs through sixteen boxes in order.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = True
                txtInputStart6_5.Enabled = True
                txtInputStart7_5.Enabled = True
                txtInputStart8_5.Enabled = True
                txtInputStart9_5.Enabled = False
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = True
                txtInputEnd6_5.Enabled = True
                txtInputEnd7_5.Enabled = True
                txtInputEnd8_5.Enabled = True
                txtInputEnd9_5.Enabled = False
                txtInputEnd10_5.Enabled = False

                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                If PrevInputStart5_5 = "N/A" OrElse Trim(PrevInputStart5_5) = "" Then
                    txtInputStart5_5.Text = CUInt(txtInputEnd4_5.Text) + 5
                Else
                    txtInputStart5_5.Text = PrevInputStart5_5
                End If

                If PrevInputEnd5_5 = "N/A" OrElse Trim(PrevInputEnd5_5) = "" Then
                    txtInputEnd5_5.Text = CUInt(txtInputStart5_5.Text) + 5
                Else
                    txtInputEnd5_5.Text = PrevInputEnd5_5
                End If

                If PrevInputStart6_5 = "N/A" OrElse Trim(PrevInputStart6_5) = "" Then
                    txtInputStart6_5.Text = CUInt(txtInputEnd5_5.Text) + 5
                Else
                    txtInputStart6_5.Text = PrevInputStart6_5
                End If

                If PrevInputEnd6_5 = "N/A" OrElse Trim(PrevInputEnd6_5) = "" Then
                    txtInputEnd6_5.Text = CUInt(txtInputStart6_5.Text) + 5
                Else
                    txtInputEnd6_5.Text = PrevInputEnd6_5
                End If

                If PrevInputStart7_5 = "N/A" OrElse Trim(PrevInputStart7_5) = "" Then
                    txtInputStart7_5.Text = CUInt(txtInputEnd6_5.Text) + 5
                Else
                    txtInputStart7_5.Text = PrevInputStart7_5
                End If

                If PrevInputEnd7_5 = "N/A" OrElse Trim(PrevInputEnd7_5) = "" Then
                    txtInputEnd7_5.Text = CUInt(txtInputStart7_5.Text) + 5
                Else
                    txtInputEnd7_5.Text = PrevInputEnd7_5
                End If

                ' Start 8 is end 7 + 5, giving 30070, and end 8 is then 30075 with all defaults.
                If PrevInputStart8_5 = "N/A" OrElse Trim(PrevInputStart8_5) = "" Then
                    txtInputStart8_5.Text = CUInt(txtInputEnd7_5.Text) + 5
                Else
                    txtInputStart8_5.Text = PrevInputStart8_5
                End If

                If PrevInputEnd8_5 = "N/A" OrElse Trim(PrevInputEnd8_5) = "" Then
                    txtInputEnd8_5.Text = CUInt(txtInputStart8_5.Text) + 5
                Else
                    txtInputEnd8_5.Text = PrevInputEnd8_5
                End If

                ' Only pairs 9 and 10 are reset.
                txtInputStart9_5.Text = "N/A"
                txtInputStart10_5.Text = "N/A"

                txtInputEnd9_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Nine ranges. The default ninth pair is 30080-30085, and only the tenth pair is
            ' reset.
            Case 9
                ' Case 9 enables every pair except the tenth.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = True
                txtInputStart6_5.Enabled = True
                txtInputStart7_5.Enabled = True
                txtInputStart8_5.Enabled = True
                txtInputStart9_5.Enabled = True
                txtInputStart10_5.Enabled = False

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = True
                txtInputEnd6_5.Enabled = True
                txtInputEnd7_5.Enabled = True
                txtInputEnd8_5.Enabled = True
                txtInputEnd9_5.Enabled = True
                txtInputEnd10_5.Enabled = False

                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                If PrevInputStart5_5 = "N/A" OrElse Trim(PrevInputStart5_5) = "" Then
                    txtInputStart5_5.Text = CUInt(txtInputEnd4_5.Text) + 5
                Else
                    txtInputStart5_5.Text = PrevInputStart5_5
                End If

                If PrevInputEnd5_5 = "N/A" OrElse Trim(PrevInputEnd5_5) = "" Then
                    txtInputEnd5_5.Text = CUInt(txtInputStart5_5.Text) + 5
                Else
                    txtInputEnd5_5.Text = PrevInputEnd5_5
                End If

                If PrevInputStart6_5 = "N/A" OrElse Trim(PrevInputStart6_5) = "" Then
                    txtInputStart6_5.Text = CUInt(txtInputEnd5_5.Text) + 5
                Else
                    txtInputStart6_5.Text = PrevInputStart6_5
                End If

                If PrevInputEnd6_5 = "N/A" OrElse Trim(PrevInputEnd6_5) = "" Then
                    txtInputEnd6_5.Text = CUInt(txtInputStart6_5.Text) + 5
                Else
                    txtInputEnd6_5.Text = PrevInputEnd6_5
                End If

                If PrevInputStart7_5 = "N/A" OrElse Trim(PrevInputStart7_5) = "" Then
                    txtInputStart7_5.Text = CUInt(txtInputEnd6_5.Text) + 5
                Else
                    txtInputStart7_5.Text = PrevInputStart7_5
                End If

                If PrevInputEnd7_5 = "N/A" OrElse Trim(PrevInputEnd7_5) = "" Then
                    txtInputEnd7_5.Text = CUInt(txtInputStart7_5.Text) + 5
                Else
                    txtInputEnd7_5.Text = PrevInputEnd7_5
                End If

                If PrevInputStart8_5 = "N/A" OrElse Trim(PrevInputStart8_5) = "" Then
                    txtInputStart8_5.Text = CUInt(txtInputEnd7_5.Text) + 5
                Else
                    txtInputStart8_5.Text = PrevInputStart8_5
                End If

                If PrevInputEnd8_5 = "N/A" OrElse Trim(PrevInputEnd8_5) = "" Then
                    txtInputEnd8_5.Text = CUInt(txtInputStart8_5.Text) + 5
                Else
                    txtInputEnd8_5.Text = PrevInputEnd8_5
                End If

                ' Start 9 is end 8 + 5, which is 30080 with all defaults.
                If PrevInputStart9_5 = "N/A" OrElse Trim(PrevInputStart9_5) = "" Then
                    txtInputStart9_5.Text = CUInt(txtInputEnd8_5.Text) + 5
                Else
                    txtInputStart9_5.Text = PrevInputStart9_5
                End If

                If PrevInputEnd9_5 = "N/A" OrElse Trim(PrevInputEnd9_5) = "" Then
                    txtInputEnd9_5.Text = CUInt(txtInputStart9_5.Text) + 5
                Else
                    txtInputEnd9_5.Text = PrevInputEnd9_5
                End If

                ' Only pair 10 is reset. Its statics keep any earlier text for a later Case 10.
                txtInputStart10_5.Text = "N/A"
                txtInputEnd10_5.Text = "N/A"
            ' Ten ranges, with every box enabled and nothing reset to "N/A". With no remembered
            ' values, pair k for k of 2 or more defaults to 30000 + 10(k - 1) through 30005 + 10(k
            ' - 1), or the same with a base of 40000.
            Case 10
                ' Case 10 enables all twenty boxes, so the user can edit every range.
                txtInputStart1_5.Enabled = True
                txtInputStart2_5.Enabled = True
                txtInputStart3_5.Enabled = True
                txtInputStart4_5.Enabled = True
                txtInputStart5_5.Enabled = True
                txtInputStart6_5.Enabled = True
                txtInputStart7_5.Enabled = True
                txtInputStart8_5.Enabled = True
                txtInputStart9_5.Enabled = True
                txtInputStart10_5.Enabled = True

                txtInputEnd1_5.Enabled = True
                txtInputEnd2_5.Enabled = True
                txtInputEnd3_5.Enabled = True
                txtInputEnd4_5.Enabled = True
                txtInputEnd5_5.Enabled = True
                txtInputEnd6_5.Enabled = True
                txtInputEnd7_5.Enabled = True
                txtInputEnd8_5.Enabled = True
                txtInputEnd9_5.Enabled = True
                txtInputEnd10_5.Enabled = True

                ' Range 1 starts the ten-pair chain here, just as in the smaller counts.
                If PrevInputStart1_5 = "N/A" OrElse Trim(PrevInputStart1_5) = "" Then
                    txtInputStart1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30001", "40001")
                Else
                    txtInputStart1_5.Text = PrevInputStart1_5
                End If

                If PrevInputEnd1_5 = "N/A" OrElse Trim(PrevInputEnd1_5) = "" Then
                    txtInputEnd1_5.Text = IIf(chkUseHoldingReplaceInput_5.Checked = False, "30005", "40005")
                Else
                    txtInputEnd1_5.Text = PrevInputEnd1_5
                End If

                If PrevInputStart2_5 = "N/A" OrElse Trim(PrevInputStart2_5) = "" Then
                    txtInputStart2_5.Text = CUInt(txtInputEnd1_5.Text) + 5
                Else
                    txtInputStart2_5.Text = PrevInputStart2_5
                End If

                If PrevInputEnd2_5 = "N/A" OrElse Trim(PrevInputEnd2_5) = "" Then
                    txtInputEnd2_5.Text = CUInt(txtInputStart2_5.Text) + 5
                Else
                    txtInputEnd2_5.Text = PrevInputEnd2_5
                End If

                If PrevInputStart3_5 = "N/A" OrElse Trim(PrevInputStart3_5) = "" Then
                    txtInputStart3_5.Text = CUInt(txtInputEnd2_5.Text) + 5
                Else
                    txtInputStart3_5.Text = PrevInputStart3_5
                End If

                If PrevInputEnd3_5 = "N/A" OrElse Trim(PrevInputEnd3_5) = "" Then
                    txtInputEnd3_5.Text = CUInt(txtInputStart3_5.Text) + 5
                Else
                    txtInputEnd3_5.Text = PrevInputEnd3_5
                End If

                If PrevInputStart4_5 = "N/A" OrElse Trim(PrevInputStart4_5) = "" Then
                    txtInputStart4_5.Text = CUInt(txtInputEnd3_5.Text) + 5
                Else
                    txtInputStart4_5.Text = PrevInputStart4_5
                End If

                If PrevInputEnd4_5 = "N/A" OrElse Trim(PrevInputEnd4_5) = "" Then
                    txtInputEnd4_5.Text = CUInt(txtInputStart4_5.Text) + 5
                Else
                    txtInputEnd4_5.Text = PrevInputEnd4_5
                End If

                If PrevInputStart5_5 = "N/A" OrElse Trim(PrevInputStart5_5) = "" Then
                    txtInputStart5_5.Text = CUInt(txtInputEnd4_5.Text) + 5
                Else
                    txtInputStart5_5.Text = PrevInputStart5_5
                End If

                If PrevInputEnd5_5 = "N/A" OrElse Trim(PrevInputEnd5_5) = "" Then
                    txtInputEnd5_5.Text = CUInt(txtInputStart5_5.Text) + 5
                Else
                    txtInputEnd5_5.Text = PrevInputEnd5_5
                End If

                If PrevInputStart6_5 = "N/A" OrElse Trim(PrevInputStart6_5) = "" Then
                    txtInputStart6_5.Text = CUInt(txtInputEnd5_5.Text) + 5
                Else
                    txtInputStart6_5.Text = PrevInputStart6_5
                End If

                If PrevInputEnd6_5 = "N/A" OrElse Trim(PrevInputEnd6_5) = "" Then
                    txtInputEnd6_5.Text = CUInt(txtInputStart6_5.Text) + 5
                Else
                    txtInputEnd6_5.Text = PrevInputEnd6_5
                End If

                If PrevInputStart7_5 = "N/A" OrElse Trim(PrevInputStart7_5) = "" Then
                    txtInputStart7_5.Text = CUInt(txtInputEnd6_5.Text) + 5
                Else
                    txtInputStart7_5.Text = PrevInputStart7_5
                End If

                If PrevInputEnd7_5 = "N/A" OrElse Trim(PrevInputEnd7_5) = "" Then
                    txtInputEnd7_5.Text = CUInt(txtInputStart7_5.Text) + 5
                Else
                    txtInputEnd7_5.Text = PrevInputEnd7_5
                End If

                If PrevInputStart8_5 = "N/A" OrElse Trim(PrevInputStart8_5) = "" Then
                    txtInputStart8_5.Text = CUInt(txtInputEnd7_5.Text) + 5
                Else
                    txtInputStart8_5.Text = PrevInputStart8_5
                End If

                If PrevInputEnd8_5 = "N/A" OrElse Trim(PrevInputEnd8_5) = "" Then
                    txtInputEnd8_5.Text = CUInt(txtInputStart8_5.Text) + 5
                Else
                    txtInputEnd8_5.Text = PrevInputEnd8_5
                End If

                If PrevInputStart9_5 = "N/A" OrElse Trim(PrevInputStart9_5) = "" Then
                    txtInputStart9_5.Text = CUInt(txtInputEnd8_5.Text) + 5
                Else
                    txtInputStart9_5.Text = PrevInputStart9_5
                End If

                If PrevInputEnd9_5 = "N/A" OrElse Trim(PrevInputEnd9_5) = "" Then
                    txtInputEnd9_5.Text = CUInt(txtInputStart9_5.Text) + 5
                Else
                    txtInputEnd9_5.Text = PrevInputEnd9_5
                End If

                ' Pair 10 is filled by this case alone. Every other case leaves it showing "N/A".
                If PrevInputStart10_5 = "N/A" OrElse Trim(PrevInputStart10_5) = "" Then
                    ' The default start of range 10 is end 9 + 5. With all defaults that is 30085
                    ' + 5 = 30090, and end 10 becomes 30095 (40090 and 40095 with the checkbox
                    ' checked).
                    txtInputStart10_5.Text = CUInt(txtInputEnd9_5.Text) + 5
                Else
                    txtInputStart10_5.Text = PrevInputStart10_5
                End If

                ' End 10 closes the chain. No later box reads it, so it affects only its own slot
                ' in SegReadAddrEnd_5.
                If PrevInputEnd10_5 = "N/A" OrElse Trim(PrevInputEnd10_5) = "" Then
                    txtInputEnd10_5.Text = CUInt(txtInputStart10_5.Text) + 5
                Else
                    txtInputEnd10_5.Text = PrevInputEnd10_5
                End If


        End Select

        ' Write-back of the start addresses into SegReadAddrStart_5. Slot n matches box n, so
        ' index 0 is never written here. A box showing "N/A" skips its slot, which keeps whatever
        ' address it held before. Lowering the count therefore does not clear the slots of the
        ' ranges it removes. Addresses typed after this handler runs are not copied by this method
        ' until the count changes again.
        If Not txtInputStart1_5.Text = "N/A" Then Me.SegReadAddrStart_5(1) = CType(txtInputStart1_5.Text, Integer)
        ' Not applies to the whole comparison, because = binds more tightly than Not. Any text
        ' other than "N/A" goes through CType to Integer. Non-numeric text throws
        ' InvalidCastException there, and a number above Integer.MaxValue throws
        ' OverflowException, which ends the handler before the later slots are written.
        If Not txtInputStart2_5.Text = "N/A" Then Me.SegReadAddrStart_5(2) = CType(txtInputStart2_5.Text, Integer)
        If Not txtInputStart3_5.Text = "N/A" Then Me.SegReadAddrStart_5(3) = CType(txtInputStart3_5.Text, Integer)
        If Not txtInputStart4_5.Text = "N/A" Then Me.SegReadAddrStart_5(4) = CType(txtInputStart4_5.Text, Integer)
        If Not txtInputStart5_5.Text = "N/A" Then Me.SegReadAddrStart_5(5) = CType(txtInputStart5_5.Text, Integer)
        ' Slots are written in box order. If one conversion throws, the lower-numbered slots
        ' already hold their new values and the higher ones keep their old values.
        If Not txtInputStart6_5.Text = "N/A" Then Me.SegReadAddrStart_5(6) = CType(txtInputStart6_5.Text, Integer)
        If Not txtInputStart7_5.Text = "N/A" Then Me.SegReadAddrStart_5(7) = CType(txtInputStart7_5.Text, Integer)
        If Not txtInputStart8_5.Text = "N/A" Then Me.SegReadAddrStart_5(8) = CType(txtInputStart8_5.Text, Integer)
        If Not txtInputStart9_5.Text = "N/A" Then Me.SegReadAddrStart_5(9) = CType(txtInputStart9_5.Text, Integer)
        ' Among the ten cases, only Case 10 leaves box 10 with a number, so slot 10 is refreshed
        ' only at that count.
        If Not txtInputStart10_5.Text = "N/A" Then Me.SegReadAddrStart_5(10) = CType(txtInputStart10_5.Text, Integer)

        ' End addresses are stored by the same rule into SegReadAddrEnd_5.
        If Not txtInputEnd1_5.Text = "N/A" Then Me.SegReadAddrEnd_5(1) = CType(txtInputEnd1_5.Text, Integer)
        ' The end write-back follows the same rule as the starts. In Cases 1 to 10 an enabled box
        ' never ends up as exactly "N/A", because a remembered "N/A" always leads to a default.
        ' Both slots of every visible range are therefore written together.
        If Not txtInputEnd2_5.Text = "N/A" Then Me.SegReadAddrEnd_5(2) = CType(txtInputEnd2_5.Text, Integer)
        If Not txtInputEnd3_5.Text = "N/A" Then Me.SegReadAddrEnd_5(3) = CType(txtInputEnd3_5.Text, Integer)
        If Not txtInputEnd4_5.Text = "N/A" Then Me.SegReadAddrEnd_5(4) = CType(txtInputEnd4_5.Text, Integer)
        If Not txtInputEnd5_5.Text = "N/A" Then Me.SegReadAddrEnd_5(5) = CType(txtInputEnd5_5.Text, Integer)
        ' Ends above the selected count are skipped. Their slots may still hold addresses from a
        ' higher count chosen earlier, so this call refreshes only the first SelectedIndex slots.
        If Not txtInputEnd6_5.Text = "N/A" Then Me.SegReadAddrEnd_5(6) = CType(txtInputEnd6_5.Text, Integer)
        If Not txtInputEnd7_5.Text = "N/A" Then Me.SegReadAddrEnd_5(7) = CType(txtInputEnd7_5.Text, Integer)
        If Not txtInputEnd8_5.Text = "N/A" Then Me.SegReadAddrEnd_5(8) = CType(txtInputEnd8_5.Text, Integer)
        If Not txtInputEnd9_5.Text = "N/A" Then Me.SegReadAddrEnd_5(9) = CType(txtInputEnd9_5.Text, Integer)
        ' The last end slot matches slot 10 of the starts and is refreshed only when box 10 holds
        ' a number.
        If Not txtInputEnd10_5.Text = "N/A" Then Me.SegReadAddrEnd_5(10) = CType(txtInputEnd10_5.Text, Integer)

    End Sub

End Class
