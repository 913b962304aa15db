Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the warning-count combo onto the 32 warning-name boxes. The selected index is used as
    ''' the count itself: index N enables boxes 1 to N and disables boxes N+1 to 32. Each enabled
    ''' box that is blank after trimming gets the name "WRN" followed by its own number. The combo's
    ''' items therefore have to run from zero to 32 in order, one per count. Nothing here clears
    ''' text, so a disabled box keeps whatever it held. The handler also runs when code sets
    ''' SelectedIndex, so setting the count from code fills defaults the same way a user's pick
    ''' does.
    ''' </summary>
    Private Sub cmbWarningQty_1to4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWarningQty_1to4.SelectedIndexChanged
        ' Only indexes 0 to 32 have a branch. Index -1, which the combo reports when nothing is
        ' selected, and any index above 32 fall through the Select. There is no Case Else, so
        ' every box keeps its previous enabled state and text.
        Select Case cmbWarningQty_1to4.SelectedIndex
            ' Zero warnings: all 32 boxes end up disabled and no default is written. A default
            ' only ever goes to an enabled box. Text already in the boxes stays there, greyed out.
            Case 0
                ' Every branch assigns all 32 Enabled flags, not only the ones that differ from
                ' the neighbouring count. The outcome therefore depends on the new index alone,
                ' and going straight from 32 to 0 or from 0 to 32 needs no intermediate step.
                txtWarning1_1to4.Enabled = False
                ' Box 2 is switched off here even if it is already off. A control raises
                ' EnabledChanged only when the value really changes, so the many assignments that
                ' repeat a box's current state raise no events. Coming from count 5, only boxes 1
                ' to 5 actually change state in this branch.
                txtWarning2_1to4.Enabled = False
                txtWarning3_1to4.Enabled = False
                txtWarning4_1to4.Enabled = False
                txtWarning5_1to4.Enabled = False
                txtWarning6_1to4.Enabled = False
                txtWarning7_1to4.Enabled = False
                txtWarning8_1to4.Enabled = False
                ' The handler reads cmbWarningQty_1to4 by name and does not use sender or e. The
                ' box states therefore always follow that combo's SelectedIndex, whatever raised
                ' the event.
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                ' Box 16 is False in Cases 0 to 15 and True in Cases 16 to 32, sixteen branches
                ' each way. In general box k is disabled in k of the 33 branches and enabled in
                ' the other 33 minus k.
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Case 0 has no If block at all. Picking zero never writes Text and never raises
                ' TextChanged on any box; its only effect is on the 32 Enabled flags.
                txtWarning32_1to4.Enabled = False

            ' One warning: box 1 enabled, boxes 2 to 32 (31 boxes) disabled.
            Case 1
                ' Box 1 is enabled in more branches than any other box: 32 of the 33, every case
                ' except 0. Its blank test also appears in each of those 32 branches.
                txtWarning1_1to4.Enabled = True
                ' Box 2 is disabled but keeps its text. After a change from 2 to 1, a name typed
                ' into box 2 is still there and shows again when the count goes back to 2.
                txtWarning2_1to4.Enabled = False
                ' From box 3 upward this list matches Case 0. The two branches differ only in box
                ' 1's flag and box 1's test. Every pair of neighbouring counts differs the same
                ' way: one flag and one test.
                txtWarning3_1to4.Enabled = False
                txtWarning4_1to4.Enabled = False
                txtWarning5_1to4.Enabled = False
                txtWarning6_1to4.Enabled = False
                txtWarning7_1to4.Enabled = False
                txtWarning8_1to4.Enabled = False
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                ' Box 15 is disabled here and in every branch below 15. At count 1 it can only
                ' hold text from an earlier, higher count, or text it held before this handler
                ' first ran.
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' All flags are set before the text test. A TextChanged handler reached through
                ' the write to box 1 therefore already sees the final Enabled state of every box
                ' for count 1.
                txtWarning32_1to4.Enabled = False

                ' Only blankness is tested. Trim is used for the test alone, so a name such as "
                ' Pump " is kept with its spaces. Text made only of spaces counts as blank and is
                ' replaced by "WRN1".
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' Writing Text raises the box's TextChanged event. Anything handling that
                    ' event runs once for each box filled here, from the lowest box number up.
                    txtWarning1_1to4.Text = "WRN1"
                End If

            ' Two warnings: boxes 1 and 2 enabled, boxes 3 to 32 (30 boxes) disabled.
            Case 2
                ' Box 1 keeps the flag it had at count 1. Moving between counts 1 and 2 leaves box
                ' 1 alone apart from a possible refill when it is blank.
                txtWarning1_1to4.Enabled = True
                ' Box 2's flag is the only one that differs between Case 1 and Case 2. Raising the
                ' count from 1 to 2 turns it on here; lowering from 2 to 1 turns it off in Case 1.
                txtWarning2_1to4.Enabled = True
                ' A default written while the count was higher is not removed when the count
                ' drops. After going from 3 to 2, box 3 still shows "WRN3", greyed out.
                txtWarning3_1to4.Enabled = False
                ' At count N the False list is 32 minus N lines long, 30 here. Counting those
                ' lines checks that a branch names every box. A box left out of a branch would
                ' keep whatever Enabled value the previous count gave it.
                txtWarning4_1to4.Enabled = False
                txtWarning5_1to4.Enabled = False
                txtWarning6_1to4.Enabled = False
                txtWarning7_1to4.Enabled = False
                txtWarning8_1to4.Enabled = False
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Box 32 closes the False list of every branch from Case 0 to Case 31. Only Case
                ' 32 sets it True.
                txtWarning32_1to4.Enabled = False

                ' Box 1 is tested again even though a lower count may already have filled it. If
                ' the user cleared box 1 while the count was 2, picking 2 again after some other
                ' count refills it with "WRN1".
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' Each branch carries its own copy of this literal, so box 1's default appears
                    ' in 32 places. All the copies have to agree, or box 1's automatic name would
                    ' depend on which count was picked.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' A name typed by the user is never overwritten. If box 2 already reads
                ' "Overheat", it keeps that name and "WRN2" is not written.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    ' The digits in each literal match the box being written. If a literal and its
                    ' box disagreed, for example "WRN3" written into box 2, two boxes could
                    ' receive the same default.
                    txtWarning2_1to4.Text = "WRN2"
                End If

            ' Three warnings: boxes 1 to 3 enabled, boxes 4 to 32 (29 boxes) disabled.
            Case 3
                ' Three True lines and 29 False lines make 32 assignments. Every branch makes
                ' exactly 32 Enabled assignments, so the flag work per call is the same for every
                ' count from 0 to 32.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                ' Box 3 is enabled in Cases 3 to 32, which is 30 branches, and disabled in Cases
                ' 0, 1 and 2.
                txtWarning3_1to4.Enabled = True
                ' Box 4 is disabled without a default. If it is empty it stays empty until a count
                ' of 4 or more is chosen; only then is "WRN4" written.
                txtWarning4_1to4.Enabled = False
                ' Coming down from count 5, boxes 4 and 5 are the only flags that change in this
                ' branch. Coming down from 32, box 4 and all 28 boxes after it change, 29 flags in
                ' all.
                txtWarning5_1to4.Enabled = False
                txtWarning6_1to4.Enabled = False
                txtWarning7_1to4.Enabled = False
                txtWarning8_1to4.Enabled = False
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' After box 32 the branch touches only Text, and only for boxes 1 to 3. None of
                ' the 29 disabled boxes is read or written from here on.
                txtWarning32_1to4.Enabled = False

                ' The enabled boxes always form the run 1 to N with no gap. Each default's number
                ' is therefore both the box number and the box's position among the enabled boxes:
                ' box 3 gets "WRN3" and is the third enabled box.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' The default contains no spaces, so it passes Trim unchanged and counts as
                    ' filled on every later count change. Box 1 is therefore not rewritten a
                    ' second time.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' The handler keeps no record of which names it wrote itself. This test treats two
                ' boxes holding "WRN2" the same, whether the name came from an earlier default or
                ' was typed by the user. Both are left alone.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                ' Box 3 is the one newly enabled when the count rises from 2 to 3. Boxes 1 and 2
                ' normally already hold a name from the earlier count and are left as they are.
                If Trim(txtWarning3_1to4.Text) = "" Then
                    ' At count 3 this branch raises between zero and three TextChanged events, one
                    ' for each of boxes 1 to 3 that is blank when its test runs.
                    txtWarning3_1to4.Text = "WRN3"
                End If

            ' Four warnings: boxes 1 to 4 enabled, boxes 5 to 32 (28 boxes) disabled.
            Case 4
                ' Compared with Case 3, the only new flag in this block is box 4's. Boxes 1 to 3
                ' are set True exactly as before.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                ' Box 4 is enabled in 29 branches, Cases 4 to 32, and disabled in 4, Cases 0 to 3.
                txtWarning4_1to4.Enabled = True
                ' Boxes 5 to 32 are disabled in one pass whether the previous count was 5 or 32.
                ' Going from 32 to 4 disables 28 boxes here and leaves all 28 texts in place.
                txtWarning5_1to4.Enabled = False
                txtWarning6_1to4.Enabled = False
                txtWarning7_1to4.Enabled = False
                txtWarning8_1to4.Enabled = False
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                ' Box 11 is False here and in every branch through Case 10; it turns True first in
                ' Case 11. Counts 4 to 10 therefore never change its text.
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Moving between counts 4 and 5 changes only box 5's flag. The other 27 lines of
                ' this False run repeat values those boxes already have.
                txtWarning32_1to4.Enabled = False

                ' The test compares the trimmed text with an empty string. A box holding just "-"
                ' or "0" counts as filled and gets no default.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' Box 1 gets "WRN1" only when its trimmed text is empty. With no edits since
                    ' count 3, box 1 already holds a name and this assignment is skipped.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' Trim here is the VB function, which strips leading and trailing spaces. A box
                ' holding only a tab does not trim to an empty string, so it counts as filled and
                ' keeps the tab.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    ' The test lets through only blank text, so this assignment always replaces
                    ' something different from "WRN2". It never writes a value the box already
                    ' holds.
                    txtWarning2_1to4.Text = "WRN2"
                End If
                ' Comparing with "" gives the same result under Option Compare Binary and Option
                ' Compare Text, because an empty string equals only an empty string or Nothing.
                ' The compare setting does not change which boxes are filled.
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                ' Box 4 gets "WRN4" when blank, with no look at what the other boxes hold. A user
                ' who typed "WRN4" into box 1 keeps it, so two boxes can end up with the same
                ' name.
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If

            ' Five warnings: boxes 1 to 5 enabled, boxes 6 to 32 (27 boxes) disabled.
            Case 5
                ' Going from 4 to 5 changes only box 5's flag. Going from 0 to 5 changes five
                ' flags, boxes 1 to 5, and may write five defaults.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                ' Box 5 is enabled in 28 branches and disabled in 5.
                txtWarning5_1to4.Enabled = True

                ' Box 6 is the lowest disabled box here. Say names were typed into boxes 6 to 8
                ' and the count drops from 8 to 5. Those three names remain, greyed out, and come
                ' back unchanged at 8.
                txtWarning6_1to4.Enabled = False
                txtWarning7_1to4.Enabled = False
                txtWarning8_1to4.Enabled = False
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                ' Box 20 is disabled here and in every branch up to Case 19. At count 5 it either
                ' keeps text from an earlier count of 20 or more, or stays blank.
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' At this point 5 True and 27 False flags are set. For the rest of Case 5 nothing
                ' writes to boxes 6 to 32.
                txtWarning32_1to4.Enabled = False

                ' The boxes tested here have to be exactly the boxes enabled above. A box enabled
                ' without a test would be left blank, and a box tested without being enabled would
                ' get a name while greyed out.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' With boxes 1 to 4 already named from count 4, a rise from 4 to 5 makes at
                    ' most one assignment to Text, for box 5.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    ' Box 2's write depends only on box 2's own text. Whether box 1 was filled a
                    ' moment earlier in this call makes no difference here.
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                ' Box 5 is given "WRN5" when empty. Like every default here, the name is written
                ' even if the user emptied the box on purpose, as long as the count changes while
                ' the box is blank.
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If

            ' Six warnings: boxes 1 to 6 enabled, boxes 7 to 32 (26 boxes) disabled.
            Case 6
                ' Box 1 is set True for the sixth branch in a row. Across Cases 1 to 6 its flag
                ' never changes, so moving between those counts never alters box 1's state.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                ' Box 6 is enabled in 27 branches and disabled in 6. A rise from 5 to 6 flips this
                ' one flag and may write one default.
                txtWarning6_1to4.Enabled = True
                ' Boxes 7 to 32 stay disabled with their texts. Code that reads all 32 boxes,
                ' rather than only the first N, would see those left-over names.
                txtWarning7_1to4.Enabled = False
                ' Counting from box 7 there are 26 False lines here. A jump from 32 to 6 flips all
                ' 26; a step from 7 to 6 flips only box 7, the line above.
                txtWarning8_1to4.Enabled = False
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False
                ' Every enabled box is tested, not only the newest one. After the count moves from
                ' 2 to 6, boxes 3 to 6 are filled if blank. Boxes 1 and 2 are filled too if they
                ' were emptied in the meantime.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' This write happens only if box 1 was emptied after it was last named. With
                    ' no user edits, boxes 1 to 5 already hold names when the count rises from 5
                    ' to 6.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' Within one call each box is tested once at most. Each box can therefore receive
                ' at most one write, and raise at most one TextChanged, from this handler.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    ' Boxes 1 to 6 are tested in box order. If only boxes 2 and 4 are blank, they
                    ' receive "WRN2" and "WRN4", and boxes 1, 3, 5 and 6 are left unchanged.
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                ' Box 6 gets "WRN6" when blank. With a count of 6 and no typing at all, the six
                ' names are WRN1 to WRN6.
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If

            ' Seven warnings: boxes 1 to 7 enabled, boxes 8 to 32 (25 boxes) disabled.
            Case 7
                ' Starting from count 3, picking 7 switches boxes 4 to 7 on. It may write up to
                ' four defaults, one for each of those boxes that is still blank.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                ' Box 7 is enabled in 26 branches and disabled in 7.
                txtWarning7_1to4.Enabled = True
                ' A drop from 8 to 7 only changes box 8's Enabled flag. Its text, whether typed or
                ' "WRN8", stays.
                txtWarning8_1to4.Enabled = False
                ' Box 9 is the second disabled box at count 7. It keeps its Enabled value of False
                ' on any move among counts 0 to 8, so only counts of 9 or more make it editable.
                txtWarning9_1to4.Enabled = False
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' A blank box gets its default only when the index changes. If the user empties
                ' box 1 while the count stays at 7, it remains empty until another count is
                ' picked.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' A box that reaches this write can only have held an empty string, spaces, or
                    ' Nothing. Anything else stops the assignment.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' Each box is named directly rather than found through a loop or an index. Box 2,
                ' for example, appears in 33 Enabled lines and in 31 If blocks, so any change to
                ' how box 2 is handled has to be repeated in each of those places.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                ' A drop from 32 to 7 writes no text here if boxes 1 to 7 are already named. It
                ' only flips 25 flags.
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                ' Defaults depend only on the box number, never on the previous count. Coming to 7
                ' from 3 or from 32 gives box 7 the same "WRN7" if it is blank.
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If

            ' Eight warnings: boxes 1 to 8 enabled, boxes 9 to 32 (24 boxes) disabled.
            Case 8
                ' A rise from 7 to 8 changes only box 8's flag in this block. From 0 to 8 it
                ' changes eight flags.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                ' Box 8 is enabled in 25 branches and disabled in 8.
                txtWarning8_1to4.Enabled = True
                ' A disabled box takes no focus and no typing. Boxes 9 to 32 cannot be edited
                ' until the count is raised to reach them.
                txtWarning9_1to4.Enabled = False
                ' Box 10 is False at count 8, together with box 9. Neither is tested here, so a
                ' blank box 10 stays blank at this count.
                txtWarning10_1to4.Enabled = False
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' This handler never leaves an enabled box blank. After the change, boxes 1 to 8
                ' each hold either the user's text or their WRN name.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' If the user emptied all of boxes 1 to 8, a change to count 8 writes all
                    ' eight defaults, WRN1 to WRN8, in one call.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                ' The test only decides blank or not blank. It does not check a name's length or
                ' characters, so any text with a non-space character is accepted as the box's
                ' name.
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                ' On a step down from 9 to 8, these eight tests normally find names already in
                ' place and write nothing. The only visible change is box 9's flag.
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                ' Box 8 gets "WRN8" when blank. At counts below 8 this line is not reached and box
                ' 8 keeps whatever it had.
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If

            ' Nine warnings: boxes 1 to 9 enabled, boxes 10 to 32 (23 boxes) disabled.
            Case 9
                ' From count 8 the only True line that changes anything in this block is box 9's.
                ' The other eight repeat the value already set.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                ' Box 9 is enabled in 24 branches, Cases 9 to 32, and disabled in 9, Cases 0 to 8.
                txtWarning9_1to4.Enabled = True
                ' Lowering the count from 10 to 9 greys out box 10 with its name intact, including
                ' an automatic "WRN10".
                txtWarning10_1to4.Enabled = False
                ' Box 11 was already False at count 10. A step between 9 and 10 leaves it, and
                ' every box after it, in the same state.
                txtWarning11_1to4.Enabled = False
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Box 32 ends the 23 False lines. Together with the 9 True lines above, every box
                ' has its flag for count 9 before any text is looked at.
                txtWarning32_1to4.Enabled = False

                ' The same nine tests run however the count got to 9. Moving down from 20 to 9
                ' also fills any of boxes 1 to 9 that happen to be blank.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' The handler does not return a value or set a field. Its whole effect is on
                    ' the boxes' Enabled and Text properties.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                ' Box 7's test is the same here as at count 7 and at every count up to 32. A box's
                ' default never changes with the count that wrote it.
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                ' Box 9 gets "WRN9", the last four-character default. From box 10 on the number
                ' has two digits and the name is five characters.
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If

            ' Ten warnings: boxes 1 to 10 enabled, boxes 11 to 32 (22 boxes) disabled.
            Case 10
                ' A jump from 0 to 10 turns on all ten of these boxes. It can write ten defaults:
                ' nine of four characters and one of five.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                ' Box 10 is enabled in 23 branches and disabled in 10. Its default is the first
                ' one with two digits.
                txtWarning10_1to4.Enabled = True
                ' Going from 32 down to 10 and back up to 32 restores all 22 names in boxes 11 to
                ' 32 exactly. Neither direction clears or rewrites non-blank text.
                txtWarning11_1to4.Enabled = False
                ' Box 12 opens the run of 21 False lines after box 11. At count 10 no box above 10
                ' is tested, whatever its text.
                txtWarning12_1to4.Enabled = False
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' A box that already has a name is not written at all, so its TextChanged event
                ' does not fire for this count change.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' Box 1's test is the first of ten here. When boxes 1 to 9 are already named
                    ' from count 9, this test and the eight after it write nothing, and box 10 is
                    ' the only one that can receive a default.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                ' Box 8's block is identical across Cases 8 to 32. Only the branches themselves
                ' differ, in how many blocks follow the flags.
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10 gets "WRN10". The number is appended without leading zeros, so a plain
                ' text sort of the default names puts WRN10 between WRN1 and WRN2.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If

            ' Eleven warnings: boxes 1 to 11 enabled, boxes 12 to 32 (21 boxes) disabled.
            Case 11
                ' A jump from 3 to 11 switches boxes 4 to 11 on, eight flags in all. It can write
                ' up to eight defaults, WRN4 to WRN11.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                ' Box 11 is enabled in 22 branches and disabled in 11.
                txtWarning11_1to4.Enabled = True
                ' Boxes 12 to 32 have only their Enabled flag changed in this branch; their text
                ' is not read or written.
                txtWarning12_1to4.Enabled = False
                ' Box 13 is one of 20 False lines here. A drop from 13 to 11 flips boxes 12 and 13
                ' only; the other 19 were already False.
                txtWarning13_1to4.Enabled = False
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' Each test stands alone. A blank box 4 among filled boxes 1 to 11 gets "WRN4" and
                ' no other box changes.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' At count 11, if no box had been typed in, the names are WRN1 to WRN11: nine
                    ' of four characters and two of five.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10 is tested at every count from 10 up, which is 23 of the 33 branches. That
                ' is the same number of branches in which box 10 is enabled.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                ' Box 11 is the box newly enabled when rising from 10. It receives "WRN11" if
                ' blank.
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If

            ' Twelve warnings: boxes 1 to 12 enabled, boxes 13 to 32 (20 boxes) disabled.
            Case 12
                ' From count 11 only box 12's True line changes anything. From count 0, twelve
                ' flags go from False to True.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                ' Box 12 is enabled in 21 branches and disabled in 12.
                txtWarning12_1to4.Enabled = True
                ' The count sets both the enabled run and the defaulted run. At 12, boxes 13 to 32
                ' get neither input nor a default.
                txtWarning13_1to4.Enabled = False
                ' Box 14 sits in the 20 False lines at count 12. It is written neither here nor at
                ' 13; only a count of 14 or more gives it a default.
                txtWarning14_1to4.Enabled = False
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' The only inputs to this step are the selected index and the current text of each
                ' box; no other setting in the dialog changes which names are written.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' With no typing, a count of 12 fills the boxes with WRN1 to WRN12: nine
                    ' four-character names and three five-character names.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test depends only on box 10's text. A blank box 10 among named boxes 1
                ' to 12 gets "WRN10", and no other box is written because of it.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                ' Box 12 gets "WRN12". Blank boxes from 1 to 12 are filled in the same call, so at
                ' most 12 writes happen at this count.
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If

            ' Thirteen warnings: boxes 1 to 13 enabled, boxes 14 to 32 (19 boxes) disabled.
            Case 13
                ' A rise from 12 to 13 switches on only box 13. A rise from 5 to 13 switches on
                ' boxes 6 to 13, eight flags.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                ' Box 13 is enabled in 20 branches and disabled in 13.
                txtWarning13_1to4.Enabled = True
                ' Dropping from 20 to 13 leaves boxes 14 to 20 with their names, greyed out. Boxes
                ' 21 to 32 stay as they already were.
                txtWarning14_1to4.Enabled = False
                ' Box 15 is one of 19 False lines at count 13. A jump from 15 down to 13 flips
                ' boxes 14 and 15 and leaves their names in place.
                txtWarning15_1to4.Enabled = False
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' Filling runs on every count change, not only when the count rises. Going from 14
                ' to 13 still tests boxes 1 to 13.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' The test runs on the box's current Text, so a name typed just before the
                    ' count change is what decides whether a default is written.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' A step down from 14 to 13 makes these tests find names already in place. Unless
                ' a box was emptied, the only visible change is box 14's flag.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                ' Box 13 gets "WRN13" when blank. This is the only test that first appears at
                ' count 13; boxes 1 to 12 are tested the same way at every count from 12 to 32.
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If

            ' Fourteen warnings: boxes 1 to 14 enabled, boxes 15 to 32 (18 boxes) disabled.
            Case 14
                ' From 13 the only True line here that changes state is box 14's. Boxes 1 to 13
                ' are re-set to the value they already have.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                ' Box 14 is enabled in 19 branches and disabled in 14.
                txtWarning14_1to4.Enabled = True
                ' Box 15's text is left as is, so its value reflects the last time it was enabled
                ' and edited, or set by code.
                txtWarning15_1to4.Enabled = False
                ' Box 16 is one of 18 False lines at count 14. It stays untested until a count of
                ' 16 or more is picked.
                txtWarning16_1to4.Enabled = False
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' This handler only prepares the boxes. Nothing in it saves or sends the names.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' If boxes 1 to 14 were all blank when the count changed to 14, fourteen
                    ' TextChanged events fire in this call, one per box.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' With no typing, count 14 gives five five-character defaults, WRN10 to WRN14,
                ' after the nine four-character ones.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                ' Box 14 gets "WRN14" when blank. With no typing, the names at count 14 run from
                ' WRN1 to WRN14.
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If

            ' Fifteen warnings: boxes 1 to 15 enabled, boxes 16 to 32 (17 boxes) disabled.
            Case 15
                ' A rise from 14 to 15 changes one flag, box 15's. A rise from 0 to 15 changes
                ' fifteen.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                ' Box 15 is enabled in 18 branches and disabled in 15.
                txtWarning15_1to4.Enabled = True
                ' Box 16 is disabled at 15 even if it holds a typed name. Names are never moved
                ' between boxes, so a name stays tied to its box number.
                txtWarning16_1to4.Enabled = False
                ' Box 17 is one of 17 False lines at count 15. A drop from 17 to 15 flips boxes 16
                ' and 17 and writes nothing to either.
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False

                ' At 15 there are 14 tests for boxes that were usually filled at an earlier count.
                ' Those tests find a name in place and write nothing.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' A box holding the default is indistinguishable afterwards from a box where
                    ' the user typed the same text. Later calls treat both as filled.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test appears in 23 branches. At count 15 it is the first of six tests
                ' with two-digit defaults, boxes 10 to 15.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                ' Box 15 gets "WRN15" when blank.
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If

            ' Sixteen warnings: boxes 1 to 16 enabled, boxes 17 to 32 (16 boxes) disabled, an even
            ' split.
            Case 16
                ' In this block the switch from True to False comes right after box 16, the
                ' sixteenth line. Sixteen True lines are followed by sixteen False lines.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                ' Box 16 is enabled in 17 branches, Cases 16 to 32, and disabled in 16, Cases 0 to
                ' 15.
                txtWarning16_1to4.Enabled = True
                ' Box 17 is the lowest disabled box at count 16. A rise to 17 flips only this
                ' flag, and a drop from 17 to 16 flips it back.
                txtWarning17_1to4.Enabled = False
                txtWarning18_1to4.Enabled = False

                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' The False run ends with box 32, as in every branch below 32. The flags for count
                ' 16 are now complete.
                txtWarning32_1to4.Enabled = False

                ' At count 16 the If blocks cover boxes 1 to 16 only. With every box blank and a
                ' jump straight from 0 to 16, sixteen TextChanged events fire, box 1 first.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10 is tested in Cases 10 to 32. In general box k is tested in 33 minus k
                ' branches, the same number of branches in which it is enabled.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                ' Box 15 was named at count 15, so on a rise from 15 to 16 this test normally
                ' writes nothing and box 16 is the only possible write.
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                ' Box 16 gets "WRN16" when blank, completing the first half of the 32 boxes.
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If

            ' Seventeen warnings: boxes 1 to 17 enabled, boxes 18 to 32 (15 boxes) disabled.
            Case 17
                ' From count 16 the only flag this block changes is box 17's. From count 32 the
                ' branch changes boxes 18 to 32 instead, fifteen flags, all to False.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                ' Box 17 is enabled in 16 branches, Cases 17 to 32, and disabled in 17, Cases 0 to
                ' 16. It is the lowest-numbered box that is disabled in more branches than it is
                ' enabled.
                txtWarning17_1to4.Enabled = True
                ' Box 18 opens the False run at count 17. From here to box 32 there are 15 lines;
                ' 17 plus 15 gives the usual 32.
                txtWarning18_1to4.Enabled = False
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' With box 32 set False, boxes 18 to 32 are out of reach of every test that
                ' follows in this branch.
                txtWarning32_1to4.Enabled = False

                ' At count 17 there are 17 If blocks, one per enabled box. Across the whole Select
                ' the blocks add up to 1 + 2 + ... + 32 = 528, each testing one box against one
                ' literal.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's block has the same shape here as in every branch from 10 up. The
                ' control name and the literal both carry 10, and the two have to stay in step.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                ' Box 16 is tested in 17 branches. On a rise from 16 to 17 it was already named at
                ' count 16, so this test normally writes nothing.
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                ' Box 17 gets "WRN17" when blank. Going from 16 to 17 writes only this one name
                ' unless a lower box was blank.
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If

            ' Eighteen warnings: boxes 1 to 18 enabled, boxes 19 to 32 (14 boxes) disabled.
            Case 18
                ' A jump from 9 to 18 turns on boxes 10 to 18, nine flags. It can write up to nine
                ' five-character defaults, WRN10 to WRN18.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                ' Box 18 is enabled in 15 branches and disabled in 18.
                txtWarning18_1to4.Enabled = True
                ' Box 19 heads the False run. A step down from 19 to 18 flips only this flag. Box
                ' 19 keeps its text, and a later return to 19 finds the name unchanged, because a
                ' filled box is not rewritten.
                txtWarning19_1to4.Enabled = False
                txtWarning20_1to4.Enabled = False
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' The 14 False lines end here, so 14 of the 32 boxes are out of reach of the tests
                ' below.
                txtWarning32_1to4.Enabled = False
                ' Trim and VB's string = both treat Nothing as an empty string, so this test needs
                ' no separate Nothing check.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' Box 1 gets "WRN1" here only if it is blank. That is the same rule and the
                    ' same literal as in every other branch that tests box 1.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' The test reads each box's Text once. A box is never tested again in the same
                ' call, even right after it was filled.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                ' Box 17 is tested in 16 branches, Cases 17 to 32. On a rise from 17 to 18 it
                ' already holds a name, and this test writes nothing.
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                ' Box 18 gets "WRN18" when blank.
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If

            ' Nineteen warnings: boxes 1 to 19 enabled, boxes 20 to 32 (13 boxes) disabled.
            Case 19
                ' From 18 the only change in this block is box 19's flag. From 0, nineteen flags
                ' go from False to True.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                ' Box 19 is enabled in 14 branches and disabled in 19.
                txtWarning19_1to4.Enabled = True
                ' A drop from 32 to 19 greys out the 13 boxes from 20 up and keeps all their
                ' names.
                txtWarning20_1to4.Enabled = False
                ' Box 21 is one of the 13 False lines at count 19. A step between 20 and 19 does
                ' not change it; it was already False at 20.
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Box 32's False line ends the flags for count 19, and the tests follow directly
                ' with no blank line between.
                txtWarning32_1to4.Enabled = False
                ' At count 19 with no typing, eleven of the names start with "WRN1": WRN1 itself
                ' and WRN10 to WRN19. A prefix match on "WRN1" therefore finds eleven names, not
                ' one.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test here is one of ten tests with two-digit defaults, boxes 10 to 19.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                ' Box 18 is tested in 15 branches. On a rise from 18 to 19 it already holds a
                ' name, and box 19 is the only possible write.
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                ' Box 19 gets "WRN19" when blank.
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If

            ' Twenty warnings: boxes 1 to 20 enabled, boxes 21 to 32 (12 boxes) disabled.
            Case 20
                ' Box 1's True line is the first of 20 here. Compared with Case 19, the only new
                ' True line is box 20's, and the False run starts one box later.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                ' Box 20 is enabled in 13 branches and disabled in 20.
                txtWarning20_1to4.Enabled = True
                ' Box 21 leads the 12 False lines. Coming down from 32, this line and the eleven
                ' after it all flip from True to False.
                txtWarning21_1to4.Enabled = False
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Box 32 is False, completing the flags for count 20. Twelve boxes are now
                ' disabled, whatever text they hold.
                txtWarning32_1to4.Enabled = False
                ' This handler only ever turns a blank box into a named one. No branch writes an
                ' empty string or shortens a name, so the number of non-blank boxes stays the same
                ' or rises with every call.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' A drop from 32 to 20 writes no text if boxes 1 to 20 are already named. It only
                ' flips twelve flags.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                ' Box 19 is enabled at counts 19 and up. On a rise from 19 to 20 this test
                ' normally finds "WRN19" or a typed name and writes nothing.
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                ' Box 20 gets "WRN20" when blank.
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
            ' Twenty-one warnings: boxes 1 to 21 enabled, boxes 22 to 32 (11 boxes) disabled.
            Case 21
                ' A step down from 22 to 21 changes only box 22's flag, further below. Boxes 1 to
                ' 21 are set True exactly as they already were.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                ' Box 21 is enabled in 12 branches and disabled in 21.
                txtWarning21_1to4.Enabled = True
                ' Box 22 leads 11 False lines. A rise from 21 to 22 turns this flag True in Case
                ' 22 and nothing else among these eleven changes.
                txtWarning22_1to4.Enabled = False
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' With box 32 set False, the 21 True and 11 False flags for count 21 are all in
                ' place.
                txtWarning32_1to4.Enabled = False
                ' With every box blank and a jump from 0 to 21, this branch writes 21 defaults:
                ' nine of four characters and twelve of five, 96 characters in all.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Each write goes only to the box that was just tested. Box 10's block never
                ' touches box 11 or any other box.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                ' Box 20 is tested in 13 branches, Cases 20 to 32. On a rise from 20 to 21 it is
                ' normally already named, and this test writes nothing.
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                ' Box 21 gets "WRN21" when blank.
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If


            ' Twenty-two warnings: boxes 1 to 22 enabled, boxes 23 to 32 (10 boxes) disabled.
            Case 22
                ' From 21 only box 22's flag changes in this block. From 11, eleven flags change,
                ' boxes 12 to 22.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                ' Box 22 is enabled in 11 branches and disabled in 22, two thirds of the 33.
                txtWarning22_1to4.Enabled = True
                ' Box 23 heads 10 False lines. A drop from 32 to 22 flips all ten, and none of
                ' their texts is read.
                txtWarning23_1to4.Enabled = False
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' The flags for count 22 are complete here: 22 True and 10 False.
                txtWarning32_1to4.Enabled = False
                ' At count 22 the If blocks reach box 22 and stop. Boxes 23 to 32 keep any text
                ' they held from an earlier, higher count.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Each literal is a fixed string, not one built from the index. Every default from
                ' WRN1 to WRN32 is spelled out in each branch that writes it.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                ' Box 21 is tested in 12 branches. On a rise from 21 to 22 it already holds a
                ' name, so box 22 is the only possible write.
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                ' Box 22 gets "WRN22" when blank.
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If

            ' Twenty-three warnings: boxes 1 to 23 enabled, boxes 24 to 32 (9 boxes) disabled.
            Case 23
                ' A rise from 20 to 23 switches on boxes 21 to 23, three flags. It may write WRN21
                ' to WRN23 where those boxes are blank.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                ' Box 23 is enabled in 10 branches and disabled in 23.
                txtWarning23_1to4.Enabled = True
                ' Box 24 leads the 9 False lines. On a drop from 24 to 23 this is the only flag
                ' that changes.
                txtWarning24_1to4.Enabled = False
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Box 32 is False, completing count 23's flags: 23 True and 9 False.
                txtWarning32_1to4.Enabled = False
                ' At count 23 the If blocks cover 23 of the 32 boxes. The 9 boxes from 24 up are
                ' neither tested nor written.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's block runs at count 23 exactly as it does at count 10. It writes only
                ' when box 10 is blank.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                ' Box 22 is tested in 11 branches. It was named at count 22, so a rise from 22 to
                ' 23 normally writes only box 23.
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                ' Box 23 gets "WRN23" when blank.
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If

            ' Twenty-four warnings: boxes 1 to 24 enabled, boxes 25 to 32 (8 boxes) disabled.
            Case 24
                ' A rise from 16 to 24 switches on boxes 17 to 24, eight flags. It may write WRN17
                ' to WRN24 wherever those boxes are blank.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                ' Box 24 is enabled in 9 branches and disabled in 24.
                txtWarning24_1to4.Enabled = True
                ' Box 25 leads the 8 False lines. At count 24 exactly three quarters of the 32
                ' boxes are enabled.
                txtWarning25_1to4.Enabled = False
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' The flags for count 24 end with box 32. Eight boxes are disabled at this count.
                txtWarning32_1to4.Enabled = False
                ' On a rise from 23 to 24 with boxes 1 to 23 already named, 23 of the 24 tests
                ' write nothing. Box 24 is the only possible write.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test is the first of the fifteen tests here with two-digit defaults,
                ' boxes 10 to 24.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                ' Box 23 is tested in 10 branches. At count 24 it was named one count earlier, so
                ' this test normally writes nothing.
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                ' Box 24 gets "WRN24" when blank.
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If

            ' Twenty-five warnings: boxes 1 to 25 enabled, boxes 26 to 32 (7 boxes) disabled.
            Case 25
                ' From 24 the only True line that changes anything is box 25's. From 12, boxes 13
                ' to 25 switch on, thirteen flags.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                ' Box 25 is enabled in 8 branches and disabled in 25.
                txtWarning25_1to4.Enabled = True
                ' Box 26 leads 7 False lines. A drop from 26 to 25 flips only this flag and leaves
                ' box 26's name in place.
                txtWarning26_1to4.Enabled = False
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                ' Box 32 is False, which completes the 25 True and 7 False flags for this count.
                txtWarning32_1to4.Enabled = False
                ' With a count of 25 and every box blank, 25 writes happen here and boxes 26 to 32
                ' stay blank.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    ' Box 1's write is the same here as at every other count. A blank box 1 always
                    ' becomes "WRN1", whichever count is picked.
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test appears in 23 branches. At count 25 it is the first of sixteen
                ' tests with two-digit defaults, boxes 10 to 25.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                ' Box 24 is tested in 9 branches. A rise from 24 to 25 normally finds it named and
                ' writes only box 25.
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                ' Box 25 gets "WRN25" when blank.
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If

            ' Twenty-six warnings: boxes 1 to 26 enabled, boxes 27 to 32 (6 boxes) disabled.
            Case 26
                ' A rise from 25 to 26 switches on box 26 only. A rise from 0 to 26 switches on
                ' twenty-six boxes.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                ' The blank line after this one does not split the True run. Boxes 13 to 26 below
                ' belong to the same run of 26 True lines.
                txtWarning12_1to4.Enabled = True

                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                ' Box 26 is enabled in 7 branches and disabled in 26.
                txtWarning26_1to4.Enabled = True
                ' Box 27 leads 6 False lines. At count 26 six boxes remain out of reach of the
                ' tests.
                txtWarning27_1to4.Enabled = False
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False
                ' At count 26 with every box blank, this branch writes 26 defaults: nine of four
                ' characters and seventeen of five, 121 characters in all.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test here matches its test at every count from 10 up. It writes nothing
                ' when box 10 already holds a name.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                ' Box 25 is tested in 8 branches. On a rise from 25 to 26 it normally already
                ' holds a name.
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                ' Box 26 gets "WRN26" when blank.
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If

            ' Twenty-seven warnings: boxes 1 to 27 enabled, boxes 28 to 32 (5 boxes) disabled.
            Case 27
                ' From 26 only box 27's flag changes in this block. From 32, this branch turns
                ' boxes 28 to 32 off instead.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                txtWarning26_1to4.Enabled = True
                ' Box 27 is enabled in 6 branches and disabled in 27.
                txtWarning27_1to4.Enabled = True
                ' Box 28 leads 5 False lines. A drop from 32 to 27 flips these five and writes no
                ' text to any of them.
                txtWarning28_1to4.Enabled = False
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False
                ' At count 27 none of the tests can touch boxes 28 to 32, whatever they hold.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test is the first of eighteen here with two-digit defaults, boxes 10 to
                ' 27.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                ' Box 26 is tested in 7 branches. On a rise from 26 to 27 it normally already
                ' holds a name.
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If
                ' Box 27 gets "WRN27" when blank.
                If Trim(txtWarning27_1to4.Text) = "" Then
                    txtWarning27_1to4.Text = "WRN27"
                End If

            ' Twenty-eight warnings: boxes 1 to 28 enabled, boxes 29 to 32 (4 boxes) disabled.
            Case 28
                ' A rise from 27 to 28 switches on box 28 only. A rise from 14 to 28 switches on
                ' boxes 15 to 28, fourteen flags.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                txtWarning26_1to4.Enabled = True
                txtWarning27_1to4.Enabled = True
                ' Box 28 is enabled in 5 branches and disabled in 28.
                txtWarning28_1to4.Enabled = True
                ' Box 29 leads 4 False lines. At count 28, seven eighths of the boxes are enabled.
                txtWarning29_1to4.Enabled = False
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False
                ' With no typing, count 28 gives nineteen five-character defaults, WRN10 to WRN28,
                ' after the nine four-character ones.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's block writes only on blank text. Moving down from 32 to 28 leaves it
                ' untouched if it already holds a name.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If
                ' Box 27 is tested in 6 branches. A rise from 27 to 28 normally finds it named,
                ' and box 28 is the only possible write.
                If Trim(txtWarning27_1to4.Text) = "" Then
                    txtWarning27_1to4.Text = "WRN27"
                End If
                ' Box 28 gets "WRN28" when blank.
                If Trim(txtWarning28_1to4.Text) = "" Then
                    txtWarning28_1to4.Text = "WRN28"
                End If

            ' Twenty-nine warnings: boxes 1 to 29 enabled, boxes 30 to 32 (3 boxes) disabled.
            Case 29
                ' From 28 only box 29's True line changes anything. From 32, this branch switches
                ' boxes 30 to 32 off.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                txtWarning26_1to4.Enabled = True
                txtWarning27_1to4.Enabled = True
                txtWarning28_1to4.Enabled = True
                ' Box 29 is enabled in 4 branches, Cases 29 to 32, and disabled in 29.
                txtWarning29_1to4.Enabled = True
                ' Box 30 leads the 3 False lines. A drop from 30 to 29 flips only this flag.
                txtWarning30_1to4.Enabled = False
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False
                ' Boxes 30 to 32 may still hold WRN30 to WRN32 from an earlier count of 32. They
                ' are greyed out but not emptied.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' At count 29 with no typing, eleven names start with "WRN2": WRN2 itself and
                ' WRN20 to WRN29.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test is the first of twenty here with two-digit defaults, boxes 10 to
                ' 29.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If
                If Trim(txtWarning27_1to4.Text) = "" Then
                    txtWarning27_1to4.Text = "WRN27"
                End If
                ' Box 28 is tested in 5 branches. On a rise from 28 to 29 it already holds a name,
                ' so this test normally writes nothing.
                If Trim(txtWarning28_1to4.Text) = "" Then
                    txtWarning28_1to4.Text = "WRN28"
                End If
                ' Box 29 gets "WRN29" when blank.
                If Trim(txtWarning29_1to4.Text) = "" Then
                    txtWarning29_1to4.Text = "WRN29"
                End If

            ' Thirty warnings: boxes 1 to 30 enabled, boxes 31 and 32 disabled.
            Case 30
                ' A rise from 29 to 30 switches on box 30 only. From 0, thirty flags switch on.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                txtWarning26_1to4.Enabled = True
                txtWarning27_1to4.Enabled = True
                txtWarning28_1to4.Enabled = True
                txtWarning29_1to4.Enabled = True
                ' Box 30 is enabled in 3 branches, Cases 30 to 32, and disabled in 30.
                txtWarning30_1to4.Enabled = True
                ' Box 31 and box 32 are the only False lines at count 30. A drop from 32 to 30
                ' flips both and keeps their names.
                txtWarning31_1to4.Enabled = False
                txtWarning32_1to4.Enabled = False
                ' At count 30 the tests cover 30 boxes, and at most 30 writes can happen in this
                ' call.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test is the first of twenty-one here with two-digit defaults, boxes 10
                ' to 30.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If
                If Trim(txtWarning27_1to4.Text) = "" Then
                    txtWarning27_1to4.Text = "WRN27"
                End If
                If Trim(txtWarning28_1to4.Text) = "" Then
                    txtWarning28_1to4.Text = "WRN28"
                End If
                ' Box 29 is tested in 4 branches. On a rise from 29 to 30 it normally already
                ' holds a name.
                If Trim(txtWarning29_1to4.Text) = "" Then
                    txtWarning29_1to4.Text = "WRN29"
                End If
                ' Box 30 gets "WRN30" when blank.
                If Trim(txtWarning30_1to4.Text) = "" Then
                    txtWarning30_1to4.Text = "WRN30"
                End If

            ' Thirty-one warnings: boxes 1 to 31 enabled, only box 32 disabled.
            Case 31
                ' From 30 only box 31's flag changes in this block. From 32, only box 32's flag
                ' changes, to False.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                txtWarning26_1to4.Enabled = True
                txtWarning27_1to4.Enabled = True
                txtWarning28_1to4.Enabled = True
                txtWarning29_1to4.Enabled = True
                txtWarning30_1to4.Enabled = True
                ' Box 31 is enabled in 2 branches, Cases 31 and 32, and disabled in 31.
                txtWarning31_1to4.Enabled = True
                ' Box 32 is the only disabled box at 31. Its name survives and returns unchanged
                ' at 32.
                txtWarning32_1to4.Enabled = False
                ' At count 31 the tests stop at box 31. Box 32 is neither read nor written,
                ' whatever it holds.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test here is one of twenty-two with two-digit defaults, boxes 10 to 31.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If
                If Trim(txtWarning27_1to4.Text) = "" Then
                    txtWarning27_1to4.Text = "WRN27"
                End If
                If Trim(txtWarning28_1to4.Text) = "" Then
                    txtWarning28_1to4.Text = "WRN28"
                End If
                If Trim(txtWarning29_1to4.Text) = "" Then
                    txtWarning29_1to4.Text = "WRN29"
                End If
                ' Box 30 is tested in 3 branches. On a rise from 30 to 31 it normally already
                ' holds a name, so box 31 is the only possible write.
                If Trim(txtWarning30_1to4.Text) = "" Then
                    txtWarning30_1to4.Text = "WRN30"
                End If
                ' Box 31 gets "WRN31" when blank.
                If Trim(txtWarning31_1to4.Text) = "" Then
                    txtWarning31_1to4.Text = "WRN31"
                End If

            ' Thirty-two warnings, the highest count with a branch: every box is enabled and none
            ' is disabled.
            Case 32
                ' From count 0 this block flips all 32 flags to True. From count 31 only box 32's
                ' flag changes, on the last line of the block.
                txtWarning1_1to4.Enabled = True
                txtWarning2_1to4.Enabled = True
                txtWarning3_1to4.Enabled = True
                txtWarning4_1to4.Enabled = True
                txtWarning5_1to4.Enabled = True
                txtWarning6_1to4.Enabled = True
                txtWarning7_1to4.Enabled = True
                txtWarning8_1to4.Enabled = True
                txtWarning9_1to4.Enabled = True
                txtWarning10_1to4.Enabled = True
                txtWarning11_1to4.Enabled = True
                txtWarning12_1to4.Enabled = True
                txtWarning13_1to4.Enabled = True
                txtWarning14_1to4.Enabled = True
                txtWarning15_1to4.Enabled = True
                txtWarning16_1to4.Enabled = True
                txtWarning17_1to4.Enabled = True
                txtWarning18_1to4.Enabled = True
                txtWarning19_1to4.Enabled = True
                txtWarning20_1to4.Enabled = True
                txtWarning21_1to4.Enabled = True
                txtWarning22_1to4.Enabled = True
                txtWarning23_1to4.Enabled = True
                txtWarning24_1to4.Enabled = True
                txtWarning25_1to4.Enabled = True
                txtWarning26_1to4.Enabled = True
                txtWarning27_1to4.Enabled = True
                txtWarning28_1to4.Enabled = True
                txtWarning29_1to4.Enabled = True
                txtWarning30_1to4.Enabled = True
                txtWarning31_1to4.Enabled = True
                ' Box 32 is enabled in exactly one branch, this one, and disabled in the other 32.
                ' With no False lines here, these 32 True lines make up the branch's 32 flag
                ' assignments.
                txtWarning32_1to4.Enabled = True
                ' At 32 all 32 boxes are tested. With every box blank, this call writes WRN1 to
                ' WRN32.
                If Trim(txtWarning1_1to4.Text) = "" Then
                    txtWarning1_1to4.Text = "WRN1"
                End If
                ' With every box blank, this branch writes 32 defaults, nine of four characters
                ' and twenty-three of five, 151 characters in all. Four of the names start with
                ' "WRN3": WRN3 and WRN30 to WRN32.
                If Trim(txtWarning2_1to4.Text) = "" Then
                    txtWarning2_1to4.Text = "WRN2"
                End If
                If Trim(txtWarning3_1to4.Text) = "" Then
                    txtWarning3_1to4.Text = "WRN3"
                End If
                If Trim(txtWarning4_1to4.Text) = "" Then
                    txtWarning4_1to4.Text = "WRN4"
                End If
                If Trim(txtWarning5_1to4.Text) = "" Then
                    txtWarning5_1to4.Text = "WRN5"
                End If
                If Trim(txtWarning6_1to4.Text) = "" Then
                    txtWarning6_1to4.Text = "WRN6"
                End If
                If Trim(txtWarning7_1to4.Text) = "" Then
                    txtWarning7_1to4.Text = "WRN7"
                End If
                If Trim(txtWarning8_1to4.Text) = "" Then
                    txtWarning8_1to4.Text = "WRN8"
                End If
                If Trim(txtWarning9_1to4.Text) = "" Then
                    txtWarning9_1to4.Text = "WRN9"
                End If
                ' Box 10's test is the first of twenty-three here with two-digit defaults, boxes
                ' 10 to 32.
                If Trim(txtWarning10_1to4.Text) = "" Then
                    txtWarning10_1to4.Text = "WRN10"
                End If
                If Trim(txtWarning11_1to4.Text) = "" Then
                    txtWarning11_1to4.Text = "WRN11"
                End If
                If Trim(txtWarning12_1to4.Text) = "" Then
                    txtWarning12_1to4.Text = "WRN12"
                End If
                If Trim(txtWarning13_1to4.Text) = "" Then
                    txtWarning13_1to4.Text = "WRN13"
                End If
                If Trim(txtWarning14_1to4.Text) = "" Then
                    txtWarning14_1to4.Text = "WRN14"
                End If
                If Trim(txtWarning15_1to4.Text) = "" Then
                    txtWarning15_1to4.Text = "WRN15"
                End If
                If Trim(txtWarning16_1to4.Text) = "" Then
                    txtWarning16_1to4.Text = "WRN16"
                End If
                If Trim(txtWarning17_1to4.Text) = "" Then
                    txtWarning17_1to4.Text = "WRN17"
                End If
                If Trim(txtWarning18_1to4.Text) = "" Then
                    txtWarning18_1to4.Text = "WRN18"
                End If
                If Trim(txtWarning19_1to4.Text) = "" Then
                    txtWarning19_1to4.Text = "WRN19"
                End If
                If Trim(txtWarning20_1to4.Text) = "" Then
                    txtWarning20_1to4.Text = "WRN20"
                End If
                If Trim(txtWarning21_1to4.Text) = "" Then
                    txtWarning21_1to4.Text = "WRN21"
                End If
                If Trim(txtWarning22_1to4.Text) = "" Then
                    txtWarning22_1to4.Text = "WRN22"
                End If
                If Trim(txtWarning23_1to4.Text) = "" Then
                    txtWarning23_1to4.Text = "WRN23"
                End If
                If Trim(txtWarning24_1to4.Text) = "" Then
                    txtWarning24_1to4.Text = "WRN24"
                End If
                If Trim(txtWarning25_1to4.Text) = "" Then
                    txtWarning25_1to4.Text = "WRN25"
                End If
                If Trim(txtWarning26_1to4.Text) = "" Then
                    txtWarning26_1to4.Text = "WRN26"
                End If
                If Trim(txtWarning27_1to4.Text) = "" Then
                    txtWarning27_1to4.Text = "WRN27"
                End If
                If Trim(txtWarning28_1to4.Text) = "" Then
                    txtWarning28_1to4.Text = "WRN28"
                End If
                If Trim(txtWarning29_1to4.Text) = "" Then
                    txtWarning29_1to4.Text = "WRN29"
                End If
                If Trim(txtWarning30_1to4.Text) = "" Then
                    txtWarning30_1to4.Text = "WRN30"
                End If
                ' Box 31 is tested in 2 branches, Cases 31 and 32. On a rise from 31 to 32 it
                ' already holds a name, so box 32 is the only possible write.
                If Trim(txtWarning31_1to4.Text) = "" Then
                    txtWarning31_1to4.Text = "WRN31"
                End If
                ' Box 32 gets "WRN32" when blank. There is no box beyond 32, so index 33 or more
                ' has no branch and changes nothing.
                If Trim(txtWarning32_1to4.Text) = "" Then
                    txtWarning32_1to4.Text = "WRN32"
                End If
        End Select
    End Sub
End Class
