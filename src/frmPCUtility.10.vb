Imports System.IO.Ports
Imports PC_Utility.AbsoluteEncoder
Imports PC_Utility.clsOpenWin

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compares one device's fresh poll with the stored copy, marks each configured range that
    ''' changed, then stores the new values. The incoming arrays use the same absolute addressing as
    ''' the stored ones, so they must be at least as long over the configured ranges.
    ''' </summary>
    Private Sub setRegModifiedFlag(ByVal i As Integer, ByVal ReadReg() As UInt16, ByVal DiscreteReg() As Boolean, ByVal FaultInput() As Boolean, ByVal WarningInput() As Boolean, ByVal EnableCOM() As Boolean)
        ' Loop index shared by all twenty input-register loops in both branches. Each For sets it
        ' again from that range's start, and its value after a loop is never read, so reusing it
        ' carries nothing from one range to the next.
        Dim ReadRegNum As Integer
        ' Loop index shared by the twenty discrete-input loops and by the final 0 to 31 fault and
        ' warning loop. Like ReadRegNum, it is always set again before use.
        Dim DiscreteRegNum As Integer
        ' Index 4 uses the separate _5 layout. Every other index, including any value above 4,
        ' falls to the Else branch only when it is 4 or more, so devices 0 to 3 always read the
        ' _1to4 fields.
        If i < 4 Then
            ' Range 1 is always processed, whatever InputRegSegmQty_1to4 says, so a quantity of 0
            ' still scans it. The flag is reset first so it reflects only this poll.
            ReadReg_Modified(i)(0) = False
            ' Covers start to start + length - 1. For example, start 10 and length 4 scans
            ' addresses 10, 11, 12 and 13. A length of 0 runs no pass, so the flag stays False.
            For ReadRegNum = ConFigDevice.InputRegAddrRange1_startAddr_1to4 To ConFigDevice.InputRegAddrRange1_startAddr_1to4 + ConFigDevice.InputRegAddrRange1_length_1to4 - 1
                ' The comparison must come before the copy on the next line. Done the other way
                ' round, the stored value would already equal the new one and no change would ever
                ' be flagged.
                If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                    ' Inside the loop this flag only ever goes from False to True, so one
                    ' differing address is enough. For example, with range 10 to 13 and only
                    ' address 12 changed, addresses 10 and 11 leave it False, 12 sets it True, and
                    ' 13 cannot set it back.
                    ReadReg_Modified(i)(0) = True
                End If
                ' Copying every address, changed or not, gives the same stored result as copying
                ' only on a difference.
                ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
            Next
            ' A range beyond the configured quantity is skipped entirely. Its flag keeps whatever
            ' value it had from earlier polls rather than being reset to False.
            If ConFigDevice.InputRegSegmQty_1to4 > 1 Then
                ' Slot k of ReadReg_Modified(i) belongs to range k + 1. With all ten ranges
                ' configured, the inner array needs indices 0 to 9, and a shorter array throws
                ' once a higher range is reached.
                ReadReg_Modified(i)(1) = False
                ' Ranges are scanned in order, and each loop updates ReadReg_g as it goes. Take
                ' range 1 as 10 to 13 and range 2 as 12 to 15. A change at address 12 is flagged
                ' and stored by range 1, so range 2 then finds it equal and does not flag that
                ' address.
                For ReadRegNum = ConFigDevice.InputRegAddrRange2_startAddr_1to4 To ConFigDevice.InputRegAddrRange2_startAddr_1to4 + ConFigDevice.InputRegAddrRange2_length_1to4 - 1
                    ' UInt16 values compare as exact unsigned integers. Any change in any bit
                    ' counts, and no tolerance is applied to small differences.
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(1) = True
                    End If
                    ' The store uses the same device index i as the flags. Each device therefore
                    ' keeps its own row of ReadReg_g, and a poll of one device never changes
                    ' another device's comparison.
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            ' The quantity tests add up. A quantity of 3 passes > 1 and > 2 but fails > 3, so
            ' ranges 1, 2 and 3 are scanned and ranges 4 to 10 are left as they were.
            If ConFigDevice.InputRegSegmQty_1to4 > 2 Then
                ReadReg_Modified(i)(2) = False
                ' A length of 1 scans a single address. For example, start 20 and length 1 gives
                ' 20 To 20, which is one pass.
                For ReadRegNum = ConFigDevice.InputRegAddrRange3_startAddr_1to4 To ConFigDevice.InputRegAddrRange3_startAddr_1to4 + ConFigDevice.InputRegAddrRange3_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(2) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_1to4 > 3 Then
                ReadReg_Modified(i)(3) = False
                ' A negative length also runs no pass. For example, start 10 and length -2 gives
                ' 10 To 7, and the flag reset just above stays False.
                For ReadRegNum = ConFigDevice.InputRegAddrRange4_startAddr_1to4 To ConFigDevice.InputRegAddrRange4_startAddr_1to4 + ConFigDevice.InputRegAddrRange4_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(3) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_1to4 > 4 Then
                ReadReg_Modified(i)(4) = False
                ' Each range has its own start and length fields. Nothing here requires the ranges
                ' to be in ascending order or to avoid overlapping; overlaps only behave as
                ' described for range 2.
                For ReadRegNum = ConFigDevice.InputRegAddrRange5_startAddr_1to4 To ConFigDevice.InputRegAddrRange5_startAddr_1to4 + ConFigDevice.InputRegAddrRange5_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(4) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_1to4 > 5 Then
                ReadReg_Modified(i)(5) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange6_startAddr_1to4 To ConFigDevice.InputRegAddrRange6_startAddr_1to4 + ConFigDevice.InputRegAddrRange6_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(5) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_1to4 > 6 Then
                ReadReg_Modified(i)(6) = False
                ' A flag records only that something in its range changed. It does not say which
                ' address within the range differed.
                For ReadRegNum = ConFigDevice.InputRegAddrRange7_startAddr_1to4 To ConFigDevice.InputRegAddrRange7_startAddr_1to4 + ConFigDevice.InputRegAddrRange7_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(6) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_1to4 > 7 Then
                ReadReg_Modified(i)(7) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange8_startAddr_1to4 To ConFigDevice.InputRegAddrRange8_startAddr_1to4 + ConFigDevice.InputRegAddrRange8_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(7) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            ' Any quantity above 10 behaves the same as 10, because no test goes past > 9 and no
            ' eleventh range exists.
            If ConFigDevice.InputRegSegmQty_1to4 > 8 Then
                ReadReg_Modified(i)(8) = False
                ' Here the copy sits inside the If, unlike ranges 1 to 8. The stored values end up
                ' the same either way, because an equal value needs no copy.
                For ReadRegNum = ConFigDevice.InputRegAddrRange9_startAddr_1to4 To ConFigDevice.InputRegAddrRange9_startAddr_1to4 + ConFigDevice.InputRegAddrRange9_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(8) = True
                        ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                    End If
                Next
            End If
            ' Range 10 is the last range, and its flag goes into slot 9, the highest slot this
            ' method writes in ReadReg_Modified(i).
            If ConFigDevice.InputRegSegmQty_1to4 > 9 Then
                ReadReg_Modified(i)(9) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange10_startAddr_1to4 To ConFigDevice.InputRegAddrRange10_startAddr_1to4 + ConFigDevice.InputRegAddrRange10_length_1to4 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(9) = True
                        ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                    End If
                Next
            End If

            ' Discrete range 1 is always processed regardless of DiscreteRegSegmQty_1to4, the same
            ' as input range 1.
            DiscreteReg_Modified(i)(0) = False
            ' Same address rule as the register ranges. For example, start 0 and length 16 covers
            ' discrete inputs 0 to 15.
            For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange1_length_1to4 - 1
                ' Booleans compare directly, so a change in either direction sets the flag. For
                ' example, a stored True at address 3 with a new False marks slot 0.
                If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                    DiscreteReg_Modified(i)(0) = True
                End If
                ' DiscreteReg_g is a separate array indexed by device and address, so a discrete
                ' input and a register with the same address number never affect each other's
                ' comparison.
                DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
            Next
            ' Discrete quantities are independent of input register quantities. For example, an
            ' InputRegSegmQty_1to4 of 4 with a DiscreteRegSegmQty_1to4 of 1 scans four register
            ' ranges but only discrete range 1.
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 1 Then
                DiscreteReg_Modified(i)(1) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange2_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(1) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            ' DiscreteReg_Modified(i) follows the same slot rule: slot k is for range k + 1. Its
            ' inner array must reach index 9 when ten discrete ranges are configured.
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 2 Then
                DiscreteReg_Modified(i)(2) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange3_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(2) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 3 Then
                DiscreteReg_Modified(i)(3) = False
                ' An address past the end of DiscreteReg, or of the second dimension of
                ' DiscreteReg_g, throws here. Ranges already processed stay updated.
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange4_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(3) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 4 Then
                DiscreteReg_Modified(i)(4) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange5_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(4) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 5 Then
                DiscreteReg_Modified(i)(5) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange6_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(5) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 6 Then
                DiscreteReg_Modified(i)(6) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange7_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(6) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 7 Then
                DiscreteReg_Modified(i)(7) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange8_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(7) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 8 Then
                DiscreteReg_Modified(i)(8) = False
                ' As with input range 9, the stored value is written only on a mismatch, which
                ' leaves the same result as an unconditional copy.
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange9_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(8) = True
                        DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                    End If
                Next
            End If
            ' Discrete range 10 is the last range. A quantity above 10 scans the same ten ranges
            ' as a quantity of exactly 10.
            If ConFigDevice.DiscreteRegSegmQty_1to4 > 9 Then
                DiscreteReg_Modified(i)(9) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange10_length_1to4 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(9) = True
                        DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                    End If
                Next
            End If
        Else

            ' Device 4 path. It mirrors the branch above but reads only the _5 ranges and
            ' quantities, so the two layouts can differ in addresses and range count.
            ReadReg_Modified(i)(0) = False
            ' Any i of 4 or more lands here. For example, i = 7 reads the _5 layout but stores
            ' into row 7 of ReadReg_g and ReadReg_Modified, so i must also be a valid index of
            ' those arrays or the access throws.
            For ReadRegNum = ConFigDevice.InputRegAddrRange1_startAddr_5 To ConFigDevice.InputRegAddrRange1_startAddr_5 + ConFigDevice.InputRegAddrRange1_length_5 - 1
                If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                    ReadReg_Modified(i)(0) = True
                End If
                ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
            Next
            ' The _5 quantity decides how many ranges device 4 scans, whatever the _1to4 quantity
            ' is. For example, a value of 2 here scans ranges 1 and 2 for device 4, even if the
            ' other devices use six ranges.
            If ConFigDevice.InputRegSegmQty_5 > 1 Then
                ReadReg_Modified(i)(1) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange2_startAddr_5 To ConFigDevice.InputRegAddrRange2_startAddr_5 + ConFigDevice.InputRegAddrRange2_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(1) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            ' The tests add up as in the other branch. A quantity of 1 or less scans only range 1,
            ' and ranges 2 to 10 keep their earlier flags.
            If ConFigDevice.InputRegSegmQty_5 > 2 Then
                ReadReg_Modified(i)(2) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange3_startAddr_5 To ConFigDevice.InputRegAddrRange3_startAddr_5 + ConFigDevice.InputRegAddrRange3_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(2) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_5 > 3 Then
                ReadReg_Modified(i)(3) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange4_startAddr_5 To ConFigDevice.InputRegAddrRange4_startAddr_5 + ConFigDevice.InputRegAddrRange4_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(3) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_5 > 4 Then
                ReadReg_Modified(i)(4) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange5_startAddr_5 To ConFigDevice.InputRegAddrRange5_startAddr_5 + ConFigDevice.InputRegAddrRange5_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(4) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_5 > 5 Then
                ReadReg_Modified(i)(5) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange6_startAddr_5 To ConFigDevice.InputRegAddrRange6_startAddr_5 + ConFigDevice.InputRegAddrRange6_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(5) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_5 > 6 Then
                ReadReg_Modified(i)(6) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange7_startAddr_5 To ConFigDevice.InputRegAddrRange7_startAddr_5 + ConFigDevice.InputRegAddrRange7_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(6) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_5 > 7 Then
                ReadReg_Modified(i)(7) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange8_startAddr_5 To ConFigDevice.InputRegAddrRange8_startAddr_5 + ConFigDevice.InputRegAddrRange8_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(7) = True
                    End If
                    ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                Next
            End If
            If ConFigDevice.InputRegSegmQty_5 > 8 Then
                ReadReg_Modified(i)(8) = False
                ' The copy sits inside the If, as in the device 0 to 3 branch. The outcome matches
                ' the unconditional copy used for ranges 1 to 8.
                For ReadRegNum = ConFigDevice.InputRegAddrRange9_startAddr_5 To ConFigDevice.InputRegAddrRange9_startAddr_5 + ConFigDevice.InputRegAddrRange9_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(8) = True
                        ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                    End If
                Next
            End If
            ' This is the last register range for device 4. Any InputRegSegmQty_5 above 10 has the
            ' same effect as 10.
            If ConFigDevice.InputRegSegmQty_5 > 9 Then
                ReadReg_Modified(i)(9) = False
                For ReadRegNum = ConFigDevice.InputRegAddrRange10_startAddr_5 To ConFigDevice.InputRegAddrRange10_startAddr_5 + ConFigDevice.InputRegAddrRange10_length_5 - 1
                    If ReadReg(ReadRegNum) <> ReadReg_g(i, ReadRegNum) Then
                        ReadReg_Modified(i)(9) = True
                        ReadReg_g(i, ReadRegNum) = ReadReg(ReadRegNum)
                    End If
                Next
            End If

            ' Discrete range 1 for device 4 is always scanned, independent of
            ' DiscreteRegSegmQty_5.
            DiscreteReg_Modified(i)(0) = False
            ' Device 4's discrete inputs are compared against its own row of DiscreteReg_g. Rows 0
            ' to 3 are never read or written on this path.
            For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange1_startAddr_5 To ConFigDevice.DiscreteRegAddrRange1_startAddr_5 + ConFigDevice.DiscreteRegAddrRange1_length_5 - 1
                If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                    DiscreteReg_Modified(i)(0) = True
                End If
                DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
            Next
            ' DiscreteRegSegmQty_5 alone decides whether discrete ranges 2 to 10 are scanned for
            ' device 4, separately from InputRegSegmQty_5.
            If ConFigDevice.DiscreteRegSegmQty_5 > 1 Then
                DiscreteReg_Modified(i)(1) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange2_startAddr_5 To ConFigDevice.DiscreteRegAddrRange2_startAddr_5 + ConFigDevice.DiscreteRegAddrRange2_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(1) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 2 Then
                DiscreteReg_Modified(i)(2) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange3_startAddr_5 To ConFigDevice.DiscreteRegAddrRange3_startAddr_5 + ConFigDevice.DiscreteRegAddrRange3_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(2) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 3 Then
                DiscreteReg_Modified(i)(3) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange4_startAddr_5 To ConFigDevice.DiscreteRegAddrRange4_startAddr_5 + ConFigDevice.DiscreteRegAddrRange4_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(3) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 4 Then
                DiscreteReg_Modified(i)(4) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange5_startAddr_5 To ConFigDevice.DiscreteRegAddrRange5_startAddr_5 + ConFigDevice.DiscreteRegAddrRange5_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(4) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 5 Then
                DiscreteReg_Modified(i)(5) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange6_startAddr_5 To ConFigDevice.DiscreteRegAddrRange6_startAddr_5 + ConFigDevice.DiscreteRegAddrRange6_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(5) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 6 Then
                DiscreteReg_Modified(i)(6) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange7_startAddr_5 To ConFigDevice.DiscreteRegAddrRange7_startAddr_5 + ConFigDevice.DiscreteRegAddrRange7_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(6) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 7 Then
                DiscreteReg_Modified(i)(7) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange8_startAddr_5 To ConFigDevice.DiscreteRegAddrRange8_startAddr_5 + ConFigDevice.DiscreteRegAddrRange8_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(7) = True
                    End If
                    DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                Next
            End If
            If ConFigDevice.DiscreteRegSegmQty_5 > 8 Then
                DiscreteReg_Modified(i)(8) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange9_startAddr_5 To ConFigDevice.DiscreteRegAddrRange9_startAddr_5 + ConFigDevice.DiscreteRegAddrRange9_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(8) = True
                        DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                    End If
                Next
            End If
            ' This is the last discrete range for device 4. Slot 9 of DiscreteReg_Modified(i) is
            ' the highest slot written on either path.
            If ConFigDevice.DiscreteRegSegmQty_5 > 9 Then
                DiscreteReg_Modified(i)(9) = False
                For DiscreteRegNum = ConFigDevice.DiscreteRegAddrRange10_startAddr_5 To ConFigDevice.DiscreteRegAddrRange10_startAddr_5 + ConFigDevice.DiscreteRegAddrRange10_length_5 - 1
                    If DiscreteReg(DiscreteRegNum) <> DiscreteReg_g(i, DiscreteRegNum) Then
                        DiscreteReg_Modified(i)(9) = True
                        DiscreteReg_g(i, DiscreteRegNum) = DiscreteReg(DiscreteRegNum)
                    End If
                Next
            End If
        End If

        ' Fault and warning bits are copied every poll with no change detection, so the screen
        ' gets no hint about which of them are new.
        For DiscreteRegNum = 0 To 31
            ' This loop runs after either branch for every device index, with a fixed length of
            ' 32. FaultInput and WarningInput need indices 0 to 31 whatever ranges are configured,
            ' and a shorter array throws before EnableCOM is checked.
            FaultInput_g(i, DiscreteRegNum) = FaultInput(DiscreteRegNum)
            ' Both stores share one loop, so a FaultInput shorter than 32 throws at its first
            ' missing index. WarningInput is then stored only up to the index before that one.
            WarningInput_g(i, DiscreteRegNum) = WarningInput(DiscreteRegNum)
        Next

        ' EnableCOM carries the state of all five devices on every call, not just device i, so
        ' each call checks every slot. A flag already True stays True even when this poll matches.
        If EnableCom_g(0) <> EnableCOM(0) Then
            ' For example, a stored slot 0 of False with an EnableCOM(0) of True sets
            ' EnableCom_Modified(0). The next call with True again skips this branch, because the
            ' stored value now matches.
            EnableCom_Modified(0) = True
        End If
        ' Each slot is checked on its own, so one call can flag several devices. A change for
        ' device 1 is picked up even when i names another device.
        If EnableCom_g(1) <> EnableCOM(1) Then
            EnableCom_Modified(1) = True
        End If
        If EnableCom_g(2) <> EnableCOM(2) Then
            EnableCom_Modified(2) = True
        End If
        If EnableCom_g(3) <> EnableCOM(3) Then
            EnableCom_Modified(3) = True
        End If
        ' EnableCOM needs at least five entries, indices 0 to 4. A shorter array throws during
        ' these comparisons, before any of the stores below run, so EnableCom_g keeps its old
        ' values.
        If EnableCom_g(4) <> EnableCOM(4) Then
            EnableCom_Modified(4) = True
        End If

        ' Stored only after all five comparisons above. Writing these first would hide every
        ' change.
        EnableCom_g(0) = EnableCOM(0)
        ' The stores run in slot order after all five comparisons. After this block, EnableCom_g
        ' holds exactly the EnableCOM values passed in this call.
        EnableCom_g(1) = EnableCOM(1)
        EnableCom_g(2) = EnableCOM(2)
        EnableCom_g(3) = EnableCOM(3)
        EnableCom_g(4) = EnableCOM(4)
    End Sub
End Class
