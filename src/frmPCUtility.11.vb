' Clears the shared per-device register images and resets their bookkeeping flags, using address
' ranges read from the ConFigDevice configuration. A single method loops over every configured
' device. For each one it raises the COM enable flags and clears the reset flag. It then picks one
' of two field sets by device index and zeroes the configured ranges of four global arrays:
' ReadReg_g and WriteReg_g hold numeric values, and DiscreteReg_g and CoilReg_g hold Booleans.
' ConFigDevice must already hold the device count, segment counts, starts and lengths, and the
' arrays must be dimensioned to cover those addresses before the method is called.
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form


#Region "Functions"


    ''' <summary>
    ''' Walks device indices 0 through ConFigDevice.DeviceQty - 1. If the quantity is zero or
    ''' negative, the body never runs and nothing changes. Only the address ranges listed in the
    ''' configuration are cleared, so register slots outside every configured range keep their
    ''' previous values. Indices 0 to 3 read the _1to4 fields and every higher index reads the _5
    ''' fields, so all devices in the same group are cleared over identical addresses.
    ''' </summary>
    Private Sub clearAllGlobalReg()
        ''Clear Global Registers (Holding Reg, Input Reg, Discrete Reg, Coil Reg)


        ''---------------------------------------------------------------------------------------
        ''         Clear Holding Register
        ''---------------------------------------------------------------------------------------

        For i As Integer = 0 To ConFigDevice.DeviceQty - 1

            ''-------------------------------------------------------------
            ''2020/02/20
            ''Confirm Edit Config Devices, Config Devices need Disable Automatically COM Ports...
            ''------------------------------------------------------------ 
            EnableCom_Modified(i) = True
            ' Both COM flags are forced True for each device index in the loop, whatever they held
            ' before. After the method, every configured device is marked enabled and modified.
            ' EnableCom_Modified and EnableCom_g must each have at least DeviceQty entries;
            ' otherwise this assignment raises IndexOutOfRangeException before any register is
            ' cleared.
            EnableCom_g(i) = True

            ''-------------------------------------------------------------
            ''2016/10/14
            ''Confirm Reset Device, after Reset Device, immediately new data become valid
            ''------------------------------------------------------------ 
            Reset_Device_g(i) = False


            ''------------------------------------------------------------------------
            ''Thermo 16 Station         
            ''------------------------------------------------------------------------
            If (i < 4) Then

                ''-----------------------------------------------------------------------
                ''Step 1:  Set State of each segment to "Modified" 
                ''----------------------------------------------------------------------- 
                ReDim ReadReg_Modified(i)(ConFigDevice.InputRegSegmQty_1to4)
                ' The ReDim above has no Preserve, so it discards the device's old flag array and
                ' builds a new one of InputRegSegmQty_1to4 + 1 elements, all False. Visual Basic
                ' treats the given number as the upper bound, not the length. This loop sets only
                ' indices 0 to qty - 1, so the top slot stays False. Example: a qty of 3 gives
                ' indices 0..3, where 0, 1 and 2 become True and 3 stays False.
                For l As Integer = 0 To ConFigDevice.InputRegSegmQty_1to4 - 1
                    ' Each True entry flags one input-register segment of this device as modified.
                    ' Earlier values cannot survive, because the array was just recreated.
                    ReadReg_Modified(i)(l) = True
                Next
                ' The discrete-segment flags are rebuilt the same way from
                ' DiscreteRegSegmQty_1to4. With a quantity of 0, the array still gets one element,
                ' and it stays False because the loop below runs from 0 to -1 and never executes.
                ReDim DiscreteReg_Modified(i)(ConFigDevice.DiscreteRegSegmQty_1to4)
                For l As Integer = 0 To ConFigDevice.DiscreteRegSegmQty_1to4 - 1
                    ' Only the input and discrete flag arrays are rebuilt in this step. Holding
                    ' and coil registers have no modified-flag array touched anywhere in this
                    ' method.
                    DiscreteReg_Modified(i)(l) = True
                Next

                ''----------------------------------------------------------------------
                ''Step 2:   clear input registers
                ''---------------------------------------------------------------------
                If ConFigDevice.InputRegSegmQty_1to4 >= 1 Then
                    ' Segments are cumulative. Each block tests >= its own number, so a count of N
                    ' clears ranges 1 through N. A count of 0 or less clears nothing, and a count
                    ' above 10 still clears only ten ranges because no block exists past the
                    ' tenth. Each range runs from start to start + length - 1: start 100 with
                    ' length 8 zeroes addresses 100 through 107, and length 0 runs no iterations.
                    For j As Integer = ConFigDevice.InputRegAddrRange1_startAddr_1to4 To ConFigDevice.InputRegAddrRange1_startAddr_1to4 + ConFigDevice.InputRegAddrRange1_length_1to4 - 1
                        ' ReadReg_g is indexed by device and by absolute register address, not by
                        ' the offset inside the segment. An address beyond the array's
                        ' second-dimension bound raises IndexOutOfRangeException. That exception
                        ' stops the clear part way and leaves the remaining ranges and devices
                        ' unchanged.
                        ReadReg_g(i, j) = 0
                    Next
                End If
                ' Range 2 is reached only when at least two input segments are configured. Ranges
                ' are not checked against each other, so an address that appears in two ranges is
                ' simply zeroed twice.
                If ConFigDevice.InputRegSegmQty_1to4 >= 2 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange2_startAddr_1to4 To ConFigDevice.InputRegAddrRange2_startAddr_1to4 + ConFigDevice.InputRegAddrRange2_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 3 Then
                    ' With a count of exactly 3, this is the last input range cleared. Blocks 4 to
                    ' 10 are skipped even if their start and length fields hold nonzero values.
                    For j As Integer = ConFigDevice.InputRegAddrRange3_startAddr_1to4 To ConFigDevice.InputRegAddrRange3_startAddr_1to4 + ConFigDevice.InputRegAddrRange3_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 4 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange4_startAddr_1to4 To ConFigDevice.InputRegAddrRange4_startAddr_1to4 + ConFigDevice.InputRegAddrRange4_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 5 Then
                    ' Start and length fields are read fresh on each call, so a change to
                    ' ConFigDevice takes effect on the next clear without any other step.
                    For j As Integer = ConFigDevice.InputRegAddrRange5_startAddr_1to4 To ConFigDevice.InputRegAddrRange5_startAddr_1to4 + ConFigDevice.InputRegAddrRange5_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 6 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange6_startAddr_1to4 To ConFigDevice.InputRegAddrRange6_startAddr_1to4 + ConFigDevice.InputRegAddrRange6_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 7 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange7_startAddr_1to4 To ConFigDevice.InputRegAddrRange7_startAddr_1to4 + ConFigDevice.InputRegAddrRange7_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 8 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange8_startAddr_1to4 To ConFigDevice.InputRegAddrRange8_startAddr_1to4 + ConFigDevice.InputRegAddrRange8_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 9 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange9_startAddr_1to4 To ConFigDevice.InputRegAddrRange9_startAddr_1to4 + ConFigDevice.InputRegAddrRange9_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_1to4 >= 10 Then
                    ' This is the last input block for devices 0 to 3. A count of 12 here behaves
                    ' exactly like a count of 10.
                    For j As Integer = ConFigDevice.InputRegAddrRange10_startAddr_1to4 To ConFigDevice.InputRegAddrRange10_startAddr_1to4 + ConFigDevice.InputRegAddrRange10_length_1to4 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If

                ''----------------------------------------------------------------------
                ''Step 3:   clear holding registers
                ''---------------------------------------------------------------------
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 1 Then
                    ' Holding registers are stored in WriteReg_g, a separate array from the input
                    ' image. The same address number can therefore exist in both arrays, and each
                    ' is cleared only by its own range list. HoldingRegSegmQty_1to4 follows the
                    ' same cumulative rule: a count of 2 clears ranges 1 and 2 and nothing else.
                    For j As Integer = ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange1_length_1to4 - 1
                        ' Clearing writes 0 rather than removing entries. Any code reading
                        ' WriteReg_g afterwards sees zeros across the configured holding ranges of
                        ' devices 0 to 3.
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 2 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange2_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 3 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange3_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 4 Then
                    ' Each holding block is independent of the input blocks above. A device can
                    ' have, for example, four input segments and one holding segment, and each
                    ' list is cleared to its own count.
                    For j As Integer = ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange4_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 5 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange5_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 6 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange6_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 7 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange7_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 8 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange8_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 9 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange9_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_1to4 >= 10 Then
                    ' The final holding block is reached only for a count of 10 or more.
                    For j As Integer = ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 To ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange10_length_1to4 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If

                ''----------------------------------------------------------------------
                ''Step 4:   clear discrete registers
                ''---------------------------------------------------------------------
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 1 Then
                    ' Discrete and coil images are Boolean arrays, so clearing sets False instead
                    ' of 0. The address arithmetic is the same: start 0 with length 16 clears
                    ' addresses 0 through 15 of this device's row.
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange1_length_1to4 - 1
                        ' Any discrete address outside the configured ranges keeps its old True or
                        ' False value, because only the listed spans are visited.
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 2 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange2_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 3 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange3_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 4 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange4_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 5 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange5_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 6 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange6_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 7 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange7_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 8 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange8_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 9 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange9_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_1to4 >= 10 Then
                    ' This is the last discrete block. The flag array rebuilt in Step 1 is sized
                    ' from the same DiscreteRegSegmQty_1to4 count used in this step.
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 To ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4 + ConFigDevice.DiscreteRegAddrRange10_length_1to4 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If

                ''----------------------------------------------------------------------
                ''Step 5:   clear coil registers
                ''----------------------------------------------------------------------
                If ConFigDevice.CoilRegSegmQty_1to4 >= 1 Then
                    ' Coil ranges follow the same cumulative >= pattern using CoilRegSegmQty_1to4.
                    ' Every device from 0 to 3 reads these shared fields, so changing one coil
                    ' range changes what is cleared for all four devices.
                    For j As Integer = ConFigDevice.CoilRegAddrRange1_startAddr_1to4 To ConFigDevice.CoilRegAddrRange1_startAddr_1to4 + ConFigDevice.CoilRegAddrRange1_length_1to4 - 1
                        ' CoilReg_g is indexed by device and absolute coil address, like the other
                        ' images. Out-of-bound addresses throw here, as they do for the input
                        ' array.
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 2 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange2_startAddr_1to4 To ConFigDevice.CoilRegAddrRange2_startAddr_1to4 + ConFigDevice.CoilRegAddrRange2_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 3 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange3_startAddr_1to4 To ConFigDevice.CoilRegAddrRange3_startAddr_1to4 + ConFigDevice.CoilRegAddrRange3_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 4 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange4_startAddr_1to4 To ConFigDevice.CoilRegAddrRange4_startAddr_1to4 + ConFigDevice.CoilRegAddrRange4_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 5 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange5_startAddr_1to4 To ConFigDevice.CoilRegAddrRange5_startAddr_1to4 + ConFigDevice.CoilRegAddrRange5_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 6 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange6_startAddr_1to4 To ConFigDevice.CoilRegAddrRange6_startAddr_1to4 + ConFigDevice.CoilRegAddrRange6_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 7 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange7_startAddr_1to4 To ConFigDevice.CoilRegAddrRange7_startAddr_1to4 + ConFigDevice.CoilRegAddrRange7_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 8 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange8_startAddr_1to4 To ConFigDevice.CoilRegAddrRange8_startAddr_1to4 + ConFigDevice.CoilRegAddrRange8_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 9 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange9_startAddr_1to4 To ConFigDevice.CoilRegAddrRange9_startAddr_1to4 + ConFigDevice.CoilRegAddrRange9_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_1to4 >= 10 Then
                    ' The tenth coil block ends the branch for devices 0 to 3. Nothing after it
                    ' applies to those indices apart from advancing to the next device.
                    For j As Integer = ConFigDevice.CoilRegAddrRange10_startAddr_1to4 To ConFigDevice.CoilRegAddrRange10_startAddr_1to4 + ConFigDevice.CoilRegAddrRange10_length_1to4 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If

                ''------------------------------------------------------------------------
                ''Thermo 5 station         
                ''------------------------------------------------------------------------
            Else

                ''-----------------------------------------------------------------------
                ''Step 1:  Set State of each segment to "Modified" 
                ''----------------------------------------------------------------------- 
                ReDim ReadReg_Modified(i)(ConFigDevice.InputRegSegmQty_5)
                ' This is the branch for device indices 4 and above, using the _5 fields. The
                ' ReDim again gives InputRegSegmQty_5 + 1 False elements, and this loop sets only
                ' 0 to qty - 1 to True. Example: a qty of 2 yields indices 0, 1 and 2, with the
                ' first two True and the last False.
                For l As Integer = 0 To ConFigDevice.InputRegSegmQty_5 - 1
                    ReadReg_Modified(i)(l) = True
                Next
                ' The discrete flag array for this device is recreated from DiscreteRegSegmQty_5,
                ' so flags from any earlier call are lost before the loop sets the new ones.
                ReDim DiscreteReg_Modified(i)(ConFigDevice.DiscreteRegSegmQty_5)
                For l As Integer = 0 To ConFigDevice.DiscreteRegSegmQty_5 - 1
                    DiscreteReg_Modified(i)(l) = True
                Next

                ''----------------------------------------------------------------------
                ''Step 2:   clear input registers
                ''---------------------------------------------------------------------
                If ConFigDevice.InputRegSegmQty_5 >= 1 Then
                    ' All devices from index 4 upward share the _5 field set. With DeviceQty 7,
                    ' devices 4, 5 and 6 are cleared over identical input addresses in their own
                    ' rows of ReadReg_g. The cumulative rule is unchanged: a count of N clears
                    ' ranges 1 through N, capped at 10.
                    For j As Integer = ConFigDevice.InputRegAddrRange1_startAddr_5 To ConFigDevice.InputRegAddrRange1_startAddr_5 + ConFigDevice.InputRegAddrRange1_length_5 - 1
                        ' As in the other branch, the address is absolute. A _5 range starting at
                        ' 200 with length 4 zeroes ReadReg_g(i, 200) through ReadReg_g(i, 203).
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 2 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange2_startAddr_5 To ConFigDevice.InputRegAddrRange2_startAddr_5 + ConFigDevice.InputRegAddrRange2_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 3 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange3_startAddr_5 To ConFigDevice.InputRegAddrRange3_startAddr_5 + ConFigDevice.InputRegAddrRange3_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 4 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange4_startAddr_5 To ConFigDevice.InputRegAddrRange4_startAddr_5 + ConFigDevice.InputRegAddrRange4_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 5 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange5_startAddr_5 To ConFigDevice.InputRegAddrRange5_startAddr_5 + ConFigDevice.InputRegAddrRange5_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 6 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange6_startAddr_5 To ConFigDevice.InputRegAddrRange6_startAddr_5 + ConFigDevice.InputRegAddrRange6_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 7 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange7_startAddr_5 To ConFigDevice.InputRegAddrRange7_startAddr_5 + ConFigDevice.InputRegAddrRange7_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 8 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange8_startAddr_5 To ConFigDevice.InputRegAddrRange8_startAddr_5 + ConFigDevice.InputRegAddrRange8_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 9 Then
                    For j As Integer = ConFigDevice.InputRegAddrRange9_startAddr_5 To ConFigDevice.InputRegAddrRange9_startAddr_5 + ConFigDevice.InputRegAddrRange9_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.InputRegSegmQty_5 >= 10 Then
                    ' This is the final input block for this group. Any count above 10 adds
                    ' nothing beyond it.
                    For j As Integer = ConFigDevice.InputRegAddrRange10_startAddr_5 To ConFigDevice.InputRegAddrRange10_startAddr_5 + ConFigDevice.InputRegAddrRange10_length_5 - 1
                        ReadReg_g(i, j) = 0
                    Next
                End If
                ''----------------------------------------------------------------------
                ''Step 3:   clear holding registers
                ''---------------------------------------------------------------------
                If ConFigDevice.HoldingRegSegmQty_5 >= 1 Then
                    ' Holding ranges for devices 4 and above come from the _5 fields and clear
                    ' WriteReg_g to 0. A HoldingRegSegmQty_5 of 0 skips every block below.
                    For j As Integer = ConFigDevice.HoldingRegAddrRange1_startAddr_5 To ConFigDevice.HoldingRegAddrRange1_startAddr_5 + ConFigDevice.HoldingRegAddrRange1_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 2 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange2_startAddr_5 To ConFigDevice.HoldingRegAddrRange2_startAddr_5 + ConFigDevice.HoldingRegAddrRange2_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 3 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange3_startAddr_5 To ConFigDevice.HoldingRegAddrRange3_startAddr_5 + ConFigDevice.HoldingRegAddrRange3_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 4 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange4_startAddr_5 To ConFigDevice.HoldingRegAddrRange4_startAddr_5 + ConFigDevice.HoldingRegAddrRange4_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 5 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange5_startAddr_5 To ConFigDevice.HoldingRegAddrRange5_startAddr_5 + ConFigDevice.HoldingRegAddrRange5_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 6 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange6_startAddr_5 To ConFigDevice.HoldingRegAddrRange6_startAddr_5 + ConFigDevice.HoldingRegAddrRange6_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 7 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange7_startAddr_5 To ConFigDevice.HoldingRegAddrRange7_startAddr_5 + ConFigDevice.HoldingRegAddrRange7_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 8 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange8_startAddr_5 To ConFigDevice.HoldingRegAddrRange8_startAddr_5 + ConFigDevice.HoldingRegAddrRange8_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 9 Then
                    For j As Integer = ConFigDevice.HoldingRegAddrRange9_startAddr_5 To ConFigDevice.HoldingRegAddrRange9_startAddr_5 + ConFigDevice.HoldingRegAddrRange9_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If
                If ConFigDevice.HoldingRegSegmQty_5 >= 10 Then
                    ' The tenth holding block, reached only for a count of 10 or more.
                    For j As Integer = ConFigDevice.HoldingRegAddrRange10_startAddr_5 To ConFigDevice.HoldingRegAddrRange10_startAddr_5 + ConFigDevice.HoldingRegAddrRange10_length_5 - 1
                        WriteReg_g(i, j) = 0
                    Next
                End If

                ''----------------------------------------------------------------------
                ''Step 4:   clear discrete registers
                ''---------------------------------------------------------------------
                If ConFigDevice.DiscreteRegSegmQty_5 >= 1 Then
                    ' Discrete ranges from the _5 fields set DiscreteReg_g to False. The count
                    ' used here matches the one used to size the flag array at the top of this
                    ' branch.
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange1_startAddr_5 To ConFigDevice.DiscreteRegAddrRange1_startAddr_5 + ConFigDevice.DiscreteRegAddrRange1_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 2 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange2_startAddr_5 To ConFigDevice.DiscreteRegAddrRange2_startAddr_5 + ConFigDevice.DiscreteRegAddrRange2_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 3 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange3_startAddr_5 To ConFigDevice.DiscreteRegAddrRange3_startAddr_5 + ConFigDevice.DiscreteRegAddrRange3_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 4 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange4_startAddr_5 To ConFigDevice.DiscreteRegAddrRange4_startAddr_5 + ConFigDevice.DiscreteRegAddrRange4_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 5 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange5_startAddr_5 To ConFigDevice.DiscreteRegAddrRange5_startAddr_5 + ConFigDevice.DiscreteRegAddrRange5_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 6 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange6_startAddr_5 To ConFigDevice.DiscreteRegAddrRange6_startAddr_5 + ConFigDevice.DiscreteRegAddrRange6_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 7 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange7_startAddr_5 To ConFigDevice.DiscreteRegAddrRange7_startAddr_5 + ConFigDevice.DiscreteRegAddrRange7_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 8 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange8_startAddr_5 To ConFigDevice.DiscreteRegAddrRange8_startAddr_5 + ConFigDevice.DiscreteRegAddrRange8_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 9 Then
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange9_startAddr_5 To ConFigDevice.DiscreteRegAddrRange9_startAddr_5 + ConFigDevice.DiscreteRegAddrRange9_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.DiscreteRegSegmQty_5 >= 10 Then
                    ' The last discrete block for this group.
                    For j As Integer = ConFigDevice.DiscreteRegAddrRange10_startAddr_5 To ConFigDevice.DiscreteRegAddrRange10_startAddr_5 + ConFigDevice.DiscreteRegAddrRange10_length_5 - 1
                        DiscreteReg_g(i, j) = False
                    Next
                End If

                ''----------------------------------------------------------------------
                ''Step 5:   clear coil registers
                ''----------------------------------------------------------------------
                If ConFigDevice.CoilRegSegmQty_5 >= 1 Then
                    ' Coil ranges from the _5 fields set CoilReg_g to False for this device only.
                    ' Other devices in the group are handled on their own loop iterations with the
                    ' same addresses.
                    For j As Integer = ConFigDevice.CoilRegAddrRange1_startAddr_5 To ConFigDevice.CoilRegAddrRange1_startAddr_5 + ConFigDevice.CoilRegAddrRange1_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 2 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange2_startAddr_5 To ConFigDevice.CoilRegAddrRange2_startAddr_5 + ConFigDevice.CoilRegAddrRange2_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 3 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange3_startAddr_5 To ConFigDevice.CoilRegAddrRange3_startAddr_5 + ConFigDevice.CoilRegAddrRange3_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 4 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange4_startAddr_5 To ConFigDevice.CoilRegAddrRange4_startAddr_5 + ConFigDevice.CoilRegAddrRange4_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 5 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange5_startAddr_5 To ConFigDevice.CoilRegAddrRange5_startAddr_5 + ConFigDevice.CoilRegAddrRange5_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 6 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange6_startAddr_5 To ConFigDevice.CoilRegAddrRange6_startAddr_5 + ConFigDevice.CoilRegAddrRange6_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 7 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange7_startAddr_5 To ConFigDevice.CoilRegAddrRange7_startAddr_5 + ConFigDevice.CoilRegAddrRange7_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 8 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange8_startAddr_5 To ConFigDevice.CoilRegAddrRange8_startAddr_5 + ConFigDevice.CoilRegAddrRange8_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 9 Then
                    For j As Integer = ConFigDevice.CoilRegAddrRange9_startAddr_5 To ConFigDevice.CoilRegAddrRange9_startAddr_5 + ConFigDevice.CoilRegAddrRange9_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If
                If ConFigDevice.CoilRegSegmQty_5 >= 10 Then
                    ' The tenth coil block is the last clearing step for a device. Control then
                    ' returns to the outer loop, so each device is handled completely before the
                    ' next one starts.
                    For j As Integer = ConFigDevice.CoilRegAddrRange10_startAddr_5 To ConFigDevice.CoilRegAddrRange10_startAddr_5 + ConFigDevice.CoilRegAddrRange10_length_5 - 1
                        CoilReg_g(i, j) = False
                    Next
                End If

                ''--------------- end of Else----------------------------------------------
            End If
        Next

    End Sub

#End Region

End Class
