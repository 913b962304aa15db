' Decodes a flat array of signed 16-bit registers into the settings held by myParent.ConFigDevice,
' writing one field per whole register or per byte of a register. The array is read at fixed
' positions. First come four 21-register blocks (input, holding, discrete, coil) for the _1to4
' group, then the same four blocks again for the _5 group. After those come three words packing
' device count and MODBUS IDs as bytes, then single-word control and watchdog values. Whole-word
' fields are turned from signed Short into the unsigned range 0 to 65535, and byte fields are
' masked out of their word. The method returns nothing; its only effect is the changed state of
' the shared ConFigDevice object.
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.GeneralShapes
Imports Dataweb.NShape.WinFormsUI
Imports Dataweb.NShape.Layers

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form
   
    ''' <summary>
    ''' Needs at least 179 elements, indices 0 to 178. A shorter array raises
    ''' IndexOutOfRangeException partway through, and every field assigned before the failing index
    ''' stays changed, because nothing is staged or rolled back. A Nothing array fails at the first
    ''' read. Elements past index 178 are ignored. Each assignment stands alone, so the order of
    ''' lines only decides how far a failing call gets.
    ''' </summary>
    Public Sub Regs2Param(ByVal registers() As Short)
        ''form current system setting screen data:
        myParent.ConFigDevice.InputRegSegmQty_1to4 = (registers(0) And &HFF)
        ' Short holds -32768 to 32767, so a word above 32767 arrives negative. Adding the Integer
        ' literal 65536 restores the unsigned value without overflow: -1 becomes 65535 and -32768
        ' becomes 32768, while 0 to 32767 pass unchanged. IIf evaluates both branches and returns
        ' Object, so the assignment relies on implicit conversion to the property's type.
        myParent.ConFigDevice.InputRegAddrRange1_startAddr_1to4 = IIf(registers(1) < 0, 65536 + registers(1), registers(1))
        ' Ranges are stored as pairs, start then length, at odd then even offsets within a block.
        ' Range n of a block that starts at index base sits at base + 2n - 1 and base + 2n, so
        ' range 1 here uses indices 1 and 2.
        myParent.ConFigDevice.InputRegAddrRange1_length_1to4 = IIf(registers(2) < 0, 65536 + registers(2), registers(2))
        ' Range 2 follows directly at 3 and 4 with no gap between pairs, so inserting or removing
        ' a pair would shift every later index in the array.
        myParent.ConFigDevice.InputRegAddrRange2_startAddr_1to4 = IIf(registers(3) < 0, 65536 + registers(3), registers(3))
        myParent.ConFigDevice.InputRegAddrRange2_length_1to4 = IIf(registers(4) < 0, 65536 + registers(4), registers(4))
        myParent.ConFigDevice.InputRegAddrRange3_startAddr_1to4 = IIf(registers(5) < 0, 65536 + registers(5), registers(5))
        myParent.ConFigDevice.InputRegAddrRange3_length_1to4 = IIf(registers(6) < 0, 65536 + registers(6), registers(6))
        myParent.ConFigDevice.InputRegAddrRange4_startAddr_1to4 = IIf(registers(7) < 0, 65536 + registers(7), registers(7))
        myParent.ConFigDevice.InputRegAddrRange4_length_1to4 = IIf(registers(8) < 0, 65536 + registers(8), registers(8))
        myParent.ConFigDevice.InputRegAddrRange5_startAddr_1to4 = IIf(registers(9) < 0, 65536 + registers(9), registers(9))
        myParent.ConFigDevice.InputRegAddrRange5_length_1to4 = IIf(registers(10) < 0, 65536 + registers(10), registers(10))
        myParent.ConFigDevice.InputRegAddrRange6_startAddr_1to4 = IIf(registers(11) < 0, 65536 + registers(11), registers(11))
        myParent.ConFigDevice.InputRegAddrRange6_length_1to4 = IIf(registers(12) < 0, 65536 + registers(12), registers(12))
        myParent.ConFigDevice.InputRegAddrRange7_startAddr_1to4 = IIf(registers(13) < 0, 65536 + registers(13), registers(13))
        myParent.ConFigDevice.InputRegAddrRange7_length_1to4 = IIf(registers(14) < 0, 65536 + registers(14), registers(14))
        myParent.ConFigDevice.InputRegAddrRange8_startAddr_1to4 = IIf(registers(15) < 0, 65536 + registers(15), registers(15))
        myParent.ConFigDevice.InputRegAddrRange8_length_1to4 = IIf(registers(16) < 0, 65536 + registers(16), registers(16))
        myParent.ConFigDevice.InputRegAddrRange9_startAddr_1to4 = IIf(registers(17) < 0, 65536 + registers(17), registers(17))
        myParent.ConFigDevice.InputRegAddrRange9_length_1to4 = IIf(registers(18) < 0, 65536 + registers(18), registers(18))
        myParent.ConFigDevice.InputRegAddrRange10_startAddr_1to4 = IIf(registers(19) < 0, 65536 + registers(19), registers(19))
        ' Range 10 ends the input block at index 20 (0 + 2 × 10), so the next block begins at 21.
        myParent.ConFigDevice.InputRegAddrRange10_length_1to4 = IIf(registers(20) < 0, 65536 + registers(20), registers(20))

        ' Holding block of the _1to4 group, with the same 21-word shape as the input block shifted
        ' by 21: its count is at 21 and range n at 21 + 2n - 1 and 21 + 2n.
        myParent.ConFigDevice.HoldingRegSegmQty_1to4 = (registers(21) And &HFF)
        myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = IIf(registers(22) < 0, 65536 + registers(22), registers(22))
        myParent.ConFigDevice.HoldingRegAddrRange1_length_1to4 = IIf(registers(23) < 0, 65536 + registers(23), registers(23))
        myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 = IIf(registers(24) < 0, 65536 + registers(24), registers(24))
        myParent.ConFigDevice.HoldingRegAddrRange2_length_1to4 = IIf(registers(25) < 0, 65536 + registers(25), registers(25))
        myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 = IIf(registers(26) < 0, 65536 + registers(26), registers(26))
        myParent.ConFigDevice.HoldingRegAddrRange3_length_1to4 = IIf(registers(27) < 0, 65536 + registers(27), registers(27))
        myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 = IIf(registers(28) < 0, 65536 + registers(28), registers(28))
        myParent.ConFigDevice.HoldingRegAddrRange4_length_1to4 = IIf(registers(29) < 0, 65536 + registers(29), registers(29))
        myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 = IIf(registers(30) < 0, 65536 + registers(30), registers(30))
        myParent.ConFigDevice.HoldingRegAddrRange5_length_1to4 = IIf(registers(31) < 0, 65536 + registers(31), registers(31))
        myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 = IIf(registers(32) < 0, 65536 + registers(32), registers(32))
        myParent.ConFigDevice.HoldingRegAddrRange6_length_1to4 = IIf(registers(33) < 0, 65536 + registers(33), registers(33))
        myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 = IIf(registers(34) < 0, 65536 + registers(34), registers(34))
        myParent.ConFigDevice.HoldingRegAddrRange7_length_1to4 = IIf(registers(35) < 0, 65536 + registers(35), registers(35))
        myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 = IIf(registers(36) < 0, 65536 + registers(36), registers(36))
        myParent.ConFigDevice.HoldingRegAddrRange8_length_1to4 = IIf(registers(37) < 0, 65536 + registers(37), registers(37))
        myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 = IIf(registers(38) < 0, 65536 + registers(38), registers(38))
        myParent.ConFigDevice.HoldingRegAddrRange9_length_1to4 = IIf(registers(39) < 0, 65536 + registers(39), registers(39))
        myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 = IIf(registers(40) < 0, 65536 + registers(40), registers(40))
        ' Last word of the holding block is 41 = 21 + 20.
        myParent.ConFigDevice.HoldingRegAddrRange10_length_1to4 = IIf(registers(41) < 0, 65536 + registers(41), registers(41))

        ' Discrete block starts at 42 = 2 × 21 and follows the same layout. Its count byte is
        ' again masked with &HFF and does not limit how many ranges below are read.
        myParent.ConFigDevice.DiscreteRegSegmQty_1to4 = (registers(42) And &HFF)
        myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 = IIf(registers(43) < 0, 65536 + registers(43), registers(43))
        myParent.ConFigDevice.DiscreteRegAddrRange1_length_1to4 = IIf(registers(44) < 0, 65536 + registers(44), registers(44))
        myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 = IIf(registers(45) < 0, 65536 + registers(45), registers(45))
        myParent.ConFigDevice.DiscreteRegAddrRange2_length_1to4 = IIf(registers(46) < 0, 65536 + registers(46), registers(46))
        myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 = IIf(registers(47) < 0, 65536 + registers(47), registers(47))
        myParent.ConFigDevice.DiscreteRegAddrRange3_length_1to4 = IIf(registers(48) < 0, 65536 + registers(48), registers(48))
        myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 = IIf(registers(49) < 0, 65536 + registers(49), registers(49))
        myParent.ConFigDevice.DiscreteRegAddrRange4_length_1to4 = IIf(registers(50) < 0, 65536 + registers(50), registers(50))
        myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 = IIf(registers(51) < 0, 65536 + registers(51), registers(51))
        myParent.ConFigDevice.DiscreteRegAddrRange5_length_1to4 = IIf(registers(52) < 0, 65536 + registers(52), registers(52))
        myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 = IIf(registers(53) < 0, 65536 + registers(53), registers(53))
        myParent.ConFigDevice.DiscreteRegAddrRange6_length_1to4 = IIf(registers(54) < 0, 65536 + registers(54), registers(54))
        myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 = IIf(registers(55) < 0, 65536 + registers(55), registers(55))
        myParent.ConFigDevice.DiscreteRegAddrRange7_length_1to4 = IIf(registers(56) < 0, 65536 + registers(56), registers(56))
        myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 = IIf(registers(57) < 0, 65536 + registers(57), registers(57))
        myParent.ConFigDevice.DiscreteRegAddrRange8_length_1to4 = IIf(registers(58) < 0, 65536 + registers(58), registers(58))
        myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 = IIf(registers(59) < 0, 65536 + registers(59), registers(59))
        myParent.ConFigDevice.DiscreteRegAddrRange9_length_1to4 = IIf(registers(60) < 0, 65536 + registers(60), registers(60))
        myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 = IIf(registers(61) < 0, 65536 + registers(61), registers(61))
        myParent.ConFigDevice.DiscreteRegAddrRange10_length_1to4 = IIf(registers(62) < 0, 65536 + registers(62), registers(62))


        ' Coil block at 63 = 3 × 21 closes the _1to4 group. Its range 10 length at 83 is the
        ' group's last word, so the group spans 84 registers.
        myParent.ConFigDevice.CoilRegSegmQty_1to4 = (registers(63) And &HFF)
        myParent.ConFigDevice.CoilRegAddrRange1_startAddr_1to4 = IIf(registers(64) < 0, 65536 + registers(64), registers(64))
        myParent.ConFigDevice.CoilRegAddrRange1_length_1to4 = IIf(registers(65) < 0, 65536 + registers(65), registers(65))
        myParent.ConFigDevice.CoilRegAddrRange2_startAddr_1to4 = IIf(registers(66) < 0, 65536 + registers(66), registers(66))
        myParent.ConFigDevice.CoilRegAddrRange2_length_1to4 = IIf(registers(67) < 0, 65536 + registers(67), registers(67))
        myParent.ConFigDevice.CoilRegAddrRange3_startAddr_1to4 = IIf(registers(68) < 0, 65536 + registers(68), registers(68))
        myParent.ConFigDevice.CoilRegAddrRange3_length_1to4 = IIf(registers(69) < 0, 65536 + registers(69), registers(69))
        myParent.ConFigDevice.CoilRegAddrRange4_startAddr_1to4 = IIf(registers(70) < 0, 65536 + registers(70), registers(70))
        myParent.ConFigDevice.CoilRegAddrRange4_length_1to4 = IIf(registers(71) < 0, 65536 + registers(71), registers(71))
        myParent.ConFigDevice.CoilRegAddrRange5_startAddr_1to4 = IIf(registers(72) < 0, 65536 + registers(72), registers(72))
        myParent.ConFigDevice.CoilRegAddrRange5_length_1to4 = IIf(registers(73) < 0, 65536 + registers(73), registers(73))
        myParent.ConFigDevice.CoilRegAddrRange6_startAddr_1to4 = IIf(registers(74) < 0, 65536 + registers(74), registers(74))
        myParent.ConFigDevice.CoilRegAddrRange6_length_1to4 = IIf(registers(75) < 0, 65536 + registers(75), registers(75))
        myParent.ConFigDevice.CoilRegAddrRange7_startAddr_1to4 = IIf(registers(76) < 0, 65536 + registers(76), registers(76))
        myParent.ConFigDevice.CoilRegAddrRange7_length_1to4 = IIf(registers(77) < 0, 65536 + registers(77), registers(77))
        myParent.ConFigDevice.CoilRegAddrRange8_startAddr_1to4 = IIf(registers(78) < 0, 65536 + registers(78), registers(78))
        myParent.ConFigDevice.CoilRegAddrRange8_length_1to4 = IIf(registers(79) < 0, 65536 + registers(79), registers(79))
        myParent.ConFigDevice.CoilRegAddrRange9_startAddr_1to4 = IIf(registers(80) < 0, 65536 + registers(80), registers(80))
        myParent.ConFigDevice.CoilRegAddrRange9_length_1to4 = IIf(registers(81) < 0, 65536 + registers(81), registers(81))
        myParent.ConFigDevice.CoilRegAddrRange10_startAddr_1to4 = IIf(registers(82) < 0, 65536 + registers(82), registers(82))
        myParent.ConFigDevice.CoilRegAddrRange10_length_1to4 = IIf(registers(83) < 0, 65536 + registers(83), registers(83))

        ' The _5 group repeats the whole 84-word layout of the _1to4 group, so every index here is
        ' the matching _1to4 index plus 84; this count at 84 mirrors index 0. Range n of block b
        ' (0 input, 1 holding, 2 discrete, 3 coil) sits at 84 + 21b + 2n - 1 for its start and 84
        ' + 21b + 2n for its length.
        myParent.ConFigDevice.InputRegSegmQty_5 = (registers(84) And &HFF)
        ' Uses the same sign correction as the _1to4 fields. For example, a start word of 0xC000
        ' arrives as -16384 and is stored as 49152.
        myParent.ConFigDevice.InputRegAddrRange1_startAddr_5 = IIf(registers(85) < 0, 65536 + registers(85), registers(85))
        myParent.ConFigDevice.InputRegAddrRange1_length_5 = IIf(registers(86) < 0, 65536 + registers(86), registers(86))
        myParent.ConFigDevice.InputRegAddrRange2_startAddr_5 = IIf(registers(87) < 0, 65536 + registers(87), registers(87))
        myParent.ConFigDevice.InputRegAddrRange2_length_5 = IIf(registers(88) < 0, 65536 + registers(88), registers(88))
        myParent.ConFigDevice.InputRegAddrRange3_startAddr_5 = IIf(registers(89) < 0, 65536 + registers(89), registers(89))
        myParent.ConFigDevice.InputRegAddrRange3_length_5 = IIf(registers(90) < 0, 65536 + registers(90), registers(90))
        myParent.ConFigDevice.InputRegAddrRange4_startAddr_5 = IIf(registers(91) < 0, 65536 + registers(91), registers(91))
        myParent.ConFigDevice.InputRegAddrRange4_length_5 = IIf(registers(92) < 0, 65536 + registers(92), registers(92))
        myParent.ConFigDevice.InputRegAddrRange5_startAddr_5 = IIf(registers(93) < 0, 65536 + registers(93), registers(93))
        myParent.ConFigDevice.InputRegAddrRange5_length_5 = IIf(registers(94) < 0, 65536 + registers(94), registers(94))
        myParent.ConFigDevice.InputRegAddrRange6_startAddr_5 = IIf(registers(95) < 0, 65536 + registers(95), registers(95))
        myParent.ConFigDevice.InputRegAddrRange6_length_5 = IIf(registers(96) < 0, 65536 + registers(96), registers(96))
        myParent.ConFigDevice.InputRegAddrRange7_startAddr_5 = IIf(registers(97) < 0, 65536 + registers(97), registers(97))
        myParent.ConFigDevice.InputRegAddrRange7_length_5 = IIf(registers(98) < 0, 65536 + registers(98), registers(98))
        myParent.ConFigDevice.InputRegAddrRange8_startAddr_5 = IIf(registers(99) < 0, 65536 + registers(99), registers(99))
        myParent.ConFigDevice.InputRegAddrRange8_length_5 = IIf(registers(100) < 0, 65536 + registers(100), registers(100))
        myParent.ConFigDevice.InputRegAddrRange9_startAddr_5 = IIf(registers(101) < 0, 65536 + registers(101), registers(101))
        myParent.ConFigDevice.InputRegAddrRange9_length_5 = IIf(registers(102) < 0, 65536 + registers(102), registers(102))
        myParent.ConFigDevice.InputRegAddrRange10_startAddr_5 = IIf(registers(103) < 0, 65536 + registers(103), registers(103))
        myParent.ConFigDevice.InputRegAddrRange10_length_5 = IIf(registers(104) < 0, 65536 + registers(104), registers(104))

        ' Holding block of the _5 group begins at 105 = 84 + 21. As a check, range 3 start is 105
        ' + 5 = 110 and its length is at 111, matching the assignments below.
        myParent.ConFigDevice.HoldingRegSegmQty_5 = (registers(105) And &HFF)
        myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_5 = IIf(registers(106) < 0, 65536 + registers(106), registers(106))
        myParent.ConFigDevice.HoldingRegAddrRange1_length_5 = IIf(registers(107) < 0, 65536 + registers(107), registers(107))
        myParent.ConFigDevice.HoldingRegAddrRange2_startAddr_5 = IIf(registers(108) < 0, 65536 + registers(108), registers(108))
        myParent.ConFigDevice.HoldingRegAddrRange2_length_5 = IIf(registers(109) < 0, 65536 + registers(109), registers(109))
        myParent.ConFigDevice.HoldingRegAddrRange3_startAddr_5 = IIf(registers(110) < 0, 65536 + registers(110), registers(110))
        myParent.ConFigDevice.HoldingRegAddrRange3_length_5 = IIf(registers(111) < 0, 65536 + registers(111), registers(111))
        myParent.ConFigDevice.HoldingRegAddrRange4_startAddr_5 = IIf(registers(112) < 0, 65536 + registers(112), registers(112))
        myParent.ConFigDevice.HoldingRegAddrRange4_length_5 = IIf(registers(113) < 0, 65536 + registers(113), registers(113))
        myParent.ConFigDevice.HoldingRegAddrRange5_startAddr_5 = IIf(registers(114) < 0, 65536 + registers(114), registers(114))
        myParent.ConFigDevice.HoldingRegAddrRange5_length_5 = IIf(registers(115) < 0, 65536 + registers(115), registers(115))
        myParent.ConFigDevice.HoldingRegAddrRange6_startAddr_5 = IIf(registers(116) < 0, 65536 + registers(116), registers(116))
        myParent.ConFigDevice.HoldingRegAddrRange6_length_5 = IIf(registers(117) < 0, 65536 + registers(117), registers(117))
        myParent.ConFigDevice.HoldingRegAddrRange7_startAddr_5 = IIf(registers(118) < 0, 65536 + registers(118), registers(118))
        myParent.ConFigDevice.HoldingRegAddrRange7_length_5 = IIf(registers(119) < 0, 65536 + registers(119), registers(119))
        myParent.ConFigDevice.HoldingRegAddrRange8_startAddr_5 = IIf(registers(120) < 0, 65536 + registers(120), registers(120))
        myParent.ConFigDevice.HoldingRegAddrRange8_length_5 = IIf(registers(121) < 0, 65536 + registers(121), registers(121))
        myParent.ConFigDevice.HoldingRegAddrRange9_startAddr_5 = IIf(registers(122) < 0, 65536 + registers(122), registers(122))
        myParent.ConFigDevice.HoldingRegAddrRange9_length_5 = IIf(registers(123) < 0, 65536 + registers(123), registers(123))
        myParent.ConFigDevice.HoldingRegAddrRange10_startAddr_5 = IIf(registers(124) < 0, 65536 + registers(124), registers(124))
        myParent.ConFigDevice.HoldingRegAddrRange10_length_5 = IIf(registers(125) < 0, 65536 + registers(125), registers(125))

        ' Discrete block of the _5 group begins at 126 = 84 + 42, with the count again taken from
        ' the low 8 bits only.
        myParent.ConFigDevice.DiscreteRegSegmQty_5 = (registers(126) And &HFF)
        myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_5 = IIf(registers(127) < 0, 65536 + registers(127), registers(127))
        myParent.ConFigDevice.DiscreteRegAddrRange1_length_5 = IIf(registers(128) < 0, 65536 + registers(128), registers(128))
        myParent.ConFigDevice.DiscreteRegAddrRange2_startAddr_5 = IIf(registers(129) < 0, 65536 + registers(129), registers(129))
        myParent.ConFigDevice.DiscreteRegAddrRange2_length_5 = IIf(registers(130) < 0, 65536 + registers(130), registers(130))
        myParent.ConFigDevice.DiscreteRegAddrRange3_startAddr_5 = IIf(registers(131) < 0, 65536 + registers(131), registers(131))
        myParent.ConFigDevice.DiscreteRegAddrRange3_length_5 = IIf(registers(132) < 0, 65536 + registers(132), registers(132))
        myParent.ConFigDevice.DiscreteRegAddrRange4_startAddr_5 = IIf(registers(133) < 0, 65536 + registers(133), registers(133))
        myParent.ConFigDevice.DiscreteRegAddrRange4_length_5 = IIf(registers(134) < 0, 65536 + registers(134), registers(134))
        myParent.ConFigDevice.DiscreteRegAddrRange5_startAddr_5 = IIf(registers(135) < 0, 65536 + registers(135), registers(135))
        myParent.ConFigDevice.DiscreteRegAddrRange5_length_5 = IIf(registers(136) < 0, 65536 + registers(136), registers(136))
        myParent.ConFigDevice.DiscreteRegAddrRange6_startAddr_5 = IIf(registers(137) < 0, 65536 + registers(137), registers(137))
        myParent.ConFigDevice.DiscreteRegAddrRange6_length_5 = IIf(registers(138) < 0, 65536 + registers(138), registers(138))
        myParent.ConFigDevice.DiscreteRegAddrRange7_startAddr_5 = IIf(registers(139) < 0, 65536 + registers(139), registers(139))
        myParent.ConFigDevice.DiscreteRegAddrRange7_length_5 = IIf(registers(140) < 0, 65536 + registers(140), registers(140))
        myParent.ConFigDevice.DiscreteRegAddrRange8_startAddr_5 = IIf(registers(141) < 0, 65536 + registers(141), registers(141))
        myParent.ConFigDevice.DiscreteRegAddrRange8_length_5 = IIf(registers(142) < 0, 65536 + registers(142), registers(142))
        myParent.ConFigDevice.DiscreteRegAddrRange9_startAddr_5 = IIf(registers(143) < 0, 65536 + registers(143), registers(143))
        myParent.ConFigDevice.DiscreteRegAddrRange9_length_5 = IIf(registers(144) < 0, 65536 + registers(144), registers(144))
        myParent.ConFigDevice.DiscreteRegAddrRange10_startAddr_5 = IIf(registers(145) < 0, 65536 + registers(145), registers(145))
        myParent.ConFigDevice.DiscreteRegAddrRange10_length_5 = IIf(registers(146) < 0, 65536 + registers(146), registers(146))


        ' Coil block of the _5 group begins at 147 = 84 + 63. Its range 10 length at 167 is the
        ' last word of the range area, so the byte-packed fields start directly after it at 168.
        myParent.ConFigDevice.CoilRegSegmQty_5 = (registers(147) And &HFF)
        myParent.ConFigDevice.CoilRegAddrRange1_startAddr_5 = IIf(registers(148) < 0, 65536 + registers(148), registers(148))
        myParent.ConFigDevice.CoilRegAddrRange1_length_5 = IIf(registers(149) < 0, 65536 + registers(149), registers(149))
        myParent.ConFigDevice.CoilRegAddrRange2_startAddr_5 = IIf(registers(150) < 0, 65536 + registers(150), registers(150))
        myParent.ConFigDevice.CoilRegAddrRange2_length_5 = IIf(registers(151) < 0, 65536 + registers(151), registers(151))
        myParent.ConFigDevice.CoilRegAddrRange3_startAddr_5 = IIf(registers(152) < 0, 65536 + registers(152), registers(152))
        myParent.ConFigDevice.CoilRegAddrRange3_length_5 = IIf(registers(153) < 0, 65536 + registers(153), registers(153))
        myParent.ConFigDevice.CoilRegAddrRange4_startAddr_5 = IIf(registers(154) < 0, 65536 + registers(154), registers(154))
        myParent.ConFigDevice.CoilRegAddrRange4_length_5 = IIf(registers(155) < 0, 65536 + registers(155), registers(155))
        myParent.ConFigDevice.CoilRegAddrRange5_startAddr_5 = IIf(registers(156) < 0, 65536 + registers(156), registers(156))
        myParent.ConFigDevice.CoilRegAddrRange5_length_5 = IIf(registers(157) < 0, 65536 + registers(157), registers(157))
        myParent.ConFigDevice.CoilRegAddrRange6_startAddr_5 = IIf(registers(158) < 0, 65536 + registers(158), registers(158))
        myParent.ConFigDevice.CoilRegAddrRange6_length_5 = IIf(registers(159) < 0, 65536 + registers(159), registers(159))
        myParent.ConFigDevice.CoilRegAddrRange7_startAddr_5 = IIf(registers(160) < 0, 65536 + registers(160), registers(160))
        myParent.ConFigDevice.CoilRegAddrRange7_length_5 = IIf(registers(161) < 0, 65536 + registers(161), registers(161))
        myParent.ConFigDevice.CoilRegAddrRange8_startAddr_5 = IIf(registers(162) < 0, 65536 + registers(162), registers(162))
        myParent.ConFigDevice.CoilRegAddrRange8_length_5 = IIf(registers(163) < 0, 65536 + registers(163), registers(163))
        myParent.ConFigDevice.CoilRegAddrRange9_startAddr_5 = IIf(registers(164) < 0, 65536 + registers(164), registers(164))
        myParent.ConFigDevice.CoilRegAddrRange9_length_5 = IIf(registers(165) < 0, 65536 + registers(165), registers(165))
        myParent.ConFigDevice.CoilRegAddrRange10_startAddr_5 = IIf(registers(166) < 0, 65536 + registers(166), registers(166))
        myParent.ConFigDevice.CoilRegAddrRange10_length_5 = IIf(registers(167) < 0, 65536 + registers(167), registers(167))

        ' Three words carry six byte fields, low byte first. Index 168 holds DeviceQty in bits 0
        ' to 7 and MODBUS_ID1 in bits 8 to 15, so 0x0A02 (2562) gives DeviceQty 2 and MODBUS_ID1
        ' 10.
        myParent.ConFigDevice.DeviceQty = (registers(168) And &HFF)
        ' >> on a Short is an arithmetic shift that copies the sign bit, so a negative word leaves
        ' ones in the upper bits; the And &HFF that follows removes them. For example, 0xFF03
        ' arrives as -253, shifting gives -1, and masking gives 255, the true high byte, while
        ' DeviceQty from the same word is 3.
        myParent.ConFigDevice.MODBUS_ID1 = ((registers(168) >> 8) And &HFF)
        ' The next word holds ID2 in its low byte and ID3 in its high byte, split the same way as
        ' index 168.
        myParent.ConFigDevice.MODBUS_ID2 = (registers(169) And &HFF)
        myParent.ConFigDevice.MODBUS_ID3 = ((registers(169) >> 8) And &HFF)
        ' Last packed word: ID4 low, ID5 high. Each ID is stored as extracted, 0 to 255, with no
        ' range or duplicate check among the five.
        myParent.ConFigDevice.MODBUS_ID4 = (registers(170) And &HFF)
        myParent.ConFigDevice.MODBUS_ID5 = ((registers(170) >> 8) And &HFF)

        ' From here on each register maps to one whole-word field, widened from signed to 0 to
        ' 65535 by the same IIf correction. No bits are split out of DeviceCtrlSetting or
        ' Watchdog_type here.
        myParent.ConFigDevice.DeviceCtrlSetting = IIf(registers(171) < 0, 65536 + registers(171), registers(171))
        myParent.ConFigDevice.Watchdog_type = IIf(registers(172) < 0, 65536 + registers(172), registers(172))

        ' Unlike the range blocks, where all _1to4 words come before all _5 words, the watchdog
        ' words alternate per setting. The address for 1to4 is at 173 and for 5 at 174, the preset
        ' values are at 175 and 176, and the periods are at 177 and 178. A new watchdog field
        ' would need to keep that pairing.
        myParent.ConFigDevice.Watchdog_addr_1to4 = IIf(registers(173) < 0, 65536 + registers(173), registers(173))
        myParent.ConFigDevice.Watchdog_addr_5 = IIf(registers(174) < 0, 65536 + registers(174), registers(174))
        ' Preset values are taken as unsigned words, so a word of 40000 arrives as -25536 and is
        ' stored as 40000.
        myParent.ConFigDevice.Watchdog_PresetValue_1to4 = IIf(registers(175) < 0, 65536 + registers(175), registers(175))
        myParent.ConFigDevice.Watchdog_PresetValue_5 = IIf(registers(176) < 0, 65536 + registers(176), registers(176))
        myParent.ConFigDevice.Watchdog_Periods_1to4 = IIf(registers(177) < 0, 65536 + registers(177), registers(177))
        ' Index 178 is the highest one read, which sets the minimum array length of 179. No form
        ' control is touched in this method; the decoded values only land in ConFigDevice.
        myParent.ConFigDevice.Watchdog_Periods_5 = IIf(registers(178) < 0, 65536 + registers(178), registers(178))

    End Sub

   
End Class
