Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.Commands
Imports Dataweb.NShape.GeneralShapes
Imports Dataweb.NShape.Layers
Imports Dataweb.NShape.WinFormsUI
Imports TaskDialogInterop
Imports myRichtext


Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Copies device i's stored values into the caller's working arrays and keeps each address as
    ''' its index, so WriteReg(j) receives WriteReg_g(i, j) for every j inside a configured range.
    ''' Only elements are assigned and no array is replaced, so the caller sees the values in its
    ''' own arrays.
    ''' </summary>
    Private Sub Global2SubArgument(ByVal i As Integer, ByRef ReadReg() As UInt16, ByRef WriteReg() As UInt16, ByRef CoilReg() As Boolean, ByRef DiscreteReg() As Boolean, ByRef DigitalInput() As Boolean, ByRef FaultInput() As Boolean, ByRef WarningInput() As Boolean, ByRef EnableCom() As Boolean)
        ' j is both the loop counter and the register address, and it indexes source and
        ' destination alike, so there is no offset between the stored and working arrays. Any i
        ' below 4, including a negative one, takes the _1to4 ranges. Every i of 4 or more takes
        ' the single _5 set, so all those devices share one address layout.
        Dim j As Integer

        '------------------------------------------------------------------------------
        'copy Global value to Argument
        'i: index of subroutine:  (0,1,2,3),(4,5,6,7),(8,9,10,11,...)
        '---------------------------------------------------------------------- 
        ''copy Holding Register
        ''--------------------------------
        If (i < 4) Then
            '1to4
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 0) Then
                ' The loop runs from start to start + length - 1 inclusive. With start 100 and
                ' length 8 it copies addresses 100 to 107, eight values. A length of 0 puts the
                ' end below the start, so the body never runs and nothing is copied for that
                ' range.
                For j = ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange1_length_1to4 - 1)
                    ' Source and destination use the same index, so overlapping ranges only write
                    ' the same value twice. The order of the ten blocks does not change the
                    ' result.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            ' A segment count of n enables ranges 1 to n, tested as > 0 through > 9. There is no
            ' branch past the tenth range, so a count above 10 still copies only ten ranges, and a
            ' count of 0 or less copies none.
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 1) Then
                ' Range 2 is bounded only by its own start and length and does not continue from
                ' where range 1 ended, so ranges may sit anywhere and need not ascend. With range
                ' 1 at 0 length 4 and range 2 at 40 length 2, addresses 0 to 3 and 40 to 41 are
                ' copied, while 4 to 39 keep whatever the caller's array already held.
                For j = ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange2_length_1to4 - 1)
                    ' Addresses outside every enabled range are never written, so WriteReg keeps
                    ' its previous contents there; the working array is not cleared before
                    ' copying.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            ' A range's start and length are read only after its count test passes. The fields of
            ' ranges beyond the count are never touched, so their values do not matter.
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 2) Then
                ' The For bounds are evaluated once on entry, so each range's start and length are
                ' read a single time. With start 200 and length 1 the upper bound is 200, and
                ' exactly one address is copied.
                For j = ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange3_length_1to4 - 1)
                    ' An address past the end of WriteReg, or past the second dimension of
                    ' WriteReg_g, raises IndexOutOfRangeException. Ranges handled before it are
                    ' already copied, so the caller's array is left partly updated.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            ' The tests are separate If blocks, not ElseIf, so a count of 4 passes the tests for >
            ' 0 through > 3 and runs four loops, one per range.
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 3) Then
                ' A negative length also leaves the loop empty: start 10 and length -3 give an
                ' upper bound of 6, below the start, so nothing is copied for range 4.
                For j = ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange4_length_1to4 - 1)
                    ' i selects the row of WriteReg_g for this call, and the same row is used for
                    ' every range and every register kind, so all copied values come from one
                    ' device.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 4) Then
                ' A negative i passes the i < 4 test, but the first read of a _g array with it
                ' raises IndexOutOfRangeException. At the latest this happens at DigitalInput_g(i,
                ' 0), which runs whatever the counts are.
                For j = ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange5_length_1to4 - 1)
                    ' The value goes from one UInt16 element to another, so no conversion or range
                    ' check is applied to the register value itself.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            ' A count of 6 runs ranges 1 to 6; the tests for ranges 7 to 10 fail and their loops
            ' are skipped entirely.
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 5) Then
                ' CInt turns the computed end address into an Integer to match the Integer loop
                ' variable j.
                For j = ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange6_length_1to4 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            ' The ten holding blocks differ only in which Range fields they read, so a change to
            ' the copy rule has to be repeated in every block, and in the _5 branch, to keep both
            ' device groups consistent.
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 6) Then
                For j = ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange7_length_1to4 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 7) Then
                ' Each For reassigns j from its own start address, so the value j held after the
                ' previous range has no effect on this one.
                For j = ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange8_length_1to4 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 8) Then
                ' Range 9 with start 500 and length 10 runs j from 500 to 509. It runs only when
                ' the count is 9 or more.
                For j = ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange9_length_1to4 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_1to4 > 9) Then
                ' Each upper bound pairs a range's start with the length of that same range;
                ' pairing range 10's start with another range's length would shift the end
                ' address, so the field names in each block must match.
                For j = ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 To CInt(ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange10_length_1to4 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If

            'copy Input Register
            ''--------------------------------
            If (ConFigDevice.InputRegSegmQty_1to4 > 0) Then
                ' Input registers go to ReadReg and holding registers to WriteReg. Each has its
                ' own segment count and ranges, so one can be empty while the other is filled.
                For j = ConFigDevice.InputRegAddrRange1_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange1_startAddr_1to4 + ConFigDevice.InputRegAddrRange1_length_1to4 - 1)
                    ' The input-register copy starts only after all ten holding blocks, so an
                    ' exception in a holding range leaves every ReadReg element untouched by this
                    ' call.
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            ' InputRegSegmQty_1to4 alone decides how many input ranges run; the holding count has
            ' no effect here. With an input count of 2 and a holding count of 5, two input ranges
            ' and five holding ranges are copied.
            If (ConFigDevice.InputRegSegmQty_1to4 > 1) Then
                ' ReadReg must hold one more element than the largest end address among the
                ' enabled input ranges. Ranges ending at 49 and 99 need at least 100 elements, and
                ' ReadReg_g's second dimension needs the same.
                For j = ConFigDevice.InputRegAddrRange2_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange2_startAddr_1to4 + ConFigDevice.InputRegAddrRange2_length_1to4 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 2) Then
                For j = ConFigDevice.InputRegAddrRange3_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange3_startAddr_1to4 + ConFigDevice.InputRegAddrRange3_length_1to4 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 3) Then
                ' Input and holding ranges use separate fields, so one address may appear in both.
                ' ReadReg(j) and WriteReg(j) then each receive the value from their own global
                ' array.
                For j = ConFigDevice.InputRegAddrRange4_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange4_startAddr_1to4 + ConFigDevice.InputRegAddrRange4_length_1to4 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 4) Then
                For j = ConFigDevice.InputRegAddrRange5_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange5_startAddr_1to4 + ConFigDevice.InputRegAddrRange5_length_1to4 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 5) Then
                For j = ConFigDevice.InputRegAddrRange6_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange6_startAddr_1to4 + ConFigDevice.InputRegAddrRange6_length_1to4 - 1)
                    ' Range 6 with start 30 and length 5 copies ReadReg(30) through ReadReg(34)
                    ' from row i of ReadReg_g.
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 6) Then
                For j = ConFigDevice.InputRegAddrRange7_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange7_startAddr_1to4 + ConFigDevice.InputRegAddrRange7_length_1to4 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 7) Then
                For j = ConFigDevice.InputRegAddrRange8_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange8_startAddr_1to4 + ConFigDevice.InputRegAddrRange8_length_1to4 - 1)
                    ' Input range 8 is copied only with an input count of 8 or more, however many
                    ' holding ranges ran above.
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 8) Then
                For j = ConFigDevice.InputRegAddrRange9_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange9_startAddr_1to4 + ConFigDevice.InputRegAddrRange9_length_1to4 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_1to4 > 9) Then
                For j = ConFigDevice.InputRegAddrRange10_startAddr_1to4 To CInt(ConFigDevice.InputRegAddrRange10_startAddr_1to4 + ConFigDevice.InputRegAddrRange10_length_1to4 - 1)
                    ' After this tenth input range the input copy is finished, and coils follow
                    ' under their own count.
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If

            'copy Coil Registers
            '-----------------------------
            If (ConFigDevice.CoilRegSegmQty_1to4 > 0) Then
                ' Coils and discrete inputs are Boolean arrays, but they follow the same count and
                ' inclusive-range rules as the registers.
                For j = ConFigDevice.CoilRegAddrRange1_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange1_startAddr_1to4 + ConFigDevice.CoilRegAddrRange1_length_1to4 - 1)
                    ' CoilReg is a Boolean array, and each element receives the flag stored for
                    ' device i at the same address.
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            ' Coil ranges are counted by CoilRegSegmQty_1to4, apart from the register counts, so a
            ' group can have coils configured and no discrete inputs, or the reverse.
            If (ConFigDevice.CoilRegSegmQty_1to4 > 1) Then
                For j = ConFigDevice.CoilRegAddrRange2_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange2_startAddr_1to4 + ConFigDevice.CoilRegAddrRange2_length_1to4 - 1)
                    ' CoilReg needs at least end + 1 elements for the highest enabled coil range.
                    ' One coil range at 16 with length 16 covers addresses 16 to 31 and needs 32
                    ' elements.
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 2) Then
                For j = ConFigDevice.CoilRegAddrRange3_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange3_startAddr_1to4 + ConFigDevice.CoilRegAddrRange3_length_1to4 - 1)
                    ' A coil range of length 1 copies a single flag; start 5 gives an upper bound
                    ' of 5.
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 3) Then
                For j = ConFigDevice.CoilRegAddrRange4_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange4_startAddr_1to4 + ConFigDevice.CoilRegAddrRange4_length_1to4 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 4) Then
                For j = ConFigDevice.CoilRegAddrRange5_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange5_startAddr_1to4 + ConFigDevice.CoilRegAddrRange5_length_1to4 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 5) Then
                For j = ConFigDevice.CoilRegAddrRange6_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange6_startAddr_1to4 + ConFigDevice.CoilRegAddrRange6_length_1to4 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 6) Then
                For j = ConFigDevice.CoilRegAddrRange7_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange7_startAddr_1to4 + ConFigDevice.CoilRegAddrRange7_length_1to4 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 7) Then
                For j = ConFigDevice.CoilRegAddrRange8_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange8_startAddr_1to4 + ConFigDevice.CoilRegAddrRange8_length_1to4 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 8) Then
                For j = ConFigDevice.CoilRegAddrRange9_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange9_startAddr_1to4 + ConFigDevice.CoilRegAddrRange9_length_1to4 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_1to4 > 9) Then
                For j = ConFigDevice.CoilRegAddrRange10_startAddr_1to4 To CInt(ConFigDevice.CoilRegAddrRange10_startAddr_1to4 + ConFigDevice.CoilRegAddrRange10_length_1to4 - 1)
                    ' Coil range 10 runs only when CoilRegSegmQty_1to4 is 10 or more, and discrete
                    ' inputs follow after it.
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If

            'copy Discrete input registers
            '-----------------------------------------
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 0) Then
                ' Discrete inputs are copied last in the _1to4 branch, after coils, so an
                ' exception in a coil range leaves DiscreteReg unchanged by this call.
                For j = ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange1_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 1) Then
                For j = ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange2_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 2) Then
                For j = ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange3_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 3) Then
                For j = ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange4_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 4) Then
                For j = ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange5_length_1to4 - 1)
                    ' DiscreteReg_g is read from the same row i as every other copy in this
                    ' branch.
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 5) Then
                For j = ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange6_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 6) Then
                For j = ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange7_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 7) Then
                For j = ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange8_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 8) Then
                For j = ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange9_length_1to4 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_1to4 > 9) Then
                For j = ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 To CInt(ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange10_length_1to4 - 1)
                    ' The _1to4 branch ends after this tenth discrete range. Control then skips
                    ' the whole _5 branch and continues with the fixed-size copies below.
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If

        Else
            '5to54
            'copy Holding Register

            If (ConFigDevice.HoldingRegSegmQty_5 > 0) Then
                ' From here the _5 fields apply. They are separate from the _1to4 fields, so
                ' changing one group's ranges leaves the other group's copy unchanged.
                For j = ConFigDevice.HoldingRegAddrRange1_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange1_startAddr_5 + ConFigDevice.HoldingRegAddrRange1_length_5 - 1)
                    ' Devices with i of 4 or more read from row i of each _g array, so their
                    ' values stay separate even though their address layout is shared. For i = 4
                    ' and i = 9 the same ranges are copied, from rows 4 and 9.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 1) Then
                ' The same count rule holds here: a HoldingRegSegmQty_5 of 3 runs ranges 1 to 3 of
                ' this group.
                For j = ConFigDevice.HoldingRegAddrRange2_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange2_startAddr_5 + ConFigDevice.HoldingRegAddrRange2_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 2) Then
                For j = ConFigDevice.HoldingRegAddrRange3_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange3_startAddr_5 + ConFigDevice.HoldingRegAddrRange3_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 3) Then
                For j = ConFigDevice.HoldingRegAddrRange4_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange4_startAddr_5 + ConFigDevice.HoldingRegAddrRange4_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 4) Then
                For j = ConFigDevice.HoldingRegAddrRange5_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange5_startAddr_5 + ConFigDevice.HoldingRegAddrRange5_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 5) Then
                For j = ConFigDevice.HoldingRegAddrRange6_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange6_startAddr_5 + ConFigDevice.HoldingRegAddrRange6_length_5 - 1)
                    ' Range 6 of this group uses the _5 start and length only, so it can lie at
                    ' other addresses than range 6 of the first four devices.
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 6) Then
                For j = ConFigDevice.HoldingRegAddrRange7_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange7_startAddr_5 + ConFigDevice.HoldingRegAddrRange7_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 7) Then
                For j = ConFigDevice.HoldingRegAddrRange8_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange8_startAddr_5 + ConFigDevice.HoldingRegAddrRange8_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 8) Then
                For j = ConFigDevice.HoldingRegAddrRange9_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange9_startAddr_5 + ConFigDevice.HoldingRegAddrRange9_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.HoldingRegSegmQty_5 > 9) Then
                ' This is the last holding range for this group, and input ranges follow only
                ' after all ten holding tests.
                For j = ConFigDevice.HoldingRegAddrRange10_startAddr_5 To CInt(ConFigDevice.HoldingRegAddrRange10_startAddr_5 + ConFigDevice.HoldingRegAddrRange10_length_5 - 1)
                    WriteReg(j) = WriteReg_g(i, j)
                Next
            End If

            'copy Input Register
            If (ConFigDevice.InputRegSegmQty_5 > 0) Then
                ' Input ranges for devices 4 and up come from the _5 fields, so an input range set
                ' for the first four devices never applies here.
                For j = ConFigDevice.InputRegAddrRange1_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange1_startAddr_5 + ConFigDevice.InputRegAddrRange1_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 1) Then
                For j = ConFigDevice.InputRegAddrRange2_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange2_startAddr_5 + ConFigDevice.InputRegAddrRange2_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 2) Then
                For j = ConFigDevice.InputRegAddrRange3_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange3_startAddr_5 + ConFigDevice.InputRegAddrRange3_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 3) Then
                For j = ConFigDevice.InputRegAddrRange4_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange4_startAddr_5 + ConFigDevice.InputRegAddrRange4_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 4) Then
                For j = ConFigDevice.InputRegAddrRange5_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange5_startAddr_5 + ConFigDevice.InputRegAddrRange5_length_5 - 1)
                    ' The _5 input ranges use the same start + length - 1 rule. Start 0 with
                    ' length 125 copies addresses 0 to 124.
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 5) Then
                For j = ConFigDevice.InputRegAddrRange6_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange6_startAddr_5 + ConFigDevice.InputRegAddrRange6_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 6) Then
                For j = ConFigDevice.InputRegAddrRange7_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange7_startAddr_5 + ConFigDevice.InputRegAddrRange7_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 7) Then
                For j = ConFigDevice.InputRegAddrRange8_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange8_startAddr_5 + ConFigDevice.InputRegAddrRange8_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 8) Then
                For j = ConFigDevice.InputRegAddrRange9_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange9_startAddr_5 + ConFigDevice.InputRegAddrRange9_length_5 - 1)
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If
            If (ConFigDevice.InputRegSegmQty_5 > 9) Then
                For j = ConFigDevice.InputRegAddrRange10_startAddr_5 To CInt(ConFigDevice.InputRegAddrRange10_startAddr_5 + ConFigDevice.InputRegAddrRange10_length_5 - 1)
                    ' An exception in any input range above stops the method before coils and
                    ' discrete inputs are copied, so those arrays stay as the caller passed them.
                    ReadReg(j) = ReadReg_g(i, j)
                Next
            End If

            'copy Coil Registers
            If (ConFigDevice.CoilRegSegmQty_5 > 0) Then
                ' Coil ranges for this group use CoilRegSegmQty_5 and their own ten start and
                ' length pairs.
                For j = ConFigDevice.CoilRegAddrRange1_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange1_startAddr_5 + ConFigDevice.CoilRegAddrRange1_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 1) Then
                For j = ConFigDevice.CoilRegAddrRange2_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange2_startAddr_5 + ConFigDevice.CoilRegAddrRange2_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 2) Then
                For j = ConFigDevice.CoilRegAddrRange3_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange3_startAddr_5 + ConFigDevice.CoilRegAddrRange3_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 3) Then
                For j = ConFigDevice.CoilRegAddrRange4_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange4_startAddr_5 + ConFigDevice.CoilRegAddrRange4_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 4) Then
                For j = ConFigDevice.CoilRegAddrRange5_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange5_startAddr_5 + ConFigDevice.CoilRegAddrRange5_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 5) Then
                For j = ConFigDevice.CoilRegAddrRange6_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange6_startAddr_5 + ConFigDevice.CoilRegAddrRange6_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 6) Then
                For j = ConFigDevice.CoilRegAddrRange7_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange7_startAddr_5 + ConFigDevice.CoilRegAddrRange7_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 7) Then
                For j = ConFigDevice.CoilRegAddrRange8_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange8_startAddr_5 + ConFigDevice.CoilRegAddrRange8_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 8) Then
                For j = ConFigDevice.CoilRegAddrRange9_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange9_startAddr_5 + ConFigDevice.CoilRegAddrRange9_length_5 - 1)
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If
            If (ConFigDevice.CoilRegSegmQty_5 > 9) Then
                For j = ConFigDevice.CoilRegAddrRange10_startAddr_5 To CInt(ConFigDevice.CoilRegAddrRange10_startAddr_5 + ConFigDevice.CoilRegAddrRange10_length_5 - 1)
                    ' Coil range 10 of this group runs only with a count of 10 or more, and
                    ' discrete inputs follow after it.
                    CoilReg(j) = CoilReg_g(i, j)
                Next
            End If

            'copy Discrete input registers
            '-----------------------------------------
            If (ConFigDevice.DiscreteRegSegmQty_5 > 0) Then
                ' Discrete inputs close the _5 branch. After this block both branches join, so the
                ' code below runs for every i.
                For j = ConFigDevice.DiscreteRegAddrRange1_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange1_startAddr_5 + ConFigDevice.DiscreteRegAddrRange1_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 1) Then
                For j = ConFigDevice.DiscreteRegAddrRange2_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange2_startAddr_5 + ConFigDevice.DiscreteRegAddrRange2_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 2) Then
                For j = ConFigDevice.DiscreteRegAddrRange3_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange3_startAddr_5 + ConFigDevice.DiscreteRegAddrRange3_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 3) Then
                For j = ConFigDevice.DiscreteRegAddrRange4_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange4_startAddr_5 + ConFigDevice.DiscreteRegAddrRange4_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 4) Then
                For j = ConFigDevice.DiscreteRegAddrRange5_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange5_startAddr_5 + ConFigDevice.DiscreteRegAddrRange5_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 5) Then
                For j = ConFigDevice.DiscreteRegAddrRange6_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange6_startAddr_5 + ConFigDevice.DiscreteRegAddrRange6_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 6) Then
                For j = ConFigDevice.DiscreteRegAddrRange7_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange7_startAddr_5 + ConFigDevice.DiscreteRegAddrRange7_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 7) Then
                For j = ConFigDevice.DiscreteRegAddrRange8_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange8_startAddr_5 + ConFigDevice.DiscreteRegAddrRange8_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 8) Then
                For j = ConFigDevice.DiscreteRegAddrRange9_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange9_startAddr_5 + ConFigDevice.DiscreteRegAddrRange9_length_5 - 1)
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
            If (ConFigDevice.DiscreteRegSegmQty_5 > 9) Then
                For j = ConFigDevice.DiscreteRegAddrRange10_startAddr_5 To CInt(ConFigDevice.DiscreteRegAddrRange10_startAddr_5 + ConFigDevice.DiscreteRegAddrRange10_length_5 - 1)
                    ' With a DiscreteRegSegmQty_5 of 10 or more this last loop runs; the fixed
                    ' copies that follow happen whatever the counts are.
                    DiscreteReg(j) = DiscreteReg_g(i, j)
                Next
            End If
        End If

        'copy global digital input to sub digital input
        'DigitalInput(0 to 3)
        DigitalInput(0) = DigitalInput_g(i, 0)
        ' Exactly four digital inputs, indices 0 to 3, are copied for every device group, whatever
        ' the segment configuration. DigitalInput and the second dimension of DigitalInput_g must
        ' both hold at least four elements.
        DigitalInput(1) = DigitalInput_g(i, 1)
        ' DigitalInput(2) and (3) come from the same row i as (0) and (1). No configuration field
        ' limits these four copies.
        DigitalInput(2) = DigitalInput_g(i, 2)
        DigitalInput(3) = DigitalInput_g(i, 3)


        'copy global Fault/Wwarning input to sub Fault/Warning input
        'FaultInput(0 to 31), WarningInput(0 to 31)
        For j = 0 To 31
            ' Fault and warning values share one loop over 32 fixed indices. Both working arrays
            ' and both global arrays need at least 32 entries in that dimension. If only
            ' WarningInput is too short, FaultInput(j) is already written for that j when the
            ' exception is raised.
            FaultInput(j) = FaultInput_g(i, j)
            ' WarningInput(j) is read from the same row i and index j as the fault flag above, so
            ' fault and warning entry j of one device land at the same index of their two arrays.
            WarningInput(j) = WarningInput_g(i, j)
        Next

        'copy EnableCom (4 com) to sub  EnableCom(1 com)
        EnableCom(0) = EnableCom_g(0)
        ' EnableCom_g is indexed without i, so every device receives the same flags. Five entries,
        ' indices 0 through 4, are copied, so EnableCom and EnableCom_g must each hold at least
        ' five elements.
        EnableCom(1) = EnableCom_g(1)
        ' EnableCom_g has one dimension, so the device index plays no part here; calls for i = 0
        ' and i = 7 copy identical flags.
        EnableCom(2) = EnableCom_g(2)
        EnableCom(3) = EnableCom_g(3)
        ' This is the final step and index 4 is the highest element written. Nothing is returned,
        ' because every result is left in the caller's arrays.
        EnableCom(4) = EnableCom_g(4)

    End Sub

End Class
