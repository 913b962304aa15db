Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the discrete-input range boxes in step with the chosen range count. Each call
    ''' remembers the real entries, enables ranges 1 through the count, and fills missing values
    ''' with defaults spaced five apart. It then hides the other ranges behind "N/A" and copies the
    ''' visible numbers into SegDiscreteAddrStart_5 and SegDiscreteAddrEnd_5.
    ''' </summary>
    Private Sub cmbQTYDiscreteReg_5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQTYDiscreteReg_5.SelectedIndexChanged
        ' Static locals keep their values between calls for this form instance, so these twenty
        ' hold the last real entry of each box. They start as "N/A", which the code treats as no
        ' value, so a box with no entry is filled with a default the first time its range is
        ' shown.
        Static strDiscreteStart1_5 As String = "N/A"
        ' Each static belongs to one box by its number and kind, start or end, and the snapshot
        ' lines below always pass and assign the matching pair. Being locals, they cannot be
        ' reached from any other method of the form, and a new instance of the form starts all
        ' twenty at "N/A" again.
        Static strDiscreteStart2_5 As String = "N/A"
        Static strDiscreteStart3_5 As String = "N/A"
        Static strDiscreteStart4_5 As String = "N/A"
        Static strDiscreteStart5_5 As String = "N/A"
        Static strDiscreteStart6_5 As String = "N/A"
        Static strDiscreteStart7_5 As String = "N/A"
        Static strDiscreteStart8_5 As String = "N/A"
        Static strDiscreteStart9_5 As String = "N/A"
        Static strDiscreteStart10_5 As String = "N/A"
        ' The ten end statics work like the starts. Before the first call all twenty read as
        ' missing. The snapshot runs before any test, though, so the first call actually tests
        ' whatever the boxes held when the count first changed, as returned by
        ' CapturedAddressText.
        Static strDiscreteEnd1_5 As String = "N/A"
        Static strDiscreteEnd2_5 As String = "N/A"
        Static strDiscreteEnd3_5 As String = "N/A"
        Static strDiscreteEnd4_5 As String = "N/A"
        Static strDiscreteEnd5_5 As String = "N/A"
        Static strDiscreteEnd6_5 As String = "N/A"
        Static strDiscreteEnd7_5 As String = "N/A"
        Static strDiscreteEnd8_5 As String = "N/A"
        Static strDiscreteEnd9_5 As String = "N/A"
        ' Statics change only in the snapshot lines below; no case writes a default into a static.
        ' A default reaches a static only when the next call's snapshot reads it from its box.
        ' From then on the remembered value of a range can include numbers the user never typed.
        Static strDiscreteEnd10_5 As String = "N/A"

        ' Snapshot every box before the Select Case below overwrites hidden boxes with "N/A". A
        ' box reading "N/A" leaves its remembered value alone, so a range hidden by lowering the
        ' count comes back with the same numbers when the count is raised again. Any other text
        ' replaces the remembered value, and that includes an empty or all-space box, which later
        ' counts as missing and gets a default. Text that CUInt cannot convert is remembered as
        ' an empty string, so it gets a default too.
        strDiscreteStart1_5 = CapturedAddressText(txtDiscreteStart1_5.Text, strDiscreteStart1_5)
        ' Each line passes a static as the fallback and assigns the result back to that same
        ' static, so the returned text becomes the new remembered entry. The numbers on both sides
        ' must match. Pairing txtDiscreteStart2_5 with strDiscreteStart3_5, for example, would
        ' carry range 2's entry into range 3.
        strDiscreteStart2_5 = CapturedAddressText(txtDiscreteStart2_5.Text, strDiscreteStart2_5)
        strDiscreteStart3_5 = CapturedAddressText(txtDiscreteStart3_5.Text, strDiscreteStart3_5)
        strDiscreteStart4_5 = CapturedAddressText(txtDiscreteStart4_5.Text, strDiscreteStart4_5)
        strDiscreteStart5_5 = CapturedAddressText(txtDiscreteStart5_5.Text, strDiscreteStart5_5)
        strDiscreteStart6_5 = CapturedAddressText(txtDiscreteStart6_5.Text, strDiscreteStart6_5)
        strDiscreteStart7_5 = CapturedAddressText(txtDiscreteStart7_5.Text, strDiscreteStart7_5)
        strDiscreteStart8_5 = CapturedAddressText(txtDiscreteStart8_5.Text, strDiscreteStart8_5)
        strDiscreteStart9_5 = CapturedAddressText(txtDiscreteStart9_5.Text, strDiscreteStart9_5)
        ' The start snapshots only read box text and change no box, so their order among
        ' themselves does not matter. What matters is that they, and the end snapshots below, all
        ' finish before the Select Case writes anything.
        strDiscreteStart10_5 = CapturedAddressText(txtDiscreteStart10_5.Text, strDiscreteStart10_5)
        ' Typing "N/A" into any box counts as no entry. The remembered value is kept and written
        ' back, or a default is used if nothing was remembered.
        strDiscreteEnd1_5 = CapturedAddressText(txtDiscreteEnd1_5.Text, strDiscreteEnd1_5)
        ' A default that an earlier call wrote into a box is read here like a typed entry and
        ' becomes remembered, so it is kept from then on instead of being recomputed. For example,
        ' count 2 fills range 2 with 10010 and 10015. If end 1 is then edited to 10100 and the
        ' count raised to 3, range 2 stays 10010-10015 and range 3 follows it at 10020-10025.
        strDiscreteEnd2_5 = CapturedAddressText(txtDiscreteEnd2_5.Text, strDiscreteEnd2_5)
        strDiscreteEnd3_5 = CapturedAddressText(txtDiscreteEnd3_5.Text, strDiscreteEnd3_5)
        strDiscreteEnd4_5 = CapturedAddressText(txtDiscreteEnd4_5.Text, strDiscreteEnd4_5)
        strDiscreteEnd5_5 = CapturedAddressText(txtDiscreteEnd5_5.Text, strDiscreteEnd5_5)
        strDiscreteEnd6_5 = CapturedAddressText(txtDiscreteEnd6_5.Text, strDiscreteEnd6_5)
        strDiscreteEnd7_5 = CapturedAddressText(txtDiscreteEnd7_5.Text, strDiscreteEnd7_5)
        strDiscreteEnd8_5 = CapturedAddressText(txtDiscreteEnd8_5.Text, strDiscreteEnd8_5)
        strDiscreteEnd9_5 = CapturedAddressText(txtDiscreteEnd9_5.Text, strDiscreteEnd9_5)
        ' Through its Handles clause the method runs when the selected index changes, and a
        ' ComboBox raises that event only when the index actually differs. Picking the count
        ' already shown therefore does nothing, and numbers typed into the boxes reach the arrays
        ' only on the next real change of count.
        strDiscreteEnd10_5 = CapturedAddressText(txtDiscreteEnd10_5.Text, strDiscreteEnd10_5)
        ' SelectedIndex is used directly as the number of ranges, so the list items must stay in
        ' order from 0 to 10. An index outside 0 to 10, including -1 when nothing is selected,
        ' matches no case. The boxes then keep their current text and enabled state and only the
        ' copy below runs, where a blank box would make CInt throw. In every case, range n is
        ' enabled and filled only when n is at most the count; every other range is disabled and
        ' reset to "N/A".
        Select Case cmbQTYDiscreteReg_5.SelectedIndex
            ' With a count of zero, all twenty boxes are disabled and shown as "N/A", so the copy
            ' at the end writes nothing to the address arrays.
            Case 0
                ' Enabled only controls whether the user can type in a box. The copy at the end
                ' looks at the text alone, so a disabled box still reaches the arrays unless its
                ' text is "N/A". That is why every disabled box in every case also gets "N/A"
                ' written.
                txtDiscreteStart1_5.Enabled = False
                txtDiscreteStart2_5.Enabled = False
                txtDiscreteStart3_5.Enabled = False
                txtDiscreteStart4_5.Enabled = False
                txtDiscreteStart5_5.Enabled = False
                txtDiscreteStart6_5.Enabled = False
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                ' In every case the end box of a range is enabled exactly when its start box is,
                ' so the two lists of ten always match: ranges 1 through the count are on and the
                ' rest are off.
                txtDiscreteEnd1_5.Enabled = False
                txtDiscreteEnd2_5.Enabled = False
                txtDiscreteEnd3_5.Enabled = False
                txtDiscreteEnd4_5.Enabled = False
                txtDiscreteEnd5_5.Enabled = False
                txtDiscreteEnd6_5.Enabled = False
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                ' With no range enabled, none of the twenty boxes can be edited until a count from
                ' 1 to 10 is chosen.
                txtDiscreteEnd10_5.Enabled = False
                ' The texts are reset only on screen. The statics still hold the last entries, so
                ' choosing a nonzero count again restores those entries instead of defaults.
                txtDiscreteStart1_5.Text = "N/A"
                ' This case derives no default, so no CUInt call runs here. With every box set to
                ' "N/A", the copy runs no CInt either.
                txtDiscreteStart2_5.Text = "N/A"
                txtDiscreteStart3_5.Text = "N/A"
                txtDiscreteStart4_5.Text = "N/A"
                txtDiscreteStart5_5.Text = "N/A"
                txtDiscreteStart6_5.Text = "N/A"
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                ' The ends are reset the same way as the starts. If any end kept a number, the
                ' copy would write it into SegDiscreteAddrEnd_5 even though its range is switched
                ' off.
                txtDiscreteEnd1_5.Text = "N/A"
                txtDiscreteEnd2_5.Text = "N/A"
                txtDiscreteEnd3_5.Text = "N/A"
                txtDiscreteEnd4_5.Text = "N/A"
                txtDiscreteEnd5_5.Text = "N/A"
                txtDiscreteEnd6_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With one range, only the first start and end boxes are enabled. With nothing kept,
            ' they show 10001 and 10005.
            Case 1
                ' Cases 1 to 10 share one pattern: enable the first n pairs, fill each enabled box
                ' from its static or a default, then write "N/A" into the rest. The whole fill
                ' ladder is repeated in each case, so changing a default or the missing-value test
                ' means editing every case that contains it.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = False
                txtDiscreteStart3_5.Enabled = False
                txtDiscreteStart4_5.Enabled = False
                txtDiscreteStart5_5.Enabled = False
                txtDiscreteStart6_5.Enabled = False
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = False
                txtDiscreteEnd3_5.Enabled = False
                txtDiscreteEnd4_5.Enabled = False
                txtDiscreteEnd5_5.Enabled = False
                txtDiscreteEnd6_5.Enabled = False
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                ' A remembered value that is "N/A", empty or only spaces counts as missing and
                ' gets a default. Anything else is written back unchanged. Nothing here checks
                ' that it is a number, that it lies after the previous range, or that its end is
                ' not below its start.
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    ' The first default range is 10001 to 10005, four apart. Every later default
                    ' is five past the box before it, so with no entries the ranges are
                    ' 10001-10005, 10010-10015, 10020-10025 and so on up to 10090-10095.
                    txtDiscreteStart1_5.Text = 10001
                Else
                    ' The kept text is written back exactly as remembered, including any
                    ' surrounding spaces; Trim is used only for the test.
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                ' Hidden boxes get "N/A" so that the copy at the end skips them and the next
                ' call's snapshot does not overwrite their remembered values.
                txtDiscreteStart2_5.Text = "N/A"
                txtDiscreteStart3_5.Text = "N/A"
                txtDiscreteStart4_5.Text = "N/A"
                txtDiscreteStart5_5.Text = "N/A"
                txtDiscreteStart6_5.Text = "N/A"
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                ' The default end of range 1 is the fixed 10005 and does not depend on the start
                ' box. A kept start of 20000 with a missing end therefore still gets an end of
                ' 10005.
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    ' Here, unlike every later case, no default is derived from another box, so no
                    ' CUInt call runs. A kept entry that is not a number reaches only the copy's
                    ' CInt, which then throws.
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                txtDiscreteEnd2_5.Text = "N/A"
                txtDiscreteEnd3_5.Text = "N/A"
                txtDiscreteEnd4_5.Text = "N/A"
                txtDiscreteEnd5_5.Text = "N/A"
                txtDiscreteEnd6_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                ' After this case only pair 1 holds numbers, so the copy updates only slot 1 of
                ' each array.
                txtDiscreteEnd10_5.Text = "N/A"
            ' With two ranges and nothing kept, the defaults are 10001-10005 and 10010-10015.
            Case 2
                ' With two ranges the ladder gains its first chained pair. Only range 1 has fixed
                ' defaults. From range 2 on, every default is computed from the box filled just
                ' before it, so what is shown depends both on the kept entries and on the defaults
                ' written earlier in the same case.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = False
                txtDiscreteStart4_5.Enabled = False
                txtDiscreteStart5_5.Enabled = False
                txtDiscreteStart6_5.Enabled = False
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = False
                txtDiscreteEnd4_5.Enabled = False
                txtDiscreteEnd5_5.Enabled = False
                txtDiscreteEnd6_5.Enabled = False
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                ' The test looks at the static, not at the box. A box can show "N/A" from an
                ' earlier hide while its static still holds the entry from before, and that entry,
                ' not the "N/A", decides what is written.
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    ' The Integer 10001 becomes the text "10001" by implicit conversion, like the
                    ' other literal defaults. The chained defaults below then read this text back
                    ' with CUInt.
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                ' The default start of range 2 comes from the end box of range 1 as it stands
                ' right now, which may be a kept entry rather than the 10005 default. For example,
                ' a kept end of 10100 gives a start of 10105 and, if that end is missing too, an
                ' end of 10110. Each start must be filled after the previous end, and each end
                ' after its own start. Swapped, they would read the box's old text, which may
                ' still be "N/A" and make CUInt throw.
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    ' CUInt accepts surrounding spaces, so a kept end of " 10100 " still gives
                    ' 10105. A negative end such as "-5" throws OverflowException and text such as
                    ' "abc" throws InvalidCastException. Either stops the handler with range 1
                    ' already filled and the later boxes left as they were.
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    ' A kept start is used as is, with no link to range 1. For example, a kept
                    ' start of 10003 while end 1 shows 10005 gives overlapping ranges, and a
                    ' missing end 2 then defaults to 10008.
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    ' An end defaults to its own start plus five, so a start of 10010 gives an end
                    ' of 10015. The sum is turned back into text by implicit conversion when
                    ' assigned to Text.
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                txtDiscreteStart3_5.Text = "N/A"
                txtDiscreteStart4_5.Text = "N/A"
                txtDiscreteStart5_5.Text = "N/A"
                txtDiscreteStart6_5.Text = "N/A"
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd3_5.Text = "N/A"
                txtDiscreteEnd4_5.Text = "N/A"
                txtDiscreteEnd5_5.Text = "N/A"
                txtDiscreteEnd6_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With three ranges, the defaults continue with 10020-10025 for the third.
            Case 3
                ' Case 3 repeats the first two ranges of Case 2 line for line and adds one more
                ' pair. The third default start reads end 2 exactly as this case has just written
                ' it.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = False
                txtDiscreteStart5_5.Enabled = False
                txtDiscreteStart6_5.Enabled = False
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = False
                txtDiscreteEnd5_5.Enabled = False
                txtDiscreteEnd6_5.Enabled = False
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    ' CUInt yields a UInteger and the literal 5 is an Integer, so Visual Basic
                    ' widens both to Long before adding. The sum itself cannot overflow: even the
                    ' largest UInteger, 4294967295, gives 4294967300.
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    ' The chain passes through kept values as well as defaults. With a kept end 1
                    ' of 10100 and nothing else kept, range 2 becomes 10105-10110 and range 3
                    ' becomes 10115-10120, each 95 above its plain default.
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    ' A kept start with a missing end still feeds the chain. A kept start 3 of
                    ' 12000 gives end 3 as 12005, and in a higher count a missing start 4 would
                    ' follow at 12010.
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                ' Hidden pairs are reset only after every enabled box is filled. Each chained
                ' default looks only back at enabled boxes, so none of them ever reads a box being
                ' reset here.
                txtDiscreteStart4_5.Text = "N/A"
                txtDiscreteStart5_5.Text = "N/A"
                txtDiscreteStart6_5.Text = "N/A"
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd4_5.Text = "N/A"
                txtDiscreteEnd5_5.Text = "N/A"
                txtDiscreteEnd6_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With four ranges, the fourth default is 10030-10035.
            Case 4
                ' Raising the count from 3 to 4 rewrites ranges 1 to 3 from their statics and
                ' fills a missing range 4 from end 3. A typed end 3 of 10200 therefore gives range
                ' 4 as 10205-10210.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = False
                txtDiscreteStart6_5.Enabled = False
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = False
                txtDiscreteEnd6_5.Enabled = False
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    ' With nothing kept, start n for n from 2 to 10 is 10000 plus 10 times (n
                    ' minus 1), and end n is five more. Range 1 alone starts one higher, at 10001
                    ' rather than 10000. For range 4 this gives 10030-10035.
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                txtDiscreteStart5_5.Text = "N/A"
                txtDiscreteStart6_5.Text = "N/A"
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd5_5.Text = "N/A"
                txtDiscreteEnd6_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With five ranges, the fifth default is 10040-10045.
            Case 5
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = True
                txtDiscreteStart6_5.Enabled = False
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = True
                txtDiscreteEnd6_5.Enabled = False
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                ' When range 1 is fully kept, both fixed defaults are skipped and the chain starts
                ' from its kept end. With 20001 and 20005 kept and nothing else, ranges 2 to 5
                ' become 20010-20015 through 20040-20045, the plain defaults moved up by 10000.
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                ' Only boxes after a gap are derived; earlier ranges keep their own values and do
                ' not shift. With start 5 kept as 15000 and end 5 missing, end 5 becomes 15005
                ' whatever ranges 1 to 4 hold.
                If strDiscreteStart5_5 = "N/A" OrElse (Trim(strDiscreteStart5_5) = "") Then
                    txtDiscreteStart5_5.Text = CUInt(txtDiscreteEnd4_5.Text) + 5
                Else
                    txtDiscreteStart5_5.Text = strDiscreteStart5_5
                End If
                If strDiscreteEnd5_5 = "N/A" OrElse (Trim(strDiscreteEnd5_5) = "") Then
                    txtDiscreteEnd5_5.Text = CUInt(txtDiscreteStart5_5.Text) + 5
                Else
                    txtDiscreteEnd5_5.Text = strDiscreteEnd5_5
                End If
                txtDiscreteStart6_5.Text = "N/A"
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd6_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With six ranges, the sixth default is 10050-10055.
            Case 6
                ' Every case rebuilds all twenty boxes from scratch. The outcome of Case 6 depends
                ' only on the statics after the snapshot, not on which count was chosen before.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = True
                txtDiscreteStart6_5.Enabled = True
                txtDiscreteStart7_5.Enabled = False
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = True
                txtDiscreteEnd6_5.Enabled = True
                txtDiscreteEnd7_5.Enabled = False
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                If strDiscreteStart5_5 = "N/A" OrElse (Trim(strDiscreteStart5_5) = "") Then
                    txtDiscreteStart5_5.Text = CUInt(txtDiscreteEnd4_5.Text) + 5
                Else
                    txtDiscreteStart5_5.Text = strDiscreteStart5_5
                End If
                If strDiscreteEnd5_5 = "N/A" OrElse (Trim(strDiscreteEnd5_5) = "") Then
                    txtDiscreteEnd5_5.Text = CUInt(txtDiscreteStart5_5.Text) + 5
                Else
                    txtDiscreteEnd5_5.Text = strDiscreteEnd5_5
                End If
                ' A missing range 6 is derived from whatever end 5 now shows, kept or default. An
                ' end 5 of 10045 gives 10050-10055, and a kept end 5 of 10500 gives 10505-10510.
                If strDiscreteStart6_5 = "N/A" OrElse (Trim(strDiscreteStart6_5) = "") Then
                    txtDiscreteStart6_5.Text = CUInt(txtDiscreteEnd5_5.Text) + 5
                Else
                    txtDiscreteStart6_5.Text = strDiscreteStart6_5
                End If
                If strDiscreteEnd6_5 = "N/A" OrElse (Trim(strDiscreteEnd6_5) = "") Then
                    txtDiscreteEnd6_5.Text = CUInt(txtDiscreteStart6_5.Text) + 5
                Else
                    txtDiscreteEnd6_5.Text = strDiscreteEnd6_5
                End If
                txtDiscreteStart7_5.Text = "N/A"
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd7_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With seven ranges, the seventh default is 10060-10065.
            Case 7
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = True
                txtDiscreteStart6_5.Enabled = True
                txtDiscreteStart7_5.Enabled = True
                txtDiscreteStart8_5.Enabled = False
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = True
                txtDiscreteEnd6_5.Enabled = True
                txtDiscreteEnd7_5.Enabled = True
                txtDiscreteEnd8_5.Enabled = False
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                If strDiscreteStart5_5 = "N/A" OrElse (Trim(strDiscreteStart5_5) = "") Then
                    txtDiscreteStart5_5.Text = CUInt(txtDiscreteEnd4_5.Text) + 5
                Else
                    txtDiscreteStart5_5.Text = strDiscreteStart5_5
                End If
                If strDiscreteEnd5_5 = "N/A" OrElse (Trim(strDiscreteEnd5_5) = "") Then
                    txtDiscreteEnd5_5.Text = CUInt(txtDiscreteStart5_5.Text) + 5
                Else
                    txtDiscreteEnd5_5.Text = strDiscreteEnd5_5
                End If
                If strDiscreteStart6_5 = "N/A" OrElse (Trim(strDiscreteStart6_5) = "") Then
                    txtDiscreteStart6_5.Text = CUInt(txtDiscreteEnd5_5.Text) + 5
                Else
                    txtDiscreteStart6_5.Text = strDiscreteStart6_5
                End If
                If strDiscreteEnd6_5 = "N/A" OrElse (Trim(strDiscreteEnd6_5) = "") Then
                    txtDiscreteEnd6_5.Text = CUInt(txtDiscreteStart6_5.Text) + 5
                Else
                    txtDiscreteEnd6_5.Text = strDiscreteEnd6_5
                End If
                If strDiscreteStart7_5 = "N/A" OrElse (Trim(strDiscreteStart7_5) = "") Then
                    ' A derived value can exceed what the copy accepts. A kept end 6 of
                    ' 2147483647, the largest Integer, gives start 7 as 2147483652. CUInt still
                    ' takes that for end 7, giving 2147483657, but the copy's CInt throws
                    ' OverflowException on start 7 after starts 1 to 6 are stored.
                    txtDiscreteStart7_5.Text = CUInt(txtDiscreteEnd6_5.Text) + 5
                Else
                    txtDiscreteStart7_5.Text = strDiscreteStart7_5
                End If
                If strDiscreteEnd7_5 = "N/A" OrElse (Trim(strDiscreteEnd7_5) = "") Then
                    txtDiscreteEnd7_5.Text = CUInt(txtDiscreteStart7_5.Text) + 5
                Else
                    txtDiscreteEnd7_5.Text = strDiscreteEnd7_5
                End If
                txtDiscreteStart8_5.Text = "N/A"
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd8_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With eight ranges, the eighth default is 10070-10075.
            Case 8
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = True
                txtDiscreteStart6_5.Enabled = True
                txtDiscreteStart7_5.Enabled = True
                txtDiscreteStart8_5.Enabled = True
                txtDiscreteStart9_5.Enabled = False
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = True
                txtDiscreteEnd6_5.Enabled = True
                txtDiscreteEnd7_5.Enabled = True
                txtDiscreteEnd8_5.Enabled = True
                txtDiscreteEnd9_5.Enabled = False
                txtDiscreteEnd10_5.Enabled = False
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                If strDiscreteStart5_5 = "N/A" OrElse (Trim(strDiscreteStart5_5) = "") Then
                    txtDiscreteStart5_5.Text = CUInt(txtDiscreteEnd4_5.Text) + 5
                Else
                    txtDiscreteStart5_5.Text = strDiscreteStart5_5
                End If
                If strDiscreteEnd5_5 = "N/A" OrElse (Trim(strDiscreteEnd5_5) = "") Then
                    txtDiscreteEnd5_5.Text = CUInt(txtDiscreteStart5_5.Text) + 5
                Else
                    txtDiscreteEnd5_5.Text = strDiscreteEnd5_5
                End If
                If strDiscreteStart6_5 = "N/A" OrElse (Trim(strDiscreteStart6_5) = "") Then
                    txtDiscreteStart6_5.Text = CUInt(txtDiscreteEnd5_5.Text) + 5
                Else
                    txtDiscreteStart6_5.Text = strDiscreteStart6_5
                End If
                If strDiscreteEnd6_5 = "N/A" OrElse (Trim(strDiscreteEnd6_5) = "") Then
                    txtDiscreteEnd6_5.Text = CUInt(txtDiscreteStart6_5.Text) + 5
                Else
                    txtDiscreteEnd6_5.Text = strDiscreteEnd6_5
                End If
                If strDiscreteStart7_5 = "N/A" OrElse (Trim(strDiscreteStart7_5) = "") Then
                    txtDiscreteStart7_5.Text = CUInt(txtDiscreteEnd6_5.Text) + 5
                Else
                    txtDiscreteStart7_5.Text = strDiscreteStart7_5
                End If
                ' When only an end is kept, its start is still derived from the previous end and
                ' the kept end is written back as is. With end 7 kept as 10064 and nothing else
                ' kept, start 7 is 10060 and range 8 then starts at 10069 rather than 10070.
                If strDiscreteEnd7_5 = "N/A" OrElse (Trim(strDiscreteEnd7_5) = "") Then
                    txtDiscreteEnd7_5.Text = CUInt(txtDiscreteStart7_5.Text) + 5
                Else
                    txtDiscreteEnd7_5.Text = strDiscreteEnd7_5
                End If
                If strDiscreteStart8_5 = "N/A" OrElse (Trim(strDiscreteStart8_5) = "") Then
                    txtDiscreteStart8_5.Text = CUInt(txtDiscreteEnd7_5.Text) + 5
                Else
                    txtDiscreteStart8_5.Text = strDiscreteStart8_5
                End If
                If strDiscreteEnd8_5 = "N/A" OrElse (Trim(strDiscreteEnd8_5) = "") Then
                    txtDiscreteEnd8_5.Text = CUInt(txtDiscreteStart8_5.Text) + 5
                Else
                    txtDiscreteEnd8_5.Text = strDiscreteEnd8_5
                End If
                txtDiscreteStart9_5.Text = "N/A"
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd9_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With nine ranges, the ninth default is 10080-10085.
            Case 9
                ' With nine ranges, sixteen of the eighteen enabled boxes, start 2 through end 9,
                ' can default from the box before them. Only start 1 and end 1 use fixed numbers.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = True
                txtDiscreteStart6_5.Enabled = True
                txtDiscreteStart7_5.Enabled = True
                txtDiscreteStart8_5.Enabled = True
                txtDiscreteStart9_5.Enabled = True
                txtDiscreteStart10_5.Enabled = False
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = True
                txtDiscreteEnd6_5.Enabled = True
                txtDiscreteEnd7_5.Enabled = True
                txtDiscreteEnd8_5.Enabled = True
                txtDiscreteEnd9_5.Enabled = True
                txtDiscreteEnd10_5.Enabled = False
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                If strDiscreteStart5_5 = "N/A" OrElse (Trim(strDiscreteStart5_5) = "") Then
                    txtDiscreteStart5_5.Text = CUInt(txtDiscreteEnd4_5.Text) + 5
                Else
                    txtDiscreteStart5_5.Text = strDiscreteStart5_5
                End If
                If strDiscreteEnd5_5 = "N/A" OrElse (Trim(strDiscreteEnd5_5) = "") Then
                    txtDiscreteEnd5_5.Text = CUInt(txtDiscreteStart5_5.Text) + 5
                Else
                    txtDiscreteEnd5_5.Text = strDiscreteEnd5_5
                End If
                If strDiscreteStart6_5 = "N/A" OrElse (Trim(strDiscreteStart6_5) = "") Then
                    txtDiscreteStart6_5.Text = CUInt(txtDiscreteEnd5_5.Text) + 5
                Else
                    txtDiscreteStart6_5.Text = strDiscreteStart6_5
                End If
                If strDiscreteEnd6_5 = "N/A" OrElse (Trim(strDiscreteEnd6_5) = "") Then
                    txtDiscreteEnd6_5.Text = CUInt(txtDiscreteStart6_5.Text) + 5
                Else
                    txtDiscreteEnd6_5.Text = strDiscreteEnd6_5
                End If
                If strDiscreteStart7_5 = "N/A" OrElse (Trim(strDiscreteStart7_5) = "") Then
                    txtDiscreteStart7_5.Text = CUInt(txtDiscreteEnd6_5.Text) + 5
                Else
                    txtDiscreteStart7_5.Text = strDiscreteStart7_5
                End If
                If strDiscreteEnd7_5 = "N/A" OrElse (Trim(strDiscreteEnd7_5) = "") Then
                    txtDiscreteEnd7_5.Text = CUInt(txtDiscreteStart7_5.Text) + 5
                Else
                    txtDiscreteEnd7_5.Text = strDiscreteEnd7_5
                End If
                If strDiscreteStart8_5 = "N/A" OrElse (Trim(strDiscreteStart8_5) = "") Then
                    txtDiscreteStart8_5.Text = CUInt(txtDiscreteEnd7_5.Text) + 5
                Else
                    txtDiscreteStart8_5.Text = strDiscreteStart8_5
                End If
                If strDiscreteEnd8_5 = "N/A" OrElse (Trim(strDiscreteEnd8_5) = "") Then
                    txtDiscreteEnd8_5.Text = CUInt(txtDiscreteStart8_5.Text) + 5
                Else
                    txtDiscreteEnd8_5.Text = strDiscreteEnd8_5
                End If
                If strDiscreteStart9_5 = "N/A" OrElse (Trim(strDiscreteStart9_5) = "") Then
                    txtDiscreteStart9_5.Text = CUInt(txtDiscreteEnd8_5.Text) + 5
                Else
                    txtDiscreteStart9_5.Text = strDiscreteStart9_5
                End If
                If strDiscreteEnd9_5 = "N/A" OrElse (Trim(strDiscreteEnd9_5) = "") Then
                    txtDiscreteEnd9_5.Text = CUInt(txtDiscreteStart9_5.Text) + 5
                Else
                    txtDiscreteEnd9_5.Text = strDiscreteEnd9_5
                End If
                ' With nine ranges, only the tenth pair stays hidden.
                txtDiscreteStart10_5.Text = "N/A"
                txtDiscreteEnd10_5.Text = "N/A"
            ' With ten ranges, every box is enabled and none is reset to "N/A", so the copy below
            ' writes all twenty slots.
            Case 10
                ' This is the only case with no "N/A" writes. Every box that showed "N/A" since an
                ' earlier hide gets a number again: its kept entry if there is one, otherwise a
                ' chained default.
                txtDiscreteStart1_5.Enabled = True
                txtDiscreteStart2_5.Enabled = True
                txtDiscreteStart3_5.Enabled = True
                txtDiscreteStart4_5.Enabled = True
                txtDiscreteStart5_5.Enabled = True
                txtDiscreteStart6_5.Enabled = True
                txtDiscreteStart7_5.Enabled = True
                txtDiscreteStart8_5.Enabled = True
                txtDiscreteStart9_5.Enabled = True
                txtDiscreteStart10_5.Enabled = True
                txtDiscreteEnd1_5.Enabled = True
                txtDiscreteEnd2_5.Enabled = True
                txtDiscreteEnd3_5.Enabled = True
                txtDiscreteEnd4_5.Enabled = True
                txtDiscreteEnd5_5.Enabled = True
                txtDiscreteEnd6_5.Enabled = True
                txtDiscreteEnd7_5.Enabled = True
                txtDiscreteEnd8_5.Enabled = True
                txtDiscreteEnd9_5.Enabled = True
                txtDiscreteEnd10_5.Enabled = True
                If strDiscreteStart1_5 = "N/A" OrElse (Trim(strDiscreteStart1_5) = "") Then
                    txtDiscreteStart1_5.Text = 10001
                Else
                    txtDiscreteStart1_5.Text = strDiscreteStart1_5
                End If
                If strDiscreteEnd1_5 = "N/A" OrElse (Trim(strDiscreteEnd1_5) = "") Then
                    txtDiscreteEnd1_5.Text = 10005
                Else
                    txtDiscreteEnd1_5.Text = strDiscreteEnd1_5
                End If
                If strDiscreteStart2_5 = "N/A" OrElse (Trim(strDiscreteStart2_5) = "") Then
                    txtDiscreteStart2_5.Text = CUInt(txtDiscreteEnd1_5.Text) + 5
                Else
                    txtDiscreteStart2_5.Text = strDiscreteStart2_5
                End If
                If strDiscreteEnd2_5 = "N/A" OrElse (Trim(strDiscreteEnd2_5) = "") Then
                    txtDiscreteEnd2_5.Text = CUInt(txtDiscreteStart2_5.Text) + 5
                Else
                    txtDiscreteEnd2_5.Text = strDiscreteEnd2_5
                End If
                If strDiscreteStart3_5 = "N/A" OrElse (Trim(strDiscreteStart3_5) = "") Then
                    txtDiscreteStart3_5.Text = CUInt(txtDiscreteEnd2_5.Text) + 5
                Else
                    txtDiscreteStart3_5.Text = strDiscreteStart3_5
                End If
                If strDiscreteEnd3_5 = "N/A" OrElse (Trim(strDiscreteEnd3_5) = "") Then
                    txtDiscreteEnd3_5.Text = CUInt(txtDiscreteStart3_5.Text) + 5
                Else
                    txtDiscreteEnd3_5.Text = strDiscreteEnd3_5
                End If
                If strDiscreteStart4_5 = "N/A" OrElse (Trim(strDiscreteStart4_5) = "") Then
                    txtDiscreteStart4_5.Text = CUInt(txtDiscreteEnd3_5.Text) + 5
                Else
                    txtDiscreteStart4_5.Text = strDiscreteStart4_5
                End If
                If strDiscreteEnd4_5 = "N/A" OrElse (Trim(strDiscreteEnd4_5) = "") Then
                    txtDiscreteEnd4_5.Text = CUInt(txtDiscreteStart4_5.Text) + 5
                Else
                    txtDiscreteEnd4_5.Text = strDiscreteEnd4_5
                End If
                If strDiscreteStart5_5 = "N/A" OrElse (Trim(strDiscreteStart5_5) = "") Then
                    txtDiscreteStart5_5.Text = CUInt(txtDiscreteEnd4_5.Text) + 5
                Else
                    txtDiscreteStart5_5.Text = strDiscreteStart5_5
                End If
                If strDiscreteEnd5_5 = "N/A" OrElse (Trim(strDiscreteEnd5_5) = "") Then
                    txtDiscreteEnd5_5.Text = CUInt(txtDiscreteStart5_5.Text) + 5
                Else
                    txtDiscreteEnd5_5.Text = strDiscreteEnd5_5
                End If
                If strDiscreteStart6_5 = "N/A" OrElse (Trim(strDiscreteStart6_5) = "") Then
                    txtDiscreteStart6_5.Text = CUInt(txtDiscreteEnd5_5.Text) + 5
                Else
                    txtDiscreteStart6_5.Text = strDiscreteStart6_5
                End If
                If strDiscreteEnd6_5 = "N/A" OrElse (Trim(strDiscreteEnd6_5) = "") Then
                    txtDiscreteEnd6_5.Text = CUInt(txtDiscreteStart6_5.Text) + 5
                Else
                    txtDiscreteEnd6_5.Text = strDiscreteEnd6_5
                End If
                If strDiscreteStart7_5 = "N/A" OrElse (Trim(strDiscreteStart7_5) = "") Then
                    txtDiscreteStart7_5.Text = CUInt(txtDiscreteEnd6_5.Text) + 5
                Else
                    txtDiscreteStart7_5.Text = strDiscreteStart7_5
                End If
                If strDiscreteEnd7_5 = "N/A" OrElse (Trim(strDiscreteEnd7_5) = "") Then
                    txtDiscreteEnd7_5.Text = CUInt(txtDiscreteStart7_5.Text) + 5
                Else
                    txtDiscreteEnd7_5.Text = strDiscreteEnd7_5
                End If
                If strDiscreteStart8_5 = "N/A" OrElse (Trim(strDiscreteStart8_5) = "") Then
                    txtDiscreteStart8_5.Text = CUInt(txtDiscreteEnd7_5.Text) + 5
                Else
                    txtDiscreteStart8_5.Text = strDiscreteStart8_5
                End If
                If strDiscreteEnd8_5 = "N/A" OrElse (Trim(strDiscreteEnd8_5) = "") Then
                    txtDiscreteEnd8_5.Text = CUInt(txtDiscreteStart8_5.Text) + 5
                Else
                    txtDiscreteEnd8_5.Text = strDiscreteEnd8_5
                End If
                If strDiscreteStart9_5 = "N/A" OrElse (Trim(strDiscreteStart9_5) = "") Then
                    txtDiscreteStart9_5.Text = CUInt(txtDiscreteEnd8_5.Text) + 5
                Else
                    txtDiscreteStart9_5.Text = strDiscreteStart9_5
                End If
                If strDiscreteEnd9_5 = "N/A" OrElse (Trim(strDiscreteEnd9_5) = "") Then
                    txtDiscreteEnd9_5.Text = CUInt(txtDiscreteStart9_5.Text) + 5
                Else
                    txtDiscreteEnd9_5.Text = strDiscreteEnd9_5
                End If
                ' Each of the eighteen chained boxes from start 2 to end 10 runs one CUInt on the
                ' box before it. Any of them can stop the handler part way, leaving the later
                ' boxes with their old text and the arrays untouched.
                If strDiscreteStart10_5 = "N/A" OrElse (Trim(strDiscreteStart10_5) = "") Then
                    ' The tenth start follows the ninth end; with all defaults that is 10085 plus
                    ' 5, or 10090.
                    txtDiscreteStart10_5.Text = CUInt(txtDiscreteEnd9_5.Text) + 5
                Else
                    txtDiscreteStart10_5.Text = strDiscreteStart10_5
                End If
                ' A kept start 10 with a missing end gives end 10 as that start plus five, so
                ' 10500 gives 10505, even when range 9 lies above it.
                If strDiscreteEnd10_5 = "N/A" OrElse (Trim(strDiscreteEnd10_5) = "") Then
                    ' With all defaults, this last end is 10095, the highest default any case
                    ' produces.
                    txtDiscreteEnd10_5.Text = CUInt(txtDiscreteStart10_5.Text) + 5
                Else
                    txtDiscreteEnd10_5.Text = strDiscreteEnd10_5
                End If
        End Select

        ' Copy the visible numbers into the address arrays, using slots 1 to 10 to match the range
        ' numbers. Boxes showing "N/A" are skipped, so the slots of ranges beyond the chosen count
        ' keep whatever number they last held, and lowering the count does not clear them. Slot 0
        ' is never written here.
        If txtDiscreteStart1_5.Text <> "N/A" Then SegDiscreteAddrStart_5(1) = CInt(txtDiscreteStart1_5.Text)
        ' CInt accepts the surrounding spaces a kept entry may carry. Empty text throws
        ' InvalidCastException, and a number above 2147483647 throws OverflowException.
        If txtDiscreteStart2_5.Text <> "N/A" Then SegDiscreteAddrStart_5(2) = CInt(txtDiscreteStart2_5.Text)
        If txtDiscreteStart3_5.Text <> "N/A" Then SegDiscreteAddrStart_5(3) = CInt(txtDiscreteStart3_5.Text)
        If txtDiscreteStart4_5.Text <> "N/A" Then SegDiscreteAddrStart_5(4) = CInt(txtDiscreteStart4_5.Text)
        If txtDiscreteStart5_5.Text <> "N/A" Then SegDiscreteAddrStart_5(5) = CInt(txtDiscreteStart5_5.Text)
        If txtDiscreteStart6_5.Text <> "N/A" Then SegDiscreteAddrStart_5(6) = CInt(txtDiscreteStart6_5.Text)
        If txtDiscreteStart7_5.Text <> "N/A" Then SegDiscreteAddrStart_5(7) = CInt(txtDiscreteStart7_5.Text)
        If txtDiscreteStart8_5.Text <> "N/A" Then SegDiscreteAddrStart_5(8) = CInt(txtDiscreteStart8_5.Text)
        If txtDiscreteStart9_5.Text <> "N/A" Then SegDiscreteAddrStart_5(9) = CInt(txtDiscreteStart9_5.Text)
        ' Index 10 is the highest slot written, so SegDiscreteAddrStart_5 needs an upper bound of
        ' at least 10 whenever box 10 holds a number, or this assignment throws
        ' IndexOutOfRangeException. The test also compares exact text, so a box holding "N/A" with
        ' extra spaces is not skipped and CInt throws on it.
        If txtDiscreteStart10_5.Text <> "N/A" Then SegDiscreteAddrStart_5(10) = CInt(txtDiscreteStart10_5.Text)
        ' End addresses follow the same rule as starts. Because all starts are copied first, a
        ' failing start box ends the handler before any end address is stored.
        If txtDiscreteEnd1_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(1) = CInt(txtDiscreteEnd1_5.Text)
        ' A failure part way leaves the arrays mixed. With count 3 and an end 2 that cannot be
        ' converted, all three starts and end 1 are stored, while slots 2 and 3 of
        ' SegDiscreteAddrEnd_5 keep their old values.
        If txtDiscreteEnd2_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(2) = CInt(txtDiscreteEnd2_5.Text)
        If txtDiscreteEnd3_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(3) = CInt(txtDiscreteEnd3_5.Text)
        If txtDiscreteEnd4_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(4) = CInt(txtDiscreteEnd4_5.Text)
        If txtDiscreteEnd5_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(5) = CInt(txtDiscreteEnd5_5.Text)
        If txtDiscreteEnd6_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(6) = CInt(txtDiscreteEnd6_5.Text)
        If txtDiscreteEnd7_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(7) = CInt(txtDiscreteEnd7_5.Text)
        If txtDiscreteEnd8_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(8) = CInt(txtDiscreteEnd8_5.Text)
        If txtDiscreteEnd9_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(9) = CInt(txtDiscreteEnd9_5.Text)
        ' Like the start array, SegDiscreteAddrEnd_5 must reach index 10 whenever end box 10 holds
        ' a number. With every range kept or defaulted, the ten slots end up holding 10005, 10015
        ' and so on up to 10095.
        If txtDiscreteEnd10_5.Text <> "N/A" Then SegDiscreteAddrEnd_5(10) = CInt(txtDiscreteEnd10_5.Text)
    End Sub


End Class
