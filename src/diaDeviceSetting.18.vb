Imports System.Net.Sockets
Imports Dataweb.NShape
Imports WSMBS
Imports myRichtext


Partial Public Class diaDeviceSetting
    Inherits Form


    ''' <summary>
    ''' Keeps the txtFault boxes in step with the count chosen in cmbFaultQty_5. Index N makes boxes
    ''' 1 to N editable, locks boxes N+1 to 32, then gives each editable box a default name if it is
    ''' blank. Names the operator typed are never overwritten. Locked boxes are not cleared, so
    ''' lowering the count and raising it again shows the earlier names. For example, going from 10
    ''' to 4 and back to 10 brings back whatever boxes 5 to 10 held. WinForms raises this event
    ''' whenever SelectedIndex changes, including when code assigns it, so setting the count from
    ''' code runs the same defaulting. Picking the index that is already selected raises nothing and
    ''' changes nothing.
    ''' </summary>
    Private Sub cmbFaultQty_5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFaultQty_5.SelectedIndexChanged

        ' The selected index is used directly as the fault count, so the item at position N in the
        ' list must mean N faults. Sorting the combo, or inserting an item ahead of the others,
        ' would shift every count by one. No Case matches -1 (nothing selected) or any index above
        ' 32. In those cases the Enabled and Text values of all 32 boxes stay exactly as they
        ' were.
        Select Case cmbFaultQty_5.SelectedIndex
            ' Zero faults locks all 32 boxes and assigns no defaults. Text already in the boxes
            ' stays there, shown but not editable, and reappears as editable once a higher count
            ' is picked.
            Case 0
                ' Every case writes all 32 Enabled flags, not only the ones that differ from the
                ' previous count. That makes the result depend only on the new index, not on which
                ' count was chosen before. A new or edited case has to keep writing the full set
                ' of 32, or a box could stay editable from an earlier choice.
                txtFault1_5.Enabled = False
                ' Box 1 is locked on the line just above. WinForms raises EnabledChanged only when
                ' a box's Enabled value actually flips, so running all 32 False lines costs
                ' little. For example, going from 3 to 0 raises EnabledChanged for boxes 1, 2 and
                ' 3 only. The 29 boxes that were already locked see a write of the same value and
                ' raise nothing.
                txtFault2_5.Enabled = False
                txtFault3_5.Enabled = False
                txtFault4_5.Enabled = False
                txtFault5_5.Enabled = False
                txtFault6_5.Enabled = False
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                ' This handler never sets ReadOnly, only Enabled. Enabled = False goes further
                ' than ReadOnly would: the operator cannot focus the box, select its text or copy
                ' it, and Tab passes over it. With a count of 0 that applies to all 32 boxes at
                ' once.
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                ' Case 0 ends here and has no If lines, so a count of 0 never assigns Text and
                ' raises no TextChanged from this handler. It is the only case without a
                ' defaulting block. Every other Case N runs exactly N default checks.
                txtFault32_5.Enabled = False

            ' One fault: box 1 is the only editable box, and boxes 2 to 32 (31 boxes) are locked
            ' with their text untouched.
            Case 1
                ' From here on, each case follows one rule: box k is enabled when k is at most N
                ' and disabled otherwise. For N = 1 that gives one True line followed by 31 False
                ' lines. For N = 32 it gives 32 True lines and no False line. When a case is
                ' edited, its lines can be checked against this rule one box at a time.
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = False
                txtFault3_5.Enabled = False
                txtFault4_5.Enabled = False
                txtFault5_5.Enabled = False
                txtFault6_5.Enabled = False
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                ' Until the first count between 0 and 32 is selected, the boxes keep whatever
                ' Enabled state the form gave them elsewhere. This handler takes over only once
                ' SelectedIndex changes. After that, every count rewrites all 32 flags.
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                ' Trace for a count of 1. If box 1 holds "", Trim gives "", the test is True, and
                ' the box becomes FLT1. If box 1 holds "Leak", Trim gives "Leak", the test is
                ' False, and the box keeps "Leak".
                txtFault32_5.Enabled = False

                ' Not applies to the result of the comparison, because <> binds tighter than Not,
                ' so this test means Trim(text) = "". Trim removes leading and trailing spaces, so
                ' a box holding only spaces counts as blank and gets the default. A box holding "
                ' Pump " is not blank and keeps its text as typed, padding included. Trim also
                ' returns "" for Nothing, so a null Text would count as blank instead of throwing.
                ' Assigning Text raises that box's TextChanged event, so any TextChanged handlers
                ' run once for each box that receives a default.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"

            ' Two faults: boxes 1 and 2 are editable, and the other 30 are locked.
            Case 2
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                ' Box 3 is the first False line for a count of 2. Boxes 3 to 32 get their False
                ' lines even when they were already locked. So this case makes the same 32 Enabled
                ' writes whether the previous count was 1, 2 or 32.
                txtFault3_5.Enabled = False
                txtFault4_5.Enabled = False
                txtFault5_5.Enabled = False
                txtFault6_5.Enabled = False
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Only boxes 1 and 2 can receive FLT1 and FLT2 here. A blank box 3 stays blank
                ' because it is locked and not checked.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                ' Trace for a count of 2 where box 1 holds "Pump" and box 2 holds a single space.
                ' Box 1 keeps "Pump". Trim(" ") is "", so box 2 becomes FLT2, and one TextChanged
                ' event is raised.
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"


            ' Three faults: boxes 1 to 3 are editable, and 29 boxes from 4 up are locked.
            Case 3
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                ' This handler never touches Visible. A locked box stays on the form, just as
                ' visible as before; it only stops taking input. For a count of 3, boxes 4 to 32
                ' are still shown, with their old text.
                txtFault4_5.Enabled = False
                txtFault5_5.Enabled = False
                txtFault6_5.Enabled = False
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT3. Each default carries its own box number, so a blank box 2
                ' always gets FLT2, even when boxes 1 and 3 hold operator text.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                ' VB Trim strips only spaces, not tabs or line breaks. A box holding a single tab
                ' therefore gives non-empty trimmed text, counts as named, and receives no
                ' default. The same holds for a box holding only a line break.
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"

            ' Four faults: boxes 1 to 4 are editable, and boxes 5 to 32 (28 boxes) are locked.
            Case 4
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                ' Select Case runs at most one block, chosen by value. Each value from 0 to 32
                ' appears once and there is no Case Else. The blocks could be put in any order
                ' without changing the result. A second Case 4 placed lower down would never run,
                ' because the first match wins.
                txtFault5_5.Enabled = False
                txtFault6_5.Enabled = False
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Up to four defaults, FLT1 to FLT4. A box the operator cleared after an earlier
                ' change is filled again only because the count changed. This handler does not
                ' react to typing in the boxes.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                ' Defaults are applied only after all 32 Enabled lines, never in between. When
                ' FLT4 is assigned and box 4's TextChanged handlers run, every box already has its
                ' final Enabled state for a count of 4. If a default were moved above the Enabled
                ' lines, such a handler could see box 4 still locked from an earlier count.
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"


            ' Five faults: boxes 1 to 5 are editable, and 27 boxes are locked.
            Case 5
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                ' Worked count for 5: five True lines, 27 False lines and five If lines. This case
                ' makes at least 32 property writes, when all five boxes already hold text. It
                ' makes at most 37, when all five are blank.
                txtFault6_5.Enabled = False
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 5 get FLT1 to FLT5. Boxes 6 and up are not checked,
                ' whatever they hold.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                ' Boxes are checked in ascending order, and assigning Text raises TextChanged
                ' synchronously. So when box 3's handlers run for FLT3, boxes 1 and 2 already have
                ' their final text, and boxes 4 and 5 have not been checked yet.
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"

            ' Six faults: boxes 1 to 6 are editable, and boxes 7 to 32 (26 boxes) are locked.
            Case 6
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                ' A locked box still reports its Text. Code that reads box 7 while the count is 6
                ' gets whatever the box last held, such as FLT7 left from an earlier count of 7,
                ' not an empty string.
                txtFault7_5.Enabled = False
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT6 for blank boxes. Box 4 holding "  " is treated as blank
                ' and becomes FLT4.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                ' Only an empty result after Trim counts as blank. Text such as "0", "-" or "?"
                ' counts as a name under this test and stays in place.
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"

            ' Seven faults: boxes 1 to 7 are editable, and 25 boxes from 8 up are locked.
            Case 7
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                ' The handler reads only cmbFaultQty_5.SelectedIndex and writes only the Enabled
                ' and Text of the 32 boxes. It keeps no fields or state of its own between calls.
                ' Everything that carries over from one count to the next lives in the boxes
                ' themselves.
                txtFault8_5.Enabled = False
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 7 get FLT1 to FLT7. Raising the count from 3 to 7 adds
                ' defaults only to boxes 4 to 7 that are still blank, and leaves names already set
                ' in 1 to 3 alone.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                ' Names are never compared with each other. If the operator typed FLT7 into box 2
                ' and box 7 is blank, box 7 also becomes FLT7. Two boxes then hold the same name,
                ' and nothing here notices.
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"

            ' Eight faults: boxes 1 to 8 are editable, and boxes 9 to 32 (24 boxes) are locked.
            Case 8
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                ' Code can still assign Text to a locked box; Enabled = False blocks only the
                ' operator. This handler never does so, because each case's If lines cover only
                ' boxes 1 to N, and it has just enabled all of those.
                txtFault9_5.Enabled = False
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT8. Lowering the count from 8 to 5 later does not remove FLT6
                ' to FLT8 from their boxes; they are only locked.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                ' Trace from 5 to 8, with boxes 1 to 5 holding FLT1 to FLT5 and boxes 6 to 8
                ' empty. The first five checks find text and assign nothing. Boxes 6, 7 and 8
                ' become FLT6, FLT7 and FLT8, raising three TextChanged events in that order.
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"

            ' Nine faults: boxes 1 to 9 are editable, and 23 boxes from 10 up are locked.
            Case 9
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                ' Count of 9: nine True lines, then 23 False lines. Any case added or edited has
                ' to keep this split exact. One extra True line would let the operator edit a box
                ' beyond the chosen count. One extra False line would lock a box within it.
                txtFault10_5.Enabled = False
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT9. These are the last single-digit names.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                ' The prefix FLT and the box number are written out literally in every default
                ' line. Across cases 1 to 32 there are 1 + 2 + ... + 32 = 528 such lines. Changing
                ' the prefix or the numbering means changing all 528 in step.
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"

            ' Ten faults: boxes 1 to 10 are editable, and boxes 11 to 32 (22 boxes) are locked.
            Case 10
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                ' Across the 33 cases there are 33 × 32 = 1056 Enabled assignments. Adding a 33rd
                ' box would take a False line in each of cases 0 to 32, plus a new Case 33 that
                ' enables all 33 boxes and defaults the new one.
                txtFault11_5.Enabled = False
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT10. From box 10 on, the number in the name has two digits,
                ' so the names are not all four characters long.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                ' FLT10 is the first five-character default. TextBox.MaxLength limits only what
                ' the operator types, not text assigned from code. So a box with a MaxLength below
                ' 5 still receives the full default here.
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"

            ' Eleven faults: boxes 1 to 11 are editable, and 21 boxes from 12 up are locked.
            Case 11
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                ' For a count of 11, the boundary lies between box 11 (True, above) and box 12
                ' (False, here). In every case the lines run in box order 1 to 32, so the first
                ' False line is the one for box N + 1.
                txtFault12_5.Enabled = False
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 11 get FLT1 to FLT11. The default for box 11 is FLT11,
                ' not FLT1 followed by another digit.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                ' The handler ignores sender and e and reads cmbFaultQty_5 directly. If another
                ' combo were added to its Handles clause, that combo's changes would still apply
                ' cmbFaultQty_5's index to these 32 boxes.
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"

            ' Twelve faults: boxes 1 to 12 are editable, and boxes 13 to 32 (20 boxes) are locked.
            Case 12
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                ' Select Case reads SelectedIndex once, when it starts. Suppose a TextChanged
                ' handler, raised by one of the defaults below, moved the combo to another count.
                ' This run would still finish the Case 12 block it had entered.
                txtFault13_5.Enabled = False
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT12. If all twelve boxes already hold text, this block
                ' changes nothing and raises no TextChanged events.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                ' A default replaces the box's whole Text. A box holding three spaces becomes
                ' exactly FLT12, not the three spaces followed by FLT12.
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"


            ' Thirteen faults: boxes 1 to 13 are editable, and 19 boxes from 14 up are locked.
            Case 13
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                ' Going from 32 down to 13, the False lines for boxes 14 to 32 lock 19 boxes at
                ' once. Going up from 13 to 14 changes only box 14. Each step of one in the count
                ' changes the lock state of exactly one box.
                txtFault14_5.Enabled = False
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 13 get FLT1 to FLT13. A locked box 14 keeps any earlier
                ' name but receives none here.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                ' Trace for a count of 13 where only boxes 7 and 13 are blank. Two assignments
                ' happen, FLT7 then FLT13, raising two TextChanged events. The other eleven boxes
                ' are read but left as they are.
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"

            ' Fourteen faults: boxes 1 to 14 are editable, and boxes 15 to 32 (18 boxes) are
            ' locked.
            Case 14
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                ' Going from 31 down to 14, the False lines for boxes 15 to 31 lock 17 boxes. Box
                ' 32 was already locked at 31, so its line here changes nothing.
                txtFault15_5.Enabled = False
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT14. Boxes are checked one at a time, so each box's result
                ' does not depend on its neighbours.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                ' Trim affects only the ends of the text. "Low Oil" and "Low  Oil" both count as
                ' names, whatever spaces they hold inside. A box holding only spaces counts as
                ' blank, however many spaces there are.
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"

            ' Fifteen faults: boxes 1 to 15 are editable, and 17 boxes from 16 up are locked.
            Case 15
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                ' A step of one in either direction changes exactly one box. Going up from 14 to
                ' 15 unlocks box 15. Going down from 16 to 15 locks box 16. The other 31 lines
                ' repeat the state those boxes already had.
                txtFault16_5.Enabled = False
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 15 get FLT1 to FLT15.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                ' This block raises one TextChanged event for each blank box among 1 to 15, and
                ' none for the rest. For example, with boxes 3, 9 and 15 blank it raises three
                ' events, for FLT3, FLT9 and FLT15, in that order.
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"

            ' Sixteen faults: half the boxes. Boxes 1 to 16 are editable, and boxes 17 to 32 (16
            ' boxes) are locked.
            Case 16
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                ' Raising the count never locks any box. Going from 8 to 16 unlocks boxes 9 to 16,
                ' eight boxes, and leaves every box above 16 exactly as it was.
                txtFault17_5.Enabled = False
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT16. Going from 16 down to 8 keeps FLT9 to FLT16 in their
                ' locked boxes, ready to show again.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                ' Lowering the count writes no Text, so 16 → 5 → 16 with no typing in between
                ' leaves all 32 boxes with the same text as after the first run of Case 16. The
                ' second run of this block assigns nothing.
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"

            ' Seventeen faults: boxes 1 to 17 are editable, and 15 boxes from 18 up are locked.
            Case 17
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                ' On a step from 20 down to 17, the True lines for boxes 1 to 17 change nothing,
                ' because those boxes are already enabled. Only the False lines for boxes 18, 19
                ' and 20 take effect.
                txtFault18_5.Enabled = False
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 17 get FLT1 to FLT17.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                ' Trace from 0 to 17 with all 32 boxes blank. Boxes 1 to 17 become FLT1 to FLT17,
                ' 17 assignments in all. Boxes 18 to 32 stay blank and locked, because no line
                ' here reads them.
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"

            ' Eighteen faults: boxes 1 to 18 are editable, and boxes 19 to 32 (14 boxes) are
            ' locked.
            Case 18
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                ' The locked range shrinks by one box for each step up in the count: 32 locked at
                ' 0, 14 locked here at 18 (boxes 19 to 32), and none at 32.
                txtFault19_5.Enabled = False
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT18. An operator name such as "Overtemp" in box 18 stays,
                ' because only blank boxes are filled.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                ' The test checks only for blank text, not for the form of a name. A box holding
                ' "flt18", or a name meant for another box, is kept as typed.
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"

            ' Nineteen faults: boxes 1 to 19 are editable, and 13 boxes from 20 up are locked.
            Case 19
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                ' The Enabled lines do not look at Text. A named box and a blank box are unlocked
                ' alike; only the If lines below treat them differently.
                txtFault20_5.Enabled = False
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 19 get FLT1 to FLT19.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                ' Trace from 18 to 19 after an earlier run of Case 18, with no typing since. Boxes
                ' 1 to 18 already hold text, so only box 19 can receive a default. That gives one
                ' assignment at most, FLT19, and one TextChanged event at most.
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"

            ' Twenty faults: boxes 1 to 20 are editable, and boxes 21 to 32 (12 boxes) are locked.
            Case 20
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                ' Going from 26 down to 20, the False lines for boxes 21 to 26 take effect, six
                ' boxes in all. The lines for boxes 27 to 32 repeat a state they already had.
                txtFault21_5.Enabled = False
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT20. Boxes 21 to 32 are left untouched, whether blank or not.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                ' Trace for a count of 20 where boxes 1 to 20 hold FLT1 to FLT20 and the operator
                ' has replaced box 20's text with a single space. Trim makes box 20 blank, so it
                ' gets FLT20 again. The other 19 boxes are untouched, and exactly one TextChanged
                ' event is raised.
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"

            ' Twenty-one faults: boxes 1 to 21 are editable, and 11 boxes from 22 up are locked.
            Case 21
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                ' Box 22 is the first False line. The 21 True lines do not depend on one another,
                ' so their order within the block has no effect on the result.
                txtFault22_5.Enabled = False
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 21 get FLT1 to FLT21.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                ' No line checks that a name matches its box. If box 21 holds "FLT2", typed by the
                ' operator, it keeps "FLT2". Box 2 may hold FLT2 as well.
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"

            ' Twenty-two faults: boxes 1 to 22 are editable, and boxes 23 to 32 (10 boxes) are
            ' locked.
            Case 22
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                ' A step from 23 down to 22 locks only box 23. Whatever box 23 holds, such as
                ' FLT23, stays in it and shows again when the count returns to 23.
                txtFault23_5.Enabled = False
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT22. Going from 4 straight to 22 can set up to 18 new names
                ' in one pass, one TextChanged event per box set.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"

            ' Twenty-three faults: boxes 1 to 23 are editable, and 9 boxes from 24 up are locked.
            Case 23
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                ' For a count of 23, boxes 24 to 32 (nine boxes) are locked. A step up to 24
                ' unlocks box 24 and checks it for a default. A step back to 23 locks it again
                ' without changing its text.
                txtFault24_5.Enabled = False
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 23 get FLT1 to FLT23.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                ' Trace from 0 to 23 where boxes 1 to 10 hold names from an earlier run and boxes
                ' 11 to 23 are blank. Thirteen assignments happen, FLT11 to FLT23, each raising
                ' its own TextChanged event.
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"

            ' Twenty-four faults: boxes 1 to 24 are editable, and boxes 25 to 32 (8 boxes) are
            ' locked.
            Case 24
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                ' The False lines for boxes 25 to 32 appear in every case from 0 to 24. Any change
                ' to how locked boxes are treated therefore has to be repeated in all 25 of those
                ' cases.
                txtFault25_5.Enabled = False
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT24. The number in each name is the box number, not a count
                ' of blank boxes, so names can skip numbers where the operator typed text.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                ' Trace from 20 to 24 where box 23 holds "Door" and boxes 21, 22 and 24 are blank.
                ' Boxes 21, 22 and 24 become FLT21, FLT22 and FLT24. Box 23 keeps "Door", so the
                ' defaults set in this step skip 23.
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"

            ' Twenty-five faults: boxes 1 to 25 are editable, and 7 boxes from 26 up are locked.
            Case 25
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                ' For a count of 25, boxes 26 to 32 (seven boxes) are locked. Going from 32 down
                ' to 25 locks all seven. Going from 24 up to 25 unlocks box 25 only.
                txtFault26_5.Enabled = False
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 25 get FLT1 to FLT25.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                ' Every one of the 25 boxes is read on each run of this case, not just the ones
                ' unlocked by the last change. A box among 1 to 24 that the operator blanked since
                ' the last change gets its default back here.
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"

            ' Twenty-six faults: boxes 1 to 26 are editable, and boxes 27 to 32 (6 boxes) are
            ' locked.
            Case 26
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                ' For a count of 26, only boxes 27 to 32 (six boxes) are locked. The same 32
                ' Enabled writes run whatever the previous count was. Reaching 26 from 0 costs no
                ' more writes than reaching it from 25.
                txtFault27_5.Enabled = False
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT26.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                ' Trace for a count of 26 where all boxes already hold names except box 26. One
                ' assignment happens, FLT26, and one TextChanged event is raised.
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"

            ' Twenty-seven faults: boxes 1 to 27 are editable, and 5 boxes from 28 up are locked.
            Case 27
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                txtFault27_5.Enabled = True
                ' For a count of 27, boxes 28 to 32 (five boxes) are locked. A step up to 28
                ' unlocks box 28. A step back to 27 locks it again, leaving its text in place.
                txtFault28_5.Enabled = False
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 27 get FLT1 to FLT27.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"
                ' Trace from 27 up to 32 and back to 27. The step up gives blank boxes among 28 to
                ' 32 their defaults. The step back writes no Text, so those defaults stay in the
                ' now locked boxes 28 to 32.
                If Not Trim(txtFault27_5.Text) <> "" Then txtFault27_5.Text = "FLT27"

            ' Twenty-eight faults: boxes 1 to 28 are editable, and boxes 29 to 32 (4 boxes) are
            ' locked.
            Case 28
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                txtFault27_5.Enabled = True
                txtFault28_5.Enabled = True
                ' For a count of 28, only boxes 29 to 32 (four boxes) are locked. This is the last
                ' case where the locked range is as large as a quarter of the 32 boxes, counting
                ' down from 32.
                txtFault29_5.Enabled = False
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT28.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"
                If Not Trim(txtFault27_5.Text) <> "" Then txtFault27_5.Text = "FLT27"
                ' Trace for a count of 28 where box 28 holds a tab character. Trim leaves the tab
                ' in place, so the text is not empty, and box 28 keeps the tab instead of
                ' receiving FLT28.
                If Not Trim(txtFault28_5.Text) <> "" Then txtFault28_5.Text = "FLT28"

            ' Twenty-nine faults: boxes 1 to 29 are editable, and 3 boxes from 30 up are locked.
            Case 29
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                txtFault27_5.Enabled = True
                txtFault28_5.Enabled = True
                txtFault29_5.Enabled = True
                ' For a count of 29, boxes 30, 31 and 32 are locked. Going from 32 down to 29
                ' locks those three. Going from 29 up to 30 unlocks box 30 alone.
                txtFault30_5.Enabled = False
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 29 get FLT1 to FLT29.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"
                If Not Trim(txtFault27_5.Text) <> "" Then txtFault27_5.Text = "FLT27"
                If Not Trim(txtFault28_5.Text) <> "" Then txtFault28_5.Text = "FLT28"
                ' Trace from 0 to 29 with all boxes blank. That gives 29 assignments, FLT1 to
                ' FLT29, and 29 TextChanged events, each raised before the next box is read.
                If Not Trim(txtFault29_5.Text) <> "" Then txtFault29_5.Text = "FLT29"

            ' Thirty faults: boxes 1 to 30 are editable, and only 31 and 32 are locked.
            Case 30
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                txtFault27_5.Enabled = True
                txtFault28_5.Enabled = True
                txtFault29_5.Enabled = True
                txtFault30_5.Enabled = True
                ' For a count of 30, the only False lines left are for boxes 31 and 32. Going from
                ' 30 up to 32 unlocks both. Going from 32 down to 30 locks both, and their text
                ' stays.
                txtFault31_5.Enabled = False
                txtFault32_5.Enabled = False

                ' Defaults FLT1 to FLT30.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"
                If Not Trim(txtFault27_5.Text) <> "" Then txtFault27_5.Text = "FLT27"
                If Not Trim(txtFault28_5.Text) <> "" Then txtFault28_5.Text = "FLT28"
                If Not Trim(txtFault29_5.Text) <> "" Then txtFault29_5.Text = "FLT29"
                ' Trace for a count of 30 where boxes 1 to 29 hold names and box 30 holds "  ".
                ' Trim gives "", so box 30 becomes FLT30, with no leading spaces left from the old
                ' text.
                If Not Trim(txtFault30_5.Text) <> "" Then txtFault30_5.Text = "FLT30"

            ' Thirty-one faults: every box except 32 is editable.
            Case 31
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                txtFault27_5.Enabled = True
                txtFault28_5.Enabled = True
                txtFault29_5.Enabled = True
                txtFault30_5.Enabled = True
                txtFault31_5.Enabled = True
                ' For a count of 31, box 32 is the only locked box. A step up to 32 unlocks it and
                ' checks it for a default. A step down to 30 locks box 31 as well.
                txtFault32_5.Enabled = False

                ' Blank boxes among 1 to 31 get FLT1 to FLT31. Box 32 is not checked.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"
                If Not Trim(txtFault27_5.Text) <> "" Then txtFault27_5.Text = "FLT27"
                If Not Trim(txtFault28_5.Text) <> "" Then txtFault28_5.Text = "FLT28"
                If Not Trim(txtFault29_5.Text) <> "" Then txtFault29_5.Text = "FLT29"
                If Not Trim(txtFault30_5.Text) <> "" Then txtFault30_5.Text = "FLT30"
                ' Box 32 is not read here, whatever it holds. A blank box 32 stays blank at a
                ' count of 31 and gets FLT32 only once the count reaches 32.
                If Not Trim(txtFault31_5.Text) <> "" Then txtFault31_5.Text = "FLT31"

            ' Thirty-two faults is the highest count handled. Every box is editable and none is
            ' locked. An index of 33 or more matches no case and changes nothing.
            Case 32
                txtFault1_5.Enabled = True
                txtFault2_5.Enabled = True
                txtFault3_5.Enabled = True
                txtFault4_5.Enabled = True
                txtFault5_5.Enabled = True
                txtFault6_5.Enabled = True
                txtFault7_5.Enabled = True
                txtFault8_5.Enabled = True
                txtFault9_5.Enabled = True
                txtFault10_5.Enabled = True
                txtFault11_5.Enabled = True
                txtFault12_5.Enabled = True
                txtFault13_5.Enabled = True
                txtFault14_5.Enabled = True
                txtFault15_5.Enabled = True
                txtFault16_5.Enabled = True
                txtFault17_5.Enabled = True
                txtFault18_5.Enabled = True
                txtFault19_5.Enabled = True
                txtFault20_5.Enabled = True
                txtFault21_5.Enabled = True
                txtFault22_5.Enabled = True
                txtFault23_5.Enabled = True
                txtFault24_5.Enabled = True
                txtFault25_5.Enabled = True
                txtFault26_5.Enabled = True
                txtFault27_5.Enabled = True
                txtFault28_5.Enabled = True
                txtFault29_5.Enabled = True
                txtFault30_5.Enabled = True
                txtFault31_5.Enabled = True
                ' Case 32 is the only case with no False line. After it runs, the operator can
                ' type into all 32 boxes, and no earlier lock remains.
                txtFault32_5.Enabled = True

                ' All 32 boxes can receive a default, up to FLT32, the highest name this handler
                ' produces. After this block no editable box is blank or whitespace-only.
                If Not Trim(txtFault1_5.Text) <> "" Then txtFault1_5.Text = "FLT1"
                If Not Trim(txtFault2_5.Text) <> "" Then txtFault2_5.Text = "FLT2"
                If Not Trim(txtFault3_5.Text) <> "" Then txtFault3_5.Text = "FLT3"
                If Not Trim(txtFault4_5.Text) <> "" Then txtFault4_5.Text = "FLT4"
                If Not Trim(txtFault5_5.Text) <> "" Then txtFault5_5.Text = "FLT5"
                If Not Trim(txtFault6_5.Text) <> "" Then txtFault6_5.Text = "FLT6"
                If Not Trim(txtFault7_5.Text) <> "" Then txtFault7_5.Text = "FLT7"
                If Not Trim(txtFault8_5.Text) <> "" Then txtFault8_5.Text = "FLT8"
                If Not Trim(txtFault9_5.Text) <> "" Then txtFault9_5.Text = "FLT9"
                If Not Trim(txtFault10_5.Text) <> "" Then txtFault10_5.Text = "FLT10"
                If Not Trim(txtFault11_5.Text) <> "" Then txtFault11_5.Text = "FLT11"
                If Not Trim(txtFault12_5.Text) <> "" Then txtFault12_5.Text = "FLT12"
                If Not Trim(txtFault13_5.Text) <> "" Then txtFault13_5.Text = "FLT13"
                If Not Trim(txtFault14_5.Text) <> "" Then txtFault14_5.Text = "FLT14"
                If Not Trim(txtFault15_5.Text) <> "" Then txtFault15_5.Text = "FLT15"
                If Not Trim(txtFault16_5.Text) <> "" Then txtFault16_5.Text = "FLT16"
                If Not Trim(txtFault17_5.Text) <> "" Then txtFault17_5.Text = "FLT17"
                If Not Trim(txtFault18_5.Text) <> "" Then txtFault18_5.Text = "FLT18"
                If Not Trim(txtFault19_5.Text) <> "" Then txtFault19_5.Text = "FLT19"
                If Not Trim(txtFault20_5.Text) <> "" Then txtFault20_5.Text = "FLT20"
                If Not Trim(txtFault21_5.Text) <> "" Then txtFault21_5.Text = "FLT21"
                If Not Trim(txtFault22_5.Text) <> "" Then txtFault22_5.Text = "FLT22"
                If Not Trim(txtFault23_5.Text) <> "" Then txtFault23_5.Text = "FLT23"
                If Not Trim(txtFault24_5.Text) <> "" Then txtFault24_5.Text = "FLT24"
                If Not Trim(txtFault25_5.Text) <> "" Then txtFault25_5.Text = "FLT25"
                If Not Trim(txtFault26_5.Text) <> "" Then txtFault26_5.Text = "FLT26"
                If Not Trim(txtFault27_5.Text) <> "" Then txtFault27_5.Text = "FLT27"
                If Not Trim(txtFault28_5.Text) <> "" Then txtFault28_5.Text = "FLT28"
                If Not Trim(txtFault29_5.Text) <> "" Then txtFault29_5.Text = "FLT29"
                If Not Trim(txtFault30_5.Text) <> "" Then txtFault30_5.Text = "FLT30"
                If Not Trim(txtFault31_5.Text) <> "" Then txtFault31_5.Text = "FLT31"
                ' Trace from 0 to 32 with all boxes blank. That gives 32 assignments, FLT1 to
                ' FLT32, and 32 TextChanged events, the most this handler can raise in one run.
                If Not Trim(txtFault32_5.Text) <> "" Then txtFault32_5.Text = "FLT32"

        End Select
    End Sub

End Class
