Imports System.Windows.Forms

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the holding-register count changes. It remembers what the ten start/end box
    ''' pairs hold, then enables as many pairs as the selected index and refills them from memory or
    ''' defaults. It blanks the rest with "N/A", and finally copies every box that is not "N/A" into
    ''' SegWriteAddrStart_5 and SegWriteAddrEnd_5 at indexes 1 to 10.
    ''' </summary>
    Private Sub cmbQTYHoldingReg_5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbQTYHoldingReg_5.SelectedIndexChanged
        ' Static locals in this handler keep their values between calls for the same dialog
        ' instance, so they hold each range's last real address. They start as "N/A", which the
        ' cases below treat as nothing remembered and replace with defaults.
        Static bakHoldingStart1_5 As String = "N/A"
        ' The ten start memories match the boxes txtHoldingStart1_5 to txtHoldingStart10_5 by
        ' their number suffix, and nothing indexes them. Each name must therefore be used with the
        ' box of the same number in its capture line and in its range's If block in every case. If
        ' one suffix is mistyped, one range's address is restored into another range's box and
        ' then copied into the wrong array slot.
        Static bakHoldingStart2_5 As String = "N/A"
        Static bakHoldingStart3_5 As String = "N/A"
        Static bakHoldingStart4_5 As String = "N/A"
        Static bakHoldingStart5_5 As String = "N/A"
        Static bakHoldingStart6_5 As String = "N/A"
        Static bakHoldingStart7_5 As String = "N/A"
        Static bakHoldingStart8_5 As String = "N/A"
        Static bakHoldingStart9_5 As String = "N/A"
        ' The tenth start memory is read only in Case 10. At every lower count the capture step is
        ' the only code that touches it, so whatever it holds waits unused until all ten ranges
        ' are chosen again.
        Static bakHoldingStart10_5 As String = "N/A"

        ' The end memory follows the same rules as the start memory but is read independently. A
        ' range can therefore restore its start and still default its end, for example when its
        ' end box was cleared before the count changed.
        Static bakHoldingEnd1_5 As String = "N/A"
        ' Each end memory pairs with the start memory of the same number. bakHoldingEnd k is read
        ' only in the cases for counts k to 10. So bakHoldingEnd1_5 is consulted by every case
        ' except Case 0, and bakHoldingEnd10_5 by Case 10 alone.
        Static bakHoldingEnd2_5 As String = "N/A"
        Static bakHoldingEnd3_5 As String = "N/A"
        Static bakHoldingEnd4_5 As String = "N/A"
        Static bakHoldingEnd5_5 As String = "N/A"
        Static bakHoldingEnd6_5 As String = "N/A"
        Static bakHoldingEnd7_5 As String = "N/A"
        Static bakHoldingEnd8_5 As String = "N/A"
        Static bakHoldingEnd9_5 As String = "N/A"
        Static bakHoldingEnd10_5 As String = "N/A"

        ' The snapshot must be taken before the Select Case, because every case overwrites the
        ' boxes above the chosen count with "N/A". A box showing "N/A" never replaces a remembered
        ' value. So lowering the count from 5 to 2 and raising it back to 5 brings ranges 3 to 5
        ' back with their earlier addresses instead of defaults. An empty box is copied as it is,
        ' and later counts as nothing remembered. Text that CUInt cannot convert is remembered as
        ' an empty string, so it gets a default too.
        bakHoldingStart1_5 = CapturedAddressText(txtHoldingStart1_5.Text, bakHoldingStart1_5)
        ' Each capture passes the box's current text together with the memory's current value, and
        ' the returned string replaces the memory. Whether a memory is kept or overwritten is
        ' therefore decided box by box inside CapturedAddressText. All twenty captures run on
        ' every call, including calls where the Select Case below matches nothing.
        bakHoldingStart2_5 = CapturedAddressText(txtHoldingStart2_5.Text, bakHoldingStart2_5)
        bakHoldingStart3_5 = CapturedAddressText(txtHoldingStart3_5.Text, bakHoldingStart3_5)
        bakHoldingStart4_5 = CapturedAddressText(txtHoldingStart4_5.Text, bakHoldingStart4_5)
        bakHoldingStart5_5 = CapturedAddressText(txtHoldingStart5_5.Text, bakHoldingStart5_5)
        bakHoldingStart6_5 = CapturedAddressText(txtHoldingStart6_5.Text, bakHoldingStart6_5)
        bakHoldingStart7_5 = CapturedAddressText(txtHoldingStart7_5.Text, bakHoldingStart7_5)
        bakHoldingStart8_5 = CapturedAddressText(txtHoldingStart8_5.Text, bakHoldingStart8_5)
        bakHoldingStart9_5 = CapturedAddressText(txtHoldingStart9_5.Text, bakHoldingStart9_5)
        bakHoldingStart10_5 = CapturedAddressText(txtHoldingStart10_5.Text, bakHoldingStart10_5)

        ' No box is written until the Select Case, and each capture reads only its own box and
        ' memory. So the order of the twenty capture lines among themselves does not affect the
        ' result, as long as all of them stay ahead of the Select Case.
        bakHoldingEnd1_5 = CapturedAddressText(txtHoldingEnd1_5.Text, bakHoldingEnd1_5)
        bakHoldingEnd2_5 = CapturedAddressText(txtHoldingEnd2_5.Text, bakHoldingEnd2_5)
        bakHoldingEnd3_5 = CapturedAddressText(txtHoldingEnd3_5.Text, bakHoldingEnd3_5)
        bakHoldingEnd4_5 = CapturedAddressText(txtHoldingEnd4_5.Text, bakHoldingEnd4_5)
        bakHoldingEnd5_5 = CapturedAddressText(txtHoldingEnd5_5.Text, bakHoldingEnd5_5)
        bakHoldingEnd6_5 = CapturedAddressText(txtHoldingEnd6_5.Text, bakHoldingEnd6_5)
        bakHoldingEnd7_5 = CapturedAddressText(txtHoldingEnd7_5.Text, bakHoldingEnd7_5)
        bakHoldingEnd8_5 = CapturedAddressText(txtHoldingEnd8_5.Text, bakHoldingEnd8_5)
        bakHoldingEnd9_5 = CapturedAddressText(txtHoldingEnd9_5.Text, bakHoldingEnd9_5)
        ' From here on, the cases read only the memories and box texts written earlier in this
        ' same call. The screen as it was before the event has no further effect, except through
        ' the copy step when no case matched.
        bakHoldingEnd10_5 = CapturedAddressText(txtHoldingEnd10_5.Text, bakHoldingEnd10_5)

        ' The selected index is the number of ranges in use. Index n enables pairs 1 to n and
        ' blanks n+1 to 10, so the combo items must stay in order from zero to ten. With no
        ' selection (index -1) no case matches, the boxes keep their current text, and only the
        ' copy step at the end runs.
        Select Case cmbQTYHoldingReg_5.SelectedIndex
            ' Zero ranges: every box is disabled and shows "N/A", so the copy step at the end
            ' writes none of the twenty array slots. The memory is untouched, and picking a count
            ' again restores the earlier addresses.
            Case 0
                ' Disabling stops the user from typing into a box, but its Text is still set below
                ' and still read by the copy step. It is the "N/A" text, not the Enabled flag,
                ' that keeps an array slot from being written.
                txtHoldingStart1_5.Enabled = False
                txtHoldingStart2_5.Enabled = False
                txtHoldingStart3_5.Enabled = False
                txtHoldingStart4_5.Enabled = False
                txtHoldingStart5_5.Enabled = False
                txtHoldingStart6_5.Enabled = False
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                ' Count 0 runs no CUInt call at all. Whatever the memories hold, this case cannot
                ' throw, and it only sets flags and text.
                txtHoldingEnd1_5.Enabled = False
                txtHoldingEnd2_5.Enabled = False
                txtHoldingEnd3_5.Enabled = False
                txtHoldingEnd4_5.Enabled = False
                txtHoldingEnd5_5.Enabled = False
                txtHoldingEnd6_5.Enabled = False
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                ' Blanking to "N/A" here loses nothing that was typed, since the snapshot above
                ' has already copied every box that held a real value.
                txtHoldingStart1_5.Text = "N/A"
                txtHoldingStart2_5.Text = "N/A"
                txtHoldingStart3_5.Text = "N/A"
                txtHoldingStart4_5.Text = "N/A"
                txtHoldingStart5_5.Text = "N/A"
                txtHoldingStart6_5.Text = "N/A"
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                ' After this case all twenty boxes read exactly "N/A". The same literal is what
                ' the copy step compares against and what every memory test checks for. Changing
                ' the placeholder text means changing it in all three places, or hidden ranges
                ' would be copied or treated as remembered.
                txtHoldingEnd1_5.Text = "N/A"
                txtHoldingEnd2_5.Text = "N/A"
                txtHoldingEnd3_5.Text = "N/A"
                txtHoldingEnd4_5.Text = "N/A"
                txtHoldingEnd5_5.Text = "N/A"
                txtHoldingEnd6_5.Text = "N/A"
                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' One range: only the first pair is enabled, filled from memory or from the 40001 to
            ' 40005 default. No arithmetic happens in this case, so a remembered value is shown
            ' here without any numeric check.
            Case 1
                ' Every case sets the enabled flag and the text of all twenty boxes, so the result
                ' never depends on which count was selected before.
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = False
                txtHoldingStart3_5.Enabled = False
                txtHoldingStart4_5.Enabled = False
                txtHoldingStart5_5.Enabled = False
                txtHoldingStart6_5.Enabled = False
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                ' A range's end box is enabled or disabled together with its start box in every
                ' case. A pair is therefore either fully editable or fully locked, and no count
                ' leaves just one half of a range open to typing.
                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = False
                txtHoldingEnd3_5.Enabled = False
                txtHoldingEnd4_5.Enabled = False
                txtHoldingEnd5_5.Enabled = False
                txtHoldingEnd6_5.Enabled = False
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                ' A remembered address is put back only when it is neither "N/A" nor blank;
                ' otherwise range 1 falls back to the fixed default 40001 to 40005. Every other
                ' default in the chain is derived from these two numbers.
                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    ' 40001 is written as literal text rather than computed, so it anchors the
                    ' all-default chain. Range 1 then spans 40001 to 40005, four apart, while
                    ' every range derived below spans five, for example 40010 to 40015.
                    txtHoldingStart1_5.Text = "40001"
                Else
                    ' A remembered start is written back exactly as stored, without conversion. It
                    ' is first converted later, by CInt in the copy step at the end of this
                    ' handler.
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                ' Boxes above the chosen count are blanked after the snapshot, so their addresses
                ' survive only in the static memory, not on screen.
                txtHoldingStart2_5.Text = "N/A"
                txtHoldingStart3_5.Text = "N/A"
                txtHoldingStart4_5.Text = "N/A"
                txtHoldingStart5_5.Text = "N/A"
                txtHoldingStart6_5.Text = "N/A"
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                ' The end of range 1 must be filled before any later range is defaulted, because
                ' the default start of range 2 is read from this box's text.
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    ' Range 1's end is restored from its own memory even when its start fell back
                    ' to the default. A pair can therefore show a default start with a remembered
                    ' end, such as 40001 to 40100, and the chain below then continues from 40100.
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                ' No later step in this case reads the blanked end boxes. The copy step also skips
                ' them, because they now show "N/A", so only the two boxes of range 1 reach the
                ' arrays.
                txtHoldingEnd2_5.Text = "N/A"
                txtHoldingEnd3_5.Text = "N/A"
                txtHoldingEnd4_5.Text = "N/A"
                txtHoldingEnd5_5.Text = "N/A"
                txtHoldingEnd6_5.Text = "N/A"
                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Two ranges. With nothing remembered the layout is 40001-40005 and 40010-40015. Each
            ' higher case repeats every If block of the case below it in the same order and then
            ' adds the next pair. A change to how one range is filled must therefore be repeated
            ' in every case from that range's number up to 10.
            Case 2
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = False
                txtHoldingStart4_5.Enabled = False
                txtHoldingStart5_5.Enabled = False
                txtHoldingStart6_5.Enabled = False
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = False
                txtHoldingEnd4_5.Enabled = False
                txtHoldingEnd5_5.Enabled = False
                txtHoldingEnd6_5.Enabled = False
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                ' From count 2 upward, range 1 is handled exactly as in case 1, so the whole chain
                ' below starts from 40005 unless range 1's end was remembered.
                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                ' Range 1's end is settled before range 2 is touched. In this case it is the only
                ' box that range 2's default start can be derived from.
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                ' The default start of a range is the previous range's end plus 5. It is read from
                ' the end box just filled above, not from the memory, so a restored end shifts
                ' every defaulted range after it. For example, a remembered end of 40100 for range
                ' 1 gives range 2 a default of 40105 to 40110. The start/end pairs must stay in
                ' ascending order: reading a box before this case fills it would chain from
                ' whatever text it showed before. CUInt throws if that text cannot be converted to
                ' a number, so the snapshot above never remembers such text.
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    ' When range 2's start is remembered, range 1's end box is not read at all. A
                    ' remembered start is shown even if it lies below or inside range 1, because
                    ' nothing in this handler compares neighbouring ranges.
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                ' The default end is this range's start plus 5. With nothing remembered, range 2
                ' becomes 40010 to 40015: 40005 + 5 = 40010, then 40010 + 5 = 40015.
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    ' A remembered end is kept even when the start beside it was just defaulted.
                    ' With range 1 defaulted and only end 2 remembered as 40300, range 2 becomes
                    ' 40010 to 40300.
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If

                ' Ranges 3 to 10 are out of use for a count of 2. Their boxes show "N/A", so the
                ' copy step leaves their array slots alone.
                txtHoldingStart3_5.Text = "N/A"
                txtHoldingStart4_5.Text = "N/A"
                txtHoldingStart5_5.Text = "N/A"
                txtHoldingStart6_5.Text = "N/A"
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                ' The end boxes 3 to 10 are blanked like the starts. For a count of 2 the copy
                ' step therefore writes exactly four array slots: the start and end at indexes 1
                ' and 2.
                txtHoldingEnd3_5.Text = "N/A"
                txtHoldingEnd4_5.Text = "N/A"
                txtHoldingEnd5_5.Text = "N/A"
                txtHoldingEnd6_5.Text = "N/A"
                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Three ranges. With nothing remembered, range 3 defaults to 40020 to 40025, five past
            ' the end of range 2.
            Case 3
                txtHoldingStart1_5.Enabled = True
                ' Across all cases the enabled pairs always run from 1 up to the count, with no
                ' gaps. That is what allows every default to read the pair just before it, which
                ' is always enabled and filled in the same case.
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = False
                txtHoldingStart5_5.Enabled = False
                txtHoldingStart6_5.Enabled = False
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = False
                txtHoldingEnd5_5.Enabled = False
                txtHoldingEnd6_5.Enabled = False
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                ' Ranges 1 and 2 are rebuilt here exactly as in Case 2 before range 3 is looked
                ' at. Range 3's default therefore follows the values on screen after this call,
                ' not those shown before the event.
                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                ' Range 3 chains from range 2's end box as already set in this case, whether that
                ' value came from memory or from the default.
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    ' A remembered start for range 3 ignores range 2 entirely. Suppose range 2 was
                    ' edited to end at 40500 while range 3 still holds a remembered start of
                    ' 40020. Range 3 then stays at 40020. Only ranges with nothing remembered move
                    ' to follow an edit made earlier in the chain.
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    ' The default end is this start plus 5. In the all-default layout that is
                    ' 40020 + 5 = 40025. After a remembered start of 40200 it becomes 40205.
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If

                txtHoldingStart4_5.Text = "N/A"
                txtHoldingStart5_5.Text = "N/A"
                txtHoldingStart6_5.Text = "N/A"
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                ' For a count of 3, ends 4 to 10 are blanked along with starts 4 to 10, fourteen
                ' boxes in all. The copy step then writes six slots: starts and ends 1 to 3.
                txtHoldingEnd4_5.Text = "N/A"
                txtHoldingEnd5_5.Text = "N/A"
                txtHoldingEnd6_5.Text = "N/A"
                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Four ranges. In the all-default layout, range 4 is 40030 to 40035.
            Case 4
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = False
                txtHoldingStart6_5.Enabled = False
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = False
                txtHoldingEnd6_5.Enabled = False
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                ' If any CUInt in this chain throws, the exception leaves the handler immediately.
                ' Boxes later in the chain keep the text they had before the event, some boxes
                ' already show new values, and the copy step does not run for this change.
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                ' Range 4 starts 5 after whatever range 3 ended on. If range 3 was remembered as
                ' 40200 to 40210, this default becomes 40215 to 40220.
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    ' A remembered start of range 4 also becomes the base of range 4's default
                    ' end. The end block below reads this box after this assignment, so a
                    ' remembered start of 40400 with no remembered end gives 40400 to 40405.
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If

                ' For a count of 4 the six pairs 5 to 10 are blanked, twelve boxes in all. The
                ' copy step then writes eight slots.
                txtHoldingStart5_5.Text = "N/A"
                txtHoldingStart6_5.Text = "N/A"
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                txtHoldingEnd5_5.Text = "N/A"
                txtHoldingEnd6_5.Text = "N/A"
                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Five ranges. The all-default layout adds range 5 at 40040 to 40045.
            Case 5
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = True
                txtHoldingStart6_5.Enabled = False
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = True
                txtHoldingEnd6_5.Enabled = False
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If
                ' A shift in range 1 carries through every defaulted range after it. If range 1 is
                ' remembered as 40101 to 40105 and nothing else is remembered, range 2 becomes
                ' 40110-40115, range 3 40120-40125, range 4 40130-40135 and this range
                ' 40140-40145. Each default is exactly 100 above its all-default value.
                If bakHoldingStart5_5 = "N/A" OrElse Trim$(bakHoldingStart5_5) = "" Then
                    txtHoldingStart5_5.Text = CStr(CUInt(txtHoldingEnd4_5.Text) + 5)
                Else
                    txtHoldingStart5_5.Text = bakHoldingStart5_5
                End If
                ' Each default adds the Integer 5 to a UInteger, so the sum widens to Long before
                ' CStr turns it back into text. The text is plain digits with no separators, which
                ' CInt reads back unchanged in the copy step.
                If bakHoldingEnd5_5 = "N/A" OrElse Trim$(bakHoldingEnd5_5) = "" Then
                    txtHoldingEnd5_5.Text = CStr(CUInt(txtHoldingStart5_5.Text) + 5)
                Else
                    txtHoldingEnd5_5.Text = bakHoldingEnd5_5
                End If

                ' For a count of 5, pairs 6 to 10 are blanked, ten boxes. The copy step then
                ' writes ten slots: indexes 1 to 5 in each array.
                txtHoldingStart6_5.Text = "N/A"
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                txtHoldingEnd6_5.Text = "N/A"
                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Six ranges. The all-default layout adds range 6 at 40050 to 40055.
            Case 6
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = True
                txtHoldingStart6_5.Enabled = True
                txtHoldingStart7_5.Enabled = False
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = True
                txtHoldingEnd6_5.Enabled = True
                txtHoldingEnd7_5.Enabled = False
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If
                If bakHoldingStart5_5 = "N/A" OrElse Trim$(bakHoldingStart5_5) = "" Then
                    txtHoldingStart5_5.Text = CStr(CUInt(txtHoldingEnd4_5.Text) + 5)
                Else
                    txtHoldingStart5_5.Text = bakHoldingStart5_5
                End If
                If bakHoldingEnd5_5 = "N/A" OrElse Trim$(bakHoldingEnd5_5) = "" Then
                    txtHoldingEnd5_5.Text = CStr(CUInt(txtHoldingStart5_5.Text) + 5)
                Else
                    txtHoldingEnd5_5.Text = bakHoldingEnd5_5
                End If
                ' A remembered range in the middle restarts the chain from its own end. If only
                ' range 3 is remembered, as 40300 to 40305, ranges 1 and 2 keep their defaults
                ' 40001-40005 and 40010-40015. Ranges 4, 5 and 6 then become 40310-40315,
                ' 40320-40325 and 40330-40335.
                If bakHoldingStart6_5 = "N/A" OrElse Trim$(bakHoldingStart6_5) = "" Then
                    txtHoldingStart6_5.Text = CStr(CUInt(txtHoldingEnd5_5.Text) + 5)
                Else
                    txtHoldingStart6_5.Text = bakHoldingStart6_5
                End If
                If bakHoldingEnd6_5 = "N/A" OrElse Trim$(bakHoldingEnd6_5) = "" Then
                    txtHoldingEnd6_5.Text = CStr(CUInt(txtHoldingStart6_5.Text) + 5)
                Else
                    txtHoldingEnd6_5.Text = bakHoldingEnd6_5
                End If


                ' For a count of 6, pairs 7 to 10 are blanked, eight boxes. The copy step then
                ' writes twelve slots.
                txtHoldingStart7_5.Text = "N/A"
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                txtHoldingEnd7_5.Text = "N/A"
                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Seven ranges. The all-default layout adds range 7 at 40060 to 40065.
            Case 7
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = True
                txtHoldingStart6_5.Enabled = True
                txtHoldingStart7_5.Enabled = True
                txtHoldingStart8_5.Enabled = False
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = True
                txtHoldingEnd6_5.Enabled = True
                txtHoldingEnd7_5.Enabled = True
                txtHoldingEnd8_5.Enabled = False
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If
                If bakHoldingStart5_5 = "N/A" OrElse Trim$(bakHoldingStart5_5) = "" Then
                    txtHoldingStart5_5.Text = CStr(CUInt(txtHoldingEnd4_5.Text) + 5)
                Else
                    txtHoldingStart5_5.Text = bakHoldingStart5_5
                End If
                If bakHoldingEnd5_5 = "N/A" OrElse Trim$(bakHoldingEnd5_5) = "" Then
                    txtHoldingEnd5_5.Text = CStr(CUInt(txtHoldingStart5_5.Text) + 5)
                Else
                    txtHoldingEnd5_5.Text = bakHoldingEnd5_5
                End If
                If bakHoldingStart6_5 = "N/A" OrElse Trim$(bakHoldingStart6_5) = "" Then
                    txtHoldingStart6_5.Text = CStr(CUInt(txtHoldingEnd5_5.Text) + 5)
                Else
                    txtHoldingStart6_5.Text = bakHoldingStart6_5
                End If
                If bakHoldingEnd6_5 = "N/A" OrElse Trim$(bakHoldingEnd6_5) = "" Then
                    txtHoldingEnd6_5.Text = CStr(CUInt(txtHoldingStart6_5.Text) + 5)
                Else
                    txtHoldingEnd6_5.Text = bakHoldingEnd6_5
                End If
                ' Because of Trim$, a remembered value that is blank or only spaces counts as
                ' nothing remembered, and range 7 then takes 5 past range 6's end. In VB a memory
                ' that is Nothing also compares equal to the empty string, so it gets the same
                ' default.
                If bakHoldingStart7_5 = "N/A" OrElse Trim$(bakHoldingStart7_5) = "" Then
                    txtHoldingStart7_5.Text = CStr(CUInt(txtHoldingEnd6_5.Text) + 5)
                Else
                    txtHoldingStart7_5.Text = bakHoldingStart7_5
                End If
                If bakHoldingEnd7_5 = "N/A" OrElse Trim$(bakHoldingEnd7_5) = "" Then
                    txtHoldingEnd7_5.Text = CStr(CUInt(txtHoldingStart7_5.Text) + 5)
                Else
                    txtHoldingEnd7_5.Text = bakHoldingEnd7_5
                End If

                ' For a count of 7 only pairs 8 to 10 are blanked, six boxes. The copy step then
                ' writes fourteen slots.
                txtHoldingStart8_5.Text = "N/A"
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                txtHoldingEnd8_5.Text = "N/A"
                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Eight ranges. The all-default layout adds range 8 at 40070 to 40075.
            Case 8
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = True
                txtHoldingStart6_5.Enabled = True
                txtHoldingStart7_5.Enabled = True
                txtHoldingStart8_5.Enabled = True
                txtHoldingStart9_5.Enabled = False
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = True
                txtHoldingEnd6_5.Enabled = True
                txtHoldingEnd7_5.Enabled = True
                txtHoldingEnd8_5.Enabled = True
                txtHoldingEnd9_5.Enabled = False
                txtHoldingEnd10_5.Enabled = False

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If
                If bakHoldingStart5_5 = "N/A" OrElse Trim$(bakHoldingStart5_5) = "" Then
                    txtHoldingStart5_5.Text = CStr(CUInt(txtHoldingEnd4_5.Text) + 5)
                Else
                    txtHoldingStart5_5.Text = bakHoldingStart5_5
                End If
                If bakHoldingEnd5_5 = "N/A" OrElse Trim$(bakHoldingEnd5_5) = "" Then
                    txtHoldingEnd5_5.Text = CStr(CUInt(txtHoldingStart5_5.Text) + 5)
                Else
                    txtHoldingEnd5_5.Text = bakHoldingEnd5_5
                End If
                If bakHoldingStart6_5 = "N/A" OrElse Trim$(bakHoldingStart6_5) = "" Then
                    txtHoldingStart6_5.Text = CStr(CUInt(txtHoldingEnd5_5.Text) + 5)
                Else
                    txtHoldingStart6_5.Text = bakHoldingStart6_5
                End If
                If bakHoldingEnd6_5 = "N/A" OrElse Trim$(bakHoldingEnd6_5) = "" Then
                    txtHoldingEnd6_5.Text = CStr(CUInt(txtHoldingStart6_5.Text) + 5)
                Else
                    txtHoldingEnd6_5.Text = bakHoldingEnd6_5
                End If
                If bakHoldingStart7_5 = "N/A" OrElse Trim$(bakHoldingStart7_5) = "" Then
                    txtHoldingStart7_5.Text = CStr(CUInt(txtHoldingEnd6_5.Text) + 5)
                Else
                    txtHoldingStart7_5.Text = bakHoldingStart7_5
                End If
                If bakHoldingEnd7_5 = "N/A" OrElse Trim$(bakHoldingEnd7_5) = "" Then
                    txtHoldingEnd7_5.Text = CStr(CUInt(txtHoldingStart7_5.Text) + 5)
                Else
                    txtHoldingEnd7_5.Text = bakHoldingEnd7_5
                End If
                ' When every range up to 8 is remembered, no CUInt runs in this case at all and
                ' each enabled box simply shows its memory. When nothing is remembered, fourteen
                ' conversions run, one for each box of ranges 2 to 8.
                If bakHoldingStart8_5 = "N/A" OrElse Trim$(bakHoldingStart8_5) = "" Then
                    txtHoldingStart8_5.Text = CStr(CUInt(txtHoldingEnd7_5.Text) + 5)
                Else
                    txtHoldingStart8_5.Text = bakHoldingStart8_5
                End If
                If bakHoldingEnd8_5 = "N/A" OrElse Trim$(bakHoldingEnd8_5) = "" Then
                    txtHoldingEnd8_5.Text = CStr(CUInt(txtHoldingStart8_5.Text) + 5)
                Else
                    txtHoldingEnd8_5.Text = bakHoldingEnd8_5
                End If

                ' For a count of 8 only pairs 9 and 10 are blanked. The copy step then writes
                ' sixteen slots and leaves indexes 9 and 10 of both arrays as they were.
                txtHoldingStart9_5.Text = "N/A"
                txtHoldingStart10_5.Text = "N/A"

                txtHoldingEnd9_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' Nine ranges. The all-default layout adds range 9 at 40080 to 40085, and only pair 10
            ' is blanked.
            Case 9
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = True
                txtHoldingStart6_5.Enabled = True
                txtHoldingStart7_5.Enabled = True
                txtHoldingStart8_5.Enabled = True
                txtHoldingStart9_5.Enabled = True
                txtHoldingStart10_5.Enabled = False

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = True
                txtHoldingEnd6_5.Enabled = True
                txtHoldingEnd7_5.Enabled = True
                txtHoldingEnd8_5.Enabled = True
                txtHoldingEnd9_5.Enabled = True
                txtHoldingEnd10_5.Enabled = False

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If
                If bakHoldingStart5_5 = "N/A" OrElse Trim$(bakHoldingStart5_5) = "" Then
                    txtHoldingStart5_5.Text = CStr(CUInt(txtHoldingEnd4_5.Text) + 5)
                Else
                    txtHoldingStart5_5.Text = bakHoldingStart5_5
                End If
                If bakHoldingEnd5_5 = "N/A" OrElse Trim$(bakHoldingEnd5_5) = "" Then
                    txtHoldingEnd5_5.Text = CStr(CUInt(txtHoldingStart5_5.Text) + 5)
                Else
                    txtHoldingEnd5_5.Text = bakHoldingEnd5_5
                End If
                If bakHoldingStart6_5 = "N/A" OrElse Trim$(bakHoldingStart6_5) = "" Then
                    txtHoldingStart6_5.Text = CStr(CUInt(txtHoldingEnd5_5.Text) + 5)
                Else
                    txtHoldingStart6_5.Text = bakHoldingStart6_5
                End If
                If bakHoldingEnd6_5 = "N/A" OrElse Trim$(bakHoldingEnd6_5) = "" Then
                    txtHoldingEnd6_5.Text = CStr(CUInt(txtHoldingStart6_5.Text) + 5)
                Else
                    txtHoldingEnd6_5.Text = bakHoldingEnd6_5
                End If
                If bakHoldingStart7_5 = "N/A" OrElse Trim$(bakHoldingStart7_5) = "" Then
                    txtHoldingStart7_5.Text = CStr(CUInt(txtHoldingEnd6_5.Text) + 5)
                Else
                    txtHoldingStart7_5.Text = bakHoldingStart7_5
                End If
                If bakHoldingEnd7_5 = "N/A" OrElse Trim$(bakHoldingEnd7_5) = "" Then
                    txtHoldingEnd7_5.Text = CStr(CUInt(txtHoldingStart7_5.Text) + 5)
                Else
                    txtHoldingEnd7_5.Text = bakHoldingEnd7_5
                End If
                If bakHoldingStart8_5 = "N/A" OrElse Trim$(bakHoldingStart8_5) = "" Then
                    txtHoldingStart8_5.Text = CStr(CUInt(txtHoldingEnd7_5.Text) + 5)
                Else
                    txtHoldingStart8_5.Text = bakHoldingStart8_5
                End If
                If bakHoldingEnd8_5 = "N/A" OrElse Trim$(bakHoldingEnd8_5) = "" Then
                    txtHoldingEnd8_5.Text = CStr(CUInt(txtHoldingStart8_5.Text) + 5)
                Else
                    txtHoldingEnd8_5.Text = bakHoldingEnd8_5
                End If
                ' Every case starts from the same range 1 values and derives each later range the
                ' same way. So the default numbers for ranges 2 to 8 here match what Cases 2 to 8
                ' compute, and range 9 adds 40080 to 40085 after them.
                If bakHoldingStart9_5 = "N/A" OrElse Trim$(bakHoldingStart9_5) = "" Then
                    txtHoldingStart9_5.Text = CStr(CUInt(txtHoldingEnd8_5.Text) + 5)
                Else
                    txtHoldingStart9_5.Text = bakHoldingStart9_5
                End If
                If bakHoldingEnd9_5 = "N/A" OrElse Trim$(bakHoldingEnd9_5) = "" Then
                    txtHoldingEnd9_5.Text = CStr(CUInt(txtHoldingStart9_5.Text) + 5)
                Else
                    txtHoldingEnd9_5.Text = bakHoldingEnd9_5
                End If

                ' For a count of 9 only the tenth pair is blanked. The copy step then writes
                ' eighteen slots and leaves index 10 of both arrays holding their earlier values.
                txtHoldingStart10_5.Text = "N/A"
                txtHoldingEnd10_5.Text = "N/A"
            ' All ten ranges are enabled and nothing is blanked. With nothing remembered, the
            ' chain runs 40001-40005, 40010-40015 and so on, up to 40090-40095 for range 10.
            Case 10
                ' Every box is enabled. This is the only case that reads bakHoldingStart10_5 and
                ' bakHoldingEnd10_5.
                txtHoldingStart1_5.Enabled = True
                txtHoldingStart2_5.Enabled = True
                txtHoldingStart3_5.Enabled = True
                txtHoldingStart4_5.Enabled = True
                txtHoldingStart5_5.Enabled = True
                txtHoldingStart6_5.Enabled = True
                txtHoldingStart7_5.Enabled = True
                txtHoldingStart8_5.Enabled = True
                txtHoldingStart9_5.Enabled = True
                txtHoldingStart10_5.Enabled = True

                txtHoldingEnd1_5.Enabled = True
                txtHoldingEnd2_5.Enabled = True
                txtHoldingEnd3_5.Enabled = True
                txtHoldingEnd4_5.Enabled = True
                txtHoldingEnd5_5.Enabled = True
                txtHoldingEnd6_5.Enabled = True
                txtHoldingEnd7_5.Enabled = True
                txtHoldingEnd8_5.Enabled = True
                txtHoldingEnd9_5.Enabled = True
                txtHoldingEnd10_5.Enabled = True

                If bakHoldingStart1_5 = "N/A" OrElse Trim$(bakHoldingStart1_5) = "" Then
                    txtHoldingStart1_5.Text = "40001"
                Else
                    txtHoldingStart1_5.Text = bakHoldingStart1_5
                End If
                If bakHoldingEnd1_5 = "N/A" OrElse Trim$(bakHoldingEnd1_5) = "" Then
                    txtHoldingEnd1_5.Text = "40005"
                Else
                    txtHoldingEnd1_5.Text = bakHoldingEnd1_5
                End If
                If bakHoldingStart2_5 = "N/A" OrElse Trim$(bakHoldingStart2_5) = "" Then
                    txtHoldingStart2_5.Text = CStr(CUInt(txtHoldingEnd1_5.Text) + 5)
                Else
                    txtHoldingStart2_5.Text = bakHoldingStart2_5
                End If
                If bakHoldingEnd2_5 = "N/A" OrElse Trim$(bakHoldingEnd2_5) = "" Then
                    txtHoldingEnd2_5.Text = CStr(CUInt(txtHoldingStart2_5.Text) + 5)
                Else
                    txtHoldingEnd2_5.Text = bakHoldingEnd2_5
                End If
                If bakHoldingStart3_5 = "N/A" OrElse Trim$(bakHoldingStart3_5) = "" Then
                    txtHoldingStart3_5.Text = CStr(CUInt(txtHoldingEnd2_5.Text) + 5)
                Else
                    txtHoldingStart3_5.Text = bakHoldingStart3_5
                End If
                If bakHoldingEnd3_5 = "N/A" OrElse Trim$(bakHoldingEnd3_5) = "" Then
                    txtHoldingEnd3_5.Text = CStr(CUInt(txtHoldingStart3_5.Text) + 5)
                Else
                    txtHoldingEnd3_5.Text = bakHoldingEnd3_5
                End If
                If bakHoldingStart4_5 = "N/A" OrElse Trim$(bakHoldingStart4_5) = "" Then
                    txtHoldingStart4_5.Text = CStr(CUInt(txtHoldingEnd3_5.Text) + 5)
                Else
                    txtHoldingStart4_5.Text = bakHoldingStart4_5
                End If
                If bakHoldingEnd4_5 = "N/A" OrElse Trim$(bakHoldingEnd4_5) = "" Then
                    txtHoldingEnd4_5.Text = CStr(CUInt(txtHoldingStart4_5.Text) + 5)
                Else
                    txtHoldingEnd4_5.Text = bakHoldingEnd4_5
                End If
                If bakHoldingStart5_5 = "N/A" OrElse Trim$(bakHoldingStart5_5) = "" Then
                    txtHoldingStart5_5.Text = CStr(CUInt(txtHoldingEnd4_5.Text) + 5)
                Else
                    txtHoldingStart5_5.Text = bakHoldingStart5_5
                End If
                If bakHoldingEnd5_5 = "N/A" OrElse Trim$(bakHoldingEnd5_5) = "" Then
                    txtHoldingEnd5_5.Text = CStr(CUInt(txtHoldingStart5_5.Text) + 5)
                Else
                    txtHoldingEnd5_5.Text = bakHoldingEnd5_5
                End If
                If bakHoldingStart6_5 = "N/A" OrElse Trim$(bakHoldingStart6_5) = "" Then
                    txtHoldingStart6_5.Text = CStr(CUInt(txtHoldingEnd5_5.Text) + 5)
                Else
                    txtHoldingStart6_5.Text = bakHoldingStart6_5
                End If
                If bakHoldingEnd6_5 = "N/A" OrElse Trim$(bakHoldingEnd6_5) = "" Then
                    txtHoldingEnd6_5.Text = CStr(CUInt(txtHoldingStart6_5.Text) + 5)
                Else
                    txtHoldingEnd6_5.Text = bakHoldingEnd6_5
                End If
                If bakHoldingStart7_5 = "N/A" OrElse Trim$(bakHoldingStart7_5) = "" Then
                    txtHoldingStart7_5.Text = CStr(CUInt(txtHoldingEnd6_5.Text) + 5)
                Else
                    txtHoldingStart7_5.Text = bakHoldingStart7_5
                End If
                If bakHoldingEnd7_5 = "N/A" OrElse Trim$(bakHoldingEnd7_5) = "" Then
                    txtHoldingEnd7_5.Text = CStr(CUInt(txtHoldingStart7_5.Text) + 5)
                Else
                    txtHoldingEnd7_5.Text = bakHoldingEnd7_5
                End If
                If bakHoldingStart8_5 = "N/A" OrElse Trim$(bakHoldingStart8_5) = "" Then
                    txtHoldingStart8_5.Text = CStr(CUInt(txtHoldingEnd7_5.Text) + 5)
                Else
                    txtHoldingStart8_5.Text = bakHoldingStart8_5
                End If
                If bakHoldingEnd8_5 = "N/A" OrElse Trim$(bakHoldingEnd8_5) = "" Then
                    txtHoldingEnd8_5.Text = CStr(CUInt(txtHoldingStart8_5.Text) + 5)
                Else
                    txtHoldingEnd8_5.Text = bakHoldingEnd8_5
                End If
                If bakHoldingStart9_5 = "N/A" OrElse Trim$(bakHoldingStart9_5) = "" Then
                    txtHoldingStart9_5.Text = CStr(CUInt(txtHoldingEnd8_5.Text) + 5)
                Else
                    txtHoldingStart9_5.Text = bakHoldingStart9_5
                End If
                If bakHoldingEnd9_5 = "N/A" OrElse Trim$(bakHoldingEnd9_5) = "" Then
                    txtHoldingEnd9_5.Text = CStr(CUInt(txtHoldingStart9_5.Text) + 5)
                Else
                    txtHoldingEnd9_5.Text = bakHoldingEnd9_5
                End If
                ' Range 10 is the last link in the chain. Its default start is range 9's end plus
                ' 5, which is 40085 + 5 = 40090 when everything before it is defaulted.
                If bakHoldingStart10_5 = "N/A" OrElse Trim$(bakHoldingStart10_5) = "" Then
                    txtHoldingStart10_5.Text = CStr(CUInt(txtHoldingEnd9_5.Text) + 5)
                Else
                    txtHoldingStart10_5.Text = bakHoldingStart10_5
                End If
                If bakHoldingEnd10_5 = "N/A" OrElse Trim$(bakHoldingEnd10_5) = "" Then
                    ' Range 10's default end is 40090 + 5 = 40095. As the last pair, nothing reads
                    ' it afterwards, and no box is blanked in this case.
                    txtHoldingEnd10_5.Text = CStr(CUInt(txtHoldingStart10_5.Text) + 5)
                Else
                    txtHoldingEnd10_5.Text = bakHoldingEnd10_5
                End If
        End Select

        ' Only boxes that do not show "N/A" are copied. Slots for ranges above the chosen count
        ' are not written here and keep whatever an earlier call stored in them. Index 0 of both
        ' arrays is never written by this handler, because ranges are numbered 1 to 10.
        If Not txtHoldingStart1_5.Text = "N/A" Then
            ' The capture step remembers only text that converts to a non-negative Integer, so a
            ' box restored from memory always converts here.
            SegWriteAddrStart_5(1) = CInt(txtHoldingStart1_5.Text)
        End If
        ' Each slot is written from the text on screen at this point. After any case from 0 to 10,
        ' that is exactly what the case put there. For a defaulted box it is digits produced by
        ' CStr, so "40010" becomes 40010.
        If Not txtHoldingStart2_5.Text = "N/A" Then
            SegWriteAddrStart_5(2) = CInt(txtHoldingStart2_5.Text)
        End If
        If Not txtHoldingStart3_5.Text = "N/A" Then
            SegWriteAddrStart_5(3) = CInt(txtHoldingStart3_5.Text)
        End If
        If Not txtHoldingStart4_5.Text = "N/A" Then
            SegWriteAddrStart_5(4) = CInt(txtHoldingStart4_5.Text)
        End If
        ' Slots above the new count keep earlier values. Going from 5 to 3 in the all-default
        ' layout writes start slots 1 to 3 as 40001, 40010 and 40020, while slots 4 and 5 keep the
        ' 40030 and 40040 written when the count was 5.
        If Not txtHoldingStart5_5.Text = "N/A" Then
            SegWriteAddrStart_5(5) = CInt(txtHoldingStart5_5.Text)
        End If
        ' When no case matched, which happens for index -1 or any index outside 0 to 10, the boxes
        ' still show their text from before the event, including anything typed since the last
        ' change. This copy step then converts that text as it stands.
        If Not txtHoldingStart6_5.Text = "N/A" Then
            SegWriteAddrStart_5(6) = CInt(txtHoldingStart6_5.Text)
        End If
        If Not txtHoldingStart7_5.Text = "N/A" Then
            SegWriteAddrStart_5(7) = CInt(txtHoldingStart7_5.Text)
        End If
        If Not txtHoldingStart8_5.Text = "N/A" Then
            SegWriteAddrStart_5(8) = CInt(txtHoldingStart8_5.Text)
        End If
        If Not txtHoldingStart9_5.Text = "N/A" Then
            SegWriteAddrStart_5(9) = CInt(txtHoldingStart9_5.Text)
        End If
        If Not txtHoldingStart10_5.Text = "N/A" Then
            ' Index 10 is the highest slot written, so both arrays must exist and have an upper
            ' bound of at least 10 before the count first changes. A Nothing array or a shorter
            ' one throws at the first access that does not fit.
            SegWriteAddrStart_5(10) = CInt(txtHoldingStart10_5.Text)
        End If

        ' End addresses follow the same rule as the starts. Each is copied only when its box does
        ' not show "N/A", into the index matching its range number, and CInt throws on text it
        ' cannot convert.
        If Not txtHoldingEnd1_5.Text = "N/A" Then
            SegWriteAddrEnd_5(1) = CInt(txtHoldingEnd1_5.Text)
        End If
        If Not txtHoldingEnd2_5.Text = "N/A" Then
            ' With a count of 2 and nothing remembered, this handler leaves SegWriteAddrEnd_5(1)
            ' as 40005 and SegWriteAddrEnd_5(2) as 40015, next to start slots 40001 and 40010.
            SegWriteAddrEnd_5(2) = CInt(txtHoldingEnd2_5.Text)
        End If
        If Not txtHoldingEnd3_5.Text = "N/A" Then
            SegWriteAddrEnd_5(3) = CInt(txtHoldingEnd3_5.Text)
        End If
        If Not txtHoldingEnd4_5.Text = "N/A" Then
            SegWriteAddrEnd_5(4) = CInt(txtHoldingEnd4_5.Text)
        End If
        If Not txtHoldingEnd5_5.Text = "N/A" Then
            SegWriteAddrEnd_5(5) = CInt(txtHoldingEnd5_5.Text)
        End If
        If Not txtHoldingEnd6_5.Text = "N/A" Then
            SegWriteAddrEnd_5(6) = CInt(txtHoldingEnd6_5.Text)
        End If
        If Not txtHoldingEnd7_5.Text = "N/A" Then
            SegWriteAddrEnd_5(7) = CInt(txtHoldingEnd7_5.Text)
        End If
        If Not txtHoldingEnd8_5.Text = "N/A" Then
            SegWriteAddrEnd_5(8) = CInt(txtHoldingEnd8_5.Text)
        End If
        If Not txtHoldingEnd9_5.Text = "N/A" Then
            SegWriteAddrEnd_5(9) = CInt(txtHoldingEnd9_5.Text)
        End If
        If Not txtHoldingEnd10_5.Text = "N/A" Then
            ' This is the last step of the handler. Nothing afterwards compares a start slot with
            ' its end slot, so the arrays hold exactly what the boxes showed, including a
            ' remembered end that is lower than its start.
            SegWriteAddrEnd_5(10) = CInt(txtHoldingEnd10_5.Text)
        End If

    End Sub
End Class
