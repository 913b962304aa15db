Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the 32 fault-name fields in step with the selected fault count. With k selected,
    ''' fields 1 to k are enabled, fields k+1 to 32 are disabled, and each enabled field left blank
    ''' gets "FLT" followed by its own field number. The handler runs on every change of the
    ''' selection, including changes made by code that sets SelectedIndex. If code sets the count
    ''' before it loads the saved names, blank fields get defaults first and the loaded names then
    ''' replace them.
    ''' </summary>
    Private Sub cmbFaultQty_1to4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFaultQty_1to4.SelectedIndexChanged
        ' The count comes from SelectedIndex, not from the item text. The list must therefore hold
        ' the counts 0 to 32 in that order with nothing else in it, so that index k means k
        ' faults. An index of -1 (nothing selected) or anything above 32 matches no Case. In that
        ' case no field is touched, and every box keeps the enabled state and text it had before.
        Select Case cmbFaultQty_1to4.SelectedIndex
            ' Zero faults disables all 32 fields but writes no text. Names typed or defaulted
            ' under an earlier selection stay in the disabled boxes. A non-empty name therefore
            ' does not mean the fault is in use; only the selected count says how many names
            ' count.
            Case 0
                ' Every box is switched off here, starting with field 1. A box that got "FLT3"
                ' under an earlier choice of 3 still shows that text after this case runs, greyed
                ' out, and code that reads its Text still gets "FLT3". Going from 0 back to 3
                ' later enables fields 1 to 3 again. All three are then non-blank, so none of them
                ' is rewritten, and the user sees the same three names as before.
                txtFault1_1to4.Enabled = False
                txtFault2_1to4.Enabled = False
                txtFault3_1to4.Enabled = False
                txtFault4_1to4.Enabled = False
                txtFault5_1to4.Enabled = False
                txtFault6_1to4.Enabled = False
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                ' Field 32 is the last box switched off. Case 0 has no block of defaults. Every
                ' other case fills a blank field 1, so this is the only case that can leave all 32
                ' boxes blank and disabled at once, for example when no name was ever typed or
                ' loaded. Whatever the boxes held before stays in them, and only the flags change.
                txtFault32_1to4.Enabled = False
            ' Index 1: only field 1 is enabled and fields 2 to 32 are disabled, 1 + 31 = 32. At
            ' most one default, "FLT1", can be written.
            Case 1
                ' Every case sets all 32 Enabled flags, not only the ones that changed. The result
                ' depends only on the new index, never on the one before it. A case or field added
                ' later must also set every flag, or a box enabled by the previous selection can
                ' stay enabled.
                txtFault1_1to4.Enabled = True
                ' Fields 2 to 32 are set to False over 31 lines. Coming from index 4, fields 2 to
                ' 4 go from enabled to disabled here and keep their names. Coming from 0, they
                ' were already disabled, so setting False again changes nothing visible. Either
                ' way the end state is field 1 on and the rest off.
                txtFault2_1to4.Enabled = False
                txtFault3_1to4.Enabled = False
                txtFault4_1to4.Enabled = False
                txtFault5_1to4.Enabled = False
                txtFault6_1to4.Enabled = False
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                ' Field 32 ends the run of 31 disabled boxes. After this line only field 1 is
                ' enabled, and the single default test that follows reads only that box. A blank
                ' field in 2 to 32 is neither filled nor touched.
                txtFault32_1to4.Enabled = False
                ' A field that is empty, or holds only spaces, gets its default. Any other text is
                ' left alone. Lowering the count and raising it again therefore brings back the
                ' names the user typed. Only enabled fields are checked, so with index 1 a blank
                ' field 2 stays blank.
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
            ' Index 2: fields 1 and 2 enabled, fields 3 to 32 disabled, 2 + 30 = 32.
            Case 2
                ' Trace from 32 down to 2. These two lines leave fields 1 and 2 enabled as they
                ' were. The 30 lines below turn fields 3 to 32 off, and each keeps its text. The
                ' block at the end then tests only fields 1 and 2. Both were probably filled when
                ' 32 was chosen, so it normally writes nothing.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                ' In case k the first disabled field is always k + 1. The boundary moves down one
                ' line from each case to the next, and the default block grows by one line.
                txtFault3_1to4.Enabled = False
                txtFault4_1to4.Enabled = False
                txtFault5_1to4.Enabled = False
                txtFault6_1to4.Enabled = False
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                ' Each field is tested on its own, and its default follows the field number, not
                ' the number of blanks found. If field 1 holds a user name and field 2 is blank,
                ' field 2 gets "FLT2", not "FLT1".
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                ' The test on field 2 reads and writes only field 2, so it does not depend on the
                ' test above it. With field 1 holding "Pump" and field 2 empty, the result is
                ' "Pump" and "FLT2" in either order of these two lines. The order of the tests
                ' inside a block can therefore change without changing the outcome.
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
            ' Index 3: fields 1 to 3 enabled, 29 disabled, 3 + 29 = 32.
            Case 3
                ' Field n is enabled exactly when n is no greater than the index, here 3. Checked
                ' line by line: field 3 is True because 3 <= 3, and field 4 below is False because
                ' 4 > 3. The same rule holds for every case, so it can be used to check any block
                ' after an edit.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = False
                txtFault5_1to4.Enabled = False
                txtFault6_1to4.Enabled = False
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                ' Trim drops leading and trailing spaces before the test. A field holding only "
                ' " (two spaces) is treated as blank, and its spaces are replaced by "FLT3".
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                ' Trim is used only for the test and its result is never written back. A box
                ' holding " Pump " is not blank once trimmed, so the If is false and the box keeps
                ' its leading and trailing spaces. Only a box that is empty, or holds nothing but
                ' spaces, has its whole text replaced.
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
            ' Index 4: fields 1 to 4 enabled, 28 disabled, 4 + 28 = 32.
            Case 4
                ' Trace from 0 to 4 with a loaded name "A" in field 1 and nothing in fields 2 to
                ' 4. These lines switch fields 1 to 4 on. In the block below, field 1 keeps "A",
                ' and fields 2, 3 and 4 get "FLT2", "FLT3" and "FLT4". Fields 5 to 32 stay off
                ' whatever they hold.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = False
                txtFault6_1to4.Enabled = False
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                ' Going from 5 down to 4 disables field 5 but leaves "FLT5" in it. Going back to 5
                ' finds the box non-blank and keeps it as it is.
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                ' No test compares one field with another. If the user typed "FLT2" into field 1
                ' and field 2 is blank, field 2 also gets "FLT2", and both boxes then hold the
                ' same text. Nothing here detects that or renames either box.
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
            ' Index 5: fields 1 to 5 enabled, 27 disabled, 5 + 27 = 32.
            Case 5
                ' Each case lists the fields in the same order, 1 to 32, so any two neighbouring
                ' cases can be compared line by line. Case 5 differs from case 4 in two places
                ' only: field 5's flag, True here, and one extra default test for field 5 at the
                ' end of the block.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = False
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                ' With all five boxes empty, this block writes five defaults, "FLT1" to "FLT5",
                ' each four characters long. With all five already named, it writes nothing. With
                ' some named, it writes only into the blanks, each using its own number.
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
            ' Index 6: fields 1 to 6 enabled, 26 disabled, 6 + 26 = 32.
            Case 6
                ' Trace from 9 down to 6. Fields 7 to 9 are switched off below and keep their
                ' text, for example "FLT7" to "FLT9" if those were written when 9 was chosen.
                ' Fields 1 to 6 stay enabled, and since they were filled under 9, the block at the
                ' end normally writes nothing.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = False
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                ' A default is written only at the moment the selection changes. If the user later
                ' clears field 6 while 6 stays selected, field 6 remains blank. Nothing in this
                ' handler refills it until SelectedIndex changes again, and any later change that
                ' enables field 6 then gives it "FLT6".
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
            ' Index 7: fields 1 to 7 enabled, 25 disabled. At most seven defaults, "FLT1" to
            ' "FLT7", are written, fewer when some of those boxes already hold names.
            Case 7
                ' Running this case twice in a row gives the same result. The second run sets the
                ' same 32 flags, and after the first run every enabled box is already non-blank,
                ' so the second run writes no text.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = False
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                ' Field 7's default is the last one written here. Field 8 was switched off above
                ' and is not tested, even when it is blank. Choosing 8 or more later gives it
                ' "FLT8" if it is still blank then.
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
            ' Index 8: fields 1 to 8 enabled, 24 disabled, 8 + 24 = 32.
            Case 8
                ' Index 8 maps to eight True lines followed by 24 False lines. Counting the True
                ' lines in a case is a quick check that the case matches its index. The default
                ' tests that follow must also number exactly eight, one for each enabled box.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                ' Field 9 is switched off here. A name typed into field 9 under a larger count
                ' stays in the box while it is disabled. It reappears, enabled and unchanged, when
                ' a count of 9 or more is chosen again, because the default test then finds it
                ' non-blank.
                txtFault9_1to4.Enabled = False
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                ' Each default string is written out by hand rather than built from the field
                ' number at run time. On every line the box tested, the box written and the digits
                ' in the string must therefore agree; here all three are 8. A copied line that
                ' changes only some of them would put the wrong name in a box.
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
            ' Index 9: fields 1 to 9 enabled, 23 disabled, 9 + 23 = 32. This is the last count
            ' whose defaults all have one digit.
            Case 9
                ' Trace from 10 to 9. Only field 10 changes: it goes from enabled to disabled
                ' below and keeps its text, which is "FLT10" if that default was written when 10
                ' was chosen. Fields 1 to 9 are enabled both before and after, so the user sees
                ' one box grey out.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = False
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                ' Field 9 is tested last here. After this case, each of fields 1 to 9 holds either
                ' text from the user or from loading, or "FLT" with its own number. None of them
                ' is left as an empty string or spaces only.
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
            ' Index 10: fields 1 to 10 enabled, 22 disabled. This is the first count that can
            ' write a two-digit default.
            Case 10
                ' Ten True lines are followed by 22 False ones. Coming from 32, fields 11 to 32
                ' lose their enabled state in the lines below. Coming from 0, fields 1 to 10 gain
                ' it here. The final flags are the same in both cases.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = False
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                ' Field 9 gets the last one-digit default. The test compares the trimmed text with
                ' the empty string, so a box holding "0" or a single letter is not blank and is
                ' kept. Only empty text, or text made only of spaces, triggers a default.
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                ' From field 10 on, the defaults have two digits: "FLT10" is five characters,
                ' "FLT9" is four. There is no zero padding, so in a plain text sort "FLT10" comes
                ' before "FLT2".
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
            ' Index 11: fields 1 to 11 enabled, 21 disabled, 11 + 21 = 32.
            Case 11
                ' Trace from 0 to 11 with loaded names in fields 1 to 4 only. Fields 1 to 11 are
                ' enabled, and fields 1 to 4 keep their names. Fields 5 to 11 get "FLT5" to
                ' "FLT11", seven defaults in all, three of four characters and four of five.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = False
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                ' Field 11 gets "FLT11" if it is blank. The defaults are plain text. Nothing in
                ' this handler reads them back afterwards, counts them, or checks that they differ
                ' from names the user typed in other boxes.
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
            ' Index 12: fields 1 to 12 enabled, 20 disabled, 12 + 20 = 32.
            Case 12
                ' The list starts at a count of 0, so index 12 and field 12 line up. If an item
                ' were inserted above the 0, this case would run for the count shown as 11 and
                ' enable one box more than the count on screen. Every case depends on that
                ' alignment in the same way.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                ' Field 13 is the first switched off. Going from 13 down to 12 changes only field
                ' 13's state. Fields 1 to 12 were enabled before and are enabled again, so there
                ' is no visible change in them.
                txtFault13_1to4.Enabled = False
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                ' With twelve boxes enabled, this block can run up to twelve Trim calls and twelve
                ' writes. Each test reads a different box from the one any earlier line wrote. A
                ' default written above is therefore never seen by a later test, and the result
                ' does not depend on the order of the lines.
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
            ' Index 13: fields 1 to 13 enabled, 19 disabled, 13 + 19 = 32.
            Case 13
                ' Trace from 12 to 13 after the user emptied field 5 while 12 was selected. Field
                ' 13 is switched on here. The block of defaults below refills field 5 with "FLT5",
                ' and it also fills field 13 if that box is blank. Any change of selection refills
                ' every enabled blank, not only the newly enabled box.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = False
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                ' Field 13 is the last one tested. A box that holds text while disabled, such as
                ' field 14 at this index, is passed over because this case has no test for it,
                ' whatever its content.
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
            ' Index 14: fields 1 to 14 enabled, 18 disabled, 14 + 18 = 32.
            Case 14
                ' When the selection moves through several indexes one at a time, for example from
                ' 10 to 14 with the arrow keys, each step runs its own case. Every step sets all
                ' flags and fills only blanks. The end state is therefore the same as a jump
                ' straight to 14.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                ' Field 15 is where the disabled run starts. Eighteen False lines follow from
                ' here, fields 15 to 32. Their text stays as it is.
                txtFault15_1to4.Enabled = False
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                ' Field 14's default closes the block. Every field from 1 to 14 ends this case
                ' non-blank, and every field from 15 to 32 ends it disabled with its text
                ' unchanged.
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
            ' Index 15: fields 1 to 15 enabled, 17 disabled, 15 + 17 = 32.
            Case 15
                ' Index 15 is one below half of the 32 boxes. Going from 15 to 16 switches on only
                ' field 16, and going from 15 to 14 switches off only field 15. In each direction
                ' exactly one flag changes value, though all 32 are written.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = False
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                ' Fields 10 to 15 are the two-digit fields in this block. Of the fifteen defaults
                ' this case can write, six are five characters long and nine are four.
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
            ' Index 16: fields 1 to 16 enabled and 16 disabled, so exactly half the boxes are in
            ' use.
            Case 16
                ' Trace from 32 down to 16. These lines leave fields 1 to 16 enabled, and the
                ' lines from field 17 on turn the upper sixteen boxes off. Each of those sixteen
                ' keeps its text, so choosing 32 again shows them unchanged.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                ' Field 17 starts the disabled half. Names typed in fields 17 to 32 are not erased
                ' when the count drops to 16. Code that reads all 32 boxes without looking at the
                ' selected count would still find those names.
                txtFault17_1to4.Enabled = False
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                ' Field 16 is the last default. At this index a single pass can write up to
                ' sixteen defaults, "FLT1" to "FLT16", into boxes that are empty or hold only
                ' spaces.
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
            ' Index 17: fields 1 to 17 enabled, 15 disabled, 17 + 15 = 32.
            Case 17
                ' Seventeen True lines come before fifteen False ones. Of the 33 cases, this is
                ' the first in which the enabled boxes outnumber the disabled ones.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = False
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                ' If fields 1 to 16 were all named before 17 was chosen, this is the only line in
                ' the block that can write. It gives field 17 "FLT17" when that box is blank and
                ' leaves it alone otherwise.
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
            ' Index 18: fields 1 to 18 enabled, 14 disabled, 18 + 14 = 32.
            Case 18
                ' Trace from 20 to 18. Fields 19 and 20 are switched off below and keep their
                ' text. Fields 1 to 18 stay enabled, and since they were filled when 20 was
                ' chosen, they get no default now unless the user has emptied one since.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                ' Field 19 is the first disabled box. Fourteen False lines follow from here,
                ' fields 19 to 32.
                txtFault19_1to4.Enabled = False
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                ' Field 18 is tested last. An enabled box is written only when its trimmed text is
                ' empty, so a name the user typed in any of fields 1 to 18 survives this case
                ' unchanged.
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
            ' Index 19: fields 1 to 19 enabled, 13 disabled, 19 + 13 = 32.
            Case 19
                ' In this case the enabled fields fall into a one-digit run, 1 to 9, and a
                ' two-digit run, 10 to 19, of ten boxes. Their defaults are four and five
                ' characters long.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = False
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                ' Field 19 is the last tested. Each If runs its assignment only when the trimmed
                ' text equals the empty string. Any other text, even a single character, skips the
                ' write.
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
            ' Index 20: fields 1 to 20 enabled, 12 disabled, 20 + 12 = 32.
            Case 20
                ' Compared with case 19, the only differences are field 20's flag, True here, and
                ' the extra test for field 20 at the end of the block. All other lines match their
                ' counterparts one for one.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                ' Field 21 is the first of twelve switched-off boxes, 21 to 32.
                txtFault21_1to4.Enabled = False
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                ' With all twenty boxes blank, as when no names exist yet, this block writes
                ' twenty defaults: nine of four characters for fields 1 to 9 and eleven of five
                ' for fields 10 to 20.
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
            ' Index 21: fields 1 to 21 enabled, 11 disabled, 21 + 11 = 32.
            Case 21
                ' Trace from 0 to 21 with every box blank. Fields 1 to 21 are switched on and
                ' fields 22 to 32 stay off. The block below writes "FLT1" to "FLT21", and fields
                ' 22 to 32 stay empty.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = False
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                ' Field 21 is the last tested. Field 22, disabled above, is left as it is even
                ' when it is empty.
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
            ' Index 22: fields 1 to 22 enabled, 10 disabled, 22 + 10 = 32.
            Case 22
                ' Index 22 enables ten more boxes than index 12 and ten fewer than index 32. Each
                ' step between neighbouring cases moves exactly one box across the
                ' enabled/disabled boundary.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                ' Field 23 is the first switched off. Ten boxes, 23 to 32, are disabled in this
                ' case.
                txtFault23_1to4.Enabled = False
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                ' Field 22 closes the block. Every field this case enabled is tested once, and no
                ' field it disabled is tested at all.
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
            ' Index 23: fields 1 to 23 enabled, 9 disabled, 23 + 9 = 32.
            Case 23
                ' Trace from 24 to 23 after the user typed "Motor" in field 24. Field 24 is
                ' switched off below and still reads "Motor". Choosing 24 again enables it with
                ' "Motor" in place and writes no default there.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = False
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                ' Each test covers one field only. A blank field 23 gets "FLT23" even when fields
                ' 1 to 22 all hold user names, and the numbers never shift to fill a gap left by a
                ' named box.
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
            ' Index 24: fields 1 to 24 enabled, 8 disabled, 24 + 8 = 32.
            Case 24
                ' Twenty-four True lines are followed by eight False ones. The two-digit fields
                ' enabled here run from 10 to 24, fifteen boxes whose defaults are five
                ' characters.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                ' Field 25 starts the eight disabled boxes, 25 to 32. Any text in them stays while
                ' they are off.
                txtFault25_1to4.Enabled = False
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                ' Field 24 is filled last. After this line no box from 1 to 24 is empty or holds
                ' spaces only.
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
            ' Index 25: fields 1 to 25 enabled, 7 disabled, 25 + 7 = 32.
            Case 25
                ' Trace from 30 to 25. Fields 26 to 30 are switched off below and keep their text,
                ' and fields 31 and 32, already off, stay off. Fields 1 to 25 remain enabled.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = False
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                ' Field 25 gets "FLT25" if it is blank. The test uses the box's text at the moment
                ' this line runs, which includes anything the user typed before changing the
                ' selection.
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
            ' Index 26: fields 1 to 26 enabled, 6 disabled, 26 + 6 = 32.
            Case 26
                ' Twenty-six boxes are switched on. Only six, 27 to 32, stay off.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                ' Field 27 is the first box switched off. A default written into it under a larger
                ' count, "FLT27", stays in the disabled box.
                txtFault27_1to4.Enabled = False
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                ' Field 26 is filled last. In a block this long, a test line dropped during an
                ' edit leaves that field unfilled at this index. A test line repeated has no
                ' further effect, because the second test finds the box non-blank.
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
            ' Index 27: fields 1 to 27 enabled, 5 disabled, 27 + 5 = 32.
            Case 27
                ' Trace from 26 to 27. Only field 27 changes, from off to on. If it holds "FLT27"
                ' from an earlier choice of 27 or more, that text is kept. If it is empty, it gets
                ' "FLT27" at the end of this block.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                txtFault27_1to4.Enabled = True
                txtFault28_1to4.Enabled = False
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
                ' Field 27 is the last test. Fields 28 to 32 are five disabled boxes that this
                ' block never reads.
                If Trim(txtFault27_1to4.Text) = "" Then txtFault27_1to4.Text = "FLT27"
            ' Index 28: fields 1 to 28 enabled, 4 disabled, 28 + 4 = 32.
            Case 28
                ' Index 28 leaves four boxes, 29 to 32, switched off. Coming from 32, those four
                ' lose their enabled state. Coming from 27, only field 28 gains it.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                txtFault27_1to4.Enabled = True
                txtFault28_1to4.Enabled = True
                txtFault29_1to4.Enabled = False
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
                If Trim(txtFault27_1to4.Text) = "" Then txtFault27_1to4.Text = "FLT27"
                ' Field 28 gets "FLT28" if it is blank. The 28 tests in this block read 28 boxes
                ' and can write up to 28 strings in one pass.
                If Trim(txtFault28_1to4.Text) = "" Then txtFault28_1to4.Text = "FLT28"
            ' Index 29: fields 1 to 29 enabled, 3 disabled, 29 + 3 = 32.
            Case 29
                ' Trace from 0 to 29 after names were loaded into fields 1 to 29. Every one of
                ' these boxes becomes enabled, and every test below finds text, so the block
                ' writes nothing.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                txtFault27_1to4.Enabled = True
                txtFault28_1to4.Enabled = True
                txtFault29_1to4.Enabled = True
                txtFault30_1to4.Enabled = False
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
                If Trim(txtFault27_1to4.Text) = "" Then txtFault27_1to4.Text = "FLT27"
                If Trim(txtFault28_1to4.Text) = "" Then txtFault28_1to4.Text = "FLT28"
                ' Field 29's default is written last. Fields 30 to 32 are the three boxes left off
                ' and untested.
                If Trim(txtFault29_1to4.Text) = "" Then txtFault29_1to4.Text = "FLT29"
            ' Index 30: fields 1 to 30 enabled, only 31 and 32 disabled.
            Case 30
                ' Going from 31 to 30 changes only field 31, which is switched off below and keeps
                ' its text. Going from 29 to 30 changes only field 30, switched on here.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                txtFault27_1to4.Enabled = True
                txtFault28_1to4.Enabled = True
                txtFault29_1to4.Enabled = True
                txtFault30_1to4.Enabled = True
                txtFault31_1to4.Enabled = False
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
                If Trim(txtFault27_1to4.Text) = "" Then txtFault27_1to4.Text = "FLT27"
                If Trim(txtFault28_1to4.Text) = "" Then txtFault28_1to4.Text = "FLT28"
                If Trim(txtFault29_1to4.Text) = "" Then txtFault29_1to4.Text = "FLT29"
                ' Field 30's test is the last. At this index up to 21 of the 30 defaults can be
                ' five characters long, those for fields 10 to 30.
                If Trim(txtFault30_1to4.Text) = "" Then txtFault30_1to4.Text = "FLT30"
            ' Index 31: only field 32 stays disabled. A name already in it is kept but lies
            ' outside the count.
            Case 31
                ' Trace from 32 to 31. Every line down to field 31 sets a flag that was already
                ' True, and field 32 is the one box switched off.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                txtFault27_1to4.Enabled = True
                txtFault28_1to4.Enabled = True
                txtFault29_1to4.Enabled = True
                txtFault30_1to4.Enabled = True
                txtFault31_1to4.Enabled = True
                ' This is the only False line in case 31.
                txtFault32_1to4.Enabled = False
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
                If Trim(txtFault27_1to4.Text) = "" Then txtFault27_1to4.Text = "FLT27"
                If Trim(txtFault28_1to4.Text) = "" Then txtFault28_1to4.Text = "FLT28"
                If Trim(txtFault29_1to4.Text) = "" Then txtFault29_1to4.Text = "FLT29"
                If Trim(txtFault30_1to4.Text) = "" Then txtFault30_1to4.Text = "FLT30"
                ' Field 31 is the last test here. If field 32 is blank, it stays blank, because at
                ' this index it is off and has no test.
                If Trim(txtFault31_1to4.Text) = "" Then txtFault31_1to4.Text = "FLT31"
            ' Top of the range, with all 32 fields enabled and none disabled. There are only 32
            ' boxes, so an index past 32 has no case and changes nothing.
            Case 32
                ' Trace from 0 to 32 with every box blank. All 32 boxes are switched on, and the
                ' block below fills them with "FLT1" to "FLT32": nine defaults of four characters
                ' and 23 of five.
                txtFault1_1to4.Enabled = True
                txtFault2_1to4.Enabled = True
                txtFault3_1to4.Enabled = True
                txtFault4_1to4.Enabled = True
                txtFault5_1to4.Enabled = True
                txtFault6_1to4.Enabled = True
                txtFault7_1to4.Enabled = True
                txtFault8_1to4.Enabled = True
                txtFault9_1to4.Enabled = True
                txtFault10_1to4.Enabled = True
                txtFault11_1to4.Enabled = True
                txtFault12_1to4.Enabled = True
                txtFault13_1to4.Enabled = True
                txtFault14_1to4.Enabled = True
                txtFault15_1to4.Enabled = True
                txtFault16_1to4.Enabled = True
                txtFault17_1to4.Enabled = True
                txtFault18_1to4.Enabled = True
                txtFault19_1to4.Enabled = True
                txtFault20_1to4.Enabled = True
                txtFault21_1to4.Enabled = True
                txtFault22_1to4.Enabled = True
                txtFault23_1to4.Enabled = True
                txtFault24_1to4.Enabled = True
                txtFault25_1to4.Enabled = True
                txtFault26_1to4.Enabled = True
                txtFault27_1to4.Enabled = True
                txtFault28_1to4.Enabled = True
                txtFault29_1to4.Enabled = True
                txtFault30_1to4.Enabled = True
                txtFault31_1to4.Enabled = True
                ' Field 32 is switched on only in this case. In every case from 0 to 31 its flag
                ' is False.
                txtFault32_1to4.Enabled = True
                ' With every field enabled, all 32 boxes are checked, and the largest default
                ' written is "FLT32".
                If Trim(txtFault1_1to4.Text) = "" Then txtFault1_1to4.Text = "FLT1"
                If Trim(txtFault2_1to4.Text) = "" Then txtFault2_1to4.Text = "FLT2"
                If Trim(txtFault3_1to4.Text) = "" Then txtFault3_1to4.Text = "FLT3"
                If Trim(txtFault4_1to4.Text) = "" Then txtFault4_1to4.Text = "FLT4"
                If Trim(txtFault5_1to4.Text) = "" Then txtFault5_1to4.Text = "FLT5"
                If Trim(txtFault6_1to4.Text) = "" Then txtFault6_1to4.Text = "FLT6"
                If Trim(txtFault7_1to4.Text) = "" Then txtFault7_1to4.Text = "FLT7"
                If Trim(txtFault8_1to4.Text) = "" Then txtFault8_1to4.Text = "FLT8"
                If Trim(txtFault9_1to4.Text) = "" Then txtFault9_1to4.Text = "FLT9"
                If Trim(txtFault10_1to4.Text) = "" Then txtFault10_1to4.Text = "FLT10"
                If Trim(txtFault11_1to4.Text) = "" Then txtFault11_1to4.Text = "FLT11"
                If Trim(txtFault12_1to4.Text) = "" Then txtFault12_1to4.Text = "FLT12"
                If Trim(txtFault13_1to4.Text) = "" Then txtFault13_1to4.Text = "FLT13"
                If Trim(txtFault14_1to4.Text) = "" Then txtFault14_1to4.Text = "FLT14"
                If Trim(txtFault15_1to4.Text) = "" Then txtFault15_1to4.Text = "FLT15"
                If Trim(txtFault16_1to4.Text) = "" Then txtFault16_1to4.Text = "FLT16"
                If Trim(txtFault17_1to4.Text) = "" Then txtFault17_1to4.Text = "FLT17"
                If Trim(txtFault18_1to4.Text) = "" Then txtFault18_1to4.Text = "FLT18"
                If Trim(txtFault19_1to4.Text) = "" Then txtFault19_1to4.Text = "FLT19"
                If Trim(txtFault20_1to4.Text) = "" Then txtFault20_1to4.Text = "FLT20"
                If Trim(txtFault21_1to4.Text) = "" Then txtFault21_1to4.Text = "FLT21"
                If Trim(txtFault22_1to4.Text) = "" Then txtFault22_1to4.Text = "FLT22"
                If Trim(txtFault23_1to4.Text) = "" Then txtFault23_1to4.Text = "FLT23"
                If Trim(txtFault24_1to4.Text) = "" Then txtFault24_1to4.Text = "FLT24"
                If Trim(txtFault25_1to4.Text) = "" Then txtFault25_1to4.Text = "FLT25"
                If Trim(txtFault26_1to4.Text) = "" Then txtFault26_1to4.Text = "FLT26"
                If Trim(txtFault27_1to4.Text) = "" Then txtFault27_1to4.Text = "FLT27"
                If Trim(txtFault28_1to4.Text) = "" Then txtFault28_1to4.Text = "FLT28"
                If Trim(txtFault29_1to4.Text) = "" Then txtFault29_1to4.Text = "FLT29"
                If Trim(txtFault30_1to4.Text) = "" Then txtFault30_1to4.Text = "FLT30"
                If Trim(txtFault31_1to4.Text) = "" Then txtFault31_1to4.Text = "FLT31"
                ' Field 32 is tested only here, so "FLT32" can be written only when the count is
                ' 32. Every other case leaves field 32's text as it was.
                If Trim(txtFault32_1to4.Text) = "" Then txtFault32_1to4.Text = "FLT32"
        End Select
    End Sub

End Class
