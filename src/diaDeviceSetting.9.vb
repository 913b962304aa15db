Imports myRichtext

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the segment count changes. It saves what the boxes show, then enables the
    ''' chosen number of start/end pairs. Each enabled box is filled from its remembered value or
    ''' from the five-step default chain, and the rest are reset to "N/A". Finally every non-"N/A"
    ''' box is written into SegCoilAddrStart_1to4 and SegCoilAddrEnd_1to4.
    ''' </summary>
    Private Sub cmbQTYCoilReg_1to4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbQTYCoilReg_1to4.SelectedIndexChanged
        ' Static locals in an instance method live as long as this dialog instance and are set to
        ' "N/A" only on the first call. Each form therefore remembers the last text seen in every
        ' segment box across count changes. Shrinking the count from 4 to 2 and going back to 4
        ' restores segments 3 and 4 from these values instead of recomputing defaults. A new
        ' dialog instance starts again from "N/A".
        Static coilstart1 As String = "N/A"
        ' Each static holds raw text rather than a number. It is the box text exactly as typed, a
        ' blank, or the initial "N/A". A typed "42" is kept as "42" here while its box is redrawn
        ' as "00042", and the next capture then picks up the redrawn form.
        Static coilend1 As String = "N/A"
        Static coilstart2 As String = "N/A"
        Static coilend2 As String = "N/A"
        Static coilstart3 As String = "N/A"
        Static coilend3 As String = "N/A"
        Static coilstart4 As String = "N/A"
        Static coilend4 As String = "N/A"
        Static coilstart5 As String = "N/A"
        Static coilend5 As String = "N/A"
        Static coilstart6 As String = "N/A"
        Static coilend6 As String = "N/A"
        Static coilstart7 As String = "N/A"
        Static coilend7 As String = "N/A"
        Static coilstart8 As String = "N/A"
        Static coilend8 As String = "N/A"
        Static coilstart9 As String = "N/A"
        Static coilend9 As String = "N/A"
        Static coilstart10 As String = "N/A"
        ' Because these are Static locals and not fields, no other method of the class can read or
        ' clear them. Only this handler's capture step ever changes them.
        Static coilend10 As String = "N/A"

        ' This capture has to run before the Select Case below, because every branch overwrites
        ' the boxes it hides with "N/A". A box showing a number, or left blank, is copied into its
        ' static. A box showing "N/A" leaves its static as it was. Moved after the Select, this
        ' block would lose every address typed into a segment that the new count hides.
        coilstart1 = CapturedAddressText(txtCoilStart1_1to4.Text, coilstart1)
        ' The remembered value passed in comes back unchanged when the box shows "N/A". A segment
        ' hidden across several count changes in a row therefore keeps the text it had when it was
        ' last visible, not just the text from one change ago.
        coilstart2 = CapturedAddressText(txtCoilStart2_1to4.Text, coilstart2)
        coilstart3 = CapturedAddressText(txtCoilStart3_1to4.Text, coilstart3)
        coilstart4 = CapturedAddressText(txtCoilStart4_1to4.Text, coilstart4)
        coilstart5 = CapturedAddressText(txtCoilStart5_1to4.Text, coilstart5)
        coilstart6 = CapturedAddressText(txtCoilStart6_1to4.Text, coilstart6)
        coilstart7 = CapturedAddressText(txtCoilStart7_1to4.Text, coilstart7)
        coilstart8 = CapturedAddressText(txtCoilStart8_1to4.Text, coilstart8)
        coilstart9 = CapturedAddressText(txtCoilStart9_1to4.Text, coilstart9)
        ' Once a count from 0 to 9 has been applied, box 10 shows "N/A". coilstart10 can then
        ' change only after a count of 10 has made that box numeric again.
        coilstart10 = CapturedAddressText(txtCoilStart10_1to4.Text, coilstart10)

        ' End boxes are captured by the same rule as starts. Start and end are remembered
        ' separately, so one can come back from memory while the other is derived. Example: a
        ' blank end with a remembered start of 300 gets a default end of 305.
        coilend1 = CapturedAddressText(txtCoilEnd1_1to4.Text, coilend1)
        coilend2 = CapturedAddressText(txtCoilEnd2_1to4.Text, coilend2)
        coilend3 = CapturedAddressText(txtCoilEnd3_1to4.Text, coilend3)
        ' A blank differs from "N/A" in one way only: it overwrites the remembered value. Clearing
        ' an end box and then changing the count throws away the earlier end and lets the default
        ' chain rebuild it.
        coilend4 = CapturedAddressText(txtCoilEnd4_1to4.Text, coilend4)
        coilend5 = CapturedAddressText(txtCoilEnd5_1to4.Text, coilend5)
        coilend6 = CapturedAddressText(txtCoilEnd6_1to4.Text, coilend6)
        coilend7 = CapturedAddressText(txtCoilEnd7_1to4.Text, coilend7)
        coilend8 = CapturedAddressText(txtCoilEnd8_1to4.Text, coilend8)
        coilend9 = CapturedAddressText(txtCoilEnd9_1to4.Text, coilend9)
        coilend10 = CapturedAddressText(txtCoilEnd10_1to4.Text, coilend10)

        ' The selected index is the number of segments in use. 0 means none, and 1 to 10 enable
        ' that many start/end pairs counting from segment 1. With no selection (-1) no branch runs
        ' and the boxes keep their current state and text. The storing steps after the Select
        ' still run in that case.
        Select Case cmbQTYCoilReg_1to4.SelectedIndex
            ' This branch changes only the boxes. No box is left showing a number, so the storing
            ' step writes nothing to SegCoilAddrStart_1to4 or SegCoilAddrEnd_1to4 on this call,
            ' and both arrays keep the addresses from the last count that showed numbers.
            Case 0                      'N/A
                ' With no segments, every box is locked and shows "N/A". The statics were already
                ' filled from these boxes above, so picking a count again later brings the earlier
                ' addresses back.
                txtCoilStart1_1to4.Enabled = False
                txtCoilStart2_1to4.Enabled = False
                txtCoilStart3_1to4.Enabled = False
                txtCoilStart4_1to4.Enabled = False
                txtCoilStart5_1to4.Enabled = False
                txtCoilStart6_1to4.Enabled = False
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = False
                txtCoilEnd2_1to4.Enabled = False
                txtCoilEnd3_1to4.Enabled = False
                txtCoilEnd4_1to4.Enabled = False
                txtCoilEnd5_1to4.Enabled = False
                txtCoilEnd6_1to4.Enabled = False
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                ' "N/A" is the marker that both the capture step and the storing step skip. These
                ' boxes therefore neither overwrite remembered values nor reach the address
                ' arrays.
                txtCoilStart1_1to4.Text = "N/A"
                txtCoilStart2_1to4.Text = "N/A"
                txtCoilStart3_1to4.Text = "N/A"
                txtCoilStart4_1to4.Text = "N/A"
                txtCoilStart5_1to4.Text = "N/A"
                txtCoilStart6_1to4.Text = "N/A"
                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd1_1to4.Text = "N/A"
                txtCoilEnd2_1to4.Text = "N/A"
                txtCoilEnd3_1to4.Text = "N/A"
                txtCoilEnd4_1to4.Text = "N/A"
                txtCoilEnd5_1to4.Text = "N/A"
                txtCoilEnd6_1to4.Text = "N/A"
                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Case n for n from 1 to 10 follows one pattern. It enables pairs 1 to n, refills them
            ' in ascending order from the statics or the default chain, and resets pairs n+1 to 10
            ' to "N/A". Only the lengths of these lists differ from branch to branch.
            Case 1
                ' Enabled only controls whether the user can type into a box. The Text of disabled
                ' boxes is still set by code further down.
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = False
                txtCoilStart3_1to4.Enabled = False
                txtCoilStart4_1to4.Enabled = False
                txtCoilStart5_1to4.Enabled = False
                txtCoilStart6_1to4.Enabled = False
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                ' Start and end boxes are enabled in matching pairs in every branch, so a segment
                ' is never editable at one end only.
                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = False
                txtCoilEnd3_1to4.Enabled = False
                txtCoilEnd4_1to4.Enabled = False
                txtCoilEnd5_1to4.Enabled = False
                txtCoilEnd6_1to4.Enabled = False
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                ' A blank or all-space box counts as unset, the same as "N/A", and receives the
                ' default. VB's Or evaluates both comparisons, but both are plain string tests, so
                ' nothing depends on their order.
                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    ' Segment 1 has no box before it, so its default start is a fixed 1, shown as
                    ' "00001". Every later default is derived from the box filled just before it.
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    ' A remembered value is reformatted rather than copied. Below 10000 it is
                    ' padded to five digits, and from 10000 up to six, so 42 shows as "00042" and
                    ' 10003 as "010003". IIf evaluates both branches, so CUInt runs whichever
                    ' width is picked. Text that CUInt cannot convert is captured as blank, so it
                    ' receives the default instead.
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If
                ' Only segment 1 stays numeric in this branch. Boxes 2–10 are reset to "N/A" even
                ' if they showed numbers, which the capture step has already saved.
                txtCoilStart2_1to4.Text = "N/A"
                txtCoilStart3_1to4.Text = "N/A"
                txtCoilStart4_1to4.Text = "N/A"
                txtCoilStart5_1to4.Text = "N/A"
                txtCoilStart6_1to4.Text = "N/A"
                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                ' The end test is independent of the start test. Example: a remembered start 1 of
                ' 20 with a blank end 1 shows as "00020" to "00005".
                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    ' The default end of segment 1 is 5, giving the first block 1–5. The rest of
                    ' the default chain is built on this value.
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    ' A remembered end is used as it stands, without comparing it to the start in
                    ' the same segment. Only its display width changes, so 7 shows as "00007".
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If
                ' The end resets cover the same segment numbers as the start resets in every
                ' branch. A hidden segment therefore never shows a number at one end and "N/A" at
                ' the other.
                txtCoilEnd2_1to4.Text = "N/A"
                txtCoilEnd3_1to4.Text = "N/A"
                txtCoilEnd4_1to4.Text = "N/A"
                txtCoilEnd5_1to4.Text = "N/A"
                txtCoilEnd6_1to4.Text = "N/A"
                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Two segments. The first pair is refilled exactly as for one segment, and segment 2
            ' is then built on it. With nothing remembered the result is 1–5 and 10–15.
            Case 2
                ' Pairs are always enabled as an unbroken run from segment 1. The user can never
                ' edit segment 3 while segment 2 is locked.
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = False
                txtCoilStart4_1to4.Enabled = False
                txtCoilStart5_1to4.Enabled = False
                txtCoilStart6_1to4.Enabled = False
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = False
                txtCoilEnd4_1to4.Enabled = False
                txtCoilEnd5_1to4.Enabled = False
                txtCoilEnd6_1to4.Enabled = False
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                ' Segment 1 is rebuilt in every non-zero branch before anything reads it. Segment
                ' 2's default therefore depends on coilend1, not on whatever box 1 showed before
                ' this call.
                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    ' IIf returns Object, so assigning its result to Text relies on implicit
                    ' conversion to String. This line compiles only with Option Strict Off.
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                ' Any non-blank text the capture step kept has already passed the same CUInt
                ' conversion. The test above keeps only "N/A" and blanks away from CUInt, so the
                ' CUInt in the Else branch succeeds.
                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    ' With nothing remembered for segment 2, its start is read back from the end-1
                    ' text box written just above, plus 5. The steps must stay in start-then-end,
                    ' segment-ascending order, because each default parses the box filled one step
                    ' earlier. A box that still held "N/A" at that point would make CUInt throw.
                    ' Example: end 1 = "00005" gives start 2 = 10, shown as "00010".
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    ' A remembered start 2 takes precedence over the derived value, and end 2
                    ' below then defaults from it. A remembered 300 shows as "00300" and gives a
                    ' default end of 305.
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    ' A default end is the start just placed in the box plus 5, so an untouched
                    ' chain runs 1–5, 10–15, 20–25 and on in steps of ten. A start of 9998 gives
                    ' an end of 10003, shown as "010003".
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    ' When both start 2 and end 2 are remembered, neither one reads a box. Segment
                    ' 2 then shows exactly the remembered pair even if end 1 has moved past it.
                    ' Example: start 1 = 1 and end 1 = 50 with a remembered 10–15 still gives
                    ' 10–15 for segment 2.
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If
                ' Boxes 3–10 go back to "N/A" here. Being disabled above, they cannot be typed
                ' into until a larger count is chosen.
                txtCoilStart3_1to4.Text = "N/A"
                txtCoilStart4_1to4.Text = "N/A"
                txtCoilStart5_1to4.Text = "N/A"
                txtCoilStart6_1to4.Text = "N/A"
                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"


                txtCoilEnd3_1to4.Text = "N/A"
                txtCoilEnd4_1to4.Text = "N/A"
                txtCoilEnd5_1to4.Text = "N/A"
                txtCoilEnd6_1to4.Text = "N/A"
                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Three segments. Every branch recomputes all enabled segments starting from segment
            ' 1, so the outcome depends only on the statics, not on which count was picked before.
            ' Untouched defaults give 1–5, 10–15 and 20–25.
            Case 3
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = False
                txtCoilStart5_1to4.Enabled = False
                txtCoilStart6_1to4.Enabled = False
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = False
                txtCoilEnd5_1to4.Enabled = False
                txtCoilEnd6_1to4.Enabled = False
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                ' Pairs 1 and 2 are refilled by the same tests as in the two-segment branch. A
                ' change from 2 to 3 segments therefore reproduces segments 1 and 2 unchanged when
                ' their boxes held valid numbers.
                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    ' End defaults compare with > rather than >=. A derived end of exactly 10000
                    ' therefore takes the five-digit pattern and shows as "10000", while a start
                    ' of exactly 10000 shows as "010000". Both are stored as 10000.
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    ' Start 3 follows whatever end box 2 now shows, remembered or derived. A
                    ' user-entered end 2 therefore shifts every later default that is not itself
                    ' remembered. Example: end 2 remembered as 200 gives start 3 = 205 and end 3 =
                    ' 210.
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                ' A remembered start 3 cuts the link to segment 2. End 3 then follows start 3, and
                ' a change to end 2 no longer reaches segment 3 or the segments after it.
                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                txtCoilStart4_1to4.Text = "N/A"
                txtCoilStart5_1to4.Text = "N/A"
                txtCoilStart6_1to4.Text = "N/A"
                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd4_1to4.Text = "N/A"
                txtCoilEnd5_1to4.Text = "N/A"
                txtCoilEnd6_1to4.Text = "N/A"
                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Four segments. Untouched defaults end with 30–35 for segment 4, and pairs 5–10 are
            ' reset below.
            Case 4
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = False
                txtCoilStart6_1to4.Enabled = False
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = False
                txtCoilEnd6_1to4.Enabled = False
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                ' Rebuilding from the static rather than from the current box matters only when
                ' the box showed "N/A". Otherwise the static already equals the box text the
                ' capture step just read.
                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    ' If end 2 was left blank, it is rebuilt from start 2 first, and start 3 then
                    ' follows that rebuilt value. A single cleared box re-derives itself and any
                    ' unremembered boxes after it, while later remembered values stay as they
                    ' were.
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                ' Each default reads the previous end box as text, and CUInt drops the display
                ' zeros. So "00025" in end 3 yields 25, and start 4 becomes 30.
                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                txtCoilStart5_1to4.Text = "N/A"
                txtCoilStart6_1to4.Text = "N/A"
                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd5_1to4.Text = "N/A"
                txtCoilEnd6_1to4.Text = "N/A"
                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Five segments. The untouched chain reaches 40–45 for segment 5, and boxes 6–10 are
            ' reset below.
            Case 5
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = True
                txtCoilStart6_1to4.Enabled = False
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = True
                txtCoilEnd6_1to4.Enabled = False
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                ' Worked example for five segments: a remembered end 2 of 100, with nothing else
                ' remembered, gives 1–5, 10–100, 105–110, 115–120 and 125–130.
                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    ' A chain that crosses 10000 changes width part-way through. A remembered end
                    ' 3 of 9996 gives start 4 = 10001, shown as "010001", and end 4 = 10006, shown
                    ' as "010006". Earlier boxes stay at five digits.
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                If coilstart5 = "N/A" Or Trim(coilstart5) = "" Then
                    txtCoilStart5_1to4.Text = IIf(CUInt(txtCoilEnd4_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "00000"))
                Else
                    ' The six-digit pattern does not cut digits. A remembered 123456 prints as
                    ' "123456", and larger values print in full.
                    txtCoilStart5_1to4.Text = IIf(CUInt(coilstart5) >= 10000, Format(CUInt(coilstart5), "000000"), Format(CUInt(coilstart5), "00000"))
                End If

                If coilend5 = "N/A" Or Trim(coilend5) = "" Then
                    txtCoilEnd5_1to4.Text = IIf(CUInt(txtCoilStart5_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_1to4.Text = IIf(CUInt(coilend5) >= 10000, Format(CUInt(coilend5), "000000"), Format(CUInt(coilend5), "00000"))
                End If

                txtCoilStart6_1to4.Text = "N/A"
                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd6_1to4.Text = "N/A"
                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Six segments. Untouched defaults give 50–55 for segment 6.
            Case 6
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = True
                txtCoilStart6_1to4.Enabled = True
                txtCoilStart7_1to4.Enabled = False
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = True
                txtCoilEnd6_1to4.Enabled = True
                txtCoilEnd7_1to4.Enabled = False
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    ' A remembered end 1 of 0 is accepted by the capture step. It shows as
                    ' "00000", and start 2 then defaults to 5.
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                If coilstart5 = "N/A" Or Trim(coilstart5) = "" Then
                    txtCoilStart5_1to4.Text = IIf(CUInt(txtCoilEnd4_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart5_1to4.Text = IIf(CUInt(coilstart5) >= 10000, Format(CUInt(coilstart5), "000000"), Format(CUInt(coilstart5), "00000"))
                End If

                If coilend5 = "N/A" Or Trim(coilend5) = "" Then
                    txtCoilEnd5_1to4.Text = IIf(CUInt(txtCoilStart5_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_1to4.Text = IIf(CUInt(coilend5) >= 10000, Format(CUInt(coilend5), "000000"), Format(CUInt(coilend5), "00000"))
                End If

                If coilstart6 = "N/A" Or Trim(coilstart6) = "" Then
                    txtCoilStart6_1to4.Text = IIf(CUInt(txtCoilEnd5_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart6_1to4.Text = IIf(CUInt(coilstart6) >= 10000, Format(CUInt(coilstart6), "000000"), Format(CUInt(coilstart6), "00000"))
                End If

                If coilend6 = "N/A" Or Trim(coilend6) = "" Then
                    ' Worked edge case: start 6 = 9996 gives 10001. That is above 10000, so it
                    ' takes the six-digit pattern and shows as "010001".
                    txtCoilEnd6_1to4.Text = IIf(CUInt(txtCoilStart6_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_1to4.Text = IIf(CUInt(coilend6) >= 10000, Format(CUInt(coilend6), "000000"), Format(CUInt(coilend6), "00000"))
                End If

                txtCoilStart7_1to4.Text = "N/A"
                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd7_1to4.Text = "N/A"
                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Seven segments. Untouched defaults give 60–65 for segment 7.
            Case 7
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = True
                txtCoilStart6_1to4.Enabled = True
                txtCoilStart7_1to4.Enabled = True
                txtCoilStart8_1to4.Enabled = False
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = True
                txtCoilEnd6_1to4.Enabled = True
                txtCoilEnd7_1to4.Enabled = True
                txtCoilEnd8_1to4.Enabled = False
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                ' End 1's default is the fixed 5, not start 1 plus 5. A remembered start 1
                ' therefore never moves any later default. Only end boxes feed the next start, and
                ' only start boxes feed their own end.
                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                If coilstart5 = "N/A" Or Trim(coilstart5) = "" Then
                    txtCoilStart5_1to4.Text = IIf(CUInt(txtCoilEnd4_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart5_1to4.Text = IIf(CUInt(coilstart5) >= 10000, Format(CUInt(coilstart5), "000000"), Format(CUInt(coilstart5), "00000"))
                End If

                If coilend5 = "N/A" Or Trim(coilend5) = "" Then
                    txtCoilEnd5_1to4.Text = IIf(CUInt(txtCoilStart5_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_1to4.Text = IIf(CUInt(coilend5) >= 10000, Format(CUInt(coilend5), "000000"), Format(CUInt(coilend5), "00000"))
                End If

                If coilstart6 = "N/A" Or Trim(coilstart6) = "" Then
                    txtCoilStart6_1to4.Text = IIf(CUInt(txtCoilEnd5_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart6_1to4.Text = IIf(CUInt(coilstart6) >= 10000, Format(CUInt(coilstart6), "000000"), Format(CUInt(coilstart6), "00000"))
                End If

                If coilend6 = "N/A" Or Trim(coilend6) = "" Then
                    txtCoilEnd6_1to4.Text = IIf(CUInt(txtCoilStart6_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_1to4.Text = IIf(CUInt(coilend6) >= 10000, Format(CUInt(coilend6), "000000"), Format(CUInt(coilend6), "00000"))
                End If

                If coilstart7 = "N/A" Or Trim(coilstart7) = "" Then
                    txtCoilStart7_1to4.Text = IIf(CUInt(txtCoilEnd6_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart7_1to4.Text = IIf(CUInt(coilstart7) >= 10000, Format(CUInt(coilstart7), "000000"), Format(CUInt(coilstart7), "00000"))
                End If

                If coilend7 = "N/A" Or Trim(coilend7) = "" Then
                    txtCoilEnd7_1to4.Text = IIf(CUInt(txtCoilStart7_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_1to4.Text = IIf(CUInt(coilend7) >= 10000, Format(CUInt(coilend7), "000000"), Format(CUInt(coilend7), "00000"))
                End If


                txtCoilStart8_1to4.Text = "N/A"
                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd8_1to4.Text = "N/A"
                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Eight segments. Untouched defaults give 70–75 for segment 8.
            Case 8
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = True
                txtCoilStart6_1to4.Enabled = True
                txtCoilStart7_1to4.Enabled = True
                txtCoilStart8_1to4.Enabled = True
                txtCoilStart9_1to4.Enabled = False
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = True
                txtCoilEnd6_1to4.Enabled = True
                txtCoilEnd7_1to4.Enabled = True
                txtCoilEnd8_1to4.Enabled = True
                txtCoilEnd9_1to4.Enabled = False
                txtCoilEnd10_1to4.Enabled = False

                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                If coilstart5 = "N/A" Or Trim(coilstart5) = "" Then
                    txtCoilStart5_1to4.Text = IIf(CUInt(txtCoilEnd4_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart5_1to4.Text = IIf(CUInt(coilstart5) >= 10000, Format(CUInt(coilstart5), "000000"), Format(CUInt(coilstart5), "00000"))
                End If

                If coilend5 = "N/A" Or Trim(coilend5) = "" Then
                    txtCoilEnd5_1to4.Text = IIf(CUInt(txtCoilStart5_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_1to4.Text = IIf(CUInt(coilend5) >= 10000, Format(CUInt(coilend5), "000000"), Format(CUInt(coilend5), "00000"))
                End If

                If coilstart6 = "N/A" Or Trim(coilstart6) = "" Then
                    txtCoilStart6_1to4.Text = IIf(CUInt(txtCoilEnd5_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart6_1to4.Text = IIf(CUInt(coilstart6) >= 10000, Format(CUInt(coilstart6), "000000"), Format(CUInt(coilstart6), "00000"))
                End If

                If coilend6 = "N/A" Or Trim(coilend6) = "" Then
                    txtCoilEnd6_1to4.Text = IIf(CUInt(txtCoilStart6_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_1to4.Text = IIf(CUInt(coilend6) >= 10000, Format(CUInt(coilend6), "000000"), Format(CUInt(coilend6), "00000"))
                End If

                If coilstart7 = "N/A" Or Trim(coilstart7) = "" Then
                    txtCoilStart7_1to4.Text = IIf(CUInt(txtCoilEnd6_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart7_1to4.Text = IIf(CUInt(coilstart7) >= 10000, Format(CUInt(coilstart7), "000000"), Format(CUInt(coilstart7), "00000"))
                End If

                If coilend7 = "N/A" Or Trim(coilend7) = "" Then
                    txtCoilEnd7_1to4.Text = IIf(CUInt(txtCoilStart7_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_1to4.Text = IIf(CUInt(coilend7) >= 10000, Format(CUInt(coilend7), "000000"), Format(CUInt(coilend7), "00000"))
                End If

                ' Start 8 reads end 7. If end 7 was remembered as 700 and neither start 8 nor end
                ' 8 was remembered, segment 8 becomes 705–710.
                If coilstart8 = "N/A" Or Trim(coilstart8) = "" Then
                    txtCoilStart8_1to4.Text = IIf(CUInt(txtCoilEnd7_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart8_1to4.Text = IIf(CUInt(coilstart8) >= 10000, Format(CUInt(coilstart8), "000000"), Format(CUInt(coilstart8), "00000"))
                End If

                If coilend8 = "N/A" Or Trim(coilend8) = "" Then
                    txtCoilEnd8_1to4.Text = IIf(CUInt(txtCoilStart8_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart8_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart8_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd8_1to4.Text = IIf(CUInt(coilend8) >= 10000, Format(CUInt(coilend8), "000000"), Format(CUInt(coilend8), "00000"))
                End If

                txtCoilStart9_1to4.Text = "N/A"
                txtCoilStart10_1to4.Text = "N/A"

                txtCoilEnd9_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' Nine segments. Untouched defaults give 80–85 for segment 9, and only pair 10 is
            ' reset.
            Case 9
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = True
                txtCoilStart6_1to4.Enabled = True
                txtCoilStart7_1to4.Enabled = True
                txtCoilStart8_1to4.Enabled = True
                txtCoilStart9_1to4.Enabled = True
                txtCoilStart10_1to4.Enabled = False

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = True
                txtCoilEnd6_1to4.Enabled = True
                txtCoilEnd7_1to4.Enabled = True
                txtCoilEnd8_1to4.Enabled = True
                txtCoilEnd9_1to4.Enabled = True
                txtCoilEnd10_1to4.Enabled = False

                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                If coilstart5 = "N/A" Or Trim(coilstart5) = "" Then
                    txtCoilStart5_1to4.Text = IIf(CUInt(txtCoilEnd4_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart5_1to4.Text = IIf(CUInt(coilstart5) >= 10000, Format(CUInt(coilstart5), "000000"), Format(CUInt(coilstart5), "00000"))
                End If

                If coilend5 = "N/A" Or Trim(coilend5) = "" Then
                    txtCoilEnd5_1to4.Text = IIf(CUInt(txtCoilStart5_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_1to4.Text = IIf(CUInt(coilend5) >= 10000, Format(CUInt(coilend5), "000000"), Format(CUInt(coilend5), "00000"))
                End If

                If coilstart6 = "N/A" Or Trim(coilstart6) = "" Then
                    txtCoilStart6_1to4.Text = IIf(CUInt(txtCoilEnd5_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart6_1to4.Text = IIf(CUInt(coilstart6) >= 10000, Format(CUInt(coilstart6), "000000"), Format(CUInt(coilstart6), "00000"))
                End If

                If coilend6 = "N/A" Or Trim(coilend6) = "" Then
                    txtCoilEnd6_1to4.Text = IIf(CUInt(txtCoilStart6_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_1to4.Text = IIf(CUInt(coilend6) >= 10000, Format(CUInt(coilend6), "000000"), Format(CUInt(coilend6), "00000"))
                End If

                If coilstart7 = "N/A" Or Trim(coilstart7) = "" Then
                    txtCoilStart7_1to4.Text = IIf(CUInt(txtCoilEnd6_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart7_1to4.Text = IIf(CUInt(coilstart7) >= 10000, Format(CUInt(coilstart7), "000000"), Format(CUInt(coilstart7), "00000"))
                End If

                If coilend7 = "N/A" Or Trim(coilend7) = "" Then
                    txtCoilEnd7_1to4.Text = IIf(CUInt(txtCoilStart7_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_1to4.Text = IIf(CUInt(coilend7) >= 10000, Format(CUInt(coilend7), "000000"), Format(CUInt(coilend7), "00000"))
                End If

                If coilstart8 = "N/A" Or Trim(coilstart8) = "" Then
                    txtCoilStart8_1to4.Text = IIf(CUInt(txtCoilEnd7_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart8_1to4.Text = IIf(CUInt(coilstart8) >= 10000, Format(CUInt(coilstart8), "000000"), Format(CUInt(coilstart8), "00000"))
                End If

                If coilend8 = "N/A" Or Trim(coilend8) = "" Then
                    txtCoilEnd8_1to4.Text = IIf(CUInt(txtCoilStart8_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart8_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart8_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd8_1to4.Text = IIf(CUInt(coilend8) >= 10000, Format(CUInt(coilend8), "000000"), Format(CUInt(coilend8), "00000"))
                End If

                If coilstart9 = "N/A" Or Trim(coilstart9) = "" Then
                    txtCoilStart9_1to4.Text = IIf(CUInt(txtCoilEnd8_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd8_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd8_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart9_1to4.Text = IIf(CUInt(coilstart9) >= 10000, Format(CUInt(coilstart9), "000000"), Format(CUInt(coilstart9), "00000"))
                End If

                If coilend9 = "N/A" Or Trim(coilend9) = "" Then
                    txtCoilEnd9_1to4.Text = IIf(CUInt(txtCoilStart9_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart9_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart9_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd9_1to4.Text = IIf(CUInt(coilend9) >= 10000, Format(CUInt(coilend9), "000000"), Format(CUInt(coilend9), "00000"))
                End If

                ' In the nine-segment branch only pair 10 is reset. Slot 10 of both arrays
                ' therefore keeps whatever the last ten-segment call stored.
                txtCoilStart10_1to4.Text = "N/A"
                txtCoilEnd10_1to4.Text = "N/A"

            ' All ten segments are in use. No box is reset to "N/A" in this branch, so every array
            ' slot from 1 to 10 is rewritten below.
            Case 10
                txtCoilStart1_1to4.Enabled = True
                txtCoilStart2_1to4.Enabled = True
                txtCoilStart3_1to4.Enabled = True
                txtCoilStart4_1to4.Enabled = True
                txtCoilStart5_1to4.Enabled = True
                txtCoilStart6_1to4.Enabled = True
                txtCoilStart7_1to4.Enabled = True
                txtCoilStart8_1to4.Enabled = True
                txtCoilStart9_1to4.Enabled = True
                txtCoilStart10_1to4.Enabled = True

                txtCoilEnd1_1to4.Enabled = True
                txtCoilEnd2_1to4.Enabled = True
                txtCoilEnd3_1to4.Enabled = True
                txtCoilEnd4_1to4.Enabled = True
                txtCoilEnd5_1to4.Enabled = True
                txtCoilEnd6_1to4.Enabled = True
                txtCoilEnd7_1to4.Enabled = True
                txtCoilEnd8_1to4.Enabled = True
                txtCoilEnd9_1to4.Enabled = True
                txtCoilEnd10_1to4.Enabled = True

                If coilstart1 = "N/A" Or Trim(coilstart1) = "" Then
                    txtCoilStart1_1to4.Text = Format(1, "00000")
                Else
                    txtCoilStart1_1to4.Text = IIf(CUInt(coilstart1) >= 10000, Format(CUInt(coilstart1), "000000"), Format(CUInt(coilstart1), "00000"))
                End If

                If coilend1 = "N/A" Or Trim(coilend1) = "" Then
                    txtCoilEnd1_1to4.Text = Format(5, "00000")
                Else
                    txtCoilEnd1_1to4.Text = IIf(CUInt(coilend1) >= 10000, Format(CUInt(coilend1), "000000"), Format(CUInt(coilend1), "00000"))
                End If

                If coilstart2 = "N/A" Or Trim(coilstart2) = "" Then
                    txtCoilStart2_1to4.Text = IIf(CUInt(txtCoilEnd1_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd1_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart2_1to4.Text = IIf(CUInt(coilstart2) >= 10000, Format(CUInt(coilstart2), "000000"), Format(CUInt(coilstart2), "00000"))
                End If

                If coilend2 = "N/A" Or Trim(coilend2) = "" Then
                    txtCoilEnd2_1to4.Text = IIf(CUInt(txtCoilStart2_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd2_1to4.Text = IIf(CUInt(coilend2) >= 10000, Format(CUInt(coilend2), "000000"), Format(CUInt(coilend2), "00000"))
                End If

                If coilstart3 = "N/A" Or Trim(coilstart3) = "" Then
                    txtCoilStart3_1to4.Text = IIf(CUInt(txtCoilEnd2_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd2_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart3_1to4.Text = IIf(CUInt(coilstart3) >= 10000, Format(CUInt(coilstart3), "000000"), Format(CUInt(coilstart3), "00000"))
                End If

                If coilend3 = "N/A" Or Trim(coilend3) = "" Then
                    txtCoilEnd3_1to4.Text = IIf(CUInt(txtCoilStart3_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd3_1to4.Text = IIf(CUInt(coilend3) >= 10000, Format(CUInt(coilend3), "000000"), Format(CUInt(coilend3), "00000"))
                End If

                If coilstart4 = "N/A" Or Trim(coilstart4) = "" Then
                    txtCoilStart4_1to4.Text = IIf(CUInt(txtCoilEnd3_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd3_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart4_1to4.Text = IIf(CUInt(coilstart4) >= 10000, Format(CUInt(coilstart4), "000000"), Format(CUInt(coilstart4), "00000"))
                End If

                If coilend4 = "N/A" Or Trim(coilend4) = "" Then
                    txtCoilEnd4_1to4.Text = IIf(CUInt(txtCoilStart4_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd4_1to4.Text = IIf(CUInt(coilend4) >= 10000, Format(CUInt(coilend4), "000000"), Format(CUInt(coilend4), "00000"))
                End If

                If coilstart5 = "N/A" Or Trim(coilstart5) = "" Then
                    txtCoilStart5_1to4.Text = IIf(CUInt(txtCoilEnd4_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd4_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart5_1to4.Text = IIf(CUInt(coilstart5) >= 10000, Format(CUInt(coilstart5), "000000"), Format(CUInt(coilstart5), "00000"))
                End If

                If coilend5 = "N/A" Or Trim(coilend5) = "" Then
                    txtCoilEnd5_1to4.Text = IIf(CUInt(txtCoilStart5_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd5_1to4.Text = IIf(CUInt(coilend5) >= 10000, Format(CUInt(coilend5), "000000"), Format(CUInt(coilend5), "00000"))
                End If

                If coilstart6 = "N/A" Or Trim(coilstart6) = "" Then
                    txtCoilStart6_1to4.Text = IIf(CUInt(txtCoilEnd5_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd5_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart6_1to4.Text = IIf(CUInt(coilstart6) >= 10000, Format(CUInt(coilstart6), "000000"), Format(CUInt(coilstart6), "00000"))
                End If

                If coilend6 = "N/A" Or Trim(coilend6) = "" Then
                    txtCoilEnd6_1to4.Text = IIf(CUInt(txtCoilStart6_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd6_1to4.Text = IIf(CUInt(coilend6) >= 10000, Format(CUInt(coilend6), "000000"), Format(CUInt(coilend6), "00000"))
                End If

                If coilstart7 = "N/A" Or Trim(coilstart7) = "" Then
                    txtCoilStart7_1to4.Text = IIf(CUInt(txtCoilEnd6_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd6_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart7_1to4.Text = IIf(CUInt(coilstart7) >= 10000, Format(CUInt(coilstart7), "000000"), Format(CUInt(coilstart7), "00000"))
                End If

                If coilend7 = "N/A" Or Trim(coilend7) = "" Then
                    txtCoilEnd7_1to4.Text = IIf(CUInt(txtCoilStart7_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd7_1to4.Text = IIf(CUInt(coilend7) >= 10000, Format(CUInt(coilend7), "000000"), Format(CUInt(coilend7), "00000"))
                End If

                If coilstart8 = "N/A" Or Trim(coilstart8) = "" Then
                    txtCoilStart8_1to4.Text = IIf(CUInt(txtCoilEnd7_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd7_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd7_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart8_1to4.Text = IIf(CUInt(coilstart8) >= 10000, Format(CUInt(coilstart8), "000000"), Format(CUInt(coilstart8), "00000"))
                End If

                If coilend8 = "N/A" Or Trim(coilend8) = "" Then
                    txtCoilEnd8_1to4.Text = IIf(CUInt(txtCoilStart8_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart8_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart8_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd8_1to4.Text = IIf(CUInt(coilend8) >= 10000, Format(CUInt(coilend8), "000000"), Format(CUInt(coilend8), "00000"))
                End If

                If coilstart9 = "N/A" Or Trim(coilstart9) = "" Then
                    txtCoilStart9_1to4.Text = IIf(CUInt(txtCoilEnd8_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd8_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd8_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart9_1to4.Text = IIf(CUInt(coilstart9) >= 10000, Format(CUInt(coilstart9), "000000"), Format(CUInt(coilstart9), "00000"))
                End If

                If coilend9 = "N/A" Or Trim(coilend9) = "" Then
                    txtCoilEnd9_1to4.Text = IIf(CUInt(txtCoilStart9_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart9_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart9_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd9_1to4.Text = IIf(CUInt(coilend9) >= 10000, Format(CUInt(coilend9), "000000"), Format(CUInt(coilend9), "00000"))
                End If

                If coilstart10 = "N/A" Or Trim(coilstart10) = "" Then
                    ' Last start in the chain: end 9 plus 5, which is 90 for an untouched chain.
                    txtCoilStart10_1to4.Text = IIf(CUInt(txtCoilEnd9_1to4.Text) + 5 >= 10000, Format(CUInt(txtCoilEnd9_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilEnd9_1to4.Text) + 5, "00000"))
                Else
                    txtCoilStart10_1to4.Text = IIf(CUInt(coilstart10) >= 10000, Format(CUInt(coilstart10), "000000"), Format(CUInt(coilstart10), "00000"))
                End If

                If coilend10 = "N/A" Or Trim(coilend10) = "" Then
                    ' Last end: start 10 plus 5, which is 95 for an untouched chain. No later
                    ' default reads this box.
                    txtCoilEnd10_1to4.Text = IIf(CUInt(txtCoilStart10_1to4.Text) + 5 > 10000, Format(CUInt(txtCoilStart10_1to4.Text) + 5, "000000"), Format(CUInt(txtCoilStart10_1to4.Text) + 5, "00000"))
                Else
                    txtCoilEnd10_1to4.Text = IIf(CUInt(coilend10) >= 10000, Format(CUInt(coilend10), "000000"), Format(CUInt(coilend10), "00000"))
                End If

        End Select


        ' Only segments whose box shows something other than "N/A" are written. Boxes set to "N/A"
        ' leave their array slot holding its earlier value, so slots beyond the current count keep
        ' older addresses. Slots are 1-based to match the box numbers, and slot 0 is never written
        ' here. CInt drops the display zeros, so "010003" is stored as 10003. Text CInt cannot
        ' convert raises an exception at this point.
        If txtCoilStart1_1to4.Text <> "N/A" Then
            ' Worked example: going from 4 segments to 2 writes slots 1 and 2 only.
            ' SegCoilAddrStart_1to4(3) and (4) still hold 20 and 30 from an untouched four-segment
            ' chain.
            SegCoilAddrStart_1to4(1) = CInt(txtCoilStart1_1to4.Text)
        End If
        If txtCoilStart2_1to4.Text <> "N/A" Then
            ' After any branch from 0 to 10, every box holds either "N/A" or digits produced by
            ' Format. These CInt calls can then fail only when no branch ran (index -1) and a box
            ' still holds earlier text, or when a value is beyond the Integer range.
            SegCoilAddrStart_1to4(2) = CInt(txtCoilStart2_1to4.Text)
        End If
        If txtCoilStart3_1to4.Text <> "N/A" Then
            ' The box text is read back here rather than the static. A reformatted remembered
            ' value such as "00042" and a freshly derived default are therefore stored the same
            ' way.
            SegCoilAddrStart_1to4(3) = CInt(txtCoilStart3_1to4.Text)
        End If
        If txtCoilStart4_1to4.Text <> "N/A" Then
            SegCoilAddrStart_1to4(4) = CInt(txtCoilStart4_1to4.Text)
        End If
        If txtCoilStart5_1to4.Text <> "N/A" Then
            SegCoilAddrStart_1to4(5) = CInt(txtCoilStart5_1to4.Text)
        End If
        If txtCoilStart6_1to4.Text <> "N/A" Then
            SegCoilAddrStart_1to4(6) = CInt(txtCoilStart6_1to4.Text)
        End If
        If txtCoilStart7_1to4.Text <> "N/A" Then
            SegCoilAddrStart_1to4(7) = CInt(txtCoilStart7_1to4.Text)
        End If
        If txtCoilStart8_1to4.Text <> "N/A" Then
            SegCoilAddrStart_1to4(8) = CInt(txtCoilStart8_1to4.Text)
        End If
        If txtCoilStart9_1to4.Text <> "N/A" Then
            SegCoilAddrStart_1to4(9) = CInt(txtCoilStart9_1to4.Text)
        End If
        If txtCoilStart10_1to4.Text <> "N/A" Then
            ' Slot 10 is the highest index written. SegCoilAddrStart_1to4 must therefore have an
            ' upper bound of at least 10 whenever ten segments are shown, or this assignment
            ' throws IndexOutOfRangeException.
            SegCoilAddrStart_1to4(10) = CInt(txtCoilStart10_1to4.Text)
        End If

        ' Ends are stored by the same rule as starts, one slot per segment, independently of the
        ' start values.
        If txtCoilEnd1_1to4.Text <> "N/A" Then
            ' Starts and ends are written in two separate passes. If a start conversion throws,
            ' none of the later start slots and none of the end slots are updated on that call.
            SegCoilAddrEnd_1to4(1) = CInt(txtCoilEnd1_1to4.Text)
        End If
        If txtCoilEnd2_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(2) = CInt(txtCoilEnd2_1to4.Text)
        End If
        If txtCoilEnd3_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(3) = CInt(txtCoilEnd3_1to4.Text)
        End If
        If txtCoilEnd4_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(4) = CInt(txtCoilEnd4_1to4.Text)
        End If
        If txtCoilEnd5_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(5) = CInt(txtCoilEnd5_1to4.Text)
        End If
        If txtCoilEnd6_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(6) = CInt(txtCoilEnd6_1to4.Text)
        End If
        If txtCoilEnd7_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(7) = CInt(txtCoilEnd7_1to4.Text)
        End If
        If txtCoilEnd8_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(8) = CInt(txtCoilEnd8_1to4.Text)
        End If
        If txtCoilEnd9_1to4.Text <> "N/A" Then
            SegCoilAddrEnd_1to4(9) = CInt(txtCoilEnd9_1to4.Text)
        End If
        If txtCoilEnd10_1to4.Text <> "N/A" Then
            ' SegCoilAddrEnd_1to4 needs the same upper bound of at least 10 as the start array,
            ' for the same reason.
            SegCoilAddrEnd_1to4(10) = CInt(txtCoilEnd10_1to4.Text)
        End If
    End Sub

    ' Returns the box text to remember. "N/A" keeps the remembered value, and text that cannot
    ' be converted to a non-negative address is returned as blank so it gets the default.
    Private Function CapturedAddressText(boxText As String, remembered As String) As String
        ' The "N/A" test is an exact, case-sensitive comparison. Text such as "n/a" or " N/A"
        ' falls through to the conversion, fails it and comes back blank.
        If boxText = "N/A" Then Return remembered
        ' The conversion has two steps. CUInt rejects non-numeric text with InvalidCastException
        ' and negative numbers with OverflowException. CInt then raises OverflowException, under
        ' the default integer overflow checks, for values above 2147483647, which the Integer
        ' array slots could not hold.
        Try
            ' Blank or all-space text fails CUInt with InvalidCastException. A cleared box
            ' therefore also comes back blank here, which the Select treats as unset.
            Dim value As Integer = CInt(CUInt(boxText))
            ' The original text is returned, not the parsed number. Leading zeros and digit count
            ' stay as typed until the Select redraws the box through Format.
            Return boxText
        Catch ex As InvalidCastException
            ' Each caught exception yields blank rather than the remembered value. An invalid
            ' entry therefore discards the earlier address, and the segment falls back to its
            ' default instead of restoring it.
            Return ""
        Catch ex As OverflowException
            Return ""
        End Try
    End Function
End Class
