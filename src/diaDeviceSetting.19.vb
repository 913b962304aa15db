Imports PC_Utility.basFunctions
Imports System.Data.SqlClient
Imports PC_Utility.PublicClass
Imports PC_Utility.ClsTool_TMU

Partial Public Class diaDeviceSetting
    Inherits Form


    ''' <summary>
    ''' Keeps the 32 warning-name boxes in step with the chosen warning count. The selected index is
    ''' taken as the count itself, so index N leaves boxes 1 to N editable and locks boxes N+1 to
    ''' 32. A ComboBox raises SelectedIndexChanged when code sets SelectedIndex as well as when the
    ''' operator picks an item. So setting the count from code fills default names exactly as a
    ''' manual pick does. Every branch writes all 32 Enabled flags, so the result never depends on
    ''' which count was chosen before.
    ''' </summary>
    Private Sub cmbWarningQty_5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWarningQty_5.SelectedIndexChanged

        ' Only indexes 0 to 32 have a branch, and there is no Case Else. An index of -1, which a
        ' ComboBox reports when nothing is selected, matches no branch. In that case every box
        ' keeps the Enabled state and text the previous pick left. Any index above 32 is ignored
        ' the same way. The item list must stay in order from 0 to 32 with no gaps. Inserting or
        ' removing an item would shift every branch by one, so index 5 would no longer mean five
        ' warnings.
        Select Case cmbWarningQty_5.SelectedIndex

            ' A count of zero locks all 32 boxes and writes no default names. Any names already
            ' typed stay in the locked boxes. They become editable again, unchanged, when a higher
            ' count is picked.
            Case 0
                ' Setting Enabled to False does not clear Text. A locked box keeps its name while
                ' locked, and that name is still readable from code.
                txtWarning1_5.Enabled = False
                ' Coming from index 5, the writes to boxes 1 to 5 are the only ones in this branch
                ' that change a value. Boxes 6 to 32 already hold False, and writing False again
                ' raises no EnabledChanged for them. All 32 writes still run, so the final state
                ' is the same whatever index came before.
                txtWarning2_5.Enabled = False
                txtWarning3_5.Enabled = False
                txtWarning4_5.Enabled = False
                txtWarning5_5.Enabled = False
                txtWarning6_5.Enabled = False
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                ' Only the Enabled flag is touched in this branch. Text stays as it was, so a name
                ' typed into box 15 under a higher count is still in box 15 after this write.
                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                ' With no fill step, choosing 0 never raises TextChanged on any box. The only
                ' events this branch can cause are EnabledChanged on boxes that were enabled
                ' before it ran, up to 32 of them when arriving from index 32.
                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                ' After the writes to boxes 31 and 32, every box is disabled. Index 32 is the
                ' exact opposite state, so moving between 0 and 32 in either direction flips all
                ' 32 flags.
                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False


            ' Index 1 leaves box 1 as the only editable name field. Boxes 2 to 32, thirty-one in
            ' all, are locked but keep their text.
            Case 1
                ' Coming from 0, this is the only write in the branch that changes a value, and
                ' the other 31 lines put False onto boxes that index 0 already locked. Coming from
                ' 2, the one change is box 2 turning off, and this line just rewrites True onto
                ' box 1.
                txtWarning1_5.Enabled = True
                ' Locking starts at box 2. Coming down from any higher count, the boxes between 2
                ' and that count lose editing here.
                txtWarning2_5.Enabled = False
                ' Coming down from 20, the writes from box 2 through box 20 flip nineteen boxes
                ' from enabled to disabled. The writes for boxes 21 to 32 find those boxes already
                ' off.
                txtWarning3_5.Enabled = False
                txtWarning4_5.Enabled = False
                txtWarning5_5.Enabled = False
                txtWarning6_5.Enabled = False
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                ' The method reads SelectedIndex and never SelectedItem or the combo's text. The
                ' label that item 1 shows therefore has no effect on this branch; only its
                ' position in the list counts.
                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                ' Locking boxes 21 and up changes anything only when arriving from an index of 21
                ' or more. From any lower index these boxes already read False.
                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                ' For every index from 0 to 31, the first locked box is the one numbered one above
                ' the index, which here is box 2.
                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False

                ' Trim makes a box holding only spaces count as empty, so such a box is
                ' overwritten. Any real name the operator typed is kept. Defaults go only into
                ' boxes this branch has just enabled, so a locked box is never filled here.
                If Trim(txtWarning1_5.Text) = "" Then
                    ' Setting Text raises the box's TextChanged event when the value actually
                    ' changes. Anything listening on box 1 therefore sees the default arrive as an
                    ' edit. A box that already holds a name raises nothing, because it is skipped.
                    txtWarning1_5.Text = "WRN1"
                End If

            ' Index 2 makes boxes 1 and 2 editable and locks boxes 3 to 32. Coming down from 9,
            ' for example, boxes 3 to 9 are locked here because every flag is rewritten, not only
            ' the ones that differ.
            Case 2
                ' Coming from 1, box 1 is already on, so box 2 is the only flip from off to on.
                ' Coming from 0, boxes 1 and 2 both flip, and two EnabledChanged events fire, box
                ' 1 first.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                ' Coming down from 3, this write is the one flip in the branch: box 3 turns off
                ' and keeps whatever name it held.
                txtWarning3_5.Enabled = False
                txtWarning4_5.Enabled = False
                txtWarning5_5.Enabled = False
                txtWarning6_5.Enabled = False
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                ' Coming down from 15, the writes to boxes 11 to 15 here and to boxes 3 to 10
                ' above turn off thirteen boxes in all, since 15 − 2 = 13.
                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False

                ' Box 1 is checked again even though index 1 would have filled it. The operator
                ' may have emptied it since then, or the count may have jumped here straight from
                ' 0 or from no selection. Every branch re-checks all of its boxes for the same
                ' reason.
                If Trim(txtWarning1_5.Text) = "" Then
                    ' If box 1 already reads "WRN1" from an earlier pass, Trim returns "WRN1" and
                    ' the test fails, so nothing is written. Re-entering this branch leaves a name
                    ' that is already set untouched.
                    txtWarning1_5.Text = "WRN1"
                End If
                ' Box 2 is the field this count adds over index 1. If it is empty or holds only
                ' spaces, it becomes "WRN2".
                If Trim(txtWarning2_5.Text) = "" Then
                    ' Trim only shapes the value under test and is never written back to the box.
                    ' A box holding " Fan " keeps that exact text, spaces included, while a box
                    ' holding only spaces is replaced by "WRN2".
                    txtWarning2_5.Text = "WRN2"
                End If



            ' Index 3 makes boxes 1 to 3 editable and locks boxes 4 to 32, twenty-nine in all.
            Case 3
                ' Coming down from 8, the writes for boxes 1 to 3 change nothing, and boxes 4 to 8
                ' flip off. That is five EnabledChanged events, since 8 − 3 = 5.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                ' Raising the count from 3 to 4 changes only this box's flag, because the boundary
                ' between enabled and locked boxes moves by exactly one box per step of the index.
                txtWarning4_5.Enabled = False
                txtWarning5_5.Enabled = False
                txtWarning6_5.Enabled = False
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                ' The blank lines between groups of ten affect nothing at run time. The writes
                ' within a branch are independent of each other, and their order does not change
                ' which boxes end up enabled.
                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False

                ' The checks run in box order 1 to 3, but each one is independent. Their order
                ' only changes which TextChanged event fires first.
                If Trim(txtWarning1_5.Text) = "" Then
                    ' Each If tests one box and writes only that box. A name in box 1 does not
                    ' stop boxes 2 or 3 from being filled, and an empty box 1 has no effect on the
                    ' others.
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                ' Box 3 is the field added over index 2, and its default is "WRN3".
                If Trim(txtWarning3_5.Text) = "" Then
                    ' Coming from 2 with boxes 1 and 2 still named and box 3 empty, only this
                    ' assignment runs. When the lower boxes are unchanged, raising the count by
                    ' one therefore raises at most one TextChanged.
                    txtWarning3_5.Text = "WRN3"
                End If

            ' Index 4 makes boxes 1 to 4 editable and locks boxes 5 to 32, twenty-eight in all.
            ' Jumping here from 0 with all boxes empty fills four names in one pass, WRN1 to WRN4.
            Case 4
                ' Coming from 0, boxes 1 to 4 flip on and nothing else changes. Coming from 32,
                ' boxes 5 to 32 flip off, which is twenty-eight changes, and boxes 1 to 4 keep the
                ' on state they already had.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                ' A disabled TextBox takes no typing from the operator. From here to box 32, a
                ' box's text can change under this count only when code writes it.
                txtWarning5_5.Enabled = False
                txtWarning6_5.Enabled = False
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The defaults are written after all 32 Enabled flags are set. The fill reads only
                ' Text and never Enabled, so running it before the flags would leave the same
                ' boxes with the same text.
                If Trim(txtWarning1_5.Text) = "" Then
                    ' A worked trace, starting from index 0 with box 2 holding "ALARM" and boxes
                    ' 1, 3 and 4 empty. Boxes 1, 3 and 4 receive "WRN1", "WRN3" and "WRN4", box 2
                    ' keeps "ALARM", and three TextChanged events fire.
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                ' Box 4 is the field added over index 3, and its default is "WRN4".
                If Trim(txtWarning4_5.Text) = "" Then
                    ' The test is an exact comparison with the empty string after trimming. A box
                    ' holding "0" or "-" counts as named and is not overwritten.
                    txtWarning4_5.Text = "WRN4"
                End If

            ' Index 5 makes boxes 1 to 5 editable and locks boxes 6 to 32, twenty-seven in all.
            Case 5
                ' Coming from 4, the single flip in this branch is box 5 turning on. The other 31
                ' writes match what index 4 already left.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                ' Locking starts at box 6. A name typed there under a higher count stays in the
                ' box. It is offered again unchanged if the count is raised back to 6 or more.
                txtWarning6_5.Enabled = False
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                ' Coming down from 20, boxes 6 to 20 flip off, which is fifteen changes. The
                ' writes for boxes 21 to 32 find those boxes already locked.
                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' By the time this first check runs, all 32 flags are final. Anything reacting to
                ' TextChanged on these boxes therefore already sees every box enabled or locked as
                ' count 5 requires.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                ' Box 5 is the field added over index 4, and its default is "WRN5".
                If Trim(txtWarning5_5.Text) = "" Then
                    ' The default for each box is "WRN" followed by that box's own number, with no
                    ' padding. Box 5 gets "WRN5" whichever index from 5 to 32 runs the fill.
                    txtWarning5_5.Text = "WRN5"
                End If

            ' Index 6 makes boxes 1 to 6 editable and locks boxes 7 to 32, twenty-six in all.
            Case 6
                ' Coming down from 10, boxes 1 to 6 stay on and boxes 7 to 10 flip off, which is
                ' four EnabledChanged events. If boxes 1 to 6 still hold their names, the fill
                ' below writes nothing at all.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                ' Box 7 is the first of the twenty-six boxes locked here. A box that was empty
                ' when it was locked stays empty until a count of 7 or more enables it and fills
                ' it.
                txtWarning7_5.Enabled = False
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The fill never compares names with each other. If the operator typed "WRN6" into
                ' box 2, box 6 can still receive "WRN6" here, leaving two boxes with the same
                ' name.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                ' Box 6 is the field added over index 5, and its default is "WRN6".
                If Trim(txtWarning6_5.Text) = "" Then
                    ' An empty box 6 gets its default only when the index is 6 or higher. Under
                    ' any lower count, no check for box 6 runs, and the box stays empty.
                    txtWarning6_5.Text = "WRN6"
                End If

            ' Index 7 makes boxes 1 to 7 editable and locks boxes 8 to 32, twenty-five in all.
            Case 7
                ' Coming from 3, boxes 4 to 7 flip on, which is four changes. If those four boxes
                ' are empty and boxes 1 to 3 are named, the fill below writes exactly four
                ' defaults.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                ' Box 8 is the first locked box here. Boxes 8 to 32 are written False in ascending
                ' order, but no step depends on that order.
                txtWarning8_5.Enabled = False
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Running this branch twice in a row with no edits in between changes nothing the
                ' second time. Every flag already matches, and boxes 1 to 7 are no longer empty.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                ' Box 7 is the field added over index 6, and its default is "WRN7".
                If Trim(txtWarning7_5.Text) = "" Then
                    ' Coming from 6 with box 7 holding only spaces, this check trims the text to
                    ' an empty string and replaces it with "WRN7". The spaces are gone afterwards.
                    txtWarning7_5.Text = "WRN7"
                End If

            ' Index 8 makes boxes 1 to 8 editable and locks boxes 9 to 32, twenty-four in all.
            ' Take a round trip from 8 down to 3 and back to 8. Boxes 4 to 8 return with their
            ' earlier names, because locking never clears text and the fill skips boxes that are
            ' not empty.
            Case 8
                ' Coming from 12, boxes 9 to 12 flip off and boxes 1 to 8 keep their state, which
                ' is four changes in all. No box gains editing in that move.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = False
                txtWarning10_5.Enabled = False

                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The order of calls matters here. If code sets the index before loading stored
                ' names into the boxes, these defaults are written first and the loaded names then
                ' replace them. If the names are loaded first, every non-empty name survives this
                ' fill.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                ' Box 8 is the field added over index 7, and its default is "WRN8".
                If Trim(txtWarning8_5.Text) = "" Then
                    ' With every box empty, index 8 writes eight defaults, "WRN1" to "WRN8", in
                    ' box order. Each write raises that box's TextChanged.
                    txtWarning8_5.Text = "WRN8"
                End If

            ' Index 9 makes boxes 1 to 9 editable and locks boxes 10 to 32, twenty-three in all.
            Case 9
                ' Coming from 0, nine flags flip on; coming from 32, twenty-three flip off. When
                ' the previous branch ran to completion, the number of flips is the difference
                ' between the two indexes, here 9 − 0 = 9 and 32 − 9 = 23.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                ' Under index 9, box 10 is the only locked box among the first ten.
                txtWarning10_5.Enabled = False

                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' If the operator empties a box while it is enabled, this method does not refill
                ' it until this handler runs again. That later run fills the box only if the new
                ' index covers its number.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                ' Box 9 gets "WRN9", the last default with a single digit. From box 10 on, the
                ' default is five characters long instead of four.
                If Trim(txtWarning9_5.Text) = "" Then
                    ' A box emptied after a pass is refilled on a later pass that covers it. For
                    ' example, if box 4 is cleared and a count of 9 is then picked from another
                    ' count, box 4 gets "WRN4" again.
                    txtWarning9_5.Text = "WRN9"
                End If

            ' Index 10 makes boxes 1 to 10 editable and locks boxes 11 to 32, twenty-two in all.
            Case 10
                ' Coming from 9, box 10 is the only flip. Coming from 20, boxes 11 to 20 flip off,
                ' which is ten changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                ' Box 10 closes the first group of ten. Under index 10 the whole first group is
                ' on, and boxes 11 to 32 are off.
                txtWarning10_5.Enabled = True

                ' Coming down from 32, boxes 11 to 32 all flip off here, which is twenty-two
                ' EnabledChanged events, while boxes 1 to 10 stay on.
                txtWarning11_5.Enabled = False
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Nothing written in this method changes cmbWarningQty_5, so these writes do not
                ' raise this handler again by themselves.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                ' Box 10 gets "WRN10". The number is not zero-padded, so a plain text sort puts
                ' "WRN10" before "WRN2". Anything that orders these names as strings will not
                ' follow box order.
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If

            ' Index 11 makes boxes 1 to 11 editable and locks boxes 12 to 32, twenty-one in all.
            Case 11
                ' Coming from 10, box 11 turns on and nothing else changes. The fill then checks
                ' eleven boxes and, if only box 11 is empty, writes one default.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                ' In every branch from 1 to 32, the number of the last enabled box equals the
                ' index, so here it is box 11.
                txtWarning11_5.Enabled = True

                ' Locking starts at box 12. Every box from here to 32 is written False even if it
                ' was already locked.
                txtWarning12_5.Enabled = False
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' This branch runs eleven checks, one for each enabled box. Across all 32 branches
                ' the checks total 1 + 2 + … + 32 = 528, and index 0 runs none.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                ' Box 11 is the field added over index 10, and its default is "WRN11".
                If Trim(txtWarning11_5.Text) = "" Then
                    ' If box 11 was filled under an earlier count and then cleared, it gets
                    ' "WRN11" again. The default does not depend on what the box held before.
                    txtWarning11_5.Text = "WRN11"
                End If
            ' Index 12 makes boxes 1 to 12 editable and locks boxes 13 to 32, twenty in all.
            ' Dropping from 12 to 0 and back to 12 writes nothing into boxes that still hold
            ' names. Only boxes emptied in between get defaults.
            Case 12
                ' Coming down from 16, boxes 13 to 16 flip off, which is four changes. Coming up
                ' from 8, boxes 9 to 12 flip on, which is also four.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True

                ' Box 13 is the first of the twenty boxes locked here. This branch neither reads
                ' nor writes the text of any of them.
                txtWarning13_5.Enabled = False
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The fill runs on every pick of a count from 1 to 32, downward as well as upward.
                ' Coming down from a higher count, boxes 1 to 12 were already checked on the way
                ' up, so this pass writes nothing unless one of them was emptied since.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                ' Box 12 is the field added over index 11, and its default is "WRN12".
                If Trim(txtWarning12_5.Text) = "" Then
                    ' From 0 with boxes 1 to 12 empty, twelve defaults are written. From 11 with
                    ' the first eleven boxes named, only box 12 can get one, so the number of
                    ' writes is 12 − 11 = 1.
                    txtWarning12_5.Text = "WRN12"
                End If

            ' Index 13 makes boxes 1 to 13 editable and locks boxes 14 to 32, nineteen in all.
            Case 13
                ' Coming from 12, box 13 is the one flip. Coming from 20, boxes 14 to 20 flip off,
                ' which is seven changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True

                ' Locked boxes 14 to 32 keep whatever text they hold. Because a disabled TextBox
                ' accepts no typing, that text can change only if code writes it.
                txtWarning14_5.Enabled = False
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' A value written as a default is plain text afterwards. Once box 1 reads "WRN1",
                ' later passes skip it exactly as they would skip a typed name such as "ALARM".
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                ' Box 13 is the field added over index 12, and its default is "WRN13".
                If Trim(txtWarning13_5.Text) = "" Then
                    ' Coming from 0 with every box empty, this branch writes thirteen defaults,
                    ' "WRN1" to "WRN13". It also raises thirteen TextChanged events and thirteen
                    ' EnabledChanged events.
                    txtWarning13_5.Text = "WRN13"
                End If

            ' Index 14 makes boxes 1 to 14 editable and locks boxes 15 to 32, eighteen in all.
            Case 14
                ' Coming from 7, boxes 8 to 14 flip on, which is seven changes. The fill can then
                ' write up to seven defaults for those boxes if they are empty.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True

                ' Box 15 is the first locked box. Boxes 15 to 32 are eighteen boxes, which
                ' together with the fourteen enabled ones make the same 32 writes as every branch.
                txtWarning15_5.Enabled = False
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Trim of Nothing returns an empty string in Visual Basic, so even a Nothing value
                ' would take the default rather than cause the comparison to fail.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                ' Box 14 is the field added over index 13, and its default is "WRN14".
                If Trim(txtWarning14_5.Text) = "" Then
                    ' Box 14's check is the last of fourteen in this branch. No box above 14 is
                    ' tested under this index, so boxes 15 to 32 can stay empty while locked.
                    txtWarning14_5.Text = "WRN14"
                End If

            ' Index 15 makes boxes 1 to 15 editable and locks boxes 16 to 32, seventeen in all.
            Case 15
                ' Coming from 14, box 15 is the only change. Coming from 0, fifteen boxes flip on.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True

                ' Coming down from 24, boxes 16 to 24 flip off here, which is nine changes, and
                ' boxes 25 to 32 are already off.
                txtWarning16_5.Enabled = False
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Every branch from 1 to 32 starts its fill at box 1, so a box with a lower number
                ' is checked by more branches. Box 1 is checked by all 32, and box 15 by the 18
                ' branches from 15 to 32.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                ' Box 15 is the field added over index 14, and its default is "WRN15".
                If Trim(txtWarning15_5.Text) = "" Then
                    ' From 14 with boxes 1 to 14 named and box 15 empty, this is the only write in
                    ' the pass and the only TextChanged raised.
                    txtWarning15_5.Text = "WRN15"
                End If

            ' Index 16 makes boxes 1 to 16 editable and locks boxes 17 to 32, so exactly half the
            ' boxes are editable.
            Case 16
                ' Coming from 0, sixteen flags flip on; coming from 32, sixteen flip off. Index 16
                ' is the one count equally far from both ends.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True

                ' Coming down from 20, boxes 17 to 20 flip off here, which is four changes. The
                ' writes for boxes 21 to 32 find them already locked.
                txtWarning17_5.Enabled = False
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Each check is a plain If with no Else, so a named box costs one comparison and
                ' nothing more. Nothing records how many defaults a pass wrote.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                ' Box 16 is the field added over index 15, and its default is "WRN16".
                If Trim(txtWarning16_5.Text) = "" Then
                    ' With every box empty, index 16 fills half the boxes, "WRN1" to "WRN16".
                    ' Picking 32 afterwards with no edits fills only the other half, "WRN17" to
                    ' "WRN32", because boxes 1 to 16 are by then named.
                    txtWarning16_5.Text = "WRN16"
                End If


            ' Index 17 makes boxes 1 to 17 editable and locks boxes 18 to 32, fifteen in all.
            Case 17
                ' Coming from 16, box 17 turns on. Coming from 20, boxes 18 to 20 turn off, which
                ' is three changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True

                ' Boxes 18 to 32 are the fifteen locked here. Any default they received under a
                ' higher count stays in them.
                txtWarning18_5.Enabled = False
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The fill checks a box only for emptiness, not for length or content. A name of
                ' any length typed by the operator is therefore kept as it is.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                ' Box 17 is the field added over index 16, and its default is "WRN17".
                If Trim(txtWarning17_5.Text) = "" Then
                    ' From 0 with all boxes empty, this pass writes 17 defaults. From 16 with
                    ' boxes 1 to 16 named, it writes one.
                    txtWarning17_5.Text = "WRN17"
                End If


            ' Index 18 makes boxes 1 to 18 editable and locks boxes 19 to 32, fourteen in all.
            Case 18
                ' Coming from 12, boxes 13 to 18 flip on, which is six changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True

                ' Under this index, boxes 19 and 20 are the only locked boxes left in the second
                ' group of ten.
                txtWarning19_5.Enabled = False
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Each box's default is written by its own If in every branch that covers that
                ' box. Changing the default for one box therefore means changing its line in each
                ' of those branches, which for box 1 is all 32 branches.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                ' Box 18 is the field added over index 17, and its default is "WRN18".
                If Trim(txtWarning18_5.Text) = "" Then
                    ' The string "WRN18" appears in every branch from 18 to 32, fifteen places in
                    ' all, since 32 − 18 + 1 = 15.
                    txtWarning18_5.Text = "WRN18"
                End If


            ' Index 19 makes boxes 1 to 19 editable and locks boxes 20 to 32, thirteen in all.
            Case 19
                ' Coming from 20, box 20 flips off and nothing else changes. Coming from 18, box
                ' 19 flips on.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True

                ' Box 20 is the only locked box in the second group of ten under this index.
                txtWarning20_5.Enabled = False

                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The fill covers boxes 1 to 19 only. Box 20, though it belongs to the same group
                ' of ten, is neither tested nor written here.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                ' Box 19 is the field added over index 18, and its default is "WRN19".
                If Trim(txtWarning19_5.Text) = "" Then
                    ' From 0 with every box empty, the pass writes 19 defaults. Nineteen
                    ' TextChanged events fire in box order, the last one for box 19.
                    txtWarning19_5.Text = "WRN19"
                End If

            ' Index 20 makes boxes 1 to 20 editable and locks boxes 21 to 32, twelve in all.
            ' Coming down from 32, those twelve boxes keep their names while locked.
            Case 20
                ' Coming from 32, boxes 21 to 32 flip off, which is twelve changes, and boxes 1 to
                ' 20 stay on.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True

                ' Box 21 opens the third group of ten and is the first locked box here.
                txtWarning21_5.Enabled = False
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The fill sits inside the branch, so picking 20 runs it even when nothing in
                ' boxes 1 to 20 changed since the last pass. It then finds every box named and
                ' writes nothing.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                ' Box 20 is the field added over index 19, and its default is "WRN20".
                If Trim(txtWarning20_5.Text) = "" Then
                    ' Raising from 19 to 20 with box 20 empty writes only "WRN20". Raising from 10
                    ' with boxes 11 to 20 empty writes ten defaults, "WRN11" to "WRN20".
                    txtWarning20_5.Text = "WRN20"
                End If


            ' Index 21 makes boxes 1 to 21 editable and locks boxes 22 to 32, eleven in all.
            Case 21
                ' Coming from 20, box 21 is the single flip. Coming from 25, boxes 22 to 25 flip
                ' off, which is four changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True

                ' Eleven boxes are locked here. Coming from 31, the writes to boxes 22 to 31 are
                ' ten flips, since box 32 was already off.
                txtWarning22_5.Enabled = False
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Suppose box 3 is emptied while the count is 21 and a count of 5 is picked next.
                ' Box 3 is refilled with "WRN3", because branch 5 also checks box 3; the refill
                ' does not need the earlier count.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                ' Box 21 is the field added over index 20, and its default is "WRN21".
                If Trim(txtWarning21_5.Text) = "" Then
                    ' From 0 with all boxes empty, this pass writes 21 defaults. Twelve of them,
                    ' for boxes 10 to 21, are five characters long.
                    txtWarning21_5.Text = "WRN21"
                End If

            ' Index 22 makes boxes 1 to 22 editable and locks boxes 23 to 32, ten in all.
            Case 22
                ' Coming from 11, boxes 12 to 22 flip on, which is eleven changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True

                ' Boxes 23 to 32 are locked here, ten boxes in all, since 32 − 22 = 10.
                txtWarning23_5.Enabled = False
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Each check reads Text at the moment it runs. If anything reacting to a
                ' TextChanged event writes another box's text, later checks in this same pass see
                ' that new text.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                ' Box 22 is the field added over index 21, and its default is "WRN22".
                If Trim(txtWarning22_5.Text) = "" Then
                    ' Raising from 21 to 22 with box 22 empty and the rest named gives one flag
                    ' flip, one default and one TextChanged.
                    txtWarning22_5.Text = "WRN22"
                End If

            ' Index 23 makes boxes 1 to 23 editable and locks boxes 24 to 32, nine in all.
            Case 23
                ' Coming from 32, boxes 24 to 32 flip off, which is nine changes. Coming from 22,
                ' box 23 flips on, which is one change.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True

                ' Locking starts at box 24. Boxes 24 to 32, nine in all, keep their text and take
                ' no typing.
                txtWarning24_5.Enabled = False
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' If every box from 1 to 23 already holds a name, this pass makes 23 checks and
                ' writes nothing. Only the 32 flag writes do any work.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                ' Box 23 is the field added over index 22, and its default is "WRN23".
                If Trim(txtWarning23_5.Text) = "" Then
                    ' From 16 with boxes 1 to 16 named and boxes 17 to 23 empty, this pass writes
                    ' seven defaults, "WRN17" to "WRN23".
                    txtWarning23_5.Text = "WRN23"
                End If

            ' Index 24 makes boxes 1 to 24 editable and locks boxes 25 to 32, eight in all.
            Case 24
                ' Coming from 16, boxes 17 to 24 flip on, which is eight changes. Coming from 32,
                ' boxes 25 to 32 flip off, which is also eight.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True

                ' Boxes 25 to 32, eight in all, are the locked boxes under this count.
                txtWarning25_5.Enabled = False
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Each default is a fixed string written in the code. No part of it comes from the
                ' combo or from any other control, so the same box always gets the same default.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                ' Box 24 is the field added over index 23, and its default is "WRN24".
                If Trim(txtWarning24_5.Text) = "" Then
                    ' From 0 with all boxes empty, this pass writes 24 defaults. It raises 24
                    ' EnabledChanged events and 24 TextChanged events.
                    txtWarning24_5.Text = "WRN24"
                End If

            ' Index 25 makes boxes 1 to 25 editable and locks boxes 26 to 32, seven in all.
            Case 25
                ' Coming from 20, boxes 21 to 25 flip on, which is five changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True

                ' Seven boxes, 26 to 32, are locked here. Coming down from 30, boxes 26 to 30 flip
                ' off, which is five changes.
                txtWarning26_5.Enabled = False
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The trimmed text is only a test value. A box holding "WRN1 " with a trailing
                ' space is kept as typed and is never rewritten to "WRN1".
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                ' Box 25 is the field added over index 24, and its default is "WRN25".
                If Trim(txtWarning25_5.Text) = "" Then
                    ' From 24 with boxes 1 to 24 named, only box 25 can receive a default,
                    ' "WRN25".
                    txtWarning25_5.Text = "WRN25"
                End If

            ' Index 26 makes boxes 1 to 26 editable and locks boxes 27 to 32, six in all.
            Case 26
                ' Coming from 0, twenty-six flags flip on. Coming from 32, six flip off.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True

                ' Boxes 27 to 32, six in all, are locked here. Boxes 27 to 30 are the four that
                ' remain off inside the third group of ten.
                txtWarning27_5.Enabled = False
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Branch 26 checks the same boxes as branch 25 plus box 26. For boxes 1 to 25,
                ' this fill therefore writes the same as branch 25 would.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                ' Box 26 is the field added over index 25, and its default is "WRN26".
                If Trim(txtWarning26_5.Text) = "" Then
                    ' Lowering from 26 to 25 locks box 26 with "WRN26" or whatever name it held.
                    ' No check runs on box 26 again until the count is back at 26 or higher.
                    txtWarning26_5.Text = "WRN26"
                End If

            ' Index 27 makes boxes 1 to 27 editable and locks boxes 28 to 32, five in all.
            Case 27
                ' Coming from 26, box 27 turns on. Coming from 30, boxes 28 to 30 turn off, which
                ' is three changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True
                txtWarning27_5.Enabled = True

                ' Boxes 28 to 32 are locked, five in all: the last three of the third group of ten
                ' plus boxes 31 and 32.
                txtWarning28_5.Enabled = False
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Each check ends in at most one assignment, and every assignment writes a
                ' non-empty default. No branch clears a box, so the number of non-empty boxes
                ' never goes down during a run of this handler.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                If Trim(txtWarning26_5.Text) = "" Then
                    txtWarning26_5.Text = "WRN26"
                End If
                ' Box 27 is the field added over index 26, and its default is "WRN27".
                If Trim(txtWarning27_5.Text) = "" Then
                    ' From 0 with all boxes empty, this pass writes 27 defaults. From 26 with
                    ' boxes 1 to 26 named, it writes one.
                    txtWarning27_5.Text = "WRN27"
                End If

            ' Index 28 makes boxes 1 to 28 editable and locks boxes 29 to 32, four in all.
            Case 28
                ' Coming from 24, boxes 25 to 28 flip on, which is four changes.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True
                txtWarning27_5.Enabled = True
                txtWarning28_5.Enabled = True

                ' Boxes 29 to 32 are the four locked here. Coming down from 32, they are the only
                ' flips.
                txtWarning29_5.Enabled = False
                txtWarning30_5.Enabled = False

                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' The fill has no early exit, so all twenty-eight checks run even when the first
                ' one finds box 1 named.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                If Trim(txtWarning26_5.Text) = "" Then
                    txtWarning26_5.Text = "WRN26"
                End If
                If Trim(txtWarning27_5.Text) = "" Then
                    txtWarning27_5.Text = "WRN27"
                End If
                ' Box 28 is the field added over index 27, and its default is "WRN28".
                If Trim(txtWarning28_5.Text) = "" Then
                    ' With boxes 1 to 27 named and box 28 holding only spaces, this is the single
                    ' write of the pass, and it replaces the spaces with "WRN28".
                    txtWarning28_5.Text = "WRN28"
                End If

            ' Index 29 makes boxes 1 to 29 editable and locks boxes 30 to 32, three in all.
            Case 29
                ' Coming from 31, boxes 30 and 31 flip off, which is two changes. Coming from 28,
                ' box 29 flips on.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True
                txtWarning27_5.Enabled = True
                txtWarning28_5.Enabled = True
                txtWarning29_5.Enabled = True

                ' Here the three locked boxes, 30 to 32, are written False in one unbroken run,
                ' with no blank line after box 30.
                txtWarning30_5.Enabled = False
                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Nothing here reads Enabled before writing it. If anything else disabled a box
                ' numbered 29 or less after the last pick, this branch has already turned it back
                ' on by the time the fill starts.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                If Trim(txtWarning26_5.Text) = "" Then
                    txtWarning26_5.Text = "WRN26"
                End If
                If Trim(txtWarning27_5.Text) = "" Then
                    txtWarning27_5.Text = "WRN27"
                End If
                If Trim(txtWarning28_5.Text) = "" Then
                    txtWarning28_5.Text = "WRN28"
                End If
                ' Box 29 is the field added over index 28, and its default is "WRN29".
                If Trim(txtWarning29_5.Text) = "" Then
                    ' From 0 with all boxes empty, this pass writes 29 defaults. Boxes 30 to 32
                    ' stay empty and locked.
                    txtWarning29_5.Text = "WRN29"
                End If

            ' Index 30 makes boxes 1 to 30 editable and locks only boxes 31 and 32.
            Case 30
                ' Coming from 32, boxes 31 and 32 flip off. Coming from 0, thirty boxes flip on.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True
                txtWarning27_5.Enabled = True
                txtWarning28_5.Enabled = True
                txtWarning29_5.Enabled = True
                txtWarning30_5.Enabled = True

                ' Boxes 31 and 32 are the only locked boxes. Any name box 31 held under a count of
                ' 31 or 32 stays in it.
                txtWarning31_5.Enabled = False
                txtWarning32_5.Enabled = False
                ' Moving from 30 to 31 and back to 30 flips box 31 on and then off. Box 31's text
                ' is filled at most once, on the way up, and kept on the way down.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                If Trim(txtWarning26_5.Text) = "" Then
                    txtWarning26_5.Text = "WRN26"
                End If
                If Trim(txtWarning27_5.Text) = "" Then
                    txtWarning27_5.Text = "WRN27"
                End If
                If Trim(txtWarning28_5.Text) = "" Then
                    txtWarning28_5.Text = "WRN28"
                End If
                If Trim(txtWarning29_5.Text) = "" Then
                    txtWarning29_5.Text = "WRN29"
                End If
                ' Box 30 is the field added over index 29, and its default is "WRN30".
                If Trim(txtWarning30_5.Text) = "" Then
                    ' From 0 with all boxes empty, 30 defaults are written and 30 TextChanged
                    ' events fire. Boxes 31 and 32 are the only ones left empty.
                    txtWarning30_5.Text = "WRN30"
                End If

            ' Index 31 makes boxes 1 to 31 editable, leaving box 32 as the only locked field.
            Case 31
                ' Coming from 32, box 32 is the single flip. Coming from 30, box 31 is the single
                ' flip.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True
                txtWarning27_5.Enabled = True
                txtWarning28_5.Enabled = True
                txtWarning29_5.Enabled = True
                txtWarning30_5.Enabled = True
                ' Box 31 is the highest box that any branch below index 32 enables.
                txtWarning31_5.Enabled = True

                ' Box 32 is the only field this branch locks. Any name it held under index 32
                ' stays in it.
                txtWarning32_5.Enabled = False
                ' Thirty-one checks run here, and this is the lowest index at which box 31's
                ' default can be written.
                If Trim(txtWarning1_5.Text) = "" Then
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                If Trim(txtWarning26_5.Text) = "" Then
                    txtWarning26_5.Text = "WRN26"
                End If
                If Trim(txtWarning27_5.Text) = "" Then
                    txtWarning27_5.Text = "WRN27"
                End If
                If Trim(txtWarning28_5.Text) = "" Then
                    txtWarning28_5.Text = "WRN28"
                End If
                If Trim(txtWarning29_5.Text) = "" Then
                    txtWarning29_5.Text = "WRN29"
                End If
                If Trim(txtWarning30_5.Text) = "" Then
                    txtWarning30_5.Text = "WRN30"
                End If
                ' Box 31 is the field added over index 30, and its default is "WRN31".
                If Trim(txtWarning31_5.Text) = "" Then
                    ' From 30 with boxes 1 to 30 named and box 31 empty, this is the only write of
                    ' the pass.
                    txtWarning31_5.Text = "WRN31"
                End If

            ' Index 32 makes all boxes editable, and it is the only branch with no Enabled =
            ' False. Coming here from 0 with every box empty writes 32 defaults in one pass, WRN1
            ' to WRN32, and each one raises its box's TextChanged.
            Case 32
                ' Coming from 0, all 32 flags flip on. Coming from 31, only box 32 flips.
                txtWarning1_5.Enabled = True
                txtWarning2_5.Enabled = True
                txtWarning3_5.Enabled = True
                txtWarning4_5.Enabled = True
                txtWarning5_5.Enabled = True
                txtWarning6_5.Enabled = True
                txtWarning7_5.Enabled = True
                txtWarning8_5.Enabled = True
                txtWarning9_5.Enabled = True
                txtWarning10_5.Enabled = True
                txtWarning11_5.Enabled = True
                txtWarning12_5.Enabled = True
                txtWarning13_5.Enabled = True
                txtWarning14_5.Enabled = True
                txtWarning15_5.Enabled = True
                txtWarning16_5.Enabled = True
                txtWarning17_5.Enabled = True
                txtWarning18_5.Enabled = True
                txtWarning19_5.Enabled = True
                txtWarning20_5.Enabled = True
                txtWarning21_5.Enabled = True
                txtWarning22_5.Enabled = True
                txtWarning23_5.Enabled = True
                txtWarning24_5.Enabled = True
                txtWarning25_5.Enabled = True
                txtWarning26_5.Enabled = True
                txtWarning27_5.Enabled = True
                txtWarning28_5.Enabled = True
                txtWarning29_5.Enabled = True
                txtWarning30_5.Enabled = True
                txtWarning31_5.Enabled = True
                ' After this write no box is locked, so every box takes part in the fill that
                ' follows.
                txtWarning32_5.Enabled = True
                ' All 32 boxes are checked here, so this branch can fill the most defaults of any
                ' branch.
                If Trim(txtWarning1_5.Text) = "" Then
                    ' All 32 checks run here. Any box from 1 to 32 that is empty or holds only
                    ' spaces gets its default in this pass.
                    txtWarning1_5.Text = "WRN1"
                End If
                If Trim(txtWarning2_5.Text) = "" Then
                    txtWarning2_5.Text = "WRN2"
                End If
                If Trim(txtWarning3_5.Text) = "" Then
                    txtWarning3_5.Text = "WRN3"
                End If
                If Trim(txtWarning4_5.Text) = "" Then
                    txtWarning4_5.Text = "WRN4"
                End If
                If Trim(txtWarning5_5.Text) = "" Then
                    txtWarning5_5.Text = "WRN5"
                End If
                If Trim(txtWarning6_5.Text) = "" Then
                    txtWarning6_5.Text = "WRN6"
                End If
                If Trim(txtWarning7_5.Text) = "" Then
                    txtWarning7_5.Text = "WRN7"
                End If
                If Trim(txtWarning8_5.Text) = "" Then
                    txtWarning8_5.Text = "WRN8"
                End If
                If Trim(txtWarning9_5.Text) = "" Then
                    txtWarning9_5.Text = "WRN9"
                End If
                If Trim(txtWarning10_5.Text) = "" Then
                    txtWarning10_5.Text = "WRN10"
                End If
                If Trim(txtWarning11_5.Text) = "" Then
                    txtWarning11_5.Text = "WRN11"
                End If
                If Trim(txtWarning12_5.Text) = "" Then
                    txtWarning12_5.Text = "WRN12"
                End If
                If Trim(txtWarning13_5.Text) = "" Then
                    txtWarning13_5.Text = "WRN13"
                End If
                If Trim(txtWarning14_5.Text) = "" Then
                    txtWarning14_5.Text = "WRN14"
                End If
                If Trim(txtWarning15_5.Text) = "" Then
                    txtWarning15_5.Text = "WRN15"
                End If
                If Trim(txtWarning16_5.Text) = "" Then
                    txtWarning16_5.Text = "WRN16"
                End If
                If Trim(txtWarning17_5.Text) = "" Then
                    txtWarning17_5.Text = "WRN17"
                End If
                If Trim(txtWarning18_5.Text) = "" Then
                    txtWarning18_5.Text = "WRN18"
                End If
                If Trim(txtWarning19_5.Text) = "" Then
                    txtWarning19_5.Text = "WRN19"
                End If
                If Trim(txtWarning20_5.Text) = "" Then
                    txtWarning20_5.Text = "WRN20"
                End If
                If Trim(txtWarning21_5.Text) = "" Then
                    txtWarning21_5.Text = "WRN21"
                End If
                If Trim(txtWarning22_5.Text) = "" Then
                    txtWarning22_5.Text = "WRN22"
                End If
                If Trim(txtWarning23_5.Text) = "" Then
                    txtWarning23_5.Text = "WRN23"
                End If
                If Trim(txtWarning24_5.Text) = "" Then
                    txtWarning24_5.Text = "WRN24"
                End If
                If Trim(txtWarning25_5.Text) = "" Then
                    txtWarning25_5.Text = "WRN25"
                End If
                If Trim(txtWarning26_5.Text) = "" Then
                    txtWarning26_5.Text = "WRN26"
                End If
                If Trim(txtWarning27_5.Text) = "" Then
                    txtWarning27_5.Text = "WRN27"
                End If
                If Trim(txtWarning28_5.Text) = "" Then
                    txtWarning28_5.Text = "WRN28"
                End If
                If Trim(txtWarning29_5.Text) = "" Then
                    txtWarning29_5.Text = "WRN29"
                End If
                If Trim(txtWarning30_5.Text) = "" Then
                    txtWarning30_5.Text = "WRN30"
                End If
                If Trim(txtWarning31_5.Text) = "" Then
                    ' From 31 with boxes 1 to 31 named, box 32 is the only box that can still be
                    ' empty, so at most one write follows this one.
                    txtWarning31_5.Text = "WRN31"
                End If
                ' Box 32 is the last field and gets "WRN32". There is no box 33, which is why no
                ' branch exists above index 32.
                If Trim(txtWarning32_5.Text) = "" Then
                    txtWarning32_5.Text = "WRN32"
                End If

        End Select

    End Sub

End Class
