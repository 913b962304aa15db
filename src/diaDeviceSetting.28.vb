Partial Public Class diaDeviceSetting
    Inherits Form


#Region "Function: Regulate devices' setting values into Registers"

    ''' <summary>
    ''' Packs the whole device configuration into the caller's array, writing indices 0 through 178.
    ''' The array needs at least 179 elements. If it is shorter, an IndexOutOfRangeException stops
    ''' the packing partway, with the earlier slots already overwritten. Every value has a fixed
    ''' offset, so inserting, removing or reordering a line shifts every value written after it.
    ''' Elements are written in place, and the array reference itself is never replaced.
    ''' </summary>
    Private Sub Param2Regs(ByRef registers As Short())

        ' Each data type takes a 21-register block: this quantity, then ten start/length pairs.
        ' Range n has its start at block base + 2n - 1 and its length at base + 2n. The quantity
        ' is copied without the sign fold, so a value above 32767 fails the conversion instead of
        ' folding. All ten pairs are written whatever the quantity says, so unused ranges still
        ' carry whatever their properties hold.
        registers(0) = myParent.ConFigDevice.InputRegSegmQty_1to4
        ' Every 16-bit setting goes through the same fold. A value from 32768 to 65535 has 65536
        ' subtracted so that the same bit pattern fits a signed Short. Example: start address
        ' 40001 (&H9C41) becomes -25535, which is still &H9C41 as a 16-bit pattern. Values from 0
        ' to 32767 pass through unchanged. IIf returns Object, so the narrowing to Short happens
        ' at run time. A value above 65535 is still above 32767 after the subtraction, and its
        ' conversion throws OverflowException. IIf also evaluates both branches on every call.
        registers(1) = IIf(myParent.ConFigDevice.InputRegAddrRange1_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange1_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange1_startAddr_1to4)
        ' Register 2 holds range 1 length of the input block for the _1to4 set, at base 0 plus
        ' 2*1. A length of 32768 goes out as -32768 and a length of 65535 as -1, the two ends of
        ' the folded band. 32767 is the largest value that passes through untouched.
        registers(2) = IIf(myParent.ConFigDevice.InputRegAddrRange1_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange1_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange1_length_1to4)
        ' Range 2 start lands at 0 + 2*2 - 1 = 3. Each line names its property three times: once
        ' in the test and once in each branch. An edit must change all three together, or the test
        ' would check one setting while a different one is written.
        registers(3) = IIf(myParent.ConFigDevice.InputRegAddrRange2_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange2_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange2_startAddr_1to4)
        ' Range 2 length sits at 0 + 2*2 = 4. IIf evaluates both branches before choosing, so the
        ' chain myParent.ConFigDevice and this property are read three times to produce this one
        ' register.
        registers(4) = IIf(myParent.ConFigDevice.InputRegAddrRange2_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange2_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange2_length_1to4)
        ' Range 3 start sits at 0 + 2*3 - 1 = 5. Suppose the property can hold a negative number.
        ' That number fails the > &H7FFF test and passes through unchanged. It still converts to
        ' Short unless it is below -32768, where the run-time conversion throws.
        registers(5) = IIf(myParent.ConFigDevice.InputRegAddrRange3_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange3_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange3_startAddr_1to4)
        registers(6) = IIf(myParent.ConFigDevice.InputRegAddrRange3_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange3_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange3_length_1to4)
        ' Range 4 start sits at 0 + 2*4 - 1 = 7, with its length at 8. A start of 1000 is written
        ' as 1000, because only values above 32767 take the subtracting branch.
        registers(7) = IIf(myParent.ConFigDevice.InputRegAddrRange4_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange4_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange4_startAddr_1to4)
        registers(8) = IIf(myParent.ConFigDevice.InputRegAddrRange4_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange4_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange4_length_1to4)
        registers(9) = IIf(myParent.ConFigDevice.InputRegAddrRange5_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange5_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange5_startAddr_1to4)
        registers(10) = IIf(myParent.ConFigDevice.InputRegAddrRange5_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange5_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange5_length_1to4)
        ' Range 6 start sits at 0 + 2*6 - 1 = 11. The input block's base is 0, which is even, so
        ' starts always fall on odd indices and lengths on even ones for this block.
        registers(11) = IIf(myParent.ConFigDevice.InputRegAddrRange6_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange6_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange6_startAddr_1to4)
        registers(12) = IIf(myParent.ConFigDevice.InputRegAddrRange6_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange6_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange6_length_1to4)
        registers(13) = IIf(myParent.ConFigDevice.InputRegAddrRange7_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange7_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange7_startAddr_1to4)
        registers(14) = IIf(myParent.ConFigDevice.InputRegAddrRange7_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange7_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange7_length_1to4)
        ' Range 8 start sits at 0 + 2*8 - 1 = 15. Example: a start of 32769 goes out as 32769 -
        ' 65536 = -32767, which keeps the bit pattern &H8001.
        registers(15) = IIf(myParent.ConFigDevice.InputRegAddrRange8_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange8_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange8_startAddr_1to4)
        registers(16) = IIf(myParent.ConFigDevice.InputRegAddrRange8_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange8_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange8_length_1to4)
        registers(17) = IIf(myParent.ConFigDevice.InputRegAddrRange9_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange9_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange9_startAddr_1to4)
        registers(18) = IIf(myParent.ConFigDevice.InputRegAddrRange9_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange9_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange9_length_1to4)
        ' Range 10 start sits at 0 + 2*10 - 1 = 19, the last start in the block. Writing any
        ' further pair here would land on index 21, which the holding quantity already uses.
        registers(19) = IIf(myParent.ConFigDevice.InputRegAddrRange10_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange10_startAddr_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange10_startAddr_1to4)
        ' Register 20 closes the first 21-register block. Adding an eleventh range to this type
        ' would need every later index, from 21 through 178, moved up by two.
        registers(20) = IIf(myParent.ConFigDevice.InputRegAddrRange10_length_1to4 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange10_length_1to4 - &H10000, myParent.ConFigDevice.InputRegAddrRange10_length_1to4)


        ' The holding block for the _1to4 set starts at 21, one block after input. Example: range
        ' 3 length sits at 21 + 2*3 = 27.
        registers(21) = myParent.ConFigDevice.HoldingRegSegmQty_1to4
        ' Register 22 is range 1 start of the holding block, at 21 + 2*1 - 1. The base 21 is odd,
        ' so starts sit at even indices and lengths at odd ones here, the reverse of the input
        ' block.
        registers(22) = IIf(myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4)
        ' Range 1 length sits at 21 + 2 = 23. Example: a holding length of 40000 goes out as 40000
        ' - 65536 = -25536.
        registers(23) = IIf(myParent.ConFigDevice.HoldingRegAddrRange1_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange1_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange1_length_1to4)
        registers(24) = IIf(myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_1to4)
        registers(25) = IIf(myParent.ConFigDevice.HoldingRegAddrRange2_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange2_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange2_length_1to4)
        registers(26) = IIf(myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_1to4)
        registers(27) = IIf(myParent.ConFigDevice.HoldingRegAddrRange3_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange3_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange3_length_1to4)
        registers(28) = IIf(myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_1to4)
        registers(29) = IIf(myParent.ConFigDevice.HoldingRegAddrRange4_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange4_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange4_length_1to4)
        ' Range 5 start sits at 21 + 2*5 - 1 = 30. A start of 0 stays 0, the same as any value
        ' from 0 to 32767.
        registers(30) = IIf(myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_1to4)
        registers(31) = IIf(myParent.ConFigDevice.HoldingRegAddrRange5_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange5_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange5_length_1to4)
        registers(32) = IIf(myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_1to4)
        registers(33) = IIf(myParent.ConFigDevice.HoldingRegAddrRange6_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange6_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange6_length_1to4)
        ' Range 7 start sits at 21 + 2*7 - 1 = 34, and its length follows at 35. Moving a pair
        ' changes which range the values at those two indices describe.
        registers(34) = IIf(myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_1to4)
        registers(35) = IIf(myParent.ConFigDevice.HoldingRegAddrRange7_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange7_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange7_length_1to4)
        registers(36) = IIf(myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_1to4)
        registers(37) = IIf(myParent.ConFigDevice.HoldingRegAddrRange8_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange8_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange8_length_1to4)
        registers(38) = IIf(myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_1to4)
        registers(39) = IIf(myParent.ConFigDevice.HoldingRegAddrRange9_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange9_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange9_length_1to4)
        ' Range 10 start sits at 21 + 2*10 - 1 = 40. Example: a start of 65000 goes out as 65000 -
        ' 65536 = -536.
        registers(40) = IIf(myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_1to4)
        ' Register 41 is the final word of the holding block. The next index, 42, belongs to the
        ' discrete quantity, so nothing may be inserted between them without shifting everything
        ' after it.
        registers(41) = IIf(myParent.ConFigDevice.HoldingRegAddrRange10_length_1to4 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange10_length_1to4 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange10_length_1to4)

        ' The discrete block for the _1to4 set starts at 42, and its range 10 length closes it at
        ' 62.
        registers(42) = myParent.ConFigDevice.DiscreteRegSegmQty_1to4
        ' Range 1 start of the discrete block sits at 42 + 1 = 43. Example: 60000 goes out as
        ' 60000 - 65536 = -5536, while 10001 passes through as 10001.
        registers(43) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4)
        ' Range 1 length sits at 42 + 2 = 44. The base 42 is even, so this block repeats the input
        ' block's pattern of odd starts and even lengths.
        registers(44) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange1_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange1_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange1_length_1to4)
        registers(45) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4)
        registers(46) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange2_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange2_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange2_length_1to4)
        registers(47) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4)
        registers(48) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange3_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange3_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange3_length_1to4)
        ' Range 4 start sits at 42 + 2*4 - 1 = 49, with its length at 50.
        registers(49) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4)
        registers(50) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange4_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange4_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange4_length_1to4)
        registers(51) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4)
        registers(52) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange5_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange5_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange5_length_1to4)
        registers(53) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4)
        registers(54) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange6_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange6_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange6_length_1to4)
        ' Range 7 start sits at 42 + 2*7 - 1 = 55. A value of exactly 32767 (&H7FFF) is not
        ' greater than &H7FFF, so it is written unchanged.
        registers(55) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4)
        registers(56) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange7_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange7_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange7_length_1to4)
        registers(57) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4)
        registers(58) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange8_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange8_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange8_length_1to4)
        registers(59) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4)
        registers(60) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange9_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange9_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange9_length_1to4)
        ' Range 10 start sits at 42 + 2*10 - 1 = 61, just before the length at 62 that ends the
        ' discrete block.
        registers(61) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4)
        registers(62) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange10_length_1to4 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange10_length_1to4 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange10_length_1to4)

        ' The coil block for the _1to4 set starts at 63 and ends at 83, which completes the first
        ' 84 registers.
        registers(63) = myParent.ConFigDevice.CoilRegSegmQty_1to4
        ' Range 1 start of the coil block sits at 63 + 1 = 64. The base 63 is odd, so this block
        ' matches the holding block's pattern of even starts and odd lengths.
        registers(64) = IIf(myParent.ConFigDevice.CoilRegAddrRange1_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange1_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange1_startAddr_1to4)
        ' Range 1 length sits at 63 + 2 = 65. Example: a length of 2000 passes through as 2000.
        registers(65) = IIf(myParent.ConFigDevice.CoilRegAddrRange1_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange1_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange1_length_1to4)
        registers(66) = IIf(myParent.ConFigDevice.CoilRegAddrRange2_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange2_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange2_startAddr_1to4)
        registers(67) = IIf(myParent.ConFigDevice.CoilRegAddrRange2_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange2_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange2_length_1to4)
        registers(68) = IIf(myParent.ConFigDevice.CoilRegAddrRange3_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange3_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange3_startAddr_1to4)
        registers(69) = IIf(myParent.ConFigDevice.CoilRegAddrRange3_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange3_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange3_length_1to4)
        registers(70) = IIf(myParent.ConFigDevice.CoilRegAddrRange4_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange4_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange4_startAddr_1to4)
        registers(71) = IIf(myParent.ConFigDevice.CoilRegAddrRange4_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange4_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange4_length_1to4)
        ' Range 5 start sits at 63 + 2*5 - 1 = 72. Example: a start of 45000 goes out as 45000 -
        ' 65536 = -20536.
        registers(72) = IIf(myParent.ConFigDevice.CoilRegAddrRange5_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange5_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange5_startAddr_1to4)
        registers(73) = IIf(myParent.ConFigDevice.CoilRegAddrRange5_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange5_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange5_length_1to4)
        registers(74) = IIf(myParent.ConFigDevice.CoilRegAddrRange6_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange6_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange6_startAddr_1to4)
        registers(75) = IIf(myParent.ConFigDevice.CoilRegAddrRange6_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange6_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange6_length_1to4)
        registers(76) = IIf(myParent.ConFigDevice.CoilRegAddrRange7_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange7_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange7_startAddr_1to4)
        registers(77) = IIf(myParent.ConFigDevice.CoilRegAddrRange7_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange7_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange7_length_1to4)
        registers(78) = IIf(myParent.ConFigDevice.CoilRegAddrRange8_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange8_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange8_startAddr_1to4)
        registers(79) = IIf(myParent.ConFigDevice.CoilRegAddrRange8_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange8_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange8_length_1to4)
        ' Range 9 start sits at 63 + 2*9 - 1 = 80, and its length follows at 81.
        registers(80) = IIf(myParent.ConFigDevice.CoilRegAddrRange9_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange9_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange9_startAddr_1to4)
        registers(81) = IIf(myParent.ConFigDevice.CoilRegAddrRange9_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange9_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange9_length_1to4)
        registers(82) = IIf(myParent.ConFigDevice.CoilRegAddrRange10_startAddr_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange10_startAddr_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange10_startAddr_1to4)
        ' Register 83 is the last word of the _1to4 set. The very next write, at 84, starts the _5
        ' set's input block.
        registers(83) = IIf(myParent.ConFigDevice.CoilRegAddrRange10_length_1to4 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange10_length_1to4 - &H10000, myParent.ConFigDevice.CoilRegAddrRange10_length_1to4)

        ' ======================================================================================================== '
        registers(84) = myParent.ConFigDevice.InputRegSegmQty_5
        ' The _5 set repeats the same four blocks in the same type order, shifted by 84: input at
        ' 84, holding at 105, discrete at 126 and coil at 147. Range 1 start for the input block
        ' therefore lands at 85.
        registers(85) = IIf(myParent.ConFigDevice.InputRegAddrRange1_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange1_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange1_startAddr_5)
        ' Register 86 is range 1 length of the _5 input block, the partner of register 2 at 2 +
        ' 84. For every k from 0 to 83, index k holds a _1to4 setting and index k + 84 holds the
        ' matching _5 setting.
        registers(86) = IIf(myParent.ConFigDevice.InputRegAddrRange1_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange1_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange1_length_5)
        registers(87) = IIf(myParent.ConFigDevice.InputRegAddrRange2_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange2_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange2_startAddr_5)
        registers(88) = IIf(myParent.ConFigDevice.InputRegAddrRange2_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange2_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange2_length_5)
        registers(89) = IIf(myParent.ConFigDevice.InputRegAddrRange3_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange3_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange3_startAddr_5)
        registers(90) = IIf(myParent.ConFigDevice.InputRegAddrRange3_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange3_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange3_length_5)
        registers(91) = IIf(myParent.ConFigDevice.InputRegAddrRange4_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange4_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange4_startAddr_5)
        registers(92) = IIf(myParent.ConFigDevice.InputRegAddrRange4_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange4_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange4_length_5)
        registers(93) = IIf(myParent.ConFigDevice.InputRegAddrRange5_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange5_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange5_startAddr_5)
        ' Range 5 length sits at 84 + 2*5 = 94, which mirrors register 10 of the _1to4 set. The
        ' base 84 is even, so starts fall on odd indices in this block.
        registers(94) = IIf(myParent.ConFigDevice.InputRegAddrRange5_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange5_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange5_length_5)
        registers(95) = IIf(myParent.ConFigDevice.InputRegAddrRange6_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange6_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange6_startAddr_5)
        registers(96) = IIf(myParent.ConFigDevice.InputRegAddrRange6_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange6_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange6_length_5)
        registers(97) = IIf(myParent.ConFigDevice.InputRegAddrRange7_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange7_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange7_startAddr_5)
        registers(98) = IIf(myParent.ConFigDevice.InputRegAddrRange7_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange7_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange7_length_5)
        registers(99) = IIf(myParent.ConFigDevice.InputRegAddrRange8_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange8_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange8_startAddr_5)
        registers(100) = IIf(myParent.ConFigDevice.InputRegAddrRange8_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange8_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange8_length_5)
        registers(101) = IIf(myParent.ConFigDevice.InputRegAddrRange9_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange9_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange9_startAddr_5)
        registers(102) = IIf(myParent.ConFigDevice.InputRegAddrRange9_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange9_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange9_length_5)
        registers(103) = IIf(myParent.ConFigDevice.InputRegAddrRange10_startAddr_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange10_startAddr_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange10_startAddr_5)
        ' Range 10 length sits at 84 + 20 = 104, the mirror of register 20. It closes the _5 input
        ' block.
        registers(104) = IIf(myParent.ConFigDevice.InputRegAddrRange10_length_5 > &H7FFF, myParent.ConFigDevice.InputRegAddrRange10_length_5 - &H10000, myParent.ConFigDevice.InputRegAddrRange10_length_5)


        ' The holding block for the _5 set starts at 105. Example: range 3 length sits at 105 +
        ' 2*3 = 111.
        registers(105) = myParent.ConFigDevice.HoldingRegSegmQty_5
        ' Range 1 start of the _5 holding block sits at 105 + 1 = 106, which is 22 + 84. Example:
        ' a start of 40001 goes out as -25535, the same as it would at index 22.
        registers(106) = IIf(myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_5)
        registers(107) = IIf(myParent.ConFigDevice.HoldingRegAddrRange1_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange1_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange1_length_5)
        registers(108) = IIf(myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_5)
        registers(109) = IIf(myParent.ConFigDevice.HoldingRegAddrRange2_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange2_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange2_length_5)
        registers(110) = IIf(myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_5)
        registers(111) = IIf(myParent.ConFigDevice.HoldingRegAddrRange3_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange3_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange3_length_5)
        registers(112) = IIf(myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_5)
        registers(113) = IIf(myParent.ConFigDevice.HoldingRegAddrRange4_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange4_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange4_length_5)
        ' Range 5 start sits at 105 + 2*5 - 1 = 114, mirroring register 30.
        registers(114) = IIf(myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_5)
        registers(115) = IIf(myParent.ConFigDevice.HoldingRegAddrRange5_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange5_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange5_length_5)
        registers(116) = IIf(myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_5)
        registers(117) = IIf(myParent.ConFigDevice.HoldingRegAddrRange6_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange6_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange6_length_5)
        registers(118) = IIf(myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_5)
        registers(119) = IIf(myParent.ConFigDevice.HoldingRegAddrRange7_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange7_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange7_length_5)
        registers(120) = IIf(myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_5)
        registers(121) = IIf(myParent.ConFigDevice.HoldingRegAddrRange8_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange8_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange8_length_5)
        registers(122) = IIf(myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_5)
        registers(123) = IIf(myParent.ConFigDevice.HoldingRegAddrRange9_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange9_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange9_length_5)
        registers(124) = IIf(myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_5)
        ' Range 10 length sits at 105 + 20 = 125, the mirror of register 41. The discrete quantity
        ' for the _5 set follows at 126.
        registers(125) = IIf(myParent.ConFigDevice.HoldingRegAddrRange10_length_5 > &H7FFF, myParent.ConFigDevice.HoldingRegAddrRange10_length_5 - &H10000, myParent.ConFigDevice.HoldingRegAddrRange10_length_5)

        ' The discrete block for the _5 set starts at 126, so its range 10 length lands at 146.
        registers(126) = myParent.ConFigDevice.DiscreteRegSegmQty_5
        ' Range 1 start of the _5 discrete block sits at 126 + 1 = 127, which is 43 + 84.
        registers(127) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_5)
        registers(128) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange1_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange1_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange1_length_5)
        registers(129) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_5)
        registers(130) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange2_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange2_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange2_length_5)
        registers(131) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_5)
        registers(132) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange3_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange3_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange3_length_5)
        registers(133) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_5)
        registers(134) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange4_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange4_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange4_length_5)
        registers(135) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_5)
        registers(136) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange5_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange5_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange5_length_5)
        ' Range 6 start sits at 126 + 2*6 - 1 = 137, mirroring register 53. Example: 33000 goes
        ' out as 33000 - 65536 = -32536.
        registers(137) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_5)
        registers(138) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange6_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange6_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange6_length_5)
        registers(139) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_5)
        registers(140) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange7_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange7_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange7_length_5)
        registers(141) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_5)
        registers(142) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange8_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange8_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange8_length_5)
        registers(143) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_5)
        registers(144) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange9_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange9_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange9_length_5)
        ' Range 10 start sits at 126 + 2*10 - 1 = 145, and its length follows at 146.
        registers(145) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_5)
        registers(146) = IIf(myParent.ConFigDevice.DiscreteRegAddrRange10_length_5 > &H7FFF, myParent.ConFigDevice.DiscreteRegAddrRange10_length_5 - &H10000, myParent.ConFigDevice.DiscreteRegAddrRange10_length_5)

        ' The coil block for the _5 set starts at 147 and ends at 167. The ID words follow
        ' directly at 168.
        registers(147) = myParent.ConFigDevice.CoilRegSegmQty_5
        ' Range 1 start of the _5 coil block sits at 147 + 1 = 148, which is 64 + 84.
        registers(148) = IIf(myParent.ConFigDevice.CoilRegAddrRange1_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange1_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange1_startAddr_5)
        registers(149) = IIf(myParent.ConFigDevice.CoilRegAddrRange1_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange1_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange1_length_5)
        registers(150) = IIf(myParent.ConFigDevice.CoilRegAddrRange2_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange2_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange2_startAddr_5)
        registers(151) = IIf(myParent.ConFigDevice.CoilRegAddrRange2_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange2_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange2_length_5)
        registers(152) = IIf(myParent.ConFigDevice.CoilRegAddrRange3_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange3_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange3_startAddr_5)
        registers(153) = IIf(myParent.ConFigDevice.CoilRegAddrRange3_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange3_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange3_length_5)
        registers(154) = IIf(myParent.ConFigDevice.CoilRegAddrRange4_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange4_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange4_startAddr_5)
        registers(155) = IIf(myParent.ConFigDevice.CoilRegAddrRange4_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange4_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange4_length_5)
        ' Range 5 start sits at 147 + 2*5 - 1 = 156, mirroring register 72.
        registers(156) = IIf(myParent.ConFigDevice.CoilRegAddrRange5_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange5_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange5_startAddr_5)
        registers(157) = IIf(myParent.ConFigDevice.CoilRegAddrRange5_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange5_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange5_length_5)
        registers(158) = IIf(myParent.ConFigDevice.CoilRegAddrRange6_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange6_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange6_startAddr_5)
        registers(159) = IIf(myParent.ConFigDevice.CoilRegAddrRange6_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange6_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange6_length_5)
        registers(160) = IIf(myParent.ConFigDevice.CoilRegAddrRange7_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange7_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange7_startAddr_5)
        registers(161) = IIf(myParent.ConFigDevice.CoilRegAddrRange7_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange7_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange7_length_5)
        registers(162) = IIf(myParent.ConFigDevice.CoilRegAddrRange8_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange8_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange8_startAddr_5)
        registers(163) = IIf(myParent.ConFigDevice.CoilRegAddrRange8_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange8_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange8_length_5)
        registers(164) = IIf(myParent.ConFigDevice.CoilRegAddrRange9_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange9_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange9_startAddr_5)
        registers(165) = IIf(myParent.ConFigDevice.CoilRegAddrRange9_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange9_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange9_length_5)
        registers(166) = IIf(myParent.ConFigDevice.CoilRegAddrRange10_startAddr_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange10_startAddr_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange10_startAddr_5)
        ' Register 167 is range 10 length of the _5 coil block. It mirrors register 83 and is the
        ' last range word, so indices 0 through 167 hold 8 blocks of 21 registers each.
        registers(167) = IIf(myParent.ConFigDevice.CoilRegAddrRange10_length_5 > &H7FFF, myParent.ConFigDevice.CoilRegAddrRange10_length_5 - &H10000, myParent.ConFigDevice.CoilRegAddrRange10_length_5)

        ' ======================================================================================================== '

        Dim tempValue As UInt16 = myParent.ConFigDevice.MODBUS_ID1
        ' Register 168 packs two bytes: MODBUS_ID1 in the high byte and DeviceQty in the low byte.
        ' Example: ID 1 with 3 devices gives &H0103 = 259. ID 247 with 5 devices gives &HF705 =
        ' 63237, which the fold turns into -2299. tempValue is UInt16, so the left shift discards
        ' everything above bit 15, and an ID above 255 loses its upper bits. ID1 is packed
        ' whatever DeviceQty holds, including zero.
        tempValue = (tempValue << 8) + myParent.ConFigDevice.DeviceQty
        ' A high byte of 128 or more pushes the word past 32767, so the sign fold is needed here
        ' just as for the addresses.
        registers(168) = IIf(tempValue > &H7FFF, tempValue - &H10000, tempValue)

        ' Register 169 holds MODBUS_ID3 in the high byte and MODBUS_ID2 in the low byte, so the
        ' higher-numbered ID sits high. A slot beyond DeviceQty contributes a zero byte, so an ID
        ' left in a property for an unused slot is never sent. Example: 3 devices with ID2 = 2 and
        ' ID3 = 3 give &H0302 = 770. 2 devices with ID2 = 10 give 10.
        If myParent.ConFigDevice.DeviceQty >= 3 Then tempValue = myParent.ConFigDevice.MODBUS_ID3 Else tempValue = 0
        ' The Else branch still shifts, so the bytes keep their positions. A DeviceQty below 2 is
        ' also below 3, so the high byte is already zero there and the register comes out as 0.
        If myParent.ConFigDevice.DeviceQty >= 2 Then tempValue = (tempValue << 8) + myParent.ConFigDevice.MODBUS_ID2 Else tempValue = (tempValue << 8)
        ' Example with a fold: ID3 = 200 and ID2 = 1 give &HC801 = 51201, which goes out as 51201
        ' - 65536 = -14335. In VB, tempValue - &H10000 is worked out as Integer, so the
        ' subtraction itself does not overflow the UInt16.
        registers(169) = IIf(tempValue > &H7FFF, tempValue - &H10000, tempValue)

        ' Register 170 follows the same pattern, with MODBUS_ID5 high and MODBUS_ID4 low. Example:
        ' 4 devices with ID4 = 4 give 4. 5 devices with ID4 = 4 and ID5 = 5 give &H0504 = 1284.
        ' With 3 or fewer devices the register is 0.
        If myParent.ConFigDevice.DeviceQty >= 5 Then tempValue = myParent.ConFigDevice.MODBUS_ID5 Else tempValue = 0
        ' Both conditions read DeviceQty, so a count above 5 packs every ID, the same as 5.
        If myParent.ConFigDevice.DeviceQty >= 4 Then tempValue = (tempValue << 8) + myParent.ConFigDevice.MODBUS_ID4 Else tempValue = (tempValue << 8)
        ' Example with a fold: ID5 = 130 and ID4 = 7 give &H8207 = 33287, which goes out as
        ' -32249. tempValue is reused from register 169, but both branches of the ID5 test assign
        ' it before use, so no byte carries over.
        registers(170) = IIf(tempValue > &H7FFF, tempValue - &H10000, tempValue)


        ' The control setting goes out as one 16-bit word. Its bits are copied as they are, apart
        ' from the sign fold.
        registers(171) = IIf(myParent.ConFigDevice.DeviceCtrlSetting > &H7FFF, myParent.ConFigDevice.DeviceCtrlSetting - &H10000, myParent.ConFigDevice.DeviceCtrlSetting)

        ' ======================================================================================================== '
        ' watch dog timer of every devices on sharing power

        registers(172) = IIf(myParent.ConFigDevice.Watchdog_type > &H7FFF, myParent.ConFigDevice.Watchdog_type - &H10000, myParent.ConFigDevice.Watchdog_type) ' TCP_watchdog_type: (0)Disable; (1)16bit signed number
        ' From here the watchdog words alternate between the _1to4 value and the _5 value for each
        ' setting: address, then preset value, then period. The range blocks above keep each set
        ' together instead. Swapping two of these lines swaps the set a value is sent for.
        registers(173) = IIf(myParent.ConFigDevice.Watchdog_addr_1to4 > &H7FFF, myParent.ConFigDevice.Watchdog_addr_1to4 - &H10000, myParent.ConFigDevice.Watchdog_addr_1to4)
        ' The _5 watchdog address sits at 174, right after the _1to4 address at 173. Example: an
        ' address of 40100 goes out as 40100 - 65536 = -25436.
        registers(174) = IIf(myParent.ConFigDevice.Watchdog_addr_5 > &H7FFF, myParent.ConFigDevice.Watchdog_addr_5 - &H10000, myParent.ConFigDevice.Watchdog_addr_5)
        ' Presets above 32767 fold like the addresses. Example: preset 50000 goes out as -15536,
        ' the same bit pattern.
        registers(175) = IIf(myParent.ConFigDevice.Watchdog_PresetValue_1to4 > &H7FFF, myParent.ConFigDevice.Watchdog_PresetValue_1to4 - &H10000, myParent.ConFigDevice.Watchdog_PresetValue_1to4)
        ' The _5 preset sits at 176, after the _1to4 preset at 175. A preset of 0 is written as 0,
        ' because only values above 32767 take the subtracting branch.
        registers(176) = IIf(myParent.ConFigDevice.Watchdog_PresetValue_5 > &H7FFF, myParent.ConFigDevice.Watchdog_PresetValue_5 - &H10000, myParent.ConFigDevice.Watchdog_PresetValue_5)
        ' The periods sit last, at 177 and 178. Index 178 is the highest one written, and it sets
        ' the minimum array length of 179.
        registers(177) = IIf(myParent.ConFigDevice.Watchdog_Periods_1to4 > &H7FFF, myParent.ConFigDevice.Watchdog_Periods_1to4 - &H10000, myParent.ConFigDevice.Watchdog_Periods_1to4)
        ' The _5 period is the final write. Example: a period of 1000 passes unchanged, and 65535
        ' goes out as -1. Nothing is written after this, so an array of exactly 179 elements ends
        ' fully used, and any elements beyond index 178 keep their earlier contents.
        registers(178) = IIf(myParent.ConFigDevice.Watchdog_Periods_5 > &H7FFF, myParent.ConFigDevice.Watchdog_Periods_5 - &H10000, myParent.ConFigDevice.Watchdog_Periods_5)
        ' ======================================================================================================== '

    End Sub

#End Region

End Class
