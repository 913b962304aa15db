' Keeps the discrete address segment boxes of the 1to4 group on the device configuration tab in
' step with the segment-count combo box, and pushes the shown numbers into the shared address
' arrays. On every selection change the handler first copies all twenty start and end boxes into
' Static strings. The chosen count then decides which start/end pairs are enabled and what text
' each box gets. Last, every box not reading "N/A" is parsed into SegDiscreteAddrStart_1to4 and
' SegDiscreteAddrEnd_1to4. The copy must come before the Select Case and the array update after
' it, because the Case branches overwrite the box text that both steps read.
Option Explicit On

Imports System.IO.Ports

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

#Region " ------- --- Code Hiding ----------- "

#Region " --- Form Control Events --- "

    '''''''''' ===> #15 Configuration Tab - ''''''''''''
    ' ----- Tab 15 Device Configuration  ' -----
    Private Sub cmbQTYDiscreteReg_1to4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbQTYDiscreteReg_1to4.SelectedIndexChanged
        ' These Statics belong to the form instance and live as long as the dialog does. The
        ' memory of hidden segments therefore survives any number of count changes, while a newly
        ' created dialog starts with all twenty at "N/A". Every branch treats "N/A" like an empty
        ' memory, so that starting value means no number has been kept yet and the default should
        ' be used.
        Static v_strDiscreteStart1_1to4 As String = "N/A"
        Static v_strDiscreteStart2_1to4 As String = "N/A"
        Static v_strDiscreteStart3_1to4 As String = "N/A"
        Static v_strDiscreteStart4_1to4 As String = "N/A"
        Static v_strDiscreteStart5_1to4 As String = "N/A"
        Static v_strDiscreteStart6_1to4 As String = "N/A"
        Static v_strDiscreteStart7_1to4 As String = "N/A"
        Static v_strDiscreteStart8_1to4 As String = "N/A"
        Static v_strDiscreteStart9_1to4 As String = "N/A"
        Static v_strDiscreteStart10_1to4 As String = "N/A"
        ' End memories pair with start memories by index. Each branch that shows segment k reads
        ' both the start k and the end k memory, so a start and its end are restored or defaulted
        ' independently of each other. Adding an eleventh segment would take a new pair of
        ' Statics, a pair of captures, a box pair in every Case and slot 11 in both arrays.
        Static v_strDiscreteEnd1_1to4 As String = "N/A"
        Static v_strDiscreteEnd2_1to4 As String = "N/A"
        Static v_strDiscreteEnd3_1to4 As String = "N/A"
        Static v_strDiscreteEnd4_1to4 As String = "N/A"
        Static v_strDiscreteEnd5_1to4 As String = "N/A"
        Static v_strDiscreteEnd6_1to4 As String = "N/A"
        Static v_strDiscreteEnd7_1to4 As String = "N/A"
        Static v_strDiscreteEnd8_1to4 As String = "N/A"
        Static v_strDiscreteEnd9_1to4 As String = "N/A"
        Static v_strDiscreteEnd10_1to4 As String = "N/A"

        ' save current value
        v_strDiscreteStart1_1to4 = CapturedAddressText(txtDiscreteStart1_1to4.Text, v_strDiscreteStart1_1to4)
        ' This capture runs before the Select Case because the branches below overwrite every
        ' unused box with "N/A". Capturing first is what lets a hidden segment keep its numbers. A
        ' box showing "N/A" never replaces its remembered value, but any other text does,
        ' including an empty string. An empty or blank remembered value is later treated like
        ' "N/A" and replaced by a default, and so is text that CUInt cannot convert, which is
        ' remembered as empty. Example: choose 5 segments, type new numbers into segment 4, drop
        ' to 2, then go back to 5. Segment 4 reappears with the typed numbers, because they were
        ' captured when the count dropped to 2.
        v_strDiscreteStart2_1to4 = CapturedAddressText(txtDiscreteStart2_1to4.Text, v_strDiscreteStart2_1to4)
        ' Captures for boxes that are disabled right now still run. Those boxes read "N/A" from
        ' the last time a branch hid them, so their memories stay as they were. That is why a
        ' value entered at count 6 is still there after going from 6 to 2 to 4 and back to 6: it
        ' was taken while visible at the first change and kept through the next two.
        v_strDiscreteStart3_1to4 = CapturedAddressText(txtDiscreteStart3_1to4.Text, v_strDiscreteStart3_1to4)
        v_strDiscreteStart4_1to4 = CapturedAddressText(txtDiscreteStart4_1to4.Text, v_strDiscreteStart4_1to4)
        v_strDiscreteStart5_1to4 = CapturedAddressText(txtDiscreteStart5_1to4.Text, v_strDiscreteStart5_1to4)
        v_strDiscreteStart6_1to4 = CapturedAddressText(txtDiscreteStart6_1to4.Text, v_strDiscreteStart6_1to4)
        v_strDiscreteStart7_1to4 = CapturedAddressText(txtDiscreteStart7_1to4.Text, v_strDiscreteStart7_1to4)
        v_strDiscreteStart8_1to4 = CapturedAddressText(txtDiscreteStart8_1to4.Text, v_strDiscreteStart8_1to4)
        v_strDiscreteStart9_1to4 = CapturedAddressText(txtDiscreteStart9_1to4.Text, v_strDiscreteStart9_1to4)
        v_strDiscreteStart10_1to4 = CapturedAddressText(txtDiscreteStart10_1to4.Text, v_strDiscreteStart10_1to4)
        ' End boxes are captured by the same rule. Each call reads only its own box and writes
        ' only its own memory, so the order of these twenty captures does not matter. What matters
        ' is that all of them finish before the Select Case changes any box; moving them below it
        ' would capture "N/A" or defaults instead of the user's numbers.
        v_strDiscreteEnd1_1to4 = CapturedAddressText(txtDiscreteEnd1_1to4.Text, v_strDiscreteEnd1_1to4)
        v_strDiscreteEnd2_1to4 = CapturedAddressText(txtDiscreteEnd2_1to4.Text, v_strDiscreteEnd2_1to4)
        v_strDiscreteEnd3_1to4 = CapturedAddressText(txtDiscreteEnd3_1to4.Text, v_strDiscreteEnd3_1to4)
        v_strDiscreteEnd4_1to4 = CapturedAddressText(txtDiscreteEnd4_1to4.Text, v_strDiscreteEnd4_1to4)
        v_strDiscreteEnd5_1to4 = CapturedAddressText(txtDiscreteEnd5_1to4.Text, v_strDiscreteEnd5_1to4)
        v_strDiscreteEnd6_1to4 = CapturedAddressText(txtDiscreteEnd6_1to4.Text, v_strDiscreteEnd6_1to4)
        v_strDiscreteEnd7_1to4 = CapturedAddressText(txtDiscreteEnd7_1to4.Text, v_strDiscreteEnd7_1to4)
        v_strDiscreteEnd8_1to4 = CapturedAddressText(txtDiscreteEnd8_1to4.Text, v_strDiscreteEnd8_1to4)
        v_strDiscreteEnd9_1to4 = CapturedAddressText(txtDiscreteEnd9_1to4.Text, v_strDiscreteEnd9_1to4)
        v_strDiscreteEnd10_1to4 = CapturedAddressText(txtDiscreteEnd10_1to4.Text, v_strDiscreteEnd10_1to4)

        ' The selected index is the segment count: 0 is None and 1 to 10 show that many start/end
        ' pairs. With no selection the index is -1, which matches no Case, and there is no Case
        ' Else. In that situation the boxes keep their text, and only the capture above and the
        ' array update below take effect.
        Select Case cmbQTYDiscreteReg_1to4.SelectedIndex
            ' With no segments nothing is enabled and every box reads "N/A", so the update after
            ' End Select writes nothing. Both address arrays keep the numbers stored under the
            ' previous count.
            Case 0 ' select None
                ' turn off the settings of all address tables
                txtDiscreteStart1_1to4.Enabled = False
                ' Disabling keeps the user from typing into a hidden segment. For the data, the
                ' text reset below is what counts, since the update block skips boxes whose text
                ' is "N/A".
                txtDiscreteStart2_1to4.Enabled = False
                txtDiscreteStart3_1to4.Enabled = False
                txtDiscreteStart4_1to4.Enabled = False
                txtDiscreteStart5_1to4.Enabled = False
                txtDiscreteStart6_1to4.Enabled = False
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False
                txtDiscreteEnd1_1to4.Enabled = False
                txtDiscreteEnd2_1to4.Enabled = False
                txtDiscreteEnd3_1to4.Enabled = False
                txtDiscreteEnd4_1to4.Enabled = False
                txtDiscreteEnd5_1to4.Enabled = False
                txtDiscreteEnd6_1to4.Enabled = False
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' Resetting to "N/A" does not lose numbers the user typed. The capture above has
                ' already copied them into the Static memories, and choosing a count again brings
                ' them back.
                txtDiscreteStart1_1to4.Text = "N/A"
                txtDiscreteStart2_1to4.Text = "N/A"
                txtDiscreteStart3_1to4.Text = "N/A"
                txtDiscreteStart4_1to4.Text = "N/A"
                txtDiscreteStart5_1to4.Text = "N/A"
                txtDiscreteStart6_1to4.Text = "N/A"
                txtDiscreteStart7_1to4.Text = "N/A"
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"
                txtDiscreteEnd1_1to4.Text = "N/A"
                txtDiscreteEnd2_1to4.Text = "N/A"
                txtDiscreteEnd3_1to4.Text = "N/A"
                txtDiscreteEnd4_1to4.Text = "N/A"
                txtDiscreteEnd5_1to4.Text = "N/A"
                txtDiscreteEnd6_1to4.Text = "N/A"
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' One segment: pair 1 is the only one enabled. Its defaults are fixed numbers because
            ' there is no earlier end for it to be chained from.
            Case 1 ' select 1 segment
                ' turn on the settings of 1st address table
                txtDiscreteStart1_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart2_1to4.Enabled = False
                ' Starts 2 to 10 are disabled here even if a larger count was shown before. Each
                ' branch sets the state of every box, not only of those that changed, so the
                ' result depends only on the new count and the memories, never on which count was
                ' shown before.
                txtDiscreteStart3_1to4.Enabled = False
                txtDiscreteStart4_1to4.Enabled = False
                txtDiscreteStart5_1to4.Enabled = False
                txtDiscreteStart6_1to4.Enabled = False
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st address table
                txtDiscreteEnd1_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd2_1to4.Enabled = False
                txtDiscreteEnd3_1to4.Enabled = False
                txtDiscreteEnd4_1to4.Enabled = False
                txtDiscreteEnd5_1to4.Enabled = False
                txtDiscreteEnd6_1to4.Enabled = False
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' 10001 is the start default for segment 1 in every non-zero count, used when
                    ' its memory is "N/A", empty or blank. Example: a new dialog with no number
                    ' captured for start 1, switched to 1 segment, shows 10001.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    ' A remembered value goes back into the box as text, unparsed. The CInt after
                    ' End Select is the first place it is turned into a number.
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If
                ' Pairs 2 to 10 are blanked so the update block skips them. If they kept numbers
                ' from a larger earlier count, those numbers would be parsed into the arrays even
                ' though the boxes are disabled.
                txtDiscreteStart2_1to4.Text = "N/A"
                txtDiscreteStart3_1to4.Text = "N/A"
                txtDiscreteStart4_1to4.Text = "N/A"
                txtDiscreteStart5_1to4.Text = "N/A"
                txtDiscreteStart6_1to4.Text = "N/A"
                txtDiscreteStart7_1to4.Text = "N/A"
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    ' The end default does not look at the start box. A remembered start of 20001
                    ' with no end memory shows 20001 in start 1 and 10005 in end 1. Only segments
                    ' 2 to 10 build their defaults on the box before them.
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If
                ' Ends 2 to 10 get "N/A" for the same reason as the starts. The end memories for
                ' those segments are not touched, so raising the count later can restore them.
                txtDiscreteEnd2_1to4.Text = "N/A"
                txtDiscreteEnd3_1to4.Text = "N/A"
                txtDiscreteEnd4_1to4.Text = "N/A"
                txtDiscreteEnd5_1to4.Text = "N/A"
                txtDiscreteEnd6_1to4.Text = "N/A"
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Two segments: pair 2 is the first pair whose defaults are chained. The restore steps
            ' run in box order (start 1, end 1, start 2, end 2) because each chained default reads
            ' the box filled just before it. Reordering them would read the text left over from
            ' before the change.
            Case 2 ' select 2 segments
                ' turn on the settings of 1st-2nd address tables
                txtDiscreteStart1_1to4.Enabled = True
                ' Enabling pair 2 lets the user edit it. Its text is set further down, once pair 1
                ' is final.
                txtDiscreteStart2_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart3_1to4.Enabled = False
                txtDiscreteStart4_1to4.Enabled = False
                txtDiscreteStart5_1to4.Enabled = False
                txtDiscreteStart6_1to4.Enabled = False
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st-2nd address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd3_1to4.Enabled = False
                txtDiscreteEnd4_1to4.Enabled = False
                txtDiscreteEnd5_1to4.Enabled = False
                txtDiscreteEnd6_1to4.Enabled = False
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' Pair 1 is restored exactly as in the one-segment branch, so segment 1 shows
                    ' the same numbers whatever count is picked.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    ' Start 2 reads the end 1 box, which now holds either the remembered end 1 or
                    ' 10005, and adds 5. Defaults give 10005 + 5 = 10010, and a remembered end 1
                    ' of 10100 gives 10105. In VB, CUInt plus the Integer 5 widens to Long, and
                    ' CStr writes the result back as a plain whole number.
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    ' End 2 is five past the start 2 text just written. 10010 gives 10015, and a
                    ' remembered start 2 of 10200 with no end memory gives 10205.
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                txtDiscreteStart3_1to4.Text = "N/A"
                ' Pairs 3 to 10 stay hidden and read "N/A"; their memories are untouched.
                txtDiscreteStart4_1to4.Text = "N/A"
                txtDiscreteStart5_1to4.Text = "N/A"
                txtDiscreteStart6_1to4.Text = "N/A"
                txtDiscreteStart7_1to4.Text = "N/A"
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd3_1to4.Text = "N/A"
                txtDiscreteEnd4_1to4.Text = "N/A"
                txtDiscreteEnd5_1to4.Text = "N/A"
                txtDiscreteEnd6_1to4.Text = "N/A"
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Three segments: the two-segment steps, then pair 3 chained from end 2 in the same
            ' way.
            Case 3 ' select 3 segments
                ' turn on the settings of 1st-3rd address tables
                txtDiscreteStart1_1to4.Enabled = True
                ' Each Case repeats the enabling of every pair it shows; no branch relies on what
                ' another branch enabled earlier.
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart4_1to4.Enabled = False
                txtDiscreteStart5_1to4.Enabled = False
                txtDiscreteStart6_1to4.Enabled = False
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False
                ' turn on the settings of 1st-3rd address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True

                ' turn off the settings of other address tables
                txtDiscreteEnd4_1to4.Enabled = False
                txtDiscreteEnd5_1to4.Enabled = False
                txtDiscreteEnd6_1to4.Enabled = False
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' Example for this count with only start 2 remembered as 11000: start 1 is
                    ' 10001, end 1 10005, start 2 11000, end 2 11005, start 3 11010 and end 3
                    ' 11015.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    ' A cleared box behaves like no memory. If the user emptied start 2 and then
                    ' changed the count, start 2 is rebuilt from end 1, giving 10010 with the
                    ' default end 1.
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    ' Start 3 reads end 2 only after end 2 has been settled. With all defaults it
                    ' is 10015 + 5 = 10020.
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    ' End 3 default: 10020 + 5 = 10025.
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                txtDiscreteStart4_1to4.Text = "N/A"
                ' Blanking starts at pair 4, one past the count. The same pattern holds in every
                ' branch from 1 to 9: pairs above the count always end up as "N/A".
                txtDiscreteStart5_1to4.Text = "N/A"
                txtDiscreteStart6_1to4.Text = "N/A"
                txtDiscreteStart7_1to4.Text = "N/A"
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd4_1to4.Text = "N/A"
                txtDiscreteEnd5_1to4.Text = "N/A"
                txtDiscreteEnd6_1to4.Text = "N/A"
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Four segments. With no memories the chain gives segment 1 as 10001 to 10005, and
            ' each later segment k starts at 10000 + 10 × (k − 1) and ends five higher. Segment 4
            ' is therefore 10030 to 10035.
            Case 4 ' select 4 segments
                ' turn on the settings of 1st-4th address tables
                txtDiscreteStart1_1to4.Enabled = True
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart5_1to4.Enabled = False
                txtDiscreteStart6_1to4.Enabled = False
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False
                ' turn on the settings of 1st-4th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd5_1to4.Enabled = False
                txtDiscreteEnd6_1to4.Enabled = False
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' Memories are only read inside the Select Case; the captures at the top of
                    ' the handler are the only place they change. A default shown here is
                    ' remembered only by the next capture, when it is read back from the box.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    ' A change early in the chain moves every default after it. A remembered end 2
                    ' of 10500, with no memories for segments 3 and 4, gives start 3 10505, end 3
                    ' 10510, start 4 10515 and end 4 10520.
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    ' Start 4 with all defaults: 10025 + 5 = 10030.
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    ' End 4 default: 10030 + 5 = 10035.
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                txtDiscreteStart5_1to4.Text = "N/A"
                ' Pairs 5 to 10 are hidden. Their text must be "N/A" so that the update block
                ' leaves their array slots alone.
                txtDiscreteStart6_1to4.Text = "N/A"
                txtDiscreteStart7_1to4.Text = "N/A"
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd5_1to4.Text = "N/A"
                txtDiscreteEnd6_1to4.Text = "N/A"
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Five segments: pairs 1 to 5 are enabled and filled, and pairs 6 to 10 are hidden.
            ' Example of a change from 3 to 5 after the user typed 12000 into end 3: pairs 1 to 3
            ' come back exactly as shown. With no memories for pairs 4 and 5, start 4 is 12005,
            ' end 4 12010, start 5 12015 and end 5 12020.
            Case 5 ' select 5 segments
                ' turn on the settings of 1st-5th address tables
                txtDiscreteStart1_1to4.Enabled = True
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                txtDiscreteStart5_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart6_1to4.Enabled = False
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st-5th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                txtDiscreteEnd5_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd6_1to4.Enabled = False
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' The rule for segment 1's start is the same in every branch; the Cases differ
                    ' only in how many later segments they chain and show.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart5_1to4 = "N/A" OrElse Trim(v_strDiscreteStart5_1to4) = "" Then
                    ' Start 5 with all defaults: 10035 + 5 = 10040.
                    txtDiscreteStart5_1to4.Text = CStr(CUInt(txtDiscreteEnd4_1to4.Text) + 5)
                Else
                    txtDiscreteStart5_1to4.Text = v_strDiscreteStart5_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd5_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd5_1to4) = "" Then
                    ' End 5 default: 10040 + 5 = 10045.
                    txtDiscreteEnd5_1to4.Text = CStr(CUInt(txtDiscreteStart5_1to4.Text) + 5)
                Else
                    txtDiscreteEnd5_1to4.Text = v_strDiscreteEnd5_1to4
                End If

                ' initiate address start value
                txtDiscreteStart6_1to4.Text = "N/A"
                ' Pairs 6 to 10 get "N/A". Together with the end boxes below, this leaves exactly
                ' ten boxes for the update block to parse.
                txtDiscreteStart7_1to4.Text = "N/A"
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd6_1to4.Text = "N/A"
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Six segments: the five-segment steps plus pair 6. The Enabled flags only govern what
            ' the user can edit. Which boxes reach the arrays is decided by their text, since the
            ' update block skips any box reading "N/A".
            Case 6 ' select 6 segments
                ' turn on the settings of 1st-6th address tables
                txtDiscreteStart1_1to4.Enabled = True
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                txtDiscreteStart5_1to4.Enabled = True
                txtDiscreteStart6_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart7_1to4.Enabled = False
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st-6th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                txtDiscreteEnd5_1to4.Enabled = True
                txtDiscreteEnd6_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd7_1to4.Enabled = False
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' The fixed first pair anchors the chain for all six segments. A remembered
                    ' start 1 on its own shifts nothing later; only end 1 feeds start 2.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart5_1to4 = "N/A" OrElse Trim(v_strDiscreteStart5_1to4) = "" Then
                    txtDiscreteStart5_1to4.Text = CStr(CUInt(txtDiscreteEnd4_1to4.Text) + 5)
                Else
                    txtDiscreteStart5_1to4.Text = v_strDiscreteStart5_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd5_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd5_1to4) = "" Then
                    txtDiscreteEnd5_1to4.Text = CStr(CUInt(txtDiscreteStart5_1to4.Text) + 5)
                Else
                    txtDiscreteEnd5_1to4.Text = v_strDiscreteEnd5_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart6_1to4 = "N/A" OrElse Trim(v_strDiscreteStart6_1to4) = "" Then
                    ' Start 6 with all defaults: 10045 + 5 = 10050.
                    txtDiscreteStart6_1to4.Text = CStr(CUInt(txtDiscreteEnd5_1to4.Text) + 5)
                Else
                    txtDiscreteStart6_1to4.Text = v_strDiscreteStart6_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd6_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd6_1to4) = "" Then
                    ' End 6 default: 10050 + 5 = 10055.
                    txtDiscreteEnd6_1to4.Text = CStr(CUInt(txtDiscreteStart6_1to4.Text) + 5)
                Else
                    txtDiscreteEnd6_1to4.Text = v_strDiscreteEnd6_1to4
                End If

                ' initiate address start value
                txtDiscreteStart7_1to4.Text = "N/A"
                ' Pairs 7 to 10 are hidden for this count.
                txtDiscreteStart8_1to4.Text = "N/A"
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd7_1to4.Text = "N/A"
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Seven segments, chained the same way through pair 7.
            Case 7 ' select 7 segments
                ' turn on the settings of 1st-7th address tables
                txtDiscreteStart1_1to4.Enabled = True
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                txtDiscreteStart5_1to4.Enabled = True
                txtDiscreteStart6_1to4.Enabled = True
                txtDiscreteStart7_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart8_1to4.Enabled = False
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st-7th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                txtDiscreteEnd5_1to4.Enabled = True
                txtDiscreteEnd6_1to4.Enabled = True
                txtDiscreteEnd7_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd8_1to4.Enabled = False
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' The chain is rebuilt on every count change, so a later default follows the
                    ' latest earlier end. If end 6 is edited to 10300 while 6 segments are shown
                    ' and the count is then set to 7 with no memory for pair 7, start 7 shows
                    ' 10305 and end 7 shows 10310.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart5_1to4 = "N/A" OrElse Trim(v_strDiscreteStart5_1to4) = "" Then
                    txtDiscreteStart5_1to4.Text = CStr(CUInt(txtDiscreteEnd4_1to4.Text) + 5)
                Else
                    txtDiscreteStart5_1to4.Text = v_strDiscreteStart5_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd5_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd5_1to4) = "" Then
                    txtDiscreteEnd5_1to4.Text = CStr(CUInt(txtDiscreteStart5_1to4.Text) + 5)
                Else
                    txtDiscreteEnd5_1to4.Text = v_strDiscreteEnd5_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart6_1to4 = "N/A" OrElse Trim(v_strDiscreteStart6_1to4) = "" Then
                    txtDiscreteStart6_1to4.Text = CStr(CUInt(txtDiscreteEnd5_1to4.Text) + 5)
                Else
                    txtDiscreteStart6_1to4.Text = v_strDiscreteStart6_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd6_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd6_1to4) = "" Then
                    txtDiscreteEnd6_1to4.Text = CStr(CUInt(txtDiscreteStart6_1to4.Text) + 5)
                Else
                    txtDiscreteEnd6_1to4.Text = v_strDiscreteEnd6_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart7_1to4 = "N/A" OrElse Trim(v_strDiscreteStart7_1to4) = "" Then
                    ' Start 7 with all defaults: 10055 + 5 = 10060.
                    txtDiscreteStart7_1to4.Text = CStr(CUInt(txtDiscreteEnd6_1to4.Text) + 5)
                Else
                    txtDiscreteStart7_1to4.Text = v_strDiscreteStart7_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd7_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd7_1to4) = "" Then
                    ' End 7 default: 10060 + 5 = 10065.
                    txtDiscreteEnd7_1to4.Text = CStr(CUInt(txtDiscreteStart7_1to4.Text) + 5)
                Else
                    txtDiscreteEnd7_1to4.Text = v_strDiscreteEnd7_1to4
                End If

                ' initiate address start value
                txtDiscreteStart8_1to4.Text = "N/A"
                ' Pairs 8 to 10 are hidden.
                txtDiscreteStart9_1to4.Text = "N/A"
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd8_1to4.Text = "N/A"
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Eight segments, chained through pair 8. With every box defaulted the shown ranges
            ' are 10001–10005, 10010–10015, 10020–10025, 10030–10035, 10040–10045, 10050–10055,
            ' 10060–10065 and 10070–10075.
            Case 8 ' select 8 segments
                ' turn on the settings of 1st-8th address tables
                txtDiscreteStart1_1to4.Enabled = True
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                txtDiscreteStart5_1to4.Enabled = True
                txtDiscreteStart6_1to4.Enabled = True
                txtDiscreteStart7_1to4.Enabled = True
                txtDiscreteStart8_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart9_1to4.Enabled = False
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st-8th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                txtDiscreteEnd5_1to4.Enabled = True
                txtDiscreteEnd6_1to4.Enabled = True
                txtDiscreteEnd7_1to4.Enabled = True
                txtDiscreteEnd8_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd9_1to4.Enabled = False
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' If start 1 and end 1 were both visible before the change, the capture has
                    ' just taken their text, so they reappear unchanged here.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart5_1to4 = "N/A" OrElse Trim(v_strDiscreteStart5_1to4) = "" Then
                    txtDiscreteStart5_1to4.Text = CStr(CUInt(txtDiscreteEnd4_1to4.Text) + 5)
                Else
                    txtDiscreteStart5_1to4.Text = v_strDiscreteStart5_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd5_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd5_1to4) = "" Then
                    txtDiscreteEnd5_1to4.Text = CStr(CUInt(txtDiscreteStart5_1to4.Text) + 5)
                Else
                    txtDiscreteEnd5_1to4.Text = v_strDiscreteEnd5_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart6_1to4 = "N/A" OrElse Trim(v_strDiscreteStart6_1to4) = "" Then
                    txtDiscreteStart6_1to4.Text = CStr(CUInt(txtDiscreteEnd5_1to4.Text) + 5)
                Else
                    txtDiscreteStart6_1to4.Text = v_strDiscreteStart6_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd6_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd6_1to4) = "" Then
                    txtDiscreteEnd6_1to4.Text = CStr(CUInt(txtDiscreteStart6_1to4.Text) + 5)
                Else
                    txtDiscreteEnd6_1to4.Text = v_strDiscreteEnd6_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart7_1to4 = "N/A" OrElse Trim(v_strDiscreteStart7_1to4) = "" Then
                    txtDiscreteStart7_1to4.Text = CStr(CUInt(txtDiscreteEnd6_1to4.Text) + 5)
                Else
                    txtDiscreteStart7_1to4.Text = v_strDiscreteStart7_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd7_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd7_1to4) = "" Then
                    txtDiscreteEnd7_1to4.Text = CStr(CUInt(txtDiscreteStart7_1to4.Text) + 5)
                Else
                    txtDiscreteEnd7_1to4.Text = v_strDiscreteEnd7_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart8_1to4 = "N/A" OrElse Trim(v_strDiscreteStart8_1to4) = "" Then
                    ' Start 8 with all defaults: 10065 + 5 = 10070.
                    txtDiscreteStart8_1to4.Text = CStr(CUInt(txtDiscreteEnd7_1to4.Text) + 5)
                Else
                    txtDiscreteStart8_1to4.Text = v_strDiscreteStart8_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd8_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd8_1to4) = "" Then
                    ' End 8 default: 10070 + 5 = 10075.
                    txtDiscreteEnd8_1to4.Text = CStr(CUInt(txtDiscreteStart8_1to4.Text) + 5)
                Else
                    txtDiscreteEnd8_1to4.Text = v_strDiscreteEnd8_1to4
                End If

                ' initiate address start value
                txtDiscreteStart9_1to4.Text = "N/A"
                ' Pairs 9 and 10 are hidden.
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd9_1to4.Text = "N/A"
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Nine segments: only pair 10 is hidden, and both of its boxes are set to "N/A" after
            ' the chain.
            Case 9 ' select 9 segments
                ' turn on the settings of 1st-9th address tables
                txtDiscreteStart1_1to4.Enabled = True
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                txtDiscreteStart5_1to4.Enabled = True
                txtDiscreteStart6_1to4.Enabled = True
                txtDiscreteStart7_1to4.Enabled = True
                txtDiscreteStart8_1to4.Enabled = True
                txtDiscreteStart9_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteStart10_1to4.Enabled = False

                ' turn on the settings of 1st-9th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                txtDiscreteEnd5_1to4.Enabled = True
                txtDiscreteEnd6_1to4.Enabled = True
                txtDiscreteEnd7_1to4.Enabled = True
                txtDiscreteEnd8_1to4.Enabled = True
                txtDiscreteEnd9_1to4.Enabled = True
                ' turn off the settings of other address tables
                txtDiscreteEnd10_1to4.Enabled = False

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' A pair that was already visible comes back with the same text it had,
                    ' because the capture just took that text as its memory. Only newly shown
                    ' pairs, and boxes that were empty or whose text CUInt could not convert, end
                    ' up with different text.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart5_1to4 = "N/A" OrElse Trim(v_strDiscreteStart5_1to4) = "" Then
                    txtDiscreteStart5_1to4.Text = CStr(CUInt(txtDiscreteEnd4_1to4.Text) + 5)
                Else
                    txtDiscreteStart5_1to4.Text = v_strDiscreteStart5_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd5_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd5_1to4) = "" Then
                    txtDiscreteEnd5_1to4.Text = CStr(CUInt(txtDiscreteStart5_1to4.Text) + 5)
                Else
                    txtDiscreteEnd5_1to4.Text = v_strDiscreteEnd5_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart6_1to4 = "N/A" OrElse Trim(v_strDiscreteStart6_1to4) = "" Then
                    txtDiscreteStart6_1to4.Text = CStr(CUInt(txtDiscreteEnd5_1to4.Text) + 5)
                Else
                    txtDiscreteStart6_1to4.Text = v_strDiscreteStart6_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd6_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd6_1to4) = "" Then
                    txtDiscreteEnd6_1to4.Text = CStr(CUInt(txtDiscreteStart6_1to4.Text) + 5)
                Else
                    txtDiscreteEnd6_1to4.Text = v_strDiscreteEnd6_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart7_1to4 = "N/A" OrElse Trim(v_strDiscreteStart7_1to4) = "" Then
                    txtDiscreteStart7_1to4.Text = CStr(CUInt(txtDiscreteEnd6_1to4.Text) + 5)
                Else
                    txtDiscreteStart7_1to4.Text = v_strDiscreteStart7_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd7_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd7_1to4) = "" Then
                    txtDiscreteEnd7_1to4.Text = CStr(CUInt(txtDiscreteStart7_1to4.Text) + 5)
                Else
                    txtDiscreteEnd7_1to4.Text = v_strDiscreteEnd7_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart8_1to4 = "N/A" OrElse Trim(v_strDiscreteStart8_1to4) = "" Then
                    txtDiscreteStart8_1to4.Text = CStr(CUInt(txtDiscreteEnd7_1to4.Text) + 5)
                Else
                    txtDiscreteStart8_1to4.Text = v_strDiscreteStart8_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd8_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd8_1to4) = "" Then
                    txtDiscreteEnd8_1to4.Text = CStr(CUInt(txtDiscreteStart8_1to4.Text) + 5)
                Else
                    txtDiscreteEnd8_1to4.Text = v_strDiscreteEnd8_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart9_1to4 = "N/A" OrElse Trim(v_strDiscreteStart9_1to4) = "" Then
                    ' Start 9 with all defaults: 10075 + 5 = 10080.
                    txtDiscreteStart9_1to4.Text = CStr(CUInt(txtDiscreteEnd8_1to4.Text) + 5)
                Else
                    txtDiscreteStart9_1to4.Text = v_strDiscreteStart9_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd9_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd9_1to4) = "" Then
                    ' End 9 default: 10080 + 5 = 10085.
                    txtDiscreteEnd9_1to4.Text = CStr(CUInt(txtDiscreteStart9_1to4.Text) + 5)
                Else
                    txtDiscreteEnd9_1to4.Text = v_strDiscreteEnd9_1to4
                End If

                ' initiate address start value
                txtDiscreteStart10_1to4.Text = "N/A"

                ' initiate address value
                txtDiscreteEnd10_1to4.Text = "N/A"
            ' Ten segments: every pair is enabled and nothing is blanked, so the update block
            ' parses all twenty boxes after this branch.
            Case 10 ' select 10 segments
                ' turn on the settings of 1st-10th address tables
                txtDiscreteStart1_1to4.Enabled = True
                ' No box is disabled in this branch. Any pair without a memory still gets a
                ' default, so after choosing 10 all twenty boxes hold numbers.
                txtDiscreteStart2_1to4.Enabled = True
                txtDiscreteStart3_1to4.Enabled = True
                txtDiscreteStart4_1to4.Enabled = True
                txtDiscreteStart5_1to4.Enabled = True
                txtDiscreteStart6_1to4.Enabled = True
                txtDiscreteStart7_1to4.Enabled = True
                txtDiscreteStart8_1to4.Enabled = True
                txtDiscreteStart9_1to4.Enabled = True
                txtDiscreteStart10_1to4.Enabled = True

                ' turn on the settings of 1st-10th address tables
                txtDiscreteEnd1_1to4.Enabled = True
                txtDiscreteEnd2_1to4.Enabled = True
                txtDiscreteEnd3_1to4.Enabled = True
                txtDiscreteEnd4_1to4.Enabled = True
                txtDiscreteEnd5_1to4.Enabled = True
                txtDiscreteEnd6_1to4.Enabled = True
                txtDiscreteEnd7_1to4.Enabled = True
                txtDiscreteEnd8_1to4.Enabled = True
                txtDiscreteEnd9_1to4.Enabled = True
                txtDiscreteEnd10_1to4.Enabled = True

                ' initiate address start value
                If v_strDiscreteStart1_1to4 = "N/A" OrElse Trim(v_strDiscreteStart1_1to4) = "" Then
                    ' Pair 1 again falls back to 10001 and 10005 when its memories are "N/A" or
                    ' blank, as in every other count.
                    txtDiscreteStart1_1to4.Text = "10001"
                Else
                    txtDiscreteStart1_1to4.Text = v_strDiscreteStart1_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd1_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd1_1to4) = "" Then
                    txtDiscreteEnd1_1to4.Text = "10005"
                Else
                    txtDiscreteEnd1_1to4.Text = v_strDiscreteEnd1_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart2_1to4 = "N/A" OrElse Trim(v_strDiscreteStart2_1to4) = "" Then
                    txtDiscreteStart2_1to4.Text = CStr((CUInt(txtDiscreteEnd1_1to4.Text)) + 5)
                Else
                    txtDiscreteStart2_1to4.Text = v_strDiscreteStart2_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd2_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd2_1to4) = "" Then
                    txtDiscreteEnd2_1to4.Text = CStr(CUInt(txtDiscreteStart2_1to4.Text) + 5)
                Else
                    txtDiscreteEnd2_1to4.Text = v_strDiscreteEnd2_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart3_1to4 = "N/A" OrElse Trim(v_strDiscreteStart3_1to4) = "" Then
                    txtDiscreteStart3_1to4.Text = CStr(CUInt(txtDiscreteEnd2_1to4.Text) + 5)
                Else
                    txtDiscreteStart3_1to4.Text = v_strDiscreteStart3_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd3_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd3_1to4) = "" Then
                    txtDiscreteEnd3_1to4.Text = CStr(CUInt(txtDiscreteStart3_1to4.Text) + 5)
                Else
                    txtDiscreteEnd3_1to4.Text = v_strDiscreteEnd3_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart4_1to4 = "N/A" OrElse Trim(v_strDiscreteStart4_1to4) = "" Then
                    txtDiscreteStart4_1to4.Text = CStr(CUInt(txtDiscreteEnd3_1to4.Text) + 5)
                Else
                    txtDiscreteStart4_1to4.Text = v_strDiscreteStart4_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd4_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd4_1to4) = "" Then
                    txtDiscreteEnd4_1to4.Text = CStr(CUInt(txtDiscreteStart4_1to4.Text) + 5)
                Else
                    txtDiscreteEnd4_1to4.Text = v_strDiscreteEnd4_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart5_1to4 = "N/A" OrElse Trim(v_strDiscreteStart5_1to4) = "" Then
                    txtDiscreteStart5_1to4.Text = CStr(CUInt(txtDiscreteEnd4_1to4.Text) + 5)
                Else
                    txtDiscreteStart5_1to4.Text = v_strDiscreteStart5_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd5_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd5_1to4) = "" Then
                    txtDiscreteEnd5_1to4.Text = CStr(CUInt(txtDiscreteStart5_1to4.Text) + 5)
                Else
                    txtDiscreteEnd5_1to4.Text = v_strDiscreteEnd5_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart6_1to4 = "N/A" OrElse Trim(v_strDiscreteStart6_1to4) = "" Then
                    txtDiscreteStart6_1to4.Text = CStr(CUInt(txtDiscreteEnd5_1to4.Text) + 5)
                Else
                    txtDiscreteStart6_1to4.Text = v_strDiscreteStart6_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd6_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd6_1to4) = "" Then
                    txtDiscreteEnd6_1to4.Text = CStr(CUInt(txtDiscreteStart6_1to4.Text) + 5)
                Else
                    txtDiscreteEnd6_1to4.Text = v_strDiscreteEnd6_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart7_1to4 = "N/A" OrElse Trim(v_strDiscreteStart7_1to4) = "" Then
                    txtDiscreteStart7_1to4.Text = CStr(CUInt(txtDiscreteEnd6_1to4.Text) + 5)
                Else
                    txtDiscreteStart7_1to4.Text = v_strDiscreteStart7_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd7_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd7_1to4) = "" Then
                    txtDiscreteEnd7_1to4.Text = CStr(CUInt(txtDiscreteStart7_1to4.Text) + 5)
                Else
                    txtDiscreteEnd7_1to4.Text = v_strDiscreteEnd7_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart8_1to4 = "N/A" OrElse Trim(v_strDiscreteStart8_1to4) = "" Then
                    txtDiscreteStart8_1to4.Text = CStr(CUInt(txtDiscreteEnd7_1to4.Text) + 5)
                Else
                    txtDiscreteStart8_1to4.Text = v_strDiscreteStart8_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd8_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd8_1to4) = "" Then
                    txtDiscreteEnd8_1to4.Text = CStr(CUInt(txtDiscreteStart8_1to4.Text) + 5)
                Else
                    txtDiscreteEnd8_1to4.Text = v_strDiscreteEnd8_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart9_1to4 = "N/A" OrElse Trim(v_strDiscreteStart9_1to4) = "" Then
                    txtDiscreteStart9_1to4.Text = CStr(CUInt(txtDiscreteEnd8_1to4.Text) + 5)
                Else
                    txtDiscreteStart9_1to4.Text = v_strDiscreteStart9_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd9_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd9_1to4) = "" Then
                    txtDiscreteEnd9_1to4.Text = CStr(CUInt(txtDiscreteStart9_1to4.Text) + 5)
                Else
                    txtDiscreteEnd9_1to4.Text = v_strDiscreteEnd9_1to4
                End If

                ' initiate address start value
                If v_strDiscreteStart10_1to4 = "N/A" OrElse Trim(v_strDiscreteStart10_1to4) = "" Then
                    ' Start 10 with all defaults: 10085 + 5 = 10090, so the full default layout
                    ' runs from 10001 to 10095.
                    txtDiscreteStart10_1to4.Text = CStr(CUInt(txtDiscreteEnd9_1to4.Text) + 5)
                Else
                    txtDiscreteStart10_1to4.Text = v_strDiscreteStart10_1to4
                End If

                ' initiate address end value
                If v_strDiscreteEnd10_1to4 = "N/A" OrElse Trim(v_strDiscreteEnd10_1to4) = "" Then
                    ' End 10 default: 10090 + 5 = 10095, the largest default any count produces.
                    txtDiscreteEnd10_1to4.Text = CStr(CUInt(txtDiscreteStart10_1to4.Text) + 5)
                Else
                    txtDiscreteEnd10_1to4.Text = v_strDiscreteEnd10_1to4
                End If
        End Select

        ' change the address value setting
        If Not txtDiscreteStart1_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(1) = CInt(txtDiscreteStart1_1to4.Text)
        ' Each start box not reading "N/A" is parsed with CInt into the slot matching its segment
        ' number, 1 to 10; index 0 is not touched here. Boxes reading "N/A" are skipped, so the
        ' slot of a hidden segment keeps whatever number was stored there last rather than being
        ' cleared. Example: show 5 segments, then choose 2, and slots 3 to 5 still hold the
        ' segment 3 to 5 starts from before. CInt accepts values only up to 2,147,483,647, and a
        ' larger number in a shown box raises an OverflowException here.
        If Not txtDiscreteStart2_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(2) = CInt(txtDiscreteStart2_1to4.Text)
        If Not txtDiscreteStart3_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(3) = CInt(txtDiscreteStart3_1to4.Text)
        If Not txtDiscreteStart4_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(4) = CInt(txtDiscreteStart4_1to4.Text)
        If Not txtDiscreteStart5_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(5) = CInt(txtDiscreteStart5_1to4.Text)
        If Not txtDiscreteStart6_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(6) = CInt(txtDiscreteStart6_1to4.Text)
        If Not txtDiscreteStart7_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(7) = CInt(txtDiscreteStart7_1to4.Text)
        If Not txtDiscreteStart8_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(8) = CInt(txtDiscreteStart8_1to4.Text)
        If Not txtDiscreteStart9_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(9) = CInt(txtDiscreteStart9_1to4.Text)
        If Not txtDiscreteStart10_1to4.Text = "N/A" Then SegDiscreteAddrStart_1to4(10) = CInt(txtDiscreteStart10_1to4.Text)

        ' End slots are filled by the same rule, separately from the starts. If a count change
        ' left start k from memory and end k from a default, the arrays store exactly what the two
        ' boxes show.
        If Not txtDiscreteEnd1_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(1) = CInt(txtDiscreteEnd1_1to4.Text)
        If Not txtDiscreteEnd2_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(2) = CInt(txtDiscreteEnd2_1to4.Text)
        If Not txtDiscreteEnd3_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(3) = CInt(txtDiscreteEnd3_1to4.Text)
        If Not txtDiscreteEnd4_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(4) = CInt(txtDiscreteEnd4_1to4.Text)
        If Not txtDiscreteEnd5_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(5) = CInt(txtDiscreteEnd5_1to4.Text)
        If Not txtDiscreteEnd6_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(6) = CInt(txtDiscreteEnd6_1to4.Text)
        If Not txtDiscreteEnd7_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(7) = CInt(txtDiscreteEnd7_1to4.Text)
        If Not txtDiscreteEnd8_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(8) = CInt(txtDiscreteEnd8_1to4.Text)
        If Not txtDiscreteEnd9_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(9) = CInt(txtDiscreteEnd9_1to4.Text)
        ' Slot 10 of the end array changes only when the count is 10, or when no item is selected
        ' and the box still holds a number.
        If Not txtDiscreteEnd10_1to4.Text = "N/A" Then SegDiscreteAddrEnd_1to4(10) = CInt(txtDiscreteEnd10_1to4.Text)

    End Sub


#End Region

#End Region ' ------- --- Code Hiding -----------

End Class
