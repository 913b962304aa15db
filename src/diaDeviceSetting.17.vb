Imports myLib

Partial Public Class diaDeviceSetting
    Inherits Form

    ''' <summary>
    ''' Handles the range-count combo for this register group. SelectedIndex is used directly as the
    ''' number of coil ranges, so index n enables start/end boxes 1 to n and sets boxes n+1 to 10 to
    ''' "N/A". The method then rewrites the text of every enabled box and copies each box not
    ''' showing "N/A" into SegCoilAddrStart_5 and SegCoilAddrEnd_5 at indices 1 to 10. A
    ''' SelectedIndex outside 0 to 10, such as -1 with nothing selected, matches no Case. The boxes
    ''' then keep their text and Enabled state, while the capture and store steps still run on
    ''' whatever the boxes hold.
    ''' </summary>
    Private Sub cmbQTYCoilReg_5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbQTYCoilReg_5.SelectedIndexChanged
        ' Static locals in an instance method last as long as this dialog instance and keep their
        ' values between calls. Each one holds the last real value its box showed, so a range
        ' hidden by lowering the count gets its numbers back when the count is raised again. "N/A"
        ' is the starting value and means nothing is remembered yet, which makes the fill code
        ' fall back to defaults on the first call.
        Static bCoilStart1 As String = "N/A"
        ' The number in each static's name is its range number. It lines up with the box of the
        ' same number and with the same index of SegCoilAddrStart_5. Nothing here loops over the
        ' ranges, so this numbering is kept by hand. For example, the start of range 4 lives in
        ' bCoilStart4, is captured from txtCoilStart4_5, is filled in the Case branches from 4 to
        ' 10, and is stored at index 4 of the start array.
        Static bCoilStart2 As String = "N/A"
        Static bCoilStart3 As String = "N/A"
        Static bCoilStart4 As String = "N/A"
        Static bCoilStart5 As String = "N/A"
        Static bCoilStart6 As String = "N/A"
        Static bCoilStart7 As String = "N/A"
        Static bCoilStart8 As String = "N/A"
        Static bCoilStart9 As String = "N/A"
        Static bCoilStart10 As String = "N/A"
        ' End values follow the same rule as the starts above: each stays "N/A" until its box
        ' first holds something else.
        Static bCoilEnd1 As String = "N/A"
        ' bCoilEnd2 to bCoilEnd10 use the same numbering. An end static matters beyond its own
        ' box. When it holds a real value, that value is shown in the end box, and the next
        ' range's derived start is computed from that box. A remembered end of 500 for range 2
        ' therefore makes range 3 default to 505 to 510. Later default ranges shift with it until
        ' a remembered start breaks the chain.
        Static bCoilEnd2 As String = "N/A"
        Static bCoilEnd3 As String = "N/A"
        Static bCoilEnd4 As String = "N/A"
        Static bCoilEnd5 As String = "N/A"
        Static bCoilEnd6 As String = "N/A"
        Static bCoilEnd7 As String = "N/A"
        Static bCoilEnd8 As String = "N/A"
        Static bCoilEnd9 As String = "N/A"
        Static bCoilEnd10 As String = "N/A"

        ' This capture has to run before the Select Case, because every branch overwrites the
        ' boxes of unused ranges with "N/A" and would lose what the user typed. A box showing
        ' "N/A" leaves its remembered value alone. Any other text replaces it, including an empty
        ' string, so a box the user cleared drops its old number and gets a default again below.
        ' Text that CUInt cannot convert is kept as an empty string, so it also gets a default.
        bCoilStart1 = CapturedAddressText(txtCoilStart1_5.Text, bCoilStart1)
        ' Each capture line reads one box and writes one static, and no line depends on another,
        ' so the twenty captures could run in any order among themselves. What matters is that all
        ' of them finish before the Select Case below. They also run when SelectedIndex matches no
        ' Case, so the statics take on the current box text on that path as well.
        bCoilStart2 = CapturedAddressText(txtCoilStart2_5.Text, bCoilStart2)
        bCoilStart3 = CapturedAddressText(txtCoilStart3_5.Text, bCoilStart3)
        bCoilStart4 = CapturedAddressText(txtCoilStart4_5.Text, bCoilStart4)
        bCoilStart5 = CapturedAddressText(txtCoilStart5_5.Text, bCoilStart5)
        bCoilStart6 = CapturedAddressText(txtCoilStart6_5.Text, bCoilStart6)
        bCoilStart7 = CapturedAddressText(txtCoilStart7_5.Text, bCoilStart7)
        bCoilStart8 = CapturedAddressText(txtCoilStart8_5.Text, bCoilStart8)
        bCoilStart9 = CapturedAddressText(txtCoilStart9_5.Text, bCoilStart9)
        bCoilStart10 = CapturedAddressText(txtCoilStart10_5.Text, bCoilStart10)

        ' End boxes are remembered separately from start boxes. A kept start can therefore be
        ' paired with a freshly derived end, and a kept end with a derived start.
        bCoilEnd1 = CapturedAddressText(txtCoilEnd1_5.Text, bCoilEnd1)
        ' The end captures touch different statics from the start captures, so running them second
        ' is not required by the data. Whatever text an end box holds, other than "N/A", replaces
        ' its static here. A user's edit to an enabled end box therefore overrides an older
        ' remembered end on this call.
        bCoilEnd2 = CapturedAddressText(txtCoilEnd2_5.Text, bCoilEnd2)
        bCoilEnd3 = CapturedAddressText(txtCoilEnd3_5.Text, bCoilEnd3)
        bCoilEnd4 = CapturedAddressText(txtCoilEnd4_5.Text, bCoilEnd4)
        bCoilEnd5 = CapturedAddressText(txtCoilEnd5_5.Text, bCoilEnd5)
        bCoilEnd6 = CapturedAddressText(txtCoilEnd6_5.Text, bCoilEnd6)
        bCoilEnd7 = CapturedAddressText(txtCoilEnd7_5.Text, bCoilEnd7)
        bCoilEnd8 = CapturedAddressText(txtCoilEnd8_5.Text, bCoilEnd8)
        bCoilEnd9 = CapturedAddressText(txtCoilEnd9_5.Text, bCoilEnd9)
        bCoilEnd10 = CapturedAddressText(txtCoilEnd10_5.Text, bCoilEnd10)

        ' Each branch sets Enabled and Text for all twenty boxes, so the result does not depend on
        ' the previous count. After any branch, a box is disabled exactly when it shows "N/A".
        ' That text is the marker the capture above and the store step below use to skip a range.
        Select Case cmbQTYCoilReg_5.SelectedIndex
            ' Zero ranges: every box is disabled and set to "N/A". The static copies are not
            ' cleared, so choosing 0 and then 3 brings back the earlier numbers of ranges 1 to 3.
            Case = 0
                ' Case = 0 is the short form of Case Is = 0, an equality test on SelectedIndex,
                ' and the other branches use the same form. With zero ranges, the store step after
                ' the Select finds "N/A" in every box and writes nothing. Each index of
                ' SegCoilAddrStart_5 and SegCoilAddrEnd_5 keeps the value from the last call that
                ' stored it. For example, going from 3 to 0 leaves indices 1 to 3 holding the
                ' three earlier ranges.
                txtCoilStart1_5.Enabled = False
                txtCoilStart2_5.Enabled = False
                txtCoilStart3_5.Enabled = False
                txtCoilStart4_5.Enabled = False
                txtCoilStart5_5.Enabled = False
                txtCoilStart6_5.Enabled = False
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                ' End boxes are disabled together with their starts. No branch enables a start
                ' without the matching end, or the reverse, so a range is editable as a pair or
                ' not at all.
                txtCoilEnd1_5.Enabled = False
                txtCoilEnd2_5.Enabled = False
                txtCoilEnd3_5.Enabled = False
                txtCoilEnd4_5.Enabled = False
                txtCoilEnd5_5.Enabled = False
                txtCoilEnd6_5.Enabled = False
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                ' The capture above has already copied these boxes' numbers into the statics, so
                ' writing "N/A" here loses nothing that a later count change would restore.
                txtCoilStart1_5.Text = "N/A"
                txtCoilStart2_5.Text = "N/A"
                txtCoilStart3_5.Text = "N/A"
                txtCoilStart4_5.Text = "N/A"
                txtCoilStart5_5.Text = "N/A"
                txtCoilStart6_5.Text = "N/A"
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                ' End boxes are cleared in the same pass. The statics were captured before this
                ' point, so the order of the start and end assignments inside this branch has no
                ' effect on the result.
                txtCoilEnd1_5.Text = "N/A"
                txtCoilEnd2_5.Text = "N/A"
                txtCoilEnd3_5.Text = "N/A"
                txtCoilEnd4_5.Text = "N/A"
                txtCoilEnd5_5.Text = "N/A"
                txtCoilEnd6_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"

            ' One range. Only range 1 is filled: a remembered value is reused, otherwise the start
            ' defaults to 1 and the end to 5.
            Case = 1
                ' From this branch to Case = 10 the Enabled pattern follows one rule: box n is
                ' enabled when n is at most the selected count and disabled otherwise. Here only
                ' box 1 of each kind is enabled. Range 1 is the fixed anchor of the chain in the
                ' later branches, because its defaults are the literal numbers 1 and 5 and do not
                ' read any other box.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = False
                txtCoilStart3_5.Enabled = False
                txtCoilStart4_5.Enabled = False
                txtCoilStart5_5.Enabled = False
                txtCoilStart6_5.Enabled = False
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = False
                txtCoilEnd3_5.Enabled = False
                txtCoilEnd4_5.Enabled = False
                txtCoilEnd5_5.Enabled = False
                txtCoilEnd6_5.Enabled = False
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                ' A remembered value of "N/A" or blank means there is no entry for this box, so
                ' the default is used. Trim makes whitespace-only text count as blank.
                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    ' Format applies the custom pattern to the Integer 1, giving "00001". No
                    ' six-digit test is needed because 1 is below 10000. The same literal default
                    ' appears in each branch from Case = 1 to Case = 10, so changing the first
                    ' start default means editing all ten copies.
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    ' A remembered value is parsed with CUInt and written back zero-padded: five
                    ' digits below 10000, six digits from 10000 up. For example 42 becomes "00042"
                    ' and 12345 becomes "012345". Format pads but never truncates, so a value with
                    ' more than six digits is shown in full. Text that CUInt cannot convert is
                    ' turned into an empty string by the capture step, so it never reaches here.
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                ' These boxes are set to "N/A" only after the capture at the top, so their numbers
                ' are already in the statics and come back when the count grows.
                txtCoilStart2_5.Text = "N/A"
                txtCoilStart3_5.Text = "N/A"
                txtCoilStart4_5.Text = "N/A"
                txtCoilStart5_5.Text = "N/A"
                txtCoilStart6_5.Text = "N/A"
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"

                ' The default end of range 1 is 5, shown as "00005". Derived defaults of later
                ' ranges build on whatever value ends up in this box.
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    ' The literal 5 gives "00005". Like the start default, it does not depend on
                    ' the start box. A remembered start of 300 with no remembered end therefore
                    ' shows range 1 as 300 to 5. Only ranges 2 to 10 derive their ends from their
                    ' own starts.
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    ' IIf is an ordinary function, so both Format calls and every CUInt conversion
                    ' on this line run before the choice is made. The result comes back as Object
                    ' and is then assigned to Text. A remembered end of 50 below a remembered
                    ' start of 100 is shown as "00050", with no comparison between the two.
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If
                ' At a count of 1 nothing after this point reads txtCoilEnd1_5 except the store
                ' step, which puts it at index 1. Boxes 2 to 10 are cleared so the store step
                ' skips them.
                txtCoilEnd2_5.Text = "N/A"
                txtCoilEnd3_5.Text = "N/A"
                txtCoilEnd4_5.Text = "N/A"
                txtCoilEnd5_5.Text = "N/A"
                txtCoilEnd6_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"

            ' Two ranges. From here on the fill order matters. Each missing start comes from the
            ' end box of the previous range as already written in this pass, and each missing end
            ' comes from the start box of its own range. The start/end pairs must therefore stay
            ' in ascending range order.
            Case = 2
                ' Two start boxes and two end boxes are enabled. Compared with Case = 1, the only
                ' new work is range 2, whose default start is read from txtCoilEnd1_5 after that
                ' box is filled below.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = False
                txtCoilStart4_5.Enabled = False
                txtCoilStart5_5.Enabled = False
                txtCoilStart6_5.Enabled = False
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = False
                txtCoilEnd4_5.Enabled = False
                txtCoilEnd5_5.Enabled = False
                txtCoilEnd6_5.Enabled = False
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                ' Range 1 is filled exactly as in the one-range case. It must be written first
                ' because range 2 reads its end box.
                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                ' The end of range 1 is written before the start block of range 2 runs. If these
                ' blocks were swapped, the start of range 2 would read the text txtCoilEnd1_5 kept
                ' from the previous call. After a previous count of 0 that text is "N/A", and
                ' CUInt would throw on it.
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    ' The padded text written here is the text range 2 parses next. For a
                    ' remembered end of 12345 it is "012345", which CUInt reads back as 12345, so
                    ' the derived start of range 2 is 12350, shown as "012350".
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                ' With nothing remembered, the two ranges default to 1 to 5 and 10 to 15.
                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    ' This default start is read back from txtCoilEnd1_5.Text, not from bCoilEnd1,
                    ' so it follows whatever value range 1 ended up with in this pass, kept or
                    ' defaulted. A kept end of 200 gives a start of 205, shown as "00205". An end
                    ' of 9998 gives 10003, shown as "010003". Parsing the padded text back is fine
                    ' because CUInt ignores leading zeros.
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    ' A value the user typed as 7 comes back as "00007" on the next count change,
                    ' because it passes through the statics and this format.
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                ' A missing end is placed five addresses after this range's start. For example, a
                ' kept start of 300 with no kept end gives an end of 305.
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    ' With nothing remembered, start 10 gives end 15, shown as "00015".
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    ' A remembered end is kept as is, even when the start of its range was just
                    ' derived. Suppose end 1 reads 200 and end 2 reads 15, and the user clears
                    ' start 2. The next pass derives start 2 as 205 and keeps end 2 at 15, so
                    ' range 2 shows "00205" to "00015".
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                ' Ranges 3 to 10 are unused at this count. Only their text changes. Their
                ' remembered values stay in the statics, so raising the count later restores them
                ' instead of creating new defaults.
                txtCoilStart3_5.Text = "N/A"
                txtCoilStart4_5.Text = "N/A"
                txtCoilStart5_5.Text = "N/A"
                txtCoilStart6_5.Text = "N/A"
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                ' Ends of ranges 3 to 10 are cleared in the same way. Their "N/A" text is what
                ' makes the store step leave indices 3 to 10 of SegCoilAddrEnd_5 unchanged at this
                ' count.
                txtCoilEnd3_5.Text = "N/A"
                txtCoilEnd4_5.Text = "N/A"
                txtCoilEnd5_5.Text = "N/A"
                txtCoilEnd6_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"
            ' Three ranges. With nothing remembered the defaults are 1 to 5, 10 to 15 and 20 to
            ' 25.
            Case = 3
                ' Three of each kind are enabled. The work of Case = 2 is repeated unchanged for
                ' ranges 1 and 2 before range 3 is added. The branches do not call each other, so
                ' each count recomputes the whole chain from range 1.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = False
                txtCoilStart5_5.Enabled = False
                txtCoilStart6_5.Enabled = False
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = False
                txtCoilEnd5_5.Enabled = False
                txtCoilEnd6_5.Enabled = False
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                ' Ranges 1 and 2 are recomputed here from the statics, not kept from the boxes.
                ' The capture ran first, so the statics already hold what the boxes showed. The
                ' numbers come out the same unless a static is blank or "N/A", in which case a
                ' default is derived again.
                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    ' Kept values are reformatted on each pass. A "5" the user typed comes back as
                    ' "00005", and "10000" comes back as "010000" because this test is
                    ' greater-or-equal.
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                ' This block is the same code as the range 2 block in Case = 2. Copies of it
                ' appear in every branch from Case = 2 to Case = 10, nine in all. Keeping them
                ' identical keeps the chain the same at every count.
                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    ' The end test here is strictly greater than 10000. A start of 9995 gives
                    ' 10000, the five-digit pattern is chosen, and the box shows "10000". A start
                    ' of 9996 gives 10001, shown as "010001". A derived start uses the
                    ' greater-or-equal test, so 9995 + 5 there shows as "010000". Either text
                    ' parses back to 10000 in the store step.
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    ' A kept end of 9999 shows as "09999" and a kept end of 10000 as "010000". For
                    ' kept values, both start and end blocks use the greater-or-equal boundary.
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                ' Range 3 chains from the end box of range 2 written just above. If this block ran
                ' before range 2, it could read "N/A" left from a smaller count, and CUInt("N/A")
                ' throws an InvalidCastException.
                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    ' A kept start for range 3 replaces the derived one and restarts the chain
                    ' from its own number. A kept 400 with no kept end gives 400 to 405, whatever
                    ' range 2 ends at.
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                ' The end of range 3 reads txtCoilStart3_5, written by the block just above,
                ' whether that start was remembered or derived. With defaults throughout, start 20
                ' gives end 25.
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                ' No block for ranges 1 to 3 reads boxes 4 to 10, so clearing them after the live
                ' ranges does not affect any derived value.
                txtCoilStart4_5.Text = "N/A"
                txtCoilStart5_5.Text = "N/A"
                txtCoilStart6_5.Text = "N/A"
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd4_5.Text = "N/A"
                txtCoilEnd5_5.Text = "N/A"
                txtCoilEnd6_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"
            ' Four ranges. With nothing remembered, range 4 defaults to 30 to 35.
            Case = 4
                ' Four ranges are enabled. With nothing remembered, each start is the previous end
                ' plus 5 and each end is its start plus 5, so the defaults advance by 10 per
                ' range. Range n defaults to 10(n-1) to 10(n-1)+5 for n from 2 on, while range 1
                ' is 1 to 5. Range 3, for example, is 20 to 25.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = False
                txtCoilStart6_5.Enabled = False
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = False
                txtCoilEnd6_5.Enabled = False
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                ' Each range block below has the same two parts: a start test on its static, then
                ' an end test on its static. A derived start looks back only at the previous
                ' range's end box, and a derived end only at its own start box. The dependency
                ' therefore runs upward from range 1.
                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    ' The end of range 2 in this branch is derived from txtCoilStart2_5, so with
                    ' defaults it is 10 + 5 = 15. This box then feeds the start of range 3.
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    ' The start of range 3 is derived from the range 2 end just written, giving 15
                    ' + 5 = 20 with defaults.
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                ' The default start of range 4 is the end of range 3 plus 5, for example 25 + 5 =
                ' 30.
                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                ' The default end of range 4 is start 30 plus 5, shown as "00035". A remembered
                ' start of 1000 for range 4 with no remembered end gives an end of 1005, shown as
                ' "01005".
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    ' A kept end of range 4 is the value that range 5 chains from in the branches
                    ' for counts 5 to 10.
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                ' At four ranges, boxes 5 to 10 are cleared. The store step then writes indices 1
                ' to 4 of both arrays, and indices 5 to 10 keep their earlier contents.
                txtCoilStart5_5.Text = "N/A"
                txtCoilStart6_5.Text = "N/A"
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd5_5.Text = "N/A"
                txtCoilEnd6_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"
            ' Five ranges. With nothing remembered, range 5 defaults to 40 to 45.
            Case = 5
                ' Five ranges are enabled. The blocks for ranges 1 to 4 in this branch are exact
                ' copies of those in Case = 4. A change to one range's rule has to be made in
                ' every branch that contains that range.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = True
                txtCoilStart6_5.Enabled = False
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = True
                txtCoilEnd6_5.Enabled = False
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    ' Take the example below, with ranges 1 to 3 kept and range 3 ending at 180.
                    ' This line reads "00180" from txtCoilEnd3_5 and writes 185 as "00185".
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    ' If the end of range 4 was kept instead, say at 190, range 5 starts at 195
                    ' whatever range 4's start is.
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                ' A kept value shifts every default after it. If ranges 1 to 3 are kept with range
                ' 3 ending at 180 and ranges 4 and 5 are new, range 4 becomes 185 to 190 and range
                ' 5 becomes 195 to 200.
                If bCoilStart5 = "N/A" OrElse Trim(bCoilStart5) = "" Then
                    txtCoilStart5_5.Text = IIf(CUInt(txtCoilEnd4_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_5.Text) + 5, "00000"))
                Else
                    txtCoilStart5_5.Text = IIf(CUInt(bCoilStart5) >= 10000, Format(CUInt(bCoilStart5), "000000"), Format(CUInt(bCoilStart5), "00000"))
                End If
                ' With the defaults, range 4 ends at 35, so range 5 starts at 40 and ends at 45.
                ' In the example above, with range 3 kept and ending at 180, this end is 200,
                ' which is below 10000, so the five-digit pattern gives "00200".
                If bCoilEnd5 = "N/A" OrElse Trim(bCoilEnd5) = "" Then
                    txtCoilEnd5_5.Text = IIf(CUInt(txtCoilStart5_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_5.Text = IIf(CUInt(bCoilEnd5) >= 10000, Format(CUInt(bCoilEnd5), "000000"), Format(CUInt(bCoilEnd5), "00000"))
                End If

                ' Boxes 6 to 10 are cleared here. Lowering the count from 8 to 5 hides ranges 6 to
                ' 8. Their numbers remain in bCoilStart6 to bCoilStart8 and the matching end
                ' statics, and indices 6 to 8 of both arrays are left as they were.
                txtCoilStart6_5.Text = "N/A"
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd6_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"

            ' Six ranges. With nothing remembered, range 6 defaults to 50 to 55.
            Case = 6
                ' Six ranges are enabled and ranges 7 to 10 are disabled. Nothing in the fill code
                ' reads Enabled, so setting the flags before the text has no effect on the values.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = True
                txtCoilStart6_5.Enabled = True
                txtCoilStart7_5.Enabled = False
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = True
                txtCoilEnd6_5.Enabled = True
                txtCoilEnd7_5.Enabled = False
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    ' A kept start for range 1 such as 2 is shown as "00002". A start above 99999,
                    ' such as 123456, passes the greater-or-equal test and is shown with all six
                    ' digits.
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    ' The start of range 4 is read from range 3's end box, giving 25 + 5 = 30 with
                    ' defaults.
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                If bCoilStart5 = "N/A" OrElse Trim(bCoilStart5) = "" Then
                    txtCoilStart5_5.Text = IIf(CUInt(txtCoilEnd4_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_5.Text) + 5, "00000"))
                Else
                    txtCoilStart5_5.Text = IIf(CUInt(bCoilStart5) >= 10000, Format(CUInt(bCoilStart5), "000000"), Format(CUInt(bCoilStart5), "00000"))
                End If
                If bCoilEnd5 = "N/A" OrElse Trim(bCoilEnd5) = "" Then
                    txtCoilEnd5_5.Text = IIf(CUInt(txtCoilStart5_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_5.Text = IIf(CUInt(bCoilEnd5) >= 10000, Format(CUInt(bCoilEnd5), "000000"), Format(CUInt(bCoilEnd5), "00000"))
                End If

                ' Range 6 starts five past the end of range 5, which is 45 + 5 = 50 with defaults.
                ' If range 5's end was remembered as 9998, this start becomes 10003 and uses the
                ' six-digit pattern, "010003".
                If bCoilStart6 = "N/A" OrElse Trim(bCoilStart6) = "" Then
                    txtCoilStart6_5.Text = IIf(CUInt(txtCoilEnd5_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_5.Text) + 5, "00000"))
                Else
                    txtCoilStart6_5.Text = IIf(CUInt(bCoilStart6) >= 10000, Format(CUInt(bCoilStart6), "000000"), Format(CUInt(bCoilStart6), "00000"))
                End If
                ' The default end of range 6 is 55. A derived start of 10003, as in the case
                ' above, gives an end of 10008. That is also past 10000, so both boxes of range 6
                ' show six digits.
                If bCoilEnd6 = "N/A" OrElse Trim(bCoilEnd6) = "" Then
                    txtCoilEnd6_5.Text = IIf(CUInt(txtCoilStart6_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_5.Text) + 5, "00000"))
                Else
                    ' A kept end for range 6 stays even when range 5 has moved. Suppose range 5
                    ' now ends at 300 and range 6's start was cleared. Range 6 then starts at 305
                    ' but keeps its old end, such as 55.
                    txtCoilEnd6_5.Text = IIf(CUInt(bCoilEnd6) >= 10000, Format(CUInt(bCoilEnd6), "000000"), Format(CUInt(bCoilEnd6), "00000"))
                End If

                ' Only four start boxes and four end boxes are cleared here, which leaves six
                ' ranges for the store step to write at indices 1 to 6.
                txtCoilStart7_5.Text = "N/A"
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd7_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"

            ' Seven ranges. With nothing remembered, range 7 defaults to 60 to 65.
            Case = 7
                ' Seven ranges are enabled. Each extra range adds one start block that reads the
                ' previous end box and one end block that reads its own start box. At this count
                ' the chain makes fourteen box writes in a fixed order.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = True
                txtCoilStart6_5.Enabled = True
                txtCoilStart7_5.Enabled = True
                txtCoilStart8_5.Enabled = False
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = True
                txtCoilEnd6_5.Enabled = True
                txtCoilEnd7_5.Enabled = True
                txtCoilEnd8_5.Enabled = False
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                If bCoilStart5 = "N/A" OrElse Trim(bCoilStart5) = "" Then
                    ' The start of range 5 is derived as range 4's end plus 5, which is 35 + 5 =
                    ' 40 with defaults.
                    txtCoilStart5_5.Text = IIf(CUInt(txtCoilEnd4_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_5.Text) + 5, "00000"))
                Else
                    txtCoilStart5_5.Text = IIf(CUInt(bCoilStart5) >= 10000, Format(CUInt(bCoilStart5), "000000"), Format(CUInt(bCoilStart5), "00000"))
                End If
                If bCoilEnd5 = "N/A" OrElse Trim(bCoilEnd5) = "" Then
                    txtCoilEnd5_5.Text = IIf(CUInt(txtCoilStart5_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_5.Text = IIf(CUInt(bCoilEnd5) >= 10000, Format(CUInt(bCoilEnd5), "000000"), Format(CUInt(bCoilEnd5), "00000"))
                End If

                If bCoilStart6 = "N/A" OrElse Trim(bCoilStart6) = "" Then
                    txtCoilStart6_5.Text = IIf(CUInt(txtCoilEnd5_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_5.Text) + 5, "00000"))
                Else
                    txtCoilStart6_5.Text = IIf(CUInt(bCoilStart6) >= 10000, Format(CUInt(bCoilStart6), "000000"), Format(CUInt(bCoilStart6), "00000"))
                End If
                If bCoilEnd6 = "N/A" OrElse Trim(bCoilEnd6) = "" Then
                    ' The end of range 6 is derived from its start, which is 50 + 5 = 55 with
                    ' defaults. Range 7 reads this box next.
                    txtCoilEnd6_5.Text = IIf(CUInt(txtCoilStart6_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_5.Text = IIf(CUInt(bCoilEnd6) >= 10000, Format(CUInt(bCoilEnd6), "000000"), Format(CUInt(bCoilEnd6), "00000"))
                End If

                ' Range 7 reads txtCoilEnd6_5 as filled just above. With defaults it becomes 55 +
                ' 5 = 60, shown as "00060".
                If bCoilStart7 = "N/A" OrElse Trim(bCoilStart7) = "" Then
                    txtCoilStart7_5.Text = IIf(CUInt(txtCoilEnd6_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_5.Text) + 5, "00000"))
                Else
                    txtCoilStart7_5.Text = IIf(CUInt(bCoilStart7) >= 10000, Format(CUInt(bCoilStart7), "000000"), Format(CUInt(bCoilStart7), "00000"))
                End If
                ' The default end of range 7 is 60 + 5 = 65. When range 8 is enabled in the next
                ' branch, it reads this box for its start.
                If bCoilEnd7 = "N/A" OrElse Trim(bCoilEnd7) = "" Then
                    txtCoilEnd7_5.Text = IIf(CUInt(txtCoilStart7_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_5.Text = IIf(CUInt(bCoilEnd7) >= 10000, Format(CUInt(bCoilEnd7), "000000"), Format(CUInt(bCoilEnd7), "00000"))
                End If

                ' Ranges 8 to 10 are cleared, so after this branch the store step writes indices 1
                ' to 7.
                txtCoilStart8_5.Text = "N/A"
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd8_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"
            ' Eight ranges. With nothing remembered, range 8 defaults to 70 to 75.
            Case = 8
                ' Eight ranges are enabled, leaving ranges 9 and 10 disabled. The fill blocks read
                ' boxes, not statics, for their derived values. Each derived value is therefore
                ' based on the padded text written moments earlier in this same pass.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = True
                txtCoilStart6_5.Enabled = True
                txtCoilStart7_5.Enabled = True
                txtCoilStart8_5.Enabled = True
                txtCoilStart9_5.Enabled = False
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = True
                txtCoilEnd6_5.Enabled = True
                txtCoilEnd7_5.Enabled = True
                txtCoilEnd8_5.Enabled = True
                txtCoilEnd9_5.Enabled = False
                txtCoilEnd10_5.Enabled = False

                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                If bCoilStart5 = "N/A" OrElse Trim(bCoilStart5) = "" Then
                    txtCoilStart5_5.Text = IIf(CUInt(txtCoilEnd4_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_5.Text) + 5, "00000"))
                Else
                    txtCoilStart5_5.Text = IIf(CUInt(bCoilStart5) >= 10000, Format(CUInt(bCoilStart5), "000000"), Format(CUInt(bCoilStart5), "00000"))
                End If
                If bCoilEnd5 = "N/A" OrElse Trim(bCoilEnd5) = "" Then
                    ' The derived end of range 5, 45 with defaults, is the value that range 6 adds
                    ' 5 to.
                    txtCoilEnd5_5.Text = IIf(CUInt(txtCoilStart5_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_5.Text = IIf(CUInt(bCoilEnd5) >= 10000, Format(CUInt(bCoilEnd5), "000000"), Format(CUInt(bCoilEnd5), "00000"))
                End If

                If bCoilStart6 = "N/A" OrElse Trim(bCoilStart6) = "" Then
                    txtCoilStart6_5.Text = IIf(CUInt(txtCoilEnd5_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_5.Text) + 5, "00000"))
                Else
                    txtCoilStart6_5.Text = IIf(CUInt(bCoilStart6) >= 10000, Format(CUInt(bCoilStart6), "000000"), Format(CUInt(bCoilStart6), "00000"))
                End If
                If bCoilEnd6 = "N/A" OrElse Trim(bCoilEnd6) = "" Then
                    txtCoilEnd6_5.Text = IIf(CUInt(txtCoilStart6_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_5.Text = IIf(CUInt(bCoilEnd6) >= 10000, Format(CUInt(bCoilEnd6), "000000"), Format(CUInt(bCoilEnd6), "00000"))
                End If

                ' From here the range 7 block matches the one in Case = 7. Range 8 below extends
                ' the chain by one step.
                If bCoilStart7 = "N/A" OrElse Trim(bCoilStart7) = "" Then
                    txtCoilStart7_5.Text = IIf(CUInt(txtCoilEnd6_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_5.Text) + 5, "00000"))
                Else
                    txtCoilStart7_5.Text = IIf(CUInt(bCoilStart7) >= 10000, Format(CUInt(bCoilStart7), "000000"), Format(CUInt(bCoilStart7), "00000"))
                End If
                If bCoilEnd7 = "N/A" OrElse Trim(bCoilEnd7) = "" Then
                    txtCoilEnd7_5.Text = IIf(CUInt(txtCoilStart7_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_5.Text = IIf(CUInt(bCoilEnd7) >= 10000, Format(CUInt(bCoilEnd7), "000000"), Format(CUInt(bCoilEnd7), "00000"))
                End If

                ' The derived start of range 8 is range 7's end plus 5, which is 65 + 5 = 70 with
                ' defaults, shown as "00070".
                If bCoilStart8 = "N/A" OrElse Trim(bCoilStart8) = "" Then
                    txtCoilStart8_5.Text = IIf(CUInt(txtCoilEnd7_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd7_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd7_5.Text) + 5, "00000"))
                Else
                    txtCoilStart8_5.Text = IIf(CUInt(bCoilStart8) >= 10000, Format(CUInt(bCoilStart8), "000000"), Format(CUInt(bCoilStart8), "00000"))
                End If
                ' The default end of range 8 is 70 + 5 = 75. Its text is what range 9's start
                ' reads in the branches for counts 9 and 10.
                If bCoilEnd8 = "N/A" OrElse Trim(bCoilEnd8) = "" Then
                    txtCoilEnd8_5.Text = IIf(CUInt(txtCoilStart8_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart8_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart8_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd8_5.Text = IIf(CUInt(bCoilEnd8) >= 10000, Format(CUInt(bCoilEnd8), "000000"), Format(CUInt(bCoilEnd8), "00000"))
                End If

                ' Ranges 9 and 10 are cleared, so at this count the store step writes indices 1 to
                ' 8 of both arrays.
                txtCoilStart9_5.Text = "N/A"
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd9_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"
            ' Nine ranges. With nothing remembered, range 9 defaults to 80 to 85. Only range 10 is
            ' set to "N/A".
            Case = 9
                ' SelectedIndex 9 means nine ranges because the index is used directly as the
                ' count. As far as this method is concerned, the combo item at index 9 stands for
                ' nine ranges.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = True
                txtCoilStart6_5.Enabled = True
                txtCoilStart7_5.Enabled = True
                txtCoilStart8_5.Enabled = True
                txtCoilStart9_5.Enabled = True
                txtCoilStart10_5.Enabled = False
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = True
                txtCoilEnd6_5.Enabled = True
                txtCoilEnd7_5.Enabled = True
                txtCoilEnd8_5.Enabled = True
                txtCoilEnd9_5.Enabled = True
                txtCoilEnd10_5.Enabled = False

                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                If bCoilStart5 = "N/A" OrElse Trim(bCoilStart5) = "" Then
                    txtCoilStart5_5.Text = IIf(CUInt(txtCoilEnd4_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_5.Text) + 5, "00000"))
                Else
                    txtCoilStart5_5.Text = IIf(CUInt(bCoilStart5) >= 10000, Format(CUInt(bCoilStart5), "000000"), Format(CUInt(bCoilStart5), "00000"))
                End If
                If bCoilEnd5 = "N/A" OrElse Trim(bCoilEnd5) = "" Then
                    txtCoilEnd5_5.Text = IIf(CUInt(txtCoilStart5_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_5.Text = IIf(CUInt(bCoilEnd5) >= 10000, Format(CUInt(bCoilEnd5), "000000"), Format(CUInt(bCoilEnd5), "00000"))
                End If

                If bCoilStart6 = "N/A" OrElse Trim(bCoilStart6) = "" Then
                    txtCoilStart6_5.Text = IIf(CUInt(txtCoilEnd5_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_5.Text) + 5, "00000"))
                Else
                    txtCoilStart6_5.Text = IIf(CUInt(bCoilStart6) >= 10000, Format(CUInt(bCoilStart6), "000000"), Format(CUInt(bCoilStart6), "00000"))
                End If
                If bCoilEnd6 = "N/A" OrElse Trim(bCoilEnd6) = "" Then
                    txtCoilEnd6_5.Text = IIf(CUInt(txtCoilStart6_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_5.Text = IIf(CUInt(bCoilEnd6) >= 10000, Format(CUInt(bCoilEnd6), "000000"), Format(CUInt(bCoilEnd6), "00000"))
                End If

                If bCoilStart7 = "N/A" OrElse Trim(bCoilStart7) = "" Then
                    txtCoilStart7_5.Text = IIf(CUInt(txtCoilEnd6_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_5.Text) + 5, "00000"))
                Else
                    txtCoilStart7_5.Text = IIf(CUInt(bCoilStart7) >= 10000, Format(CUInt(bCoilStart7), "000000"), Format(CUInt(bCoilStart7), "00000"))
                End If
                If bCoilEnd7 = "N/A" OrElse Trim(bCoilEnd7) = "" Then
                    txtCoilEnd7_5.Text = IIf(CUInt(txtCoilStart7_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_5.Text = IIf(CUInt(bCoilEnd7) >= 10000, Format(CUInt(bCoilEnd7), "000000"), Format(CUInt(bCoilEnd7), "00000"))
                End If

                If bCoilStart8 = "N/A" OrElse Trim(bCoilStart8) = "" Then
                    txtCoilStart8_5.Text = IIf(CUInt(txtCoilEnd7_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd7_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd7_5.Text) + 5, "00000"))
                Else
                    txtCoilStart8_5.Text = IIf(CUInt(bCoilStart8) >= 10000, Format(CUInt(bCoilStart8), "000000"), Format(CUInt(bCoilStart8), "00000"))
                End If
                If bCoilEnd8 = "N/A" OrElse Trim(bCoilEnd8) = "" Then
                    txtCoilEnd8_5.Text = IIf(CUInt(txtCoilStart8_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart8_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart8_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd8_5.Text = IIf(CUInt(bCoilEnd8) >= 10000, Format(CUInt(bCoilEnd8), "000000"), Format(CUInt(bCoilEnd8), "00000"))
                End If

                ' The derived start of range 9 reads txtCoilEnd8_5, which gives 75 + 5 = 80 with
                ' defaults.
                If bCoilStart9 = "N/A" OrElse Trim(bCoilStart9) = "" Then
                    txtCoilStart9_5.Text = IIf(CUInt(txtCoilEnd8_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd8_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd8_5.Text) + 5, "00000"))
                Else
                    txtCoilStart9_5.Text = IIf(CUInt(bCoilStart9) >= 10000, Format(CUInt(bCoilStart9), "000000"), Format(CUInt(bCoilStart9), "00000"))
                End If
                ' The default end of range 9 is 85. Kept values earlier in the chain shift it. For
                ' example, a kept end of 500 on range 8 with range 9 unset gives range 9 as 505 to
                ' 510.
                If bCoilEnd9 = "N/A" OrElse Trim(bCoilEnd9) = "" Then
                    txtCoilEnd9_5.Text = IIf(CUInt(txtCoilStart9_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart9_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart9_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd9_5.Text = IIf(CUInt(bCoilEnd9) >= 10000, Format(CUInt(bCoilEnd9), "000000"), Format(CUInt(bCoilEnd9), "00000"))
                End If

                ' Only range 10 is cleared here, so at this count index 10 of each array is the
                ' one the store step leaves untouched.
                txtCoilStart10_5.Text = "N/A"
                txtCoilEnd10_5.Text = "N/A"
            ' Ten ranges. Every box is enabled and none is set to "N/A", so all twenty values
            ' reach the arrays below. With nothing remembered the defaults run 1 to 5, 10 to 15
            ' and so on up to 90 to 95.
            Case = 10
                ' All ten ranges are enabled. This is the one branch in which no box is set to
                ' "N/A". Unless "N/A" is typed into a box, each capture on the next call replaces
                ' its static with the box text.
                txtCoilStart1_5.Enabled = True
                txtCoilStart2_5.Enabled = True
                txtCoilStart3_5.Enabled = True
                txtCoilStart4_5.Enabled = True
                txtCoilStart5_5.Enabled = True
                txtCoilStart6_5.Enabled = True
                txtCoilStart7_5.Enabled = True
                txtCoilStart8_5.Enabled = True
                txtCoilStart9_5.Enabled = True
                txtCoilStart10_5.Enabled = True
                txtCoilEnd1_5.Enabled = True
                txtCoilEnd2_5.Enabled = True
                txtCoilEnd3_5.Enabled = True
                txtCoilEnd4_5.Enabled = True
                txtCoilEnd5_5.Enabled = True
                txtCoilEnd6_5.Enabled = True
                txtCoilEnd7_5.Enabled = True
                txtCoilEnd8_5.Enabled = True
                txtCoilEnd9_5.Enabled = True
                txtCoilEnd10_5.Enabled = True

                ' Range 1 anchors the full chain of ten ranges. If its end changes from 5 to 105,
                ' each derived start and end after it moves by 100 until a remembered value is
                ' met. Range 2 becomes 110 to 115, range 3 becomes 120 to 125, and so on.
                If bCoilStart1 = "N/A" OrElse Trim(bCoilStart1) = "" Then
                    txtCoilStart1_5.Text = Format(1, "00000")
                Else
                    txtCoilStart1_5.Text = IIf(CUInt(bCoilStart1) >= 10000, Format(CUInt(bCoilStart1), "000000"), Format(CUInt(bCoilStart1), "00000"))
                End If
                If bCoilEnd1 = "N/A" OrElse Trim(bCoilEnd1) = "" Then
                    txtCoilEnd1_5.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_5.Text = IIf(CUInt(bCoilEnd1) >= 10000, Format(CUInt(bCoilEnd1), "000000"), Format(CUInt(bCoilEnd1), "00000"))
                End If

                If bCoilStart2 = "N/A" OrElse Trim(bCoilStart2) = "" Then
                    txtCoilStart2_5.Text = IIf(CUInt(txtCoilEnd1_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_5.Text) + 5, "00000"))
                Else
                    ' Kept starts take priority over the chain even at the full count. A kept
                    ' start of 2 for range 2, below range 1's end of 5, is shown as given,
                    ' "00002".
                    txtCoilStart2_5.Text = IIf(CUInt(bCoilStart2) >= 10000, Format(CUInt(bCoilStart2), "000000"), Format(CUInt(bCoilStart2), "00000"))
                End If
                If bCoilEnd2 = "N/A" OrElse Trim(bCoilEnd2) = "" Then
                    txtCoilEnd2_5.Text = IIf(CUInt(txtCoilStart2_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_5.Text = IIf(CUInt(bCoilEnd2) >= 10000, Format(CUInt(bCoilEnd2), "000000"), Format(CUInt(bCoilEnd2), "00000"))
                End If

                If bCoilStart3 = "N/A" OrElse Trim(bCoilStart3) = "" Then
                    txtCoilStart3_5.Text = IIf(CUInt(txtCoilEnd2_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_5.Text) + 5, "00000"))
                Else
                    txtCoilStart3_5.Text = IIf(CUInt(bCoilStart3) >= 10000, Format(CUInt(bCoilStart3), "000000"), Format(CUInt(bCoilStart3), "00000"))
                End If
                If bCoilEnd3 = "N/A" OrElse Trim(bCoilEnd3) = "" Then
                    txtCoilEnd3_5.Text = IIf(CUInt(txtCoilStart3_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_5.Text = IIf(CUInt(bCoilEnd3) >= 10000, Format(CUInt(bCoilEnd3), "000000"), Format(CUInt(bCoilEnd3), "00000"))
                End If

                If bCoilStart4 = "N/A" OrElse Trim(bCoilStart4) = "" Then
                    txtCoilStart4_5.Text = IIf(CUInt(txtCoilEnd3_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_5.Text) + 5, "00000"))
                Else
                    txtCoilStart4_5.Text = IIf(CUInt(bCoilStart4) >= 10000, Format(CUInt(bCoilStart4), "000000"), Format(CUInt(bCoilStart4), "00000"))
                End If
                If bCoilEnd4 = "N/A" OrElse Trim(bCoilEnd4) = "" Then
                    txtCoilEnd4_5.Text = IIf(CUInt(txtCoilStart4_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_5.Text = IIf(CUInt(bCoilEnd4) >= 10000, Format(CUInt(bCoilEnd4), "000000"), Format(CUInt(bCoilEnd4), "00000"))
                End If

                If bCoilStart5 = "N/A" OrElse Trim(bCoilStart5) = "" Then
                    txtCoilStart5_5.Text = IIf(CUInt(txtCoilEnd4_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_5.Text) + 5, "00000"))
                Else
                    txtCoilStart5_5.Text = IIf(CUInt(bCoilStart5) >= 10000, Format(CUInt(bCoilStart5), "000000"), Format(CUInt(bCoilStart5), "00000"))
                End If
                If bCoilEnd5 = "N/A" OrElse Trim(bCoilEnd5) = "" Then
                    txtCoilEnd5_5.Text = IIf(CUInt(txtCoilStart5_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_5.Text = IIf(CUInt(bCoilEnd5) >= 10000, Format(CUInt(bCoilEnd5), "000000"), Format(CUInt(bCoilEnd5), "00000"))
                End If

                If bCoilStart6 = "N/A" OrElse Trim(bCoilStart6) = "" Then
                    ' In the ten-range branch, range 6 starts at 50 with defaults, read from range
                    ' 5's end box.
                    txtCoilStart6_5.Text = IIf(CUInt(txtCoilEnd5_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_5.Text) + 5, "00000"))
                Else
                    txtCoilStart6_5.Text = IIf(CUInt(bCoilStart6) >= 10000, Format(CUInt(bCoilStart6), "000000"), Format(CUInt(bCoilStart6), "00000"))
                End If
                If bCoilEnd6 = "N/A" OrElse Trim(bCoilEnd6) = "" Then
                    txtCoilEnd6_5.Text = IIf(CUInt(txtCoilStart6_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_5.Text = IIf(CUInt(bCoilEnd6) >= 10000, Format(CUInt(bCoilEnd6), "000000"), Format(CUInt(bCoilEnd6), "00000"))
                End If

                If bCoilStart7 = "N/A" OrElse Trim(bCoilStart7) = "" Then
                    txtCoilStart7_5.Text = IIf(CUInt(txtCoilEnd6_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_5.Text) + 5, "00000"))
                Else
                    txtCoilStart7_5.Text = IIf(CUInt(bCoilStart7) >= 10000, Format(CUInt(bCoilStart7), "000000"), Format(CUInt(bCoilStart7), "00000"))
                End If
                If bCoilEnd7 = "N/A" OrElse Trim(bCoilEnd7) = "" Then
                    txtCoilEnd7_5.Text = IIf(CUInt(txtCoilStart7_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_5.Text = IIf(CUInt(bCoilEnd7) >= 10000, Format(CUInt(bCoilEnd7), "000000"), Format(CUInt(bCoilEnd7), "00000"))
                End If

                If bCoilStart8 = "N/A" OrElse Trim(bCoilStart8) = "" Then
                    txtCoilStart8_5.Text = IIf(CUInt(txtCoilEnd7_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd7_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd7_5.Text) + 5, "00000"))
                Else
                    txtCoilStart8_5.Text = IIf(CUInt(bCoilStart8) >= 10000, Format(CUInt(bCoilStart8), "000000"), Format(CUInt(bCoilStart8), "00000"))
                End If
                If bCoilEnd8 = "N/A" OrElse Trim(bCoilEnd8) = "" Then
                    txtCoilEnd8_5.Text = IIf(CUInt(txtCoilStart8_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart8_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart8_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd8_5.Text = IIf(CUInt(bCoilEnd8) >= 10000, Format(CUInt(bCoilEnd8), "000000"), Format(CUInt(bCoilEnd8), "00000"))
                End If

                If bCoilStart9 = "N/A" OrElse Trim(bCoilStart9) = "" Then
                    txtCoilStart9_5.Text = IIf(CUInt(txtCoilEnd8_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd8_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd8_5.Text) + 5, "00000"))
                Else
                    txtCoilStart9_5.Text = IIf(CUInt(bCoilStart9) >= 10000, Format(CUInt(bCoilStart9), "000000"), Format(CUInt(bCoilStart9), "00000"))
                End If
                If bCoilEnd9 = "N/A" OrElse Trim(bCoilEnd9) = "" Then
                    ' The end of range 9 is 85 with defaults. Range 10's start reads this box in
                    ' the block below.
                    txtCoilEnd9_5.Text = IIf(CUInt(txtCoilStart9_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart9_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart9_5.Text) + 5, "00000"))
                Else
                    txtCoilEnd9_5.Text = IIf(CUInt(bCoilEnd9) >= 10000, Format(CUInt(bCoilEnd9), "000000"), Format(CUInt(bCoilEnd9), "00000"))
                End If

                ' Range 10 is the last link of the chain. With all defaults it gets start 90 and
                ' end 95, shown as "00090" and "00095".
                If bCoilStart10 = "N/A" OrElse Trim(bCoilStart10) = "" Then
                    txtCoilStart10_5.Text = IIf(CUInt(txtCoilEnd9_5.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd9_5.Text) + 5, "000000"), Format(CUInt(txtCoilEnd9_5.Text) + 5, "00000"))
                Else
                    txtCoilStart10_5.Text = IIf(CUInt(bCoilStart10) >= 10000, Format(CUInt(bCoilStart10), "000000"), Format(CUInt(bCoilStart10), "00000"))
                End If
                ' The end of range 10 is the last value in the chain, and no later block reads it.
                ' With defaults it is 90 + 5 = 95.
                If bCoilEnd10 = "N/A" OrElse Trim(bCoilEnd10) = "" Then
                    txtCoilEnd10_5.Text = IIf(CUInt(txtCoilStart10_5.Text) + 5 > 10000, Format(CUInt(txtCoilStart10_5.Text) + 5, "000000"), Format(CUInt(txtCoilStart10_5.Text) + 5, "00000"))
                Else
                    ' A remembered end for range 10 goes through the same conversion as the other
                    ' kept values. For example, 65535 is shown as "065535".
                    txtCoilEnd10_5.Text = IIf(CUInt(bCoilEnd10) >= 10000, Format(CUInt(bCoilEnd10), "000000"), Format(CUInt(bCoilEnd10), "00000"))
                End If

        End Select

        ' The store step runs after the Select, so it sees the text just written. Only boxes not
        ' showing "N/A" are copied. Array entries above the selected count are not written by this
        ' call and keep whatever they held before, so only indices 1 to SelectedIndex reflect this
        ' selection. Index 0 is never written here, and both arrays must accept index 10. Typing
        ' "N/A" into an enabled box has the same effect as an unused range: the capture ignores it
        ' and this step skips it.
        If txtCoilStart1_5.Text <> "N/A" Then
            ' CInt turns the padded text back into a number, so "00010" stores 10 and "012345"
            ' stores 12345.
            SegCoilAddrStart_5(1) = CInt(txtCoilStart1_5.Text)
        End If

        ' Each store line tests its own box, independently of the count, so the written indices
        ' need not be contiguous. If start box 2 shows "N/A" while boxes 1 and 3 hold numbers,
        ' indices 1 and 3 are written and index 2 keeps its old value.
        If txtCoilStart2_5.Text <> "N/A" Then
            SegCoilAddrStart_5(2) = CInt(txtCoilStart2_5.Text)
        End If

        ' When SelectedIndex matched no Case, these tests see the boxes as the previous call left
        ' them, including any edits made since. For example, after a count of 5 and then a
        ' selection of -1, indices 1 to 5 are rewritten from boxes 1 to 5.
        If txtCoilStart3_5.Text <> "N/A" Then
            SegCoilAddrStart_5(3) = CInt(txtCoilStart3_5.Text)
        End If

        ' The fill code parses with CUInt and this step converts with CInt. For the padded texts
        ' this method writes, such as "00045" or "010003", both give the same numbers, 45 and
        ' 10003.
        If txtCoilStart4_5.Text <> "N/A" Then
            SegCoilAddrStart_5(4) = CInt(txtCoilStart4_5.Text)
        End If

        ' After a completed branch, box 5 shows a number only when the count is 5 or more, so that
        ' is when index 5 is written.
        If txtCoilStart5_5.Text <> "N/A" Then
            SegCoilAddrStart_5(5) = CInt(txtCoilStart5_5.Text)
        End If

        ' Index 6 is written for counts of 6 and above. At a count of 5, SegCoilAddrStart_5(6)
        ' keeps whatever the last call that stored it put there.
        If txtCoilStart6_5.Text <> "N/A" Then
            SegCoilAddrStart_5(6) = CInt(txtCoilStart6_5.Text)
        End If

        ' Index 7 is written for counts 7 to 10 and receives 60 with defaults.
        If txtCoilStart7_5.Text <> "N/A" Then
            SegCoilAddrStart_5(7) = CInt(txtCoilStart7_5.Text)
        End If

        ' Index 8 follows the same rule. After counts of 10 and then 8, the array still holds
        ' ranges 9 and 10 from the ten-range pass at indices 9 and 10.
        If txtCoilStart8_5.Text <> "N/A" Then
            SegCoilAddrStart_5(8) = CInt(txtCoilStart8_5.Text)
        End If

        ' Index 9 is written for counts 9 and 10 and receives 80 with defaults.
        If txtCoilStart9_5.Text <> "N/A" Then
            SegCoilAddrStart_5(9) = CInt(txtCoilStart9_5.Text)
        End If

        ' Index 10 is written only at a count of 10, the one branch that fills range 10.
        If txtCoilStart10_5.Text <> "N/A" Then
            SegCoilAddrStart_5(10) = CInt(txtCoilStart10_5.Text)
        End If

        ' End addresses are stored the same way as starts and independently of them. Each pair is
        ' stored as shown, including ranges that overlap or whose end lies below the start.
        If txtCoilEnd1_5.Text <> "N/A" Then
            ' End index 1 is written for any count from 1 to 10. The start pass above finishes
            ' before this end pass begins, so the two arrays are updated one after the other, not
            ' pair by pair.
            SegCoilAddrEnd_5(1) = CInt(txtCoilEnd1_5.Text)
        End If

        If txtCoilEnd2_5.Text <> "N/A" Then
            ' With default numbers at a count of 2, this stores 15, and the start pass stored 10
            ' at index 2, giving the pair 10 to 15.
            SegCoilAddrEnd_5(2) = CInt(txtCoilEnd2_5.Text)
        End If

        If txtCoilEnd3_5.Text <> "N/A" Then
            ' With defaults, end index 3 receives 25 for counts of 3 and above.
            SegCoilAddrEnd_5(3) = CInt(txtCoilEnd3_5.Text)
        End If

        If txtCoilEnd4_5.Text <> "N/A" Then
            ' At a count of 4 with defaults, this stores 35, which matches the start of 30 stored
            ' at index 4.
            SegCoilAddrEnd_5(4) = CInt(txtCoilEnd4_5.Text)
        End If

        If txtCoilEnd5_5.Text <> "N/A" Then
            ' End index 5 receives 45 with defaults for counts of 5 and above. At lower counts it
            ' keeps its earlier value.
            SegCoilAddrEnd_5(5) = CInt(txtCoilEnd5_5.Text)
        End If

        If txtCoilEnd6_5.Text <> "N/A" Then
            SegCoilAddrEnd_5(6) = CInt(txtCoilEnd6_5.Text)
        End If

        If txtCoilEnd7_5.Text <> "N/A" Then
            ' End index 7 receives 65 with defaults for counts of 7 and above.
            SegCoilAddrEnd_5(7) = CInt(txtCoilEnd7_5.Text)
        End If

        If txtCoilEnd8_5.Text <> "N/A" Then
            ' Index 8 of the end array is written for counts 8 to 10 and left alone otherwise, the
            ' same counts that write index 8 of the start array.
            SegCoilAddrEnd_5(8) = CInt(txtCoilEnd8_5.Text)
        End If

        If txtCoilEnd9_5.Text <> "N/A" Then
            ' End index 9 receives 85 with defaults for counts 9 and 10.
            SegCoilAddrEnd_5(9) = CInt(txtCoilEnd9_5.Text)
        End If

        If txtCoilEnd10_5.Text <> "N/A" Then
            ' The last store writes index 10 of the end array, which receives 95 with defaults at
            ' a count of 10. Nothing runs after this, so the arrays and the statics together hold
            ' what this call produced.
            SegCoilAddrEnd_5(10) = CInt(txtCoilEnd10_5.Text)
        End If

    End Sub

End Class
