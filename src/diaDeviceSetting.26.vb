Imports Dataweb.NShape
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the dialog's controls into myParent.ConFigDevice one field at a time, with no
    ''' validation and no rollback. Each value is written as soon as it is parsed. An exception
    ''' partway through leaves the earlier fields holding new values and the later fields holding
    ''' old ones. Each count is stored first and then read back from ConFigDevice for its checks.
    ''' Every text box tied to a count must hold parseable text for every index up to that count.
    ''' </summary>
    Sub Form2Param()
        ''''COM port
        myParent.ConFigDevice.DeviceComPort = cmbComPort.SelectedItem
        ''''INPUT REG 1to4
        myParent.ConFigDevice.InputRegSegmQty_1to4 = cmbQTYInputReg_1to4.SelectedItem
        ' Each count check is its own If, not ElseIf, so a count of N fills ranges 1 through N.
        ' Ranges above N are not written and keep whatever ConFigDevice already held, so lowering
        ' a count does not clear them.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 1 Then
            ' Substring(1) drops the first character of the trimmed text before parsing. The minus
            ' 1 then turns the entered number into a zero-based start. For example, "30010"
            ' becomes "0010", parses to 10 and is stored as 9. An empty box makes Substring throw
            ' ArgumentOutOfRangeException. A one-character entry, or a remainder that is not a
            ' whole number, makes CType throw InvalidCastException.
            myParent.ConFigDevice.InputRegAddrRange1_startAddr_1to4 = CType(Trim(txtInputStart1_1to4.Text).Substring(1), Integer) - 1
            ' The length counts both ends, so it is end minus start plus one. Both numbers are
            ' taken from the text after its first character. With start "30010" and end "30019"
            ' the length is 19 - 10 + 1 = 10, and equal start and end give 1. Nothing here
            ' requires the end to be at or above the start, so an end one below the start stores 0
            ' and a lower end stores a negative length.
            myParent.ConFigDevice.InputRegAddrRange1_length_1to4 = CType(Trim(txtInputEnd1_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart1_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Range 2 is reached only after range 1's block has run, because any count of 2 or more
        ' also passes the first test. An exception while parsing range 1 therefore leaves range 2,
        ' and everything after it in the method, unwritten.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 2 Then
            ' The start is stored before the length is worked out. If the end box then fails to
            ' parse, this range keeps a new start with its old length. For example, a start of
            ' "30100" stores 99 here before the end box is even read.
            myParent.ConFigDevice.InputRegAddrRange2_startAddr_1to4 = CType(Trim(txtInputStart2_1to4.Text).Substring(1), Integer) - 1
            ' The start box is parsed a second time here. Its text does not change between the two
            ' reads, so both parses give the same number. A start of "30100" with an end of
            ' "30149" gives 149 - 100 + 1 = 50.
            myParent.ConFigDevice.InputRegAddrRange2_length_1to4 = CType(Trim(txtInputEnd2_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart2_1to4.Text).Substring(1), Integer) + 1
        End If
        ' With a count of 3, this block and the two above it run, and ranges 4 to 10 are left as
        ' they were. A count of 0 or less skips every range block in this group, so the group then
        ' writes only its count.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 3 Then
            ' A start whose number part is 0, such as "30000", stores 0 - 1 = -1. Nothing here
            ' rejects a negative start, so it is written as is.
            myParent.ConFigDevice.InputRegAddrRange3_startAddr_1to4 = CType(Trim(txtInputStart3_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange3_length_1to4 = CType(Trim(txtInputEnd3_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart3_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Lowering the count from 5 to 4 makes the run stop after this block. Range 5 still holds
        ' whatever an earlier call wrote into it.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 4 Then
            myParent.ConFigDevice.InputRegAddrRange4_startAddr_1to4 = CType(Trim(txtInputStart4_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange4_length_1to4 = CType(Trim(txtInputEnd4_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart4_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Nothing puts the ranges in order. Range 5 may start below range 4 or overlap it, and
        ' each range is stored exactly as it was entered.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 5 Then
            myParent.ConFigDevice.InputRegAddrRange5_startAddr_1to4 = CType(Trim(txtInputStart5_1to4.Text).Substring(1), Integer) - 1
            ' Only the characters after the first one are compared, so the start and end boxes
            ' need not share a first character. "30010" and "40019" still give 19 - 10 + 1 = 10.
            myParent.ConFigDevice.InputRegAddrRange5_length_1to4 = CType(Trim(txtInputEnd5_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart5_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Once the count reaches 6, both range-6 boxes must hold parseable text, even if this
        ' range was meant to stay unused. A blank start box throws before the length line runs.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 6 Then
            myParent.ConFigDevice.InputRegAddrRange6_startAddr_1to4 = CType(Trim(txtInputStart6_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange6_length_1to4 = CType(Trim(txtInputEnd6_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart6_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 7 Then
            ' A start of "30700" stores 699. With an end of "30799", the next line stores 799 -
            ' 700 + 1 = 100.
            myParent.ConFigDevice.InputRegAddrRange7_startAddr_1to4 = CType(Trim(txtInputStart7_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange7_length_1to4 = CType(Trim(txtInputEnd7_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart7_1to4.Text).Substring(1), Integer) + 1
        End If
        ' A count of 8 parses eight start boxes twice each and eight end boxes once, which makes
        ' 24 conversions. All of them happen before the holding group is reached.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 8 Then
            myParent.ConFigDevice.InputRegAddrRange8_startAddr_1to4 = CType(Trim(txtInputStart8_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange8_length_1to4 = CType(Trim(txtInputEnd8_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart8_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Range 9 is written only for a count of 9 or 10. With either count, ranges 1 to 8 have
        ' already been written by the blocks above.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 9 Then
            myParent.ConFigDevice.InputRegAddrRange9_startAddr_1to4 = CType(Trim(txtInputStart9_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange9_length_1to4 = CType(Trim(txtInputEnd9_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart9_1to4.Text).Substring(1), Integer) + 1
        End If
        ' A count of exactly 10 is the smallest one that runs every block of this group, so all
        ' twenty input boxes must parse.
        If myParent.ConFigDevice.InputRegSegmQty_1to4 >= 10 Then
            myParent.ConFigDevice.InputRegAddrRange10_startAddr_1to4 = CType(Trim(txtInputStart10_1to4.Text).Substring(1), Integer) - 1
            ' Ten is the last range read for this register type. A count above ten still fills
            ' only ranges 1 to 10.
            myParent.ConFigDevice.InputRegAddrRange10_length_1to4 = CType(Trim(txtInputEnd10_1to4.Text).Substring(1), Integer) - CType(Trim(txtInputStart10_1to4.Text).Substring(1), Integer) + 1
        End If
        ''''HOLDING REG 1to4
        myParent.ConFigDevice.HoldingRegSegmQty_1to4 = cmbQTYHoldingReg_1to4.SelectedItem
        ' Holding, discrete and coil ranges below follow the same N-of-ten rule and the same start
        ' and length arithmetic as the input ranges above.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 1 Then
            ' By this point the input ranges for the current input count have all been written. A
            ' start of "40001" stores 0 here, and with an end of "40010" the next line stores
            ' length 10.
            myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = CType(Trim(txtHoldingStart1_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange1_length_1to4 = CType(Trim(txtHoldingEnd1_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart1_1to4.Text).Substring(1), Integer) + 1
        End If
        ' The holding count is independent of the input count. A holding count of 2 with an input
        ' count of 10 writes two holding ranges and ten input ranges.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 2 Then
            myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 = CType(Trim(txtHoldingStart2_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange2_length_1to4 = CType(Trim(txtHoldingEnd2_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart2_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Holding range 3 reads only txtHoldingStart3_1to4 and txtHoldingEnd3_1to4. Its values are
        ' not checked against ranges 1 and 2, so duplicates are stored as entered.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 3 Then
            myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 = CType(Trim(txtHoldingStart3_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange3_length_1to4 = CType(Trim(txtHoldingEnd3_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart3_1to4.Text).Substring(1), Integer) + 1
        End If
        ' With a holding count of 4, this is the last block that runs. Holding ranges 5 to 10 keep
        ' their previous values.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 4 Then
            myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 = CType(Trim(txtHoldingStart4_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange4_length_1to4 = CType(Trim(txtHoldingEnd4_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart4_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 5 Then
            ' A start of "40500" stores 499. An end of "40500" then gives length 500 - 500 + 1 = 1
            ' on the next line.
            myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 = CType(Trim(txtHoldingStart5_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange5_length_1to4 = CType(Trim(txtHoldingEnd5_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart5_1to4.Text).Substring(1), Integer) + 1
        End If
        ' A parse failure in holding range 6 leaves holding ranges 1 to 5 already updated. The
        ' discrete, coil and _5 groups below stay untouched.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 6 Then
            myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 = CType(Trim(txtHoldingStart6_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange6_length_1to4 = CType(Trim(txtHoldingEnd6_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart6_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 7 Then
            myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 = CType(Trim(txtHoldingStart7_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange7_length_1to4 = CType(Trim(txtHoldingEnd7_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart7_1to4.Text).Substring(1), Integer) + 1
        End If
        ' The holding count is read back from ConFigDevice for each test, so every test here
        ' compares against the value that was just stored.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 8 Then
            myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 = CType(Trim(txtHoldingStart8_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange8_length_1to4 = CType(Trim(txtHoldingEnd8_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart8_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 9 Then
            myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 = CType(Trim(txtHoldingStart9_1to4.Text).Substring(1), Integer) - 1
            ' An end whose number is far below its start, such as start "40900" and end "40100",
            ' gives 100 - 900 + 1 = -799. This negative length is written without complaint.
            myParent.ConFigDevice.HoldingRegAddrRange9_length_1to4 = CType(Trim(txtHoldingEnd9_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart9_1to4.Text).Substring(1), Integer) + 1
        End If
        ' A holding count of 10 needs all ten pairs of holding boxes to parse. Any count above 10
        ' writes the same ten ranges and nothing more.
        If myParent.ConFigDevice.HoldingRegSegmQty_1to4 >= 10 Then
            myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 = CType(Trim(txtHoldingStart10_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange10_length_1to4 = CType(Trim(txtHoldingEnd10_1to4.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart10_1to4.Text).Substring(1), Integer) + 1
        End If
        ''''DISCRETE REG 1to4
        myParent.ConFigDevice.DiscreteRegSegmQty_1to4 = cmbQTYDiscreteReg_1to4.SelectedItem
        ' The discrete combo box is used twice. Its SelectedItem sets the count that drives these
        ' blocks, and later its SelectedIndex decides DeviceCtrlSetting bit &H40. The two can
        ' disagree if the first list entry is not the zero count.
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 1 Then
            ' A start of "10001" stores 0. With an end of "10032", the next line stores 32 - 1 + 1
            ' = 32.
            myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 = CType(Trim(txtDiscreteStart1_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange1_length_1to4 = CType(Trim(txtDiscreteEnd1_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart1_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 2 Then
            myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 = CType(Trim(txtDiscreteStart2_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange2_length_1to4 = CType(Trim(txtDiscreteEnd2_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart2_1to4.Text).Substring(1), Integer) + 1
        End If
        ' With a discrete count of 3, discrete ranges 4 to 10 keep their earlier values, just as
        ' the input and holding groups leave their unused ranges.
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 3 Then
            myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 = CType(Trim(txtDiscreteStart3_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange3_length_1to4 = CType(Trim(txtDiscreteEnd3_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart3_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 4 Then
            myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 = CType(Trim(txtDiscreteStart4_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange4_length_1to4 = CType(Trim(txtDiscreteEnd4_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart4_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Discrete range 5 is independent of input or holding range 5. The same numbers may appear
        ' in several register groups.
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 5 Then
            myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 = CType(Trim(txtDiscreteStart5_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange5_length_1to4 = CType(Trim(txtDiscreteEnd5_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart5_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 6 Then
            myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 = CType(Trim(txtDiscreteStart6_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange6_length_1to4 = CType(Trim(txtDiscreteEnd6_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart6_1to4.Text).Substring(1), Integer) + 1
        End If
        ' A discrete count of 7 reads fourteen boxes in this group. A blank box among them stops
        ' the method at that point.
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 7 Then
            myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 = CType(Trim(txtDiscreteStart7_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange7_length_1to4 = CType(Trim(txtDiscreteEnd7_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart7_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 8 Then
            myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 = CType(Trim(txtDiscreteStart8_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange8_length_1to4 = CType(Trim(txtDiscreteEnd8_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart8_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 9 Then
            myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 = CType(Trim(txtDiscreteStart9_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange9_length_1to4 = CType(Trim(txtDiscreteEnd9_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart9_1to4.Text).Substring(1), Integer) + 1
        End If
        ' This is the last discrete block. A discrete count of 10 or more fills exactly ten
        ' discrete ranges.
        If myParent.ConFigDevice.DiscreteRegSegmQty_1to4 >= 10 Then
            myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 = CType(Trim(txtDiscreteStart10_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange10_length_1to4 = CType(Trim(txtDiscreteEnd10_1to4.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart10_1to4.Text).Substring(1), Integer) + 1
        End If
        ''''COIL REG 1to4
        myParent.ConFigDevice.CoilRegSegmQty_1to4 = cmbQTYCoilReg_1to4.SelectedItem
        ' Like the discrete combo box, the coil combo box's SelectedIndex is checked again below
        ' for bit &H40. A non-first coil choice sets that bit whatever the discrete choice is.
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 1 Then
            ' A start of "00001" stores 0, since the remainder "0001" parses to 1. An end of
            ' "00016" then gives length 16.
            myParent.ConFigDevice.CoilRegAddrRange1_startAddr_1to4 = CType(Trim(txtCoilStart1_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange1_length_1to4 = CType(Trim(txtCoilEnd1_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart1_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 2 Then
            myParent.ConFigDevice.CoilRegAddrRange2_startAddr_1to4 = CType(Trim(txtCoilStart2_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange2_length_1to4 = CType(Trim(txtCoilEnd2_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart2_1to4.Text).Substring(1), Integer) + 1
        End If
        ' With a coil count of 3, the coil blocks for 4 to 10 are skipped, and those coil fields
        ' keep their old values.
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 3 Then
            myParent.ConFigDevice.CoilRegAddrRange3_startAddr_1to4 = CType(Trim(txtCoilStart3_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange3_length_1to4 = CType(Trim(txtCoilEnd3_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart3_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 4 Then
            myParent.ConFigDevice.CoilRegAddrRange4_startAddr_1to4 = CType(Trim(txtCoilStart4_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange4_length_1to4 = CType(Trim(txtCoilEnd4_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart4_1to4.Text).Substring(1), Integer) + 1
        End If
        ' Coil range 5 parses its start box once for the start and once for the length. Both reads
        ' use the same untouched text.
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 5 Then
            myParent.ConFigDevice.CoilRegAddrRange5_startAddr_1to4 = CType(Trim(txtCoilStart5_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange5_length_1to4 = CType(Trim(txtCoilEnd5_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart5_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 6 Then
            myParent.ConFigDevice.CoilRegAddrRange6_startAddr_1to4 = CType(Trim(txtCoilStart6_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange6_length_1to4 = CType(Trim(txtCoilEnd6_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart6_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 7 Then
            myParent.ConFigDevice.CoilRegAddrRange7_startAddr_1to4 = CType(Trim(txtCoilStart7_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange7_length_1to4 = CType(Trim(txtCoilEnd7_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart7_1to4.Text).Substring(1), Integer) + 1
        End If
        ' A coil count of 8 leaves coil ranges 9 and 10 as they were, even if their text boxes
        ' still show values on the form.
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 8 Then
            myParent.ConFigDevice.CoilRegAddrRange8_startAddr_1to4 = CType(Trim(txtCoilStart8_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange8_length_1to4 = CType(Trim(txtCoilEnd8_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart8_1to4.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 9 Then
            myParent.ConFigDevice.CoilRegAddrRange9_startAddr_1to4 = CType(Trim(txtCoilStart9_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange9_length_1to4 = CType(Trim(txtCoilEnd9_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart9_1to4.Text).Substring(1), Integer) + 1
        End If
        ' This is the last coil block for the 1to4 set. After it, every 1to4 register field that
        ' the counts allow has been written.
        If myParent.ConFigDevice.CoilRegSegmQty_1to4 >= 10 Then
            myParent.ConFigDevice.CoilRegAddrRange10_startAddr_1to4 = CType(Trim(txtCoilStart10_1to4.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange10_length_1to4 = CType(Trim(txtCoilEnd10_1to4.Text).Substring(1), Integer) - CType(Trim(txtCoilStart10_1to4.Text).Substring(1), Integer) + 1
        End If
        ''''INPUT REG 5
        myParent.ConFigDevice.InputRegSegmQty_5 = cmbQTYInputReg_5.SelectedItem
        ' The _5 set repeats the four register types with its own controls and its own fields.
        ' Nothing here links its counts or ranges to the _1to4 set, so the two sets may overlap or
        ' differ freely.
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 1 Then
            ' This is the first _5 range. It writes InputRegAddrRange1_startAddr_5 and its length.
            ' An input count of 1 here writes only this range, whatever InputRegSegmQty_1to4
            ' holds.
            myParent.ConFigDevice.InputRegAddrRange1_startAddr_5 = CType(Trim(txtInputStart1_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange1_length_5 = CType(Trim(txtInputEnd1_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart1_5.Text).Substring(1), Integer) + 1
        End If
        ' A failure anywhere in the 1to4 groups above keeps this _5 group from running. The _5
        ' fields then keep their earlier values.
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 2 Then
            myParent.ConFigDevice.InputRegAddrRange2_startAddr_5 = CType(Trim(txtInputStart2_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange2_length_5 = CType(Trim(txtInputEnd2_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart2_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 3 Then
            myParent.ConFigDevice.InputRegAddrRange3_startAddr_5 = CType(Trim(txtInputStart3_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange3_length_5 = CType(Trim(txtInputEnd3_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart3_5.Text).Substring(1), Integer) + 1
        End If
        ' With a _5 input count of 4, this block is the last to run, and _5 input ranges 5 to 10
        ' keep their previous values.
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 4 Then
            myParent.ConFigDevice.InputRegAddrRange4_startAddr_5 = CType(Trim(txtInputStart4_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange4_length_5 = CType(Trim(txtInputEnd4_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart4_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 5 Then
            ' A start of "30005" stores 4. With an end of "30008", the next line gives 8 - 5 + 1 =
            ' 4.
            myParent.ConFigDevice.InputRegAddrRange5_startAddr_5 = CType(Trim(txtInputStart5_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange5_length_5 = CType(Trim(txtInputEnd5_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart5_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 6 Then
            myParent.ConFigDevice.InputRegAddrRange6_startAddr_5 = CType(Trim(txtInputStart6_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange6_length_5 = CType(Trim(txtInputEnd6_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart6_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 7 Then
            myParent.ConFigDevice.InputRegAddrRange7_startAddr_5 = CType(Trim(txtInputStart7_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange7_length_5 = CType(Trim(txtInputEnd7_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart7_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 8 Then
            myParent.ConFigDevice.InputRegAddrRange8_startAddr_5 = CType(Trim(txtInputStart8_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange8_length_5 = CType(Trim(txtInputEnd8_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart8_5.Text).Substring(1), Integer) + 1
        End If
        ' The _5 input ranges are not ordered or checked against one another, so range 9 may
        ' repeat range 1.
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 9 Then
            myParent.ConFigDevice.InputRegAddrRange9_startAddr_5 = CType(Trim(txtInputStart9_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange9_length_5 = CType(Trim(txtInputEnd9_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart9_5.Text).Substring(1), Integer) + 1
        End If
        ' A _5 input count of 10 fills all ten _5 input ranges. A larger count fills the same ten.
        If myParent.ConFigDevice.InputRegSegmQty_5 >= 10 Then
            myParent.ConFigDevice.InputRegAddrRange10_startAddr_5 = CType(Trim(txtInputStart10_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.InputRegAddrRange10_length_5 = CType(Trim(txtInputEnd10_5.Text).Substring(1), Integer) - CType(Trim(txtInputStart10_5.Text).Substring(1), Integer) + 1
        End If
        ''''HOLDING REG 5
        myParent.ConFigDevice.HoldingRegSegmQty_5 = cmbQTYHoldingReg_5.SelectedItem
        ' The _5 holding group uses its own count, so it may hold more or fewer ranges than the
        ' 1to4 holding group.
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 1 Then
            ' A start of "40011" stores 10, and an end of "40020" gives 20 - 11 + 1 = 10 on the
            ' next line.
            myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_5 = CType(Trim(txtHoldingStart1_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange1_length_5 = CType(Trim(txtHoldingEnd1_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart1_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 2 Then
            myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_5 = CType(Trim(txtHoldingStart2_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange2_length_5 = CType(Trim(txtHoldingEnd2_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart2_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 3 Then
            myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_5 = CType(Trim(txtHoldingStart3_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange3_length_5 = CType(Trim(txtHoldingEnd3_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart3_5.Text).Substring(1), Integer) + 1
        End If
        ' With a _5 holding count of 4, holding ranges 5 to 10 of this set are left as they were.
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 4 Then
            myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_5 = CType(Trim(txtHoldingStart4_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange4_length_5 = CType(Trim(txtHoldingEnd4_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart4_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 5 Then
            myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_5 = CType(Trim(txtHoldingStart5_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange5_length_5 = CType(Trim(txtHoldingEnd5_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart5_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 6 Then
            myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_5 = CType(Trim(txtHoldingStart6_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange6_length_5 = CType(Trim(txtHoldingEnd6_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart6_5.Text).Substring(1), Integer) + 1
        End If
        ' A blank box for _5 holding range 7 throws once the count reaches 7. The _5 discrete and
        ' coil groups are then never reached.
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 7 Then
            myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_5 = CType(Trim(txtHoldingStart7_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange7_length_5 = CType(Trim(txtHoldingEnd7_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart7_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 8 Then
            myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_5 = CType(Trim(txtHoldingStart8_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange8_length_5 = CType(Trim(txtHoldingEnd8_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart8_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 9 Then
            myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_5 = CType(Trim(txtHoldingStart9_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange9_length_5 = CType(Trim(txtHoldingEnd9_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart9_5.Text).Substring(1), Integer) + 1
        End If
        ' This is the last _5 holding range. Counts of 10 or more fill exactly ten.
        If myParent.ConFigDevice.HoldingRegSegmQty_5 >= 10 Then
            myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_5 = CType(Trim(txtHoldingStart10_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.HoldingRegAddrRange10_length_5 = CType(Trim(txtHoldingEnd10_5.Text).Substring(1), Integer) - CType(Trim(txtHoldingStart10_5.Text).Substring(1), Integer) + 1
        End If
        ''''Discrete Input REG
        myParent.ConFigDevice.DiscreteRegSegmQty_5 = cmbQTYDiscreteReg_5.SelectedItem
        ' The _5 discrete combo box also has its SelectedIndex checked below, for
        ' DeviceCtrlSetting bit &H80, separately from the count stored here.
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 1 Then
            ' A start of "10100" stores 99. An end of "10107" then gives length 107 - 100 + 1 = 8.
            myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_5 = CType(Trim(txtDiscreteStart1_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange1_length_5 = CType(Trim(txtDiscreteEnd1_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart1_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 2 Then
            myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_5 = CType(Trim(txtDiscreteStart2_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange2_length_5 = CType(Trim(txtDiscreteEnd2_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart2_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 3 Then
            myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_5 = CType(Trim(txtDiscreteStart3_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange3_length_5 = CType(Trim(txtDiscreteEnd3_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart3_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 4 Then
            myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_5 = CType(Trim(txtDiscreteStart4_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange4_length_5 = CType(Trim(txtDiscreteEnd4_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart4_5.Text).Substring(1), Integer) + 1
        End If
        ' With a _5 discrete count of 5, this block runs last, and _5 discrete ranges 6 to 10 keep
        ' their earlier values.
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 5 Then
            myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_5 = CType(Trim(txtDiscreteStart5_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange5_length_5 = CType(Trim(txtDiscreteEnd5_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart5_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 6 Then
            myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_5 = CType(Trim(txtDiscreteStart6_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange6_length_5 = CType(Trim(txtDiscreteEnd6_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart6_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 7 Then
            myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_5 = CType(Trim(txtDiscreteStart7_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange7_length_5 = CType(Trim(txtDiscreteEnd7_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart7_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 8 Then
            myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_5 = CType(Trim(txtDiscreteStart8_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange8_length_5 = CType(Trim(txtDiscreteEnd8_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart8_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 9 Then
            myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_5 = CType(Trim(txtDiscreteStart9_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange9_length_5 = CType(Trim(txtDiscreteEnd9_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart9_5.Text).Substring(1), Integer) + 1
        End If
        ' This is the last _5 discrete range. Any count of 10 or more writes the same ten.
        If myParent.ConFigDevice.DiscreteRegSegmQty_5 >= 10 Then
            myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_5 = CType(Trim(txtDiscreteStart10_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.DiscreteRegAddrRange10_length_5 = CType(Trim(txtDiscreteEnd10_5.Text).Substring(1), Integer) - CType(Trim(txtDiscreteStart10_5.Text).Substring(1), Integer) + 1
        End If
        ''''Coil REG
        myParent.ConFigDevice.CoilRegSegmQty_5 = cmbQTYCoilReg_5.SelectedItem
        ' A non-first _5 coil choice sets bit &H80 below even when the _5 discrete choice is the
        ' first list entry.
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 1 Then
            ' A start of "00050" stores 49. An end of "00059" gives 59 - 50 + 1 = 10 on the next
            ' line.
            myParent.ConFigDevice.CoilRegAddrRange1_startAddr_5 = CType(Trim(txtCoilStart1_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange1_length_5 = CType(Trim(txtCoilEnd1_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart1_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 2 Then
            myParent.ConFigDevice.CoilRegAddrRange2_startAddr_5 = CType(Trim(txtCoilStart2_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange2_length_5 = CType(Trim(txtCoilEnd2_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart2_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 3 Then
            myParent.ConFigDevice.CoilRegAddrRange3_startAddr_5 = CType(Trim(txtCoilStart3_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange3_length_5 = CType(Trim(txtCoilEnd3_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart3_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 4 Then
            myParent.ConFigDevice.CoilRegAddrRange4_startAddr_5 = CType(Trim(txtCoilStart4_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange4_length_5 = CType(Trim(txtCoilEnd4_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart4_5.Text).Substring(1), Integer) + 1
        End If
        ' With a _5 coil count of 5, _5 coil ranges 6 to 10 are not touched.
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 5 Then
            myParent.ConFigDevice.CoilRegAddrRange5_startAddr_5 = CType(Trim(txtCoilStart5_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange5_length_5 = CType(Trim(txtCoilEnd5_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart5_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 6 Then
            myParent.ConFigDevice.CoilRegAddrRange6_startAddr_5 = CType(Trim(txtCoilStart6_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange6_length_5 = CType(Trim(txtCoilEnd6_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart6_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 7 Then
            myParent.ConFigDevice.CoilRegAddrRange7_startAddr_5 = CType(Trim(txtCoilStart7_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange7_length_5 = CType(Trim(txtCoilEnd7_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart7_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 8 Then
            myParent.ConFigDevice.CoilRegAddrRange8_startAddr_5 = CType(Trim(txtCoilStart8_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange8_length_5 = CType(Trim(txtCoilEnd8_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart8_5.Text).Substring(1), Integer) + 1
        End If
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 9 Then
            myParent.ConFigDevice.CoilRegAddrRange9_startAddr_5 = CType(Trim(txtCoilStart9_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange9_length_5 = CType(Trim(txtCoilEnd9_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart9_5.Text).Substring(1), Integer) + 1
        End If
        ' This is the final range block in the method. Once it finishes, every register range
        ' allowed by the eight counts has been written.
        If myParent.ConFigDevice.CoilRegSegmQty_5 >= 10 Then
            myParent.ConFigDevice.CoilRegAddrRange10_startAddr_5 = CType(Trim(txtCoilStart10_5.Text).Substring(1), Integer) - 1
            myParent.ConFigDevice.CoilRegAddrRange10_length_5 = CType(Trim(txtCoilEnd10_5.Text).Substring(1), Integer) - CType(Trim(txtCoilStart10_5.Text).Substring(1), Integer) + 1
        End If
        ' DeviceQty has to be stored before the ID lines below, which read it back from
        ' ConFigDevice.
        myParent.ConFigDevice.DeviceQty = cmbDeviceQty.SelectedItem
        ' MODBUS_ID1 is written whatever DeviceQty holds. IDs 2 to 5 are written only when the
        ' count reaches them, so unused IDs keep their old values. ID text is parsed whole, with
        ' no first character dropped. A blank or non-numeric ID box throws InvalidCastException.
        myParent.ConFigDevice.MODBUS_ID1 = CType(txtModbusID1.Text, Integer)
        ' A DeviceQty of 3 writes IDs 1 to 3 and leaves IDs 4 and 5 unchanged. The IDs are not
        ' compared with one another, so two devices may be given the same ID. If this parse
        ' throws, ID1 has already been written.
        If myParent.ConFigDevice.DeviceQty >= 2 Then myParent.ConFigDevice.MODBUS_ID2 = CType(txtModbusID2.Text, Integer)
        ' The ID text goes to CType untrimmed and whole, unlike the range boxes, so every
        ' character counts toward the number.
        If myParent.ConFigDevice.DeviceQty >= 3 Then myParent.ConFigDevice.MODBUS_ID3 = CType(txtModbusID3.Text, Integer)
        ' Each ID line tests DeviceQty on its own. With a DeviceQty of 4, IDs 2, 3 and 4 are
        ' written, while ID 5 is not.
        If myParent.ConFigDevice.DeviceQty >= 4 Then myParent.ConFigDevice.MODBUS_ID4 = CType(txtModbusID4.Text, Integer)
        ' This is the last ID written. A DeviceQty above 5 still updates only five IDs.
        If myParent.ConFigDevice.DeviceQty >= 5 Then myParent.ConFigDevice.MODBUS_ID5 = CType(txtModbusID5.Text, Integer)
        ' DeviceCtrlSetting is rebuilt from zero on every call because the flags below are added
        ' with +=. Without the reset they would add onto the previous value. Each flag is a
        ' separate bit, so adding works like OR as long as each is added at most once. With both
        ' holding-replace boxes checked and a non-first discrete choice for 1to4, the value is
        ' &H10 + &H20 + &H40 = &H70. The low four bits are never set by this method.
        myParent.ConFigDevice.DeviceCtrlSetting = 0
        ' The holding-replace bits &H10 and &H20 come straight from their checkboxes. They do not
        ' depend on any register count.
        If chkUseHoldingReplaceInput_1to4.Checked Then myParent.ConFigDevice.DeviceCtrlSetting += &H10
        ' The two holding-replace bits are independent of each other. With both boxes checked,
        ' they add up to &H30 before the discrete and coil bits are considered.
        If chkUseHoldingReplaceInput_5.Checked Then myParent.ConFigDevice.DeviceCtrlSetting += &H20
        ' This goes by SelectedIndex, not by the stored quantity. Any choice other than the first
        ' list entry sets &H40, whatever number that entry holds. A discrete or coil choice in
        ' either box is enough.
        If (cmbQTYDiscreteReg_1to4.SelectedIndex > 0) OrElse (cmbQTYCoilReg_1to4.SelectedIndex > 0) Then myParent.ConFigDevice.DeviceCtrlSetting += &H40
        ' The _5 boxes set &H80 by the same index rule as &H40 does for 1to4. With all four
        ' conditions true, the total is &H10 + &H20 + &H40 + &H80 = &HF0, which is 240, the
        ' largest value this method can store here.
        If (cmbQTYDiscreteReg_5.SelectedIndex > 0) OrElse (cmbQTYCoilReg_5.SelectedIndex > 0) Then myParent.ConFigDevice.DeviceCtrlSetting += &H80
        ' Watchdog_type is rebuilt from zero for the same reason as DeviceCtrlSetting. Each
        ' checked control adds one distinct bit. For example, enable, type 1 and write-register
        ' for 1to4 give &H1 + &H4 + &H40 = &H45.
        myParent.ConFigDevice.Watchdog_type = 0
        ' Each group has its own enable bit, &H1 for 1to4 and &H2 for _5, set independently of
        ' that group's type and write-register bits.
        If chkWatchdogEnable_1to4.Checked Then myParent.ConFigDevice.Watchdog_type += &H1
        ' With both enable boxes checked, the two enable bits add up to &H3. Neither enable box
        ' affects any other bit below.
        If chkWatchdogEnable_5.Checked Then myParent.ConFigDevice.Watchdog_type += &H2
        ' Each type radio button maps to its own bit: &H4 and &H8 for 1to4, &H10 and &H20 for _5.
        ' Each bit is set from that button's own Checked state, and nothing in this method keeps
        ' the pair exclusive. If neither button of a pair is checked, neither bit is set.
        If rdoWatchdogType1_1to4.Checked Then myParent.ConFigDevice.Watchdog_type += &H4
        ' The bits of the 1to4 type pair add separately. If both buttons report Checked, the pair
        ' contributes &H4 + &H8 = &HC.
        If rdoWatchdogType2_1to4.Checked Then myParent.ConFigDevice.Watchdog_type += &H8
        ' The _5 type bits sit two places above the 1to4 pair, so the 1to4 and _5 type choices
        ' never share a bit.
        If rdoWatchdogType1_5.Checked Then myParent.ConFigDevice.Watchdog_type += &H10
        ' Type 2 for _5 with its enable bit checked gives &H2 + &H20 = &H22.
        If rdoWatchdogType2_5.Checked Then myParent.ConFigDevice.Watchdog_type += &H20
        ' The write-register bits are &H40 for 1to4 and &H80 for _5. They are added even when the
        ' matching enable bit is off.
        If chkWatchdogInWriteReg_1to4.Checked Then myParent.ConFigDevice.Watchdog_type += &H40
        ' Each of the eight watchdog controls owns one bit, so with every one of them checked the
        ' total is &HFF, which is 255. By this point both bit fields have been rebuilt, so a parse
        ' failure in the address lines below leaves these new values in place.
        If chkWatchdogInWriteReg_5.Checked Then myParent.ConFigDevice.Watchdog_type += &H80
        ' The watchdog address follows the same rule as the register ranges: drop the first
        ' character, then subtract one. A blank box stores 0, and so does an entry whose number
        ' part is 1, so the two cannot be told apart afterwards.
        If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
            ' The emptiness test rules out a blank box, so Substring(1) cannot run past the end
            ' here. A one-character entry leaves an empty remainder, and the conversion then
            ' throws. An entry of "40100" stores 99.
            myParent.ConFigDevice.Watchdog_addr_1to4 = CType(Trim(txtWatchdogAddr_1to4.Text).Substring(1), Integer) - 1
        Else
            ' A blank box is given 0 here, not left at its previous value. Clearing the box on the
            ' form therefore resets the stored address.
            myParent.ConFigDevice.Watchdog_addr_1to4 = 0
        End If
        ' The _5 address follows the same rule on its own text box and does not depend on the 1to4
        ' address or on any enable bit.
        If Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            ' An entry of "40001" stores 0, the same value a blank box produces below.
            myParent.ConFigDevice.Watchdog_addr_5 = CType(Trim(txtWatchdogAddr_5.Text).Substring(1), Integer) - 1
        Else
            ' The _5 address is stored as 0 whenever its trimmed box is empty.
            myParent.ConFigDevice.Watchdog_addr_5 = 0
        End If
        ' Preset and period text is parsed whole, without dropping a first character. Only the
        ' emptiness test trims; the text given to CType is the untrimmed box content. A number
        ' outside the Integer range makes the conversion throw.
        If Trim(txtWatchdogPreset_1to4.Text).Length > 0 Then
            ' No range check is applied, so an entry of "-2" stores -2, and "0" stores 0, a value
            ' a blank box never produces for 1to4.
            myParent.ConFigDevice.Watchdog_PresetValue_1to4 = CType(txtWatchdogPreset_1to4.Text, Integer)
        Else
            ' A blank preset stores 1 for 1to4, while a blank _5 preset below stores 0.
            myParent.ConFigDevice.Watchdog_PresetValue_1to4 = 1
        End If
        ' For _5, a blank box and an entry of "0" both store 0.
        If Trim(txtWatchdogPreset_5.Text).Length > 0 Then
            ' The _5 preset is parsed whole, like the 1to4 preset, and is not tied to the _5
            ' enable bit.
            myParent.ConFigDevice.Watchdog_PresetValue_5 = CType(txtWatchdogPreset_5.Text, Integer)
        Else
            myParent.ConFigDevice.Watchdog_PresetValue_5 = 0
        End If
        ' An entry of "5" stores 5. A blank box stores 1, so a blank box cannot be told apart from
        ' an entry of "1".
        If Trim(txtWatchdogPeriods_1to4.Text).Length > 0 Then
            ' The period value is stored without a range check, so zero and negative numbers pass
            ' through unchanged.
            myParent.ConFigDevice.Watchdog_Periods_1to4 = CType(txtWatchdogPeriods_1to4.Text, Integer)
        Else
            ' Both period fields store 1 when their box is blank.
            myParent.ConFigDevice.Watchdog_Periods_1to4 = 1
        End If
        ' The _5 period follows the same rule as the 1to4 period, with its own box and field.
        If Trim(txtWatchdogPeriods_5.Text).Length > 0 Then
            ' This is the last numeric conversion in the method. After this point, the remaining
            ' assignments take combo box items or copy text unchanged.
            myParent.ConFigDevice.Watchdog_Periods_5 = CType(txtWatchdogPeriods_5.Text, Integer)
        Else
            ' As with 1to4, a blank _5 period box stores 1.
            myParent.ConFigDevice.Watchdog_Periods_5 = 1
        End If
        ' ''' Fault
        myParent.ConFigDevice.FaultQty_1to4 = cmbFaultQty_1to4.SelectedItem
        ' Labels are stored exactly as typed, untrimmed and possibly empty. Only the first N
        ' labels are written for a count of N, and labels past the count keep their previous
        ' values.
        If myParent.ConFigDevice.FaultQty_1to4 >= 1 Then myParent.ConFigDevice.Fault1Name1_1to4 = txtFault1_1to4.Text
        ' Label lines are reached only when every range, ID and watchdog entry above has parsed.
        ' Any earlier exception leaves every fault, warning and input label unchanged. A fault
        ' count of 3 writes labels 1 to 3 only.
        If myParent.ConFigDevice.FaultQty_1to4 >= 2 Then myParent.ConFigDevice.Fault1Name2_1to4 = txtFault2_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 3 Then myParent.ConFigDevice.Fault1Name3_1to4 = txtFault3_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 4 Then myParent.ConFigDevice.Fault1Name4_1to4 = txtFault4_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 5 Then myParent.ConFigDevice.Fault1Name5_1to4 = txtFault5_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 6 Then myParent.ConFigDevice.Fault1Name6_1to4 = txtFault6_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 7 Then myParent.ConFigDevice.Fault1Name7_1to4 = txtFault7_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 8 Then myParent.ConFigDevice.Fault1Name8_1to4 = txtFault8_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 9 Then myParent.ConFigDevice.Fault1Name9_1to4 = txtFault9_1to4.Text
        ' With a fault count of 9, this line is skipped, and label 10 and everything after it keep
        ' their earlier text.
        If myParent.ConFigDevice.FaultQty_1to4 >= 10 Then myParent.ConFigDevice.Fault1Name10_1to4 = txtFault10_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 11 Then myParent.ConFigDevice.Fault1Name11_1to4 = txtFault11_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 12 Then myParent.ConFigDevice.Fault1Name12_1to4 = txtFault12_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 13 Then myParent.ConFigDevice.Fault1Name13_1to4 = txtFault13_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 14 Then myParent.ConFigDevice.Fault1Name14_1to4 = txtFault14_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 15 Then myParent.ConFigDevice.Fault1Name15_1to4 = txtFault15_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 16 Then myParent.ConFigDevice.Fault1Name16_1to4 = txtFault16_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 17 Then myParent.ConFigDevice.Fault1Name17_1to4 = txtFault17_1to4.Text
        ' The labels are not checked against one another, so label 17 may repeat label 1, or may
        ' be empty while the count still covers it.
        If myParent.ConFigDevice.FaultQty_1to4 >= 18 Then myParent.ConFigDevice.Fault1Name18_1to4 = txtFault18_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 19 Then myParent.ConFigDevice.Fault1Name19_1to4 = txtFault19_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 20 Then myParent.ConFigDevice.Fault1Name20_1to4 = txtFault20_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 21 Then myParent.ConFigDevice.Fault1Name21_1to4 = txtFault21_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 22 Then myParent.ConFigDevice.Fault1Name22_1to4 = txtFault22_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 23 Then myParent.ConFigDevice.Fault1Name23_1to4 = txtFault23_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 24 Then myParent.ConFigDevice.Fault1Name24_1to4 = txtFault24_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 25 Then myParent.ConFigDevice.Fault1Name25_1to4 = txtFault25_1to4.Text
        ' A fault count of 25 writes exactly the first twenty-five labels. Each one is copied
        ' straight from its own box.
        If myParent.ConFigDevice.FaultQty_1to4 >= 26 Then myParent.ConFigDevice.Fault1Name26_1to4 = txtFault26_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 27 Then myParent.ConFigDevice.Fault1Name27_1to4 = txtFault27_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 28 Then myParent.ConFigDevice.Fault1Name28_1to4 = txtFault28_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 29 Then myParent.ConFigDevice.Fault1Name29_1to4 = txtFault29_1to4.Text
        If myParent.ConFigDevice.FaultQty_1to4 >= 30 Then myParent.ConFigDevice.Fault1Name30_1to4 = txtFault30_1to4.Text
        ' A fault count of 31 stops one short of the last label, which keeps its earlier text.
        If myParent.ConFigDevice.FaultQty_1to4 >= 31 Then myParent.ConFigDevice.Fault1Name31_1to4 = txtFault31_1to4.Text
        ' Thirty-two is the last fault label read. A larger count still writes only thirty-two.
        If myParent.ConFigDevice.FaultQty_1to4 >= 32 Then myParent.ConFigDevice.Fault1Name32_1to4 = txtFault32_1to4.Text
        ' ''' Warning
        myParent.ConFigDevice.WarningQty_1to4 = cmbWarningQty_1to4.SelectedItem
        ' The warning count is stored on its own and does not depend on the fault count. A warning
        ' count of 2 writes warning labels 1 and 2 only.
        If myParent.ConFigDevice.WarningQty_1to4 >= 1 Then myParent.ConFigDevice.Warning1Name1_1to4 = txtWarning1_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 2 Then myParent.ConFigDevice.Warning1Name2_1to4 = txtWarning2_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 3 Then myParent.ConFigDevice.Warning1Name3_1to4 = txtWarning3_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 4 Then myParent.ConFigDevice.Warning1Name4_1to4 = txtWarning4_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 5 Then myParent.ConFigDevice.Warning1Name5_1to4 = txtWarning5_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 6 Then myParent.ConFigDevice.Warning1Name6_1to4 = txtWarning6_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 7 Then myParent.ConFigDevice.Warning1Name7_1to4 = txtWarning7_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 8 Then myParent.ConFigDevice.Warning1Name8_1to4 = txtWarning8_1to4.Text
        ' With a warning count of 8, warning label 9 and the ones after it keep their previous
        ' text.
        If myParent.ConFigDevice.WarningQty_1to4 >= 9 Then myParent.ConFigDevice.Warning1Name9_1to4 = txtWarning9_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 10 Then myParent.ConFigDevice.Warning1Name10_1to4 = txtWarning10_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 11 Then myParent.ConFigDevice.Warning1Name11_1to4 = txtWarning11_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 12 Then myParent.ConFigDevice.Warning1Name12_1to4 = txtWarning12_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 13 Then myParent.ConFigDevice.Warning1Name13_1to4 = txtWarning13_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 14 Then myParent.ConFigDevice.Warning1Name14_1to4 = txtWarning14_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 15 Then myParent.ConFigDevice.Warning1Name15_1to4 = txtWarning15_1to4.Text
        ' Warning labels are copied with any leading or trailing spaces kept, since Text is not
        ' trimmed.
        If myParent.ConFigDevice.WarningQty_1to4 >= 16 Then myParent.ConFigDevice.Warning1Name16_1to4 = txtWarning16_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 17 Then myParent.ConFigDevice.Warning1Name17_1to4 = txtWarning17_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 18 Then myParent.ConFigDevice.Warning1Name18_1to4 = txtWarning18_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 19 Then myParent.ConFigDevice.Warning1Name19_1to4 = txtWarning19_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 20 Then myParent.ConFigDevice.Warning1Name20_1to4 = txtWarning20_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 21 Then myParent.ConFigDevice.Warning1Name21_1to4 = txtWarning21_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 22 Then myParent.ConFigDevice.Warning1Name22_1to4 = txtWarning22_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 23 Then myParent.ConFigDevice.Warning1Name23_1to4 = txtWarning23_1to4.Text
        ' A warning count of 24 writes twenty-four labels, and labels 25 to 32 are left alone.
        If myParent.ConFigDevice.WarningQty_1to4 >= 24 Then myParent.ConFigDevice.Warning1Name24_1to4 = txtWarning24_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 25 Then myParent.ConFigDevice.Warning1Name25_1to4 = txtWarning25_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 26 Then myParent.ConFigDevice.Warning1Name26_1to4 = txtWarning26_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 27 Then myParent.ConFigDevice.Warning1Name27_1to4 = txtWarning27_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 28 Then myParent.ConFigDevice.Warning1Name28_1to4 = txtWarning28_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 29 Then myParent.ConFigDevice.Warning1Name29_1to4 = txtWarning29_1to4.Text
        If myParent.ConFigDevice.WarningQty_1to4 >= 30 Then myParent.ConFigDevice.Warning1Name30_1to4 = txtWarning30_1to4.Text
        ' With a warning count of 31, label 32 is the only warning label not written.
        If myParent.ConFigDevice.WarningQty_1to4 >= 31 Then myParent.ConFigDevice.Warning1Name31_1to4 = txtWarning31_1to4.Text
        ' Thirty-two is the last warning label read. A larger count still writes only thirty-two.
        If myParent.ConFigDevice.WarningQty_1to4 >= 32 Then myParent.ConFigDevice.Warning1Name32_1to4 = txtWarning32_1to4.Text
        ''' Din
        myParent.ConFigDevice.DinQty_1to4 = cmbDigitalInputQty_1to4.SelectedItem
        ' The digital-input labels use their own count. A count of 1 writes only Din1Name_1to4.
        If myParent.ConFigDevice.DinQty_1to4 >= 1 Then myParent.ConFigDevice.Din1Name_1to4 = txtDInput1_1to4.Text
        ' With a digital-input count of 2, labels 1 and 2 are written, and labels 3 and 4 keep
        ' their earlier text.
        If myParent.ConFigDevice.DinQty_1to4 >= 2 Then myParent.ConFigDevice.Din2Name_1to4 = txtDInput2_1to4.Text
        ' A count of 3 writes labels 1 to 3 and leaves Din4Name_1to4 unchanged.
        If myParent.ConFigDevice.DinQty_1to4 >= 3 Then myParent.ConFigDevice.Din3Name_1to4 = txtDInput3_1to4.Text
        ' Four is the last digital-input label read. A larger count still writes only four.
        If myParent.ConFigDevice.DinQty_1to4 >= 4 Then myParent.ConFigDevice.Din4Name_1to4 = txtDInput4_1to4.Text
        ' ''' Fault
        myParent.ConFigDevice.FaultQty_5 = cmbFaultQty_5.SelectedItem
        ' The _5 fault, warning and input labels follow the same rules as the _1to4 labels and are
        ' stored in their own fields.
        If myParent.ConFigDevice.FaultQty_5 >= 1 Then myParent.ConFigDevice.Fault1Name1_5 = txtFault1_5.Text
        ' A _5 fault count of 2 writes the first two _5 fault labels. It does not matter how many
        ' 1to4 fault labels were written above.
        If myParent.ConFigDevice.FaultQty_5 >= 2 Then myParent.ConFigDevice.Fault1Name2_5 = txtFault2_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 3 Then myParent.ConFigDevice.Fault1Name3_5 = txtFault3_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 4 Then myParent.ConFigDevice.Fault1Name4_5 = txtFault4_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 5 Then myParent.ConFigDevice.Fault1Name5_5 = txtFault5_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 6 Then myParent.ConFigDevice.Fault1Name6_5 = txtFault6_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 7 Then myParent.ConFigDevice.Fault1Name7_5 = txtFault7_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 8 Then myParent.ConFigDevice.Fault1Name8_5 = txtFault8_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 9 Then myParent.ConFigDevice.Fault1Name9_5 = txtFault9_5.Text
        ' With a _5 fault count of 9, _5 label 10 and the ones after it keep their earlier text.
        If myParent.ConFigDevice.FaultQty_5 >= 10 Then myParent.ConFigDevice.Fault1Name10_5 = txtFault10_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 11 Then myParent.ConFigDevice.Fault1Name11_5 = txtFault11_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 12 Then myParent.ConFigDevice.Fault1Name12_5 = txtFault12_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 13 Then myParent.ConFigDevice.Fault1Name13_5 = txtFault13_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 14 Then myParent.ConFigDevice.Fault1Name14_5 = txtFault14_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 15 Then myParent.ConFigDevice.Fault1Name15_5 = txtFault15_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 16 Then myParent.ConFigDevice.Fault1Name16_5 = txtFault16_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 17 Then myParent.ConFigDevice.Fault1Name17_5 = txtFault17_5.Text
        ' _5 fault label 17 may be empty or repeat another label. Its box text is stored without a
        ' check.
        If myParent.ConFigDevice.FaultQty_5 >= 18 Then myParent.ConFigDevice.Fault1Name18_5 = txtFault18_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 19 Then myParent.ConFigDevice.Fault1Name19_5 = txtFault19_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 20 Then myParent.ConFigDevice.Fault1Name20_5 = txtFault20_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 21 Then myParent.ConFigDevice.Fault1Name21_5 = txtFault21_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 22 Then myParent.ConFigDevice.Fault1Name22_5 = txtFault22_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 23 Then myParent.ConFigDevice.Fault1Name23_5 = txtFault23_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 24 Then myParent.ConFigDevice.Fault1Name24_5 = txtFault24_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 25 Then myParent.ConFigDevice.Fault1Name25_5 = txtFault25_5.Text
        ' A _5 fault count of 26 writes labels 1 to 26 of this set and nothing beyond.
        If myParent.ConFigDevice.FaultQty_5 >= 26 Then myParent.ConFigDevice.Fault1Name26_5 = txtFault26_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 27 Then myParent.ConFigDevice.Fault1Name27_5 = txtFault27_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 28 Then myParent.ConFigDevice.Fault1Name28_5 = txtFault28_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 29 Then myParent.ConFigDevice.Fault1Name29_5 = txtFault29_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 30 Then myParent.ConFigDevice.Fault1Name30_5 = txtFault30_5.Text
        If myParent.ConFigDevice.FaultQty_5 >= 31 Then myParent.ConFigDevice.Fault1Name31_5 = txtFault31_5.Text
        ' This is the last _5 fault label. Counts of 32 or more fill exactly thirty-two.
        If myParent.ConFigDevice.FaultQty_5 >= 32 Then myParent.ConFigDevice.Fault1Name32_5 = txtFault32_5.Text
        ' ''' Warning
        myParent.ConFigDevice.WarningQty_5 = cmbWarningQty_5.SelectedItem
        ' The _5 warning count works apart from the _5 fault count. A count of 1 writes only
        ' Warning1Name1_5.
        If myParent.ConFigDevice.WarningQty_5 >= 1 Then myParent.ConFigDevice.Warning1Name1_5 = txtWarning1_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 2 Then myParent.ConFigDevice.Warning1Name2_5 = txtWarning2_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 3 Then myParent.ConFigDevice.Warning1Name3_5 = txtWarning3_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 4 Then myParent.ConFigDevice.Warning1Name4_5 = txtWarning4_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 5 Then myParent.ConFigDevice.Warning1Name5_5 = txtWarning5_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 6 Then myParent.ConFigDevice.Warning1Name6_5 = txtWarning6_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 7 Then myParent.ConFigDevice.Warning1Name7_5 = txtWarning7_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 8 Then myParent.ConFigDevice.Warning1Name8_5 = txtWarning8_5.Text
        ' With a _5 warning count of 8, _5 warning label 9 and the ones after it keep their
        ' previous text.
        If myParent.ConFigDevice.WarningQty_5 >= 9 Then myParent.ConFigDevice.Warning1Name9_5 = txtWarning9_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 10 Then myParent.ConFigDevice.Warning1Name10_5 = txtWarning10_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 11 Then myParent.ConFigDevice.Warning1Name11_5 = txtWarning11_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 12 Then myParent.ConFigDevice.Warning1Name12_5 = txtWarning12_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 13 Then myParent.ConFigDevice.Warning1Name13_5 = txtWarning13_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 14 Then myParent.ConFigDevice.Warning1Name14_5 = txtWarning14_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 15 Then myParent.ConFigDevice.Warning1Name15_5 = txtWarning15_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 16 Then myParent.ConFigDevice.Warning1Name16_5 = txtWarning16_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 17 Then myParent.ConFigDevice.Warning1Name17_5 = txtWarning17_5.Text
        ' The _5 warning labels keep surrounding spaces and may be empty, exactly as typed.
        If myParent.ConFigDevice.WarningQty_5 >= 18 Then myParent.ConFigDevice.Warning1Name18_5 = txtWarning18_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 19 Then myParent.ConFigDevice.Warning1Name19_5 = txtWarning19_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 20 Then myParent.ConFigDevice.Warning1Name20_5 = txtWarning20_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 21 Then myParent.ConFigDevice.Warning1Name21_5 = txtWarning21_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 22 Then myParent.ConFigDevice.Warning1Name22_5 = txtWarning22_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 23 Then myParent.ConFigDevice.Warning1Name23_5 = txtWarning23_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 24 Then myParent.ConFigDevice.Warning1Name24_5 = txtWarning24_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 25 Then myParent.ConFigDevice.Warning1Name25_5 = txtWarning25_5.Text
        ' A _5 warning count of 26 writes twenty-six labels and leaves 27 to 32 unchanged.
        If myParent.ConFigDevice.WarningQty_5 >= 26 Then myParent.ConFigDevice.Warning1Name26_5 = txtWarning26_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 27 Then myParent.ConFigDevice.Warning1Name27_5 = txtWarning27_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 28 Then myParent.ConFigDevice.Warning1Name28_5 = txtWarning28_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 29 Then myParent.ConFigDevice.Warning1Name29_5 = txtWarning29_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 30 Then myParent.ConFigDevice.Warning1Name30_5 = txtWarning30_5.Text
        If myParent.ConFigDevice.WarningQty_5 >= 31 Then myParent.ConFigDevice.Warning1Name31_5 = txtWarning31_5.Text
        ' This is the last _5 warning label. A larger count still writes only thirty-two.
        If myParent.ConFigDevice.WarningQty_5 >= 32 Then myParent.ConFigDevice.Warning1Name32_5 = txtWarning32_5.Text
        ''' Din
        myParent.ConFigDevice.DinQty_5 = cmbDigitalInputQty_5.SelectedItem
        ' The _5 digital-input count drives these last four lines. A count of 0 or less writes
        ' none of them.
        If myParent.ConFigDevice.DinQty_5 >= 1 Then myParent.ConFigDevice.Din1Name_5 = txtDInput1_5.Text
        ' With a count of 2, Din1Name_5 and Din2Name_5 are written, and the other two keep their
        ' earlier text.
        If myParent.ConFigDevice.DinQty_5 >= 2 Then myParent.ConFigDevice.Din2Name_5 = txtDInput2_5.Text
        ' A count of 3 writes the first three _5 input labels and skips the fourth.
        If myParent.ConFigDevice.DinQty_5 >= 3 Then myParent.ConFigDevice.Din3Name_5 = txtDInput3_5.Text
        ' This is the final assignment in the method. Four is the last _5 digital-input label, so
        ' a count above 4 still writes only four.
        If myParent.ConFigDevice.DinQty_5 >= 4 Then myParent.ConFigDevice.Din4Name_5 = txtDInput4_5.Text
    End Sub
End Class
