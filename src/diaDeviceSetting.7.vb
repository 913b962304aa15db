Imports WSMBS

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the segment-count selection changes, including a change made from code. It
    ''' caches the current field texts, then enables and fills the first N start/end pairs, where N
    ''' is the selected index. The rest are disabled and set to "N/A", and finally the shown
    ''' addresses are copied into the write-address arrays. Every call rebuilds all twenty fields,
    ''' so the result depends only on the selected count and the cached values.
    ''' </summary>
    Private Sub cmbQTYHoldingReg_1to4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQTYHoldingReg_1to4.SelectedIndexChanged
        ' These Static locals belong to this form instance and keep their values between calls.
        ' Each one holds the last text its field showed other than "N/A". That is how a segment
        ' gets the user's own address back after the count is lowered and then raised again. With
        ' a plain Dim they would reset to "N/A" on every selection change, and every reappearing
        ' segment would fall back to its default. The "N/A" starting value means the first fill
        ' always uses the defaults.
        Static lastStart1 As String = "N/A"
        ' lastEnd1 is read only by the end 1 fill blocks. The default for start 2 is chained from
        ' the text of the end 1 field, not from this cache, so whichever of the kept value or
        ' 40005 lands in that field is what segment 2 builds on.
        Static lastEnd1 As String = "N/A"
        Static lastStart2 As String = "N/A"
        ' These locals are Static inside an instance method, so every new instance of the dialog
        ' gets its own set starting at "N/A". Nothing kept in one instance carries over to
        ' another.
        Static lastEnd2 As String = "N/A"
        Static lastStart3 As String = "N/A"
        Static lastEnd3 As String = "N/A"
        Static lastStart4 As String = "N/A"
        Static lastEnd4 As String = "N/A"
        ' lastStart5 is read only in Cases 5 to 10. A start 5 kept while five segments were shown
        ' comes back when any count from five to ten is chosen later, and every smaller count
        ' ignores it.
        Static lastStart5 As String = "N/A"
        Static lastEnd5 As String = "N/A"
        Static lastStart6 As String = "N/A"
        Static lastEnd6 As String = "N/A"
        Static lastStart7 As String = "N/A"
        Static lastEnd7 As String = "N/A"
        ' lastStart8 and lastEnd8 are read only in Cases 8, 9 and 10.
        Static lastStart8 As String = "N/A"
        Static lastEnd8 As String = "N/A"
        Static lastStart9 As String = "N/A"
        Static lastEnd9 As String = "N/A"
        Static lastStart10 As String = "N/A"
        ' lastEnd10 is read only in Case 10. A completed pass through any of Cases 0 to 9 leaves
        ' "N/A" in the end 10 field, so this cache is refreshed only when that field still shows
        ' an address from a pass through Case 10.
        Static lastEnd10 As String = "N/A"


        ' This capture has to run before the Select Case below, because every case overwrites the
        ' hidden fields with "N/A". Capturing afterwards would lose the values of segments the
        ' user has just switched off. A field showing "N/A" leaves its cached value alone. A field
        ' the user emptied stores an empty string, which the cases treat like "N/A" and replace
        ' with a default. Text that CUInt cannot convert stores an empty string too.
        lastStart1 = CapturedAddressText(txtHoldingStart1_1to4.Text, lastStart1)
        ' None of these captures reads another field or another cache, so their order among
        ' themselves has no effect. Each one compares only its own field with "N/A" and falls back
        ' on its own previous value.
        lastStart2 = CapturedAddressText(txtHoldingStart2_1to4.Text, lastStart2)
        lastStart3 = CapturedAddressText(txtHoldingStart3_1to4.Text, lastStart3)
        lastStart4 = CapturedAddressText(txtHoldingStart4_1to4.Text, lastStart4)
        lastStart5 = CapturedAddressText(txtHoldingStart5_1to4.Text, lastStart5)
        ' A shown field is captured whether its text came from the user or from a default. With
        ' six segments shown and nothing typed, lastStart6 becomes "40050" here. From then on
        ' segment 6 is treated as kept and no longer follows the chain.
        lastStart6 = CapturedAddressText(txtHoldingStart6_1to4.Text, lastStart6)
        lastStart7 = CapturedAddressText(txtHoldingStart7_1to4.Text, lastStart7)
        lastStart8 = CapturedAddressText(txtHoldingStart8_1to4.Text, lastStart8)
        lastStart9 = CapturedAddressText(txtHoldingStart9_1to4.Text, lastStart9)
        ' Start 10 shows an address only after a pass through Case 10, so this line refreshes
        ' lastStart10 only while the field still holds what that pass left there.
        lastStart10 = CapturedAddressText(txtHoldingStart10_1to4.Text, lastStart10)



        ' End fields follow the same rule: only text other than "N/A" replaces the cached value,
        ' so an end address survives while its segment is hidden.
        lastEnd1 = CapturedAddressText(txtHoldingEnd1_1to4.Text, lastEnd1)
        ' Starts and ends are cached separately, so a segment can keep a typed end while its start
        ' still takes the chained default, or the reverse. For example, with start 3 never shown
        ' and end 3 kept as 40500, Case 3 shows start 3 as end 2 plus 5 and end 3 as 40500.
        lastEnd2 = CapturedAddressText(txtHoldingEnd2_1to4.Text, lastEnd2)
        lastEnd3 = CapturedAddressText(txtHoldingEnd3_1to4.Text, lastEnd3)
        lastEnd4 = CapturedAddressText(txtHoldingEnd4_1to4.Text, lastEnd4)
        lastEnd5 = CapturedAddressText(txtHoldingEnd5_1to4.Text, lastEnd5)
        ' Suppose seven segments are shown and the user changes end 5 to 40300. lastEnd5 becomes
        ' "40300" here, but start 6 is captured in the same call from its shown text. Segment 6
        ' therefore does not move to 40305 when the count changes.
        lastEnd6 = CapturedAddressText(txtHoldingEnd6_1to4.Text, lastEnd6)
        lastEnd7 = CapturedAddressText(txtHoldingEnd7_1to4.Text, lastEnd7)
        lastEnd8 = CapturedAddressText(txtHoldingEnd8_1to4.Text, lastEnd8)
        lastEnd9 = CapturedAddressText(txtHoldingEnd9_1to4.Text, lastEnd9)
        ' End 10 behaves like start 10. A completed pass through any of Cases 0 to 9 leaves "N/A"
        ' in the field, so lastEnd10 then keeps what it held.
        lastEnd10 = CapturedAddressText(txtHoldingEnd10_1to4.Text, lastEnd10)
        ' SelectedIndex is used directly as the number of active segments, so the list must hold
        ' the counts 0 to 10 in that order. With no selection (-1) no case matches. The fields
        ' then keep their text and enabled state, but the capture above and the array writes below
        ' still run.
        Select Case cmbQTYHoldingReg_1to4.SelectedIndex
            ' With zero segments every field is disabled and shows "N/A". The cached values above
            ' are not cleared, so choosing a count again restores the addresses entered earlier.
            ' The write-address arrays are left untouched because every field now reads "N/A".
            Case 0
                ' A disabled text box cannot be edited by the user. While a segment is hidden its
                ' field keeps the "N/A" written below, and the next capture leaves that segment's
                ' cache as it was.
                txtHoldingStart1_1to4.Enabled = False
                txtHoldingStart2_1to4.Enabled = False
                txtHoldingStart3_1to4.Enabled = False
                txtHoldingStart4_1to4.Enabled = False
                txtHoldingStart5_1to4.Enabled = False
                txtHoldingStart6_1to4.Enabled = False
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                ' Disabling the ends along with the starts means no hidden segment has an editable
                ' half.
                txtHoldingEnd1_1to4.Enabled = False
                txtHoldingEnd2_1to4.Enabled = False
                txtHoldingEnd3_1to4.Enabled = False
                txtHoldingEnd4_1to4.Enabled = False
                txtHoldingEnd5_1to4.Enabled = False
                txtHoldingEnd6_1to4.Enabled = False
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False

                ' Worked example: if four segments were shown with default values before this
                ' change, the capture has just stored 40001, 40010, 40020 and 40030 as starts 1 to
                ' 4. Choosing four again brings back exactly those values.
                txtHoldingStart1_1to4.Text = "N/A"
                txtHoldingStart2_1to4.Text = "N/A"
                txtHoldingStart3_1to4.Text = "N/A"
                txtHoldingStart4_1to4.Text = "N/A"
                txtHoldingStart5_1to4.Text = "N/A"
                txtHoldingStart6_1to4.Text = "N/A"
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                ' After this case SegWriteAddrEnd_1to4 still holds the ends from the last count
                ' above zero. For instance, index 1 keeps 40005 if one default segment was shown
                ' before.
                txtHoldingEnd1_1to4.Text = "N/A"
                txtHoldingEnd2_1to4.Text = "N/A"
                txtHoldingEnd3_1to4.Text = "N/A"
                txtHoldingEnd4_1to4.Text = "N/A"
                txtHoldingEnd5_1to4.Text = "N/A"
                txtHoldingEnd6_1to4.Text = "N/A"
                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Each case from here on follows the same pattern. It enables the first N start/end
            ' pairs, fills them from the cache or the default chain in order from 1 to N, and sets
            ' the rest to "N/A" and disabled. To change what one count shows, edit its enable
            ' lines, fill blocks and "N/A" lines together.
            Case 1
                ' Case 1 never calls CUInt. Start 1 and end 1 come from their own caches or from
                ' fixed texts, so nothing inside this case can throw. The CInt conversions after
                ' End Select still run on whatever the two fields hold.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = False
                txtHoldingStart3_1to4.Enabled = False
                txtHoldingStart4_1to4.Enabled = False
                txtHoldingStart5_1to4.Enabled = False
                txtHoldingStart6_1to4.Enabled = False
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = False
                txtHoldingEnd3_1to4.Enabled = False
                txtHoldingEnd4_1to4.Enabled = False
                ' In Case 1 only pair 1 is editable. The capture on the next call can therefore
                ' refresh only lastStart1 and lastEnd1 from user edits, and the other eighteen
                ' caches keep what they held.
                txtHoldingEnd5_1to4.Enabled = False
                txtHoldingEnd6_1to4.Enabled = False
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False
                ' An empty or whitespace-only cached value counts as unset, the same as "N/A". A
                ' cleared field therefore gets its default back on the next count change instead
                ' of staying blank.
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    ' No computed default reads the start 1 field, so changing this literal moves
                    ' only start 1. The same literal is repeated in Cases 1 to 10, and all ten
                    ' copies must change together, or segment 1 will default differently depending
                    ' on the count.
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    ' The cached text goes back into the field unconverted. The first numeric
                    ' conversion of start 1 in this handler is the CInt after End Select.
                    txtHoldingStart1_1to4.Text = lastStart1
                End If
                ' Hidden fields are set to "N/A" so the array writes at the end skip them. On the
                ' next call the capture also leaves their cached values untouched.
                txtHoldingStart2_1to4.Text = "N/A"
                ' Nothing in Case 1 reads the hidden fields, so writing them between the start 1
                ' and end 1 blocks has no effect on the result.
                txtHoldingStart3_1to4.Text = "N/A"
                txtHoldingStart4_1to4.Text = "N/A"
                txtHoldingStart5_1to4.Text = "N/A"
                txtHoldingStart6_1to4.Text = "N/A"
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                ' By default segment 1 runs from 40001 to 40005, four apart. Every later default
                ' start is the previous end plus 5, and its end is that start plus 5.
                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    ' Every computed default chains from this value. For k of 2 or more, default
                    ' start k is this end plus 5 plus 10 times (k minus 2), and default end k is
                    ' this end plus 10 times (k minus 1). With "40105" here, start 2 would default
                    ' to 40110 and end 10 to 40195. Like 40001, this literal is repeated in each
                    ' case from 1 to 10.
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    ' A kept end 1 replaces the default here. In Cases 2 to 10 it also shifts the
                    ' default of every later segment whose own caches are unset.
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                txtHoldingEnd2_1to4.Text = "N/A"
                txtHoldingEnd3_1to4.Text = "N/A"
                txtHoldingEnd4_1to4.Text = "N/A"
                txtHoldingEnd5_1to4.Text = "N/A"
                txtHoldingEnd6_1to4.Text = "N/A"
                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' With two segments, segment 1 is filled first because the default start of segment 2
            ' reads the text of end 1.
            Case 2
                ' The Enabled flags are set before any text. If a CUInt below throws, the handler
                ' exits with the fields already enabled or disabled for the new count while some
                ' still show the previous count's text, and the array writes after End Select do
                ' not run.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = False
                txtHoldingStart4_1to4.Enabled = False
                txtHoldingStart5_1to4.Enabled = False
                txtHoldingStart6_1to4.Enabled = False
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = False
                txtHoldingEnd4_1to4.Enabled = False
                txtHoldingEnd5_1to4.Enabled = False
                txtHoldingEnd6_1to4.Enabled = False
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False

                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If


                ' Under Visual Basic string rules, a cache holding Nothing compares equal to "",
                ' and Trim returns "" for it. Such a value would also take the default.
                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                ' Defaults chain from the field text set a moment ago, not from a fixed table, so
                ' this block must follow the end 1 block. With nothing kept, end 1 is 40005 and
                ' start 2 becomes 40010. If the user kept end 1 as 40100, start 2 becomes 40105.
                ' The text read here must parse as an unsigned whole number, or CUInt throws and
                ' the remaining fields of this case are left as they were.
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    ' Defaults are captured like typed values. Say two segments were shown with
                    ' defaults and the user then types 40100 into end 1. The next change to three
                    ' captures start 2 as 40010, so start 2 stays 40010, end 2 stays 40015 and
                    ' start 3 defaults to 40020. The chain only reaches segments whose caches are
                    ' still unset.
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    ' A kept start 2 is used as cached even if end 1 has moved past it. Nothing
                    ' here compares the two, so segments can overlap or leave gaps.
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                ' End 2 comes from start 2 as it now stands, whether that value was kept or
                ' defaulted. Without kept values each later segment is 40010 to 40015, then 40020
                ' to 40025, and so on.
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    ' CUInt reads the start 2 field just written. With start 2 kept as 40200 and
                    ' end 2 unset, end 2 becomes 40205.
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                ' The chain in this case never reads fields 3 to 10, so these "N/A" writes give
                ' the same result before or after the filled blocks. What must stay in place is
                ' that start 2 follows end 1 and end 2 follows start 2.
                txtHoldingStart3_1to4.Text = "N/A"
                txtHoldingStart4_1to4.Text = "N/A"
                txtHoldingStart5_1to4.Text = "N/A"
                txtHoldingStart6_1to4.Text = "N/A"
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd3_1to4.Text = "N/A"
                txtHoldingEnd4_1to4.Text = "N/A"
                txtHoldingEnd5_1to4.Text = "N/A"
                txtHoldingEnd6_1to4.Text = "N/A"
                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Three segments. The defaults without kept values are 40001–40005, 40010–40015 and
            ' 40020–40025.
            Case 3
                ' Raising the count from 1 straight to 3 fills segments 2 and 3 from the chain
                ' when their caches are unset. With end 1 at 40005 that gives 40010 to 40015 and
                ' 40020 to 40025.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = False
                txtHoldingStart5_1to4.Enabled = False
                txtHoldingStart6_1to4.Enabled = False
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = False
                txtHoldingEnd5_1to4.Enabled = False
                txtHoldingEnd6_1to4.Enabled = False
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False

                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    ' CUInt gives a UInteger, and adding the Integer 5 widens both to Long, so
                    ' this sum does not overflow even for a kept end near the UInteger maximum. A
                    ' value above 2147483647 built here still makes the CInt after End Select
                    ' throw OverflowException.
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                ' Start 3 reads end 2 as set just above. Moving these blocks out of order would
                ' read text from a previous pass or "N/A", and CUInt throws on "N/A".
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    ' With end 2 kept as 40300 and segment 3 still unset, start 3 becomes 40305
                    ' and end 3 becomes 40310.
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If
                ' Segments 4 to 10 are hidden even when their caches hold addresses. Nothing from
                ' those caches reaches the arrays until a count that shows them is chosen.
                txtHoldingStart4_1to4.Text = "N/A"
                txtHoldingStart5_1to4.Text = "N/A"
                txtHoldingStart6_1to4.Text = "N/A"
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd4_1to4.Text = "N/A"
                txtHoldingEnd5_1to4.Text = "N/A"
                txtHoldingEnd6_1to4.Text = "N/A"
                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Four segments. Segment 4 defaults to 40030 to 40035.
            Case 4
                ' Case 4 repeats the Case 3 blocks for segments 1 to 3 word for word and adds
                ' segment 4. A change to how one step of the chain is computed must be made in
                ' every case that contains that step.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = False
                txtHoldingStart6_1to4.Enabled = False
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = False
                txtHoldingEnd6_1to4.Enabled = False
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    ' With every cache unset, the chain in this case gives 40005 for end 1, 40010
                    ' and 40015 for segment 2, 40020 and 40025 for segment 3, and 40030 and 40035
                    ' for segment 4. Each value is read back from the field written just before
                    ' it.
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                ' Start 4 reads end 3 from the block above, so a kept end 3 moves the default for
                ' segment 4 with it.
                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    ' CUInt throws InvalidCastException on text it cannot read as a number and
                    ' OverflowException on a negative number. Either way segment 4 and the hidden
                    ' fields keep the text they had before this call, and the arrays are not
                    ' updated.
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                txtHoldingStart5_1to4.Text = "N/A"
                txtHoldingStart6_1to4.Text = "N/A"
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd5_1to4.Text = "N/A"
                txtHoldingEnd6_1to4.Text = "N/A"
                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Five segments. Segment 5 defaults to 40040 to 40045.
            Case 5
                ' If the count jumps from 1 to 5, segments 2 to 5 were hidden in the previous
                ' pass, so their caches hold only what earlier passes stored. Any of them never
                ' shown take chained defaults from end 1, giving 40010 to 40045 when end 1 is
                ' 40005.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = True
                txtHoldingStart6_1to4.Enabled = False
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = True
                txtHoldingEnd6_1to4.Enabled = False
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    ' The blocks for segments 1 to 4 here match Case 4. Only the segment 5 pair
                    ' and the shorter hidden set differ.
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" OrElse (Trim(lastStart5) = "") Then
                    ' Start 5 reads end 4 as written just above. A kept end 4 of 40400, with
                    ' segment 5 never shown, gives start 5 40405 and end 5 40410.
                    txtHoldingStart5_1to4.Text = CStr(CUInt(txtHoldingEnd4_1to4.Text) + 5)
                Else
                    txtHoldingStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" OrElse (Trim(lastEnd5) = "") Then
                    txtHoldingEnd5_1to4.Text = CStr(CUInt(txtHoldingStart5_1to4.Text) + 5)
                Else
                    txtHoldingEnd5_1to4.Text = lastEnd5
                End If
                txtHoldingStart6_1to4.Text = "N/A"
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd6_1to4.Text = "N/A"
                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Six segments. Segment 6 defaults to 40050 to 40055.
            Case 6
                ' Lowering the count from 8 to 6 captures pairs 7 and 8 at the top of this call,
                ' before this case hides them. Raising it back to 8 then shows those pairs as they
                ' were instead of recomputing them.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = True
                txtHoldingStart6_1to4.Enabled = True
                txtHoldingStart7_1to4.Enabled = False
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = True
                txtHoldingEnd6_1to4.Enabled = True
                txtHoldingEnd7_1to4.Enabled = False
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" OrElse (Trim(lastStart5) = "") Then
                    txtHoldingStart5_1to4.Text = CStr(CUInt(txtHoldingEnd4_1to4.Text) + 5)
                Else
                    txtHoldingStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" OrElse (Trim(lastEnd5) = "") Then
                    txtHoldingEnd5_1to4.Text = CStr(CUInt(txtHoldingStart5_1to4.Text) + 5)
                Else
                    txtHoldingEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" OrElse (Trim(lastStart6) = "") Then
                    ' With end 5 kept as 40090 and segment 6 never shown, start 6 becomes 40095
                    ' and end 6 becomes 40100.
                    txtHoldingStart6_1to4.Text = CStr(CUInt(txtHoldingEnd5_1to4.Text) + 5)
                Else
                    txtHoldingStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" OrElse (Trim(lastEnd6) = "") Then
                    txtHoldingEnd6_1to4.Text = CStr(CUInt(txtHoldingStart6_1to4.Text) + 5)
                Else
                    txtHoldingEnd6_1to4.Text = lastEnd6
                End If
                txtHoldingStart7_1to4.Text = "N/A"
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd7_1to4.Text = "N/A"
                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Seven segments. Segment 7 defaults to 40060 to 40065.
            Case 7
                ' Each case rewrites the Enabled flag of all twenty fields. After a completed call
                ' the enabled state depends only on the selected count, not on the count shown
                ' before.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = True
                txtHoldingStart6_1to4.Enabled = True
                txtHoldingStart7_1to4.Enabled = True
                txtHoldingStart8_1to4.Enabled = False
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = True
                txtHoldingEnd6_1to4.Enabled = True
                txtHoldingEnd7_1to4.Enabled = True
                txtHoldingEnd8_1to4.Enabled = False
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" OrElse (Trim(lastStart5) = "") Then
                    txtHoldingStart5_1to4.Text = CStr(CUInt(txtHoldingEnd4_1to4.Text) + 5)
                Else
                    txtHoldingStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" OrElse (Trim(lastEnd5) = "") Then
                    txtHoldingEnd5_1to4.Text = CStr(CUInt(txtHoldingStart5_1to4.Text) + 5)
                Else
                    txtHoldingEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" OrElse (Trim(lastStart6) = "") Then
                    txtHoldingStart6_1to4.Text = CStr(CUInt(txtHoldingEnd5_1to4.Text) + 5)
                Else
                    txtHoldingStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" OrElse (Trim(lastEnd6) = "") Then
                    txtHoldingEnd6_1to4.Text = CStr(CUInt(txtHoldingStart6_1to4.Text) + 5)
                Else
                    txtHoldingEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" OrElse (Trim(lastStart7) = "") Then
                    ' If only end 6 is kept, say as 40600, start 7 becomes 40605 and end 7 becomes
                    ' 40610. A kept start 7 ignores end 6 entirely.
                    txtHoldingStart7_1to4.Text = CStr(CUInt(txtHoldingEnd6_1to4.Text) + 5)
                Else
                    txtHoldingStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" OrElse (Trim(lastEnd7) = "") Then
                    txtHoldingEnd7_1to4.Text = CStr(CUInt(txtHoldingStart7_1to4.Text) + 5)
                Else
                    txtHoldingEnd7_1to4.Text = lastEnd7
                End If
                txtHoldingStart8_1to4.Text = "N/A"
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd8_1to4.Text = "N/A"
                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Eight segments. Segment 8 defaults to 40070 to 40075.
            Case 8
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = True
                txtHoldingStart6_1to4.Enabled = True
                txtHoldingStart7_1to4.Enabled = True
                txtHoldingStart8_1to4.Enabled = True
                txtHoldingStart9_1to4.Enabled = False
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = True
                txtHoldingEnd6_1to4.Enabled = True
                txtHoldingEnd7_1to4.Enabled = True
                txtHoldingEnd8_1to4.Enabled = True
                txtHoldingEnd9_1to4.Enabled = False
                txtHoldingEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" OrElse (Trim(lastStart5) = "") Then
                    txtHoldingStart5_1to4.Text = CStr(CUInt(txtHoldingEnd4_1to4.Text) + 5)
                Else
                    txtHoldingStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" OrElse (Trim(lastEnd5) = "") Then
                    txtHoldingEnd5_1to4.Text = CStr(CUInt(txtHoldingStart5_1to4.Text) + 5)
                Else
                    txtHoldingEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" OrElse (Trim(lastStart6) = "") Then
                    txtHoldingStart6_1to4.Text = CStr(CUInt(txtHoldingEnd5_1to4.Text) + 5)
                Else
                    txtHoldingStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" OrElse (Trim(lastEnd6) = "") Then
                    txtHoldingEnd6_1to4.Text = CStr(CUInt(txtHoldingStart6_1to4.Text) + 5)
                Else
                    txtHoldingEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" OrElse (Trim(lastStart7) = "") Then
                    txtHoldingStart7_1to4.Text = CStr(CUInt(txtHoldingEnd6_1to4.Text) + 5)
                Else
                    txtHoldingStart7_1to4.Text = lastStart7
                End If
                ' An empty or blank cached end 7 counts as unset. End 7 is then recomputed from
                ' start 7, and start 8 chains from that new value, not from whatever end 7 showed
                ' before.
                If lastEnd7 = "N/A" OrElse (Trim(lastEnd7) = "") Then
                    txtHoldingEnd7_1to4.Text = CStr(CUInt(txtHoldingStart7_1to4.Text) + 5)
                Else
                    txtHoldingEnd7_1to4.Text = lastEnd7
                End If
                If lastStart8 = "N/A" OrElse (Trim(lastStart8) = "") Then
                    ' With only start 7 kept, as 40500, end 7 defaults to 40505, start 8 to 40510
                    ' and end 8 to 40515.
                    txtHoldingStart8_1to4.Text = CStr(CUInt(txtHoldingEnd7_1to4.Text) + 5)
                Else
                    txtHoldingStart8_1to4.Text = lastStart8
                End If
                If lastEnd8 = "N/A" OrElse (Trim(lastEnd8) = "") Then
                    txtHoldingEnd8_1to4.Text = CStr(CUInt(txtHoldingStart8_1to4.Text) + 5)
                Else
                    txtHoldingEnd8_1to4.Text = lastEnd8
                End If
                ' Only pairs 9 and 10 are hidden here. Their caches, if filled while nine or ten
                ' segments were shown, stay for the next time those counts are chosen.
                txtHoldingStart9_1to4.Text = "N/A"
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd9_1to4.Text = "N/A"
                txtHoldingEnd10_1to4.Text = "N/A"
            ' Nine segments. Segment 9 defaults to 40080 to 40085, and segment 10 stays hidden.
            Case 9
                ' When no cache is set, Case 9 makes sixteen CUInt calls, one for each start and
                ' end from segment 2 to 9. The first one that throws ends the handler at that
                ' segment, and later fields keep their previous text.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = True
                txtHoldingStart6_1to4.Enabled = True
                txtHoldingStart7_1to4.Enabled = True
                txtHoldingStart8_1to4.Enabled = True
                txtHoldingStart9_1to4.Enabled = True
                txtHoldingStart10_1to4.Enabled = False

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = True
                txtHoldingEnd6_1to4.Enabled = True
                txtHoldingEnd7_1to4.Enabled = True
                txtHoldingEnd8_1to4.Enabled = True
                txtHoldingEnd9_1to4.Enabled = True
                txtHoldingEnd10_1to4.Enabled = False
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" OrElse (Trim(lastStart5) = "") Then
                    txtHoldingStart5_1to4.Text = CStr(CUInt(txtHoldingEnd4_1to4.Text) + 5)
                Else
                    txtHoldingStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" OrElse (Trim(lastEnd5) = "") Then
                    txtHoldingEnd5_1to4.Text = CStr(CUInt(txtHoldingStart5_1to4.Text) + 5)
                Else
                    txtHoldingEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" OrElse (Trim(lastStart6) = "") Then
                    txtHoldingStart6_1to4.Text = CStr(CUInt(txtHoldingEnd5_1to4.Text) + 5)
                Else
                    txtHoldingStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" OrElse (Trim(lastEnd6) = "") Then
                    txtHoldingEnd6_1to4.Text = CStr(CUInt(txtHoldingStart6_1to4.Text) + 5)
                Else
                    txtHoldingEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" OrElse (Trim(lastStart7) = "") Then
                    txtHoldingStart7_1to4.Text = CStr(CUInt(txtHoldingEnd6_1to4.Text) + 5)
                Else
                    txtHoldingStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" OrElse (Trim(lastEnd7) = "") Then
                    txtHoldingEnd7_1to4.Text = CStr(CUInt(txtHoldingStart7_1to4.Text) + 5)
                Else
                    txtHoldingEnd7_1to4.Text = lastEnd7
                End If
                If lastStart8 = "N/A" OrElse (Trim(lastStart8) = "") Then
                    txtHoldingStart8_1to4.Text = CStr(CUInt(txtHoldingEnd7_1to4.Text) + 5)
                Else
                    txtHoldingStart8_1to4.Text = lastStart8
                End If
                If lastEnd8 = "N/A" OrElse (Trim(lastEnd8) = "") Then
                    txtHoldingEnd8_1to4.Text = CStr(CUInt(txtHoldingStart8_1to4.Text) + 5)
                Else
                    txtHoldingEnd8_1to4.Text = lastEnd8
                End If
                If lastStart9 = "N/A" OrElse (Trim(lastStart9) = "") Then
                    ' With start 8 and end 8 kept as 41000 and 41010 and segment 9 unset, start 9
                    ' becomes 41015 and end 9 becomes 41020.
                    txtHoldingStart9_1to4.Text = CStr(CUInt(txtHoldingEnd8_1to4.Text) + 5)
                Else
                    txtHoldingStart9_1to4.Text = lastStart9
                End If
                If lastEnd9 = "N/A" OrElse (Trim(lastEnd9) = "") Then
                    txtHoldingEnd9_1to4.Text = CStr(CUInt(txtHoldingStart9_1to4.Text) + 5)
                Else
                    txtHoldingEnd9_1to4.Text = lastEnd9
                End If
                ' Only segment 10 is hidden here. Its cached start and end remain for when ten
                ' segments are chosen.
                txtHoldingStart10_1to4.Text = "N/A"

                txtHoldingEnd10_1to4.Text = "N/A"
            ' Ten segments, with every field enabled. Without kept values, start k is 40000 + 10 ×
            ' (k − 1) for k from 2 up, and end k is start k + 5. Segment 10 therefore defaults to
            ' 40090 to 40095.
            Case 10
                ' Case 10 is the only case that reads lastStart10 and lastEnd10, and the only one
                ' that puts an address into the segment 10 fields. Index 10 of the write arrays is
                ' updated only while those fields show an address.
                txtHoldingStart1_1to4.Enabled = True
                txtHoldingStart2_1to4.Enabled = True
                txtHoldingStart3_1to4.Enabled = True
                txtHoldingStart4_1to4.Enabled = True
                txtHoldingStart5_1to4.Enabled = True
                txtHoldingStart6_1to4.Enabled = True
                txtHoldingStart7_1to4.Enabled = True
                txtHoldingStart8_1to4.Enabled = True
                txtHoldingStart9_1to4.Enabled = True
                txtHoldingStart10_1to4.Enabled = True

                txtHoldingEnd1_1to4.Enabled = True
                txtHoldingEnd2_1to4.Enabled = True
                txtHoldingEnd3_1to4.Enabled = True
                txtHoldingEnd4_1to4.Enabled = True
                txtHoldingEnd5_1to4.Enabled = True
                txtHoldingEnd6_1to4.Enabled = True
                txtHoldingEnd7_1to4.Enabled = True
                txtHoldingEnd8_1to4.Enabled = True
                txtHoldingEnd9_1to4.Enabled = True
                txtHoldingEnd10_1to4.Enabled = True
                ' The twenty fields are filled in order from segment 1 to segment 10. Each
                ' computed value reads only the field written just before it: start k reads end k
                ' minus 1, and end k reads start k.
                If lastStart1 = "N/A" OrElse (Trim(lastStart1) = "") Then
                    txtHoldingStart1_1to4.Text = "40001"
                Else
                    txtHoldingStart1_1to4.Text = lastStart1
                End If

                If lastEnd1 = "N/A" OrElse (Trim(lastEnd1) = "") Then
                    txtHoldingEnd1_1to4.Text = "40005"
                Else
                    txtHoldingEnd1_1to4.Text = lastEnd1
                End If
                ' With no cache set, this case makes eighteen CUInt calls, one for each start and
                ' end from segment 2 to 10. The first non-numeric or negative value stops the fill
                ' at that point.
                If lastStart2 = "N/A" OrElse (Trim(lastStart2) = "") Then
                    txtHoldingStart2_1to4.Text = CStr(CUInt(txtHoldingEnd1_1to4.Text) + 5)
                Else
                    txtHoldingStart2_1to4.Text = lastStart2
                End If
                If lastEnd2 = "N/A" OrElse (Trim(lastEnd2) = "") Then
                    txtHoldingEnd2_1to4.Text = CStr(CUInt(txtHoldingStart2_1to4.Text) + 5)
                Else
                    txtHoldingEnd2_1to4.Text = lastEnd2
                End If
                If lastStart3 = "N/A" OrElse (Trim(lastStart3) = "") Then
                    txtHoldingStart3_1to4.Text = CStr(CUInt(txtHoldingEnd2_1to4.Text) + 5)
                Else
                    txtHoldingStart3_1to4.Text = lastStart3
                End If
                If lastEnd3 = "N/A" OrElse (Trim(lastEnd3) = "") Then
                    txtHoldingEnd3_1to4.Text = CStr(CUInt(txtHoldingStart3_1to4.Text) + 5)
                Else
                    txtHoldingEnd3_1to4.Text = lastEnd3
                End If

                If lastStart4 = "N/A" OrElse (Trim(lastStart4) = "") Then
                    txtHoldingStart4_1to4.Text = CStr(CUInt(txtHoldingEnd3_1to4.Text) + 5)
                Else
                    txtHoldingStart4_1to4.Text = lastStart4
                End If
                If lastEnd4 = "N/A" OrElse (Trim(lastEnd4) = "") Then
                    txtHoldingEnd4_1to4.Text = CStr(CUInt(txtHoldingStart4_1to4.Text) + 5)
                Else
                    txtHoldingEnd4_1to4.Text = lastEnd4
                End If
                If lastStart5 = "N/A" OrElse (Trim(lastStart5) = "") Then
                    txtHoldingStart5_1to4.Text = CStr(CUInt(txtHoldingEnd4_1to4.Text) + 5)
                Else
                    txtHoldingStart5_1to4.Text = lastStart5
                End If
                If lastEnd5 = "N/A" OrElse (Trim(lastEnd5) = "") Then
                    txtHoldingEnd5_1to4.Text = CStr(CUInt(txtHoldingStart5_1to4.Text) + 5)
                Else
                    txtHoldingEnd5_1to4.Text = lastEnd5
                End If
                If lastStart6 = "N/A" OrElse (Trim(lastStart6) = "") Then
                    txtHoldingStart6_1to4.Text = CStr(CUInt(txtHoldingEnd5_1to4.Text) + 5)
                Else
                    txtHoldingStart6_1to4.Text = lastStart6
                End If
                If lastEnd6 = "N/A" OrElse (Trim(lastEnd6) = "") Then
                    txtHoldingEnd6_1to4.Text = CStr(CUInt(txtHoldingStart6_1to4.Text) + 5)
                Else
                    txtHoldingEnd6_1to4.Text = lastEnd6
                End If
                If lastStart7 = "N/A" OrElse (Trim(lastStart7) = "") Then
                    txtHoldingStart7_1to4.Text = CStr(CUInt(txtHoldingEnd6_1to4.Text) + 5)
                Else
                    txtHoldingStart7_1to4.Text = lastStart7
                End If
                If lastEnd7 = "N/A" OrElse (Trim(lastEnd7) = "") Then
                    txtHoldingEnd7_1to4.Text = CStr(CUInt(txtHoldingStart7_1to4.Text) + 5)
                Else
                    txtHoldingEnd7_1to4.Text = lastEnd7
                End If
                If lastStart8 = "N/A" OrElse (Trim(lastStart8) = "") Then
                    txtHoldingStart8_1to4.Text = CStr(CUInt(txtHoldingEnd7_1to4.Text) + 5)
                Else
                    txtHoldingStart8_1to4.Text = lastStart8
                End If
                If lastEnd8 = "N/A" OrElse (Trim(lastEnd8) = "") Then
                    txtHoldingEnd8_1to4.Text = CStr(CUInt(txtHoldingStart8_1to4.Text) + 5)
                Else
                    txtHoldingEnd8_1to4.Text = lastEnd8
                End If
                If lastStart9 = "N/A" OrElse (Trim(lastStart9) = "") Then
                    ' With all caches unset, end 8 is 40075 by this point, so start 9 comes to
                    ' 40080 and end 9 to 40085.
                    txtHoldingStart9_1to4.Text = CStr(CUInt(txtHoldingEnd8_1to4.Text) + 5)
                Else
                    txtHoldingStart9_1to4.Text = lastStart9
                End If
                If lastEnd9 = "N/A" OrElse (Trim(lastEnd9) = "") Then
                    txtHoldingEnd9_1to4.Text = CStr(CUInt(txtHoldingStart9_1to4.Text) + 5)
                Else
                    txtHoldingEnd9_1to4.Text = lastEnd9
                End If
                ' Start 10 reads end 9 as set just above, so it follows any kept values in
                ' segments 1 to 9. For example, a kept end 9 of 40200 gives a start 10 of 40205
                ' and an end 10 of 40210.
                If lastStart10 = "N/A" OrElse (Trim(lastStart10) = "") Then
                    txtHoldingStart10_1to4.Text = CStr(CUInt(txtHoldingEnd9_1to4.Text) + 5)
                Else
                    txtHoldingStart10_1to4.Text = lastStart10
                End If
                If lastEnd10 = "N/A" OrElse (Trim(lastEnd10) = "") Then
                    ' End 10 is the last link. No later block reads it, so a kept or computed end
                    ' 10 moves no other segment and goes only to SegWriteAddrEnd_1to4(10) below.
                    txtHoldingEnd10_1to4.Text = CStr(CUInt(txtHoldingStart10_1to4.Text) + 5)
                Else
                    txtHoldingEnd10_1to4.Text = lastEnd10
                End If
        End Select

        ' Only fields that show an address are written to SegWriteAddrStart_1to4, at indexes 1 to
        ' 10 that match the segment numbers. Entries for hidden segments are never reset here and
        ' keep whatever they held before, so these arrays alone do not tell which segments are
        ' active. CInt throws on text that is not a number, so every shown start must be numeric
        ' by this point.
        If txtHoldingStart1_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(1) = CInt(txtHoldingStart1_1to4.Text)
        ' These writes use indexes 1 to 10 and never index 0, so both arrays need an upper bound
        ' of at least 10. With a smaller array, the first write past its bound throws
        ' IndexOutOfRangeException.
        If txtHoldingStart2_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(2) = CInt(txtHoldingStart2_1to4.Text)
        If txtHoldingStart3_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(3) = CInt(txtHoldingStart3_1to4.Text)
        If txtHoldingStart4_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(4) = CInt(txtHoldingStart4_1to4.Text)
        ' CInt converts to Integer. A shown start above 2147483647 throws OverflowException here,
        ' even though the CUInt chain could produce it, and text that is not numeric throws
        ' InvalidCastException.
        If txtHoldingStart5_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(5) = CInt(txtHoldingStart5_1to4.Text)
        If txtHoldingStart6_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(6) = CInt(txtHoldingStart6_1to4.Text)
        If txtHoldingStart7_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(7) = CInt(txtHoldingStart7_1to4.Text)
        ' With eight segments and no kept values, this pass leaves indexes 1 to 8 at 40001, 40010,
        ' 40020, 40030, 40040, 40050, 40060 and 40070. Indexes 9 and 10 keep what earlier calls
        ' stored.
        If txtHoldingStart8_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(8) = CInt(txtHoldingStart8_1to4.Text)
        If txtHoldingStart9_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(9) = CInt(txtHoldingStart9_1to4.Text)
        ' All starts are written before any end. If the CInt for start k throws, starts 1 to k
        ' minus 1 already hold the new values while every end keeps its old one.
        If txtHoldingStart10_1to4.Text <> "N/A" Then SegWriteAddrStart_1to4(10) = CInt(txtHoldingStart10_1to4.Text)


        ' End addresses follow the same rule as starts. No check is made here that an end is at or
        ' above its start, so a kept end below its start reaches SegWriteAddrEnd_1to4 unchanged.
        If txtHoldingEnd1_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(1) = CInt(txtHoldingEnd1_1to4.Text)
        ' With ten segments and no kept values, the ends written here are 40005, 40015, 40025 and
        ' so on in steps of 10, up to 40095 at index 10.
        If txtHoldingEnd2_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(2) = CInt(txtHoldingEnd2_1to4.Text)
        If txtHoldingEnd3_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(3) = CInt(txtHoldingEnd3_1to4.Text)
        If txtHoldingEnd4_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(4) = CInt(txtHoldingEnd4_1to4.Text)
        If txtHoldingEnd5_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(5) = CInt(txtHoldingEnd5_1to4.Text)
        ' Nothing here checks that a segment's start lies above the previous segment's end.
        ' Overlapping or out-of-order segments reach the arrays exactly as shown.
        If txtHoldingEnd6_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(6) = CInt(txtHoldingEnd6_1to4.Text)
        If txtHoldingEnd7_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(7) = CInt(txtHoldingEnd7_1to4.Text)
        If txtHoldingEnd8_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(8) = CInt(txtHoldingEnd8_1to4.Text)
        If txtHoldingEnd9_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(9) = CInt(txtHoldingEnd9_1to4.Text)
        ' For a count of N, this handler leaves the start and end for segment k at index k of the
        ' two arrays for every k from 1 to N. Code that uses them can therefore pair entries by
        ' index.
        If txtHoldingEnd10_1to4.Text <> "N/A" Then SegWriteAddrEnd_1to4(10) = CInt(txtHoldingEnd10_1to4.Text)

    End Sub
End Class
