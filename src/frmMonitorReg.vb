Imports System.Text

''' <summary>
''' Monitor window with one tab per device. Each tab shows holding, input, coil and discrete values
''' read from the parent form.
''' </summary>
Public Class frmMonitorReg

    ''' <summary>
    ''' Read by Timer1_Tick; when True, the address tables are rebuilt before the next redraw.
    ''' </summary>
    Public Shared changed As Boolean = False
   
    ''' <summary>
    ''' Parent form that supplies ConFigDevice and the live value arrays read on each tick.
    ''' </summary>
    Private myParant As frmPCUtility



    ''' <summary>
    ''' The parent form must be given; initialize_me and every tick read it.
    ''' </summary>
    Sub New(ByVal frm As frmPCUtility)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParant = frm

    End Sub


    ''' <summary>
    ''' One builder per device (index 0 to 4), rebuilt on each tick.
    ''' </summary>
    Dim WriteBuildr(4), ReadBuildr(4), CoilBuildr(4), DiscreteBuildr(4) As StringBuilder
    ''' <summary>
    ''' Per device (0 to 4) and segment (0 to 9), the first and last display address, including the
    ''' base added by initialize_me. Up to 10 segments per register type fit.
    ''' </summary>
    Dim WriteStartADR(4, 9), WriteEndADR(4, 9) As UInt32
    ''' <summary>
    ''' Input segments. initialize_me adds 30001/300001, or 40001/400001 when the device's flag bit
    ''' in DeviceCtrlSetting is set. Timer1_Tick tells these apart by digit count and leading digit.
    ''' </summary>
    Dim ReadStartADR(4, 9), ReadEndADR(4, 9) As UInt32
    ''' <summary>
    ''' Coil segments always get an offset of 1, so entries are 1-based coil numbers. Timer1_Tick
    ''' walks them in steps of 32 and reads CoilReg_g one below each number.
    ''' </summary>
    Dim CoilStartADR(4, 9), CoilEndADR(4, 9) As UInt32
    ''' <summary>
    ''' Discrete segments get 10001 or 100001 per segment. Timer1_Tick recognises the same base by
    ''' digit count and subtracts it to index DiscreteReg_g.
    ''' </summary>
    Dim DiscreteStartADR(4, 9), DiscreteEndADR(4, 9) As UInt32


    ''' <summary>
    ''' Redraws every configured device tab from the parent's register arrays. The designer enables
    ''' the timer with a 300 ms interval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        ' Maps device index 0 to 4 onto that device's four boxes, so one loop can fill all tabs.
        Dim WriteReg_rect(4), ReadReg_rect(4), CoilReg_rect(4), DiscreteReg_rect(4) As RichTextBox

        ' These arrays are local and refilled on every tick. Index i is the same tab as index i in
        ' the address tables and in the value arrays of myParant, and i = 4 is device 5, whose
        ' configuration comes from the _5 fields.
        WriteReg_rect(0) = richDevice1WriteReg
        WriteReg_rect(1) = richDevice2WriteReg
        WriteReg_rect(2) = richDevice3WriteReg
        WriteReg_rect(3) = richDevice4WriteReg
        WriteReg_rect(4) = richDevice5WriteReg

        ReadReg_rect(0) = richDevice1ReadReg
        ReadReg_rect(1) = richDevice2ReadReg
        ReadReg_rect(2) = richDevice3ReadReg
        ReadReg_rect(3) = richDevice4ReadReg
        ReadReg_rect(4) = richDevice5ReadReg

        CoilReg_rect(0) = richDevice1CoilReg
        CoilReg_rect(1) = richDevice2CoilReg
        CoilReg_rect(2) = richDevice3CoilReg
        CoilReg_rect(3) = richDevice4CoilReg
        CoilReg_rect(4) = richDevice5CoilReg

        DiscreteReg_rect(0) = richDevice1DiscreteReg
        DiscreteReg_rect(1) = richDevice2DiscreteReg
        DiscreteReg_rect(2) = richDevice3DiscreteReg
        DiscreteReg_rect(3) = richDevice4DiscreteReg
        DiscreteReg_rect(4) = richDevice5DiscreteReg

        ' changed is Shared, so setting it from elsewhere makes the next tick rebuild the address
        ' tables from the configuration. It is cleared first so the rebuild runs once per change.
        If changed = True Then
            ' changed is Shared, so one value serves every instance of this form, and a set flag
            ' is consumed by whichever instance ticks first.
            changed = False
            ' The rebuild finishes before any device is drawn in this tick, so the rows below use
            ' the new start and end addresses. Segment quantities are read live from ConFigDevice
            ' on every tick, but the tables change only here and on Load.
            Call initialize_me()
        End If

        ' Only the first DeviceQty devices are redrawn, and tabs beyond that keep their last text.
        ' DeviceQty must be at most 5, the size of the box and address arrays.
        For i = 0 To myParant.ConFigDevice.DeviceQty - 1

            ' Builders are recreated for each device on every tick, so each refresh replaces the
            ' whole text of each box.
            WriteBuildr(i) = New StringBuilder
            ReadBuildr(i) = New StringBuilder
            CoilBuildr(i) = New StringBuilder
            DiscreteBuildr(i) = New StringBuilder


            ' Header for the 16-bit panels. Each row shows one register in decimal, hex and
            ' 16-digit binary.
            Dim s_temp As String = String.Format("{0,-7}|{1,-5}|{2,-6}|{3,-18}", "Reg Adr", "Dec", "Hex", "Bin Value")

            ' Both 16-bit panels start with the same header line. s_temp is then reused for the
            ' 32-bit header and for every data row, so at any point it holds only the last line
            ' built.
            WriteBuildr(i).AppendLine(s_temp)
            ReadBuildr(i).AppendLine(s_temp)

            ' The 32-bit header is added only when the device has coil or discrete segments.
            ' Otherwise the box shows "N/A" further down.
            s_temp = String.Format("{0,-7}|{1,-50}", "Reg Adr", "D31 ... ... ... D15 ... ... . D0")

            ' Devices 1 to 4 share the _1to4 configuration, and device 5 (i = 4) has its own _5
            ' set. The same split recurs throughout this method and initialize_me.
            If i < 4 Then

                ' The coil header is added only when the device has at least one coil segment. The
                ' same > 0 test decides further down whether the box shows this builder or N/A, so
                ' a header is never built for a box that then shows N/A.
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 0 Then
                    CoilBuildr(i).AppendLine(s_temp)
                End If

                ' The discrete header follows the same rule, using the discrete segment quantity.
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 0 Then
                    DiscreteBuildr(i).AppendLine(s_temp)
                End If


            End If

            ' This is a separate If rather than an Else. With i limited to 0 to 4, exactly one of
            ' the two blocks runs for each device.
            If i = 4 Then

                If myParant.ConFigDevice.CoilRegSegmQty_5 > 0 Then
                    CoilBuildr(i).AppendLine(s_temp)
                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 0 Then
                    DiscreteBuildr(i).AppendLine(s_temp)
                End If

            End If
            
            ' Number of holding segments for this device; 0 leaves the write panel with only the
            ' header.
            Dim write_Reg_Qty As Integer

            ' The holding quantity comes from the same configuration set that initialize_me used
            ' to build WriteStartADR and WriteEndADR. If the quantity grows without a rebuild, the
            ' loop below reaches segments the last rebuild did not set.
            If i < 4 Then
                write_Reg_Qty = myParant.ConFigDevice.HoldingRegSegmQty_1to4
            Else
                write_Reg_Qty = myParant.ConFigDevice.HoldingRegSegmQty_5

            End If

            
            ' Each segment is drawn from its start to its end address inclusive, one row per
            ' register.
            For j = 0 To write_Reg_Qty - 1

                ' The loop variable is UInt32 to match the tables. A segment whose end is below
                ' its start draws no rows: start 5 and length 0 give end 4, stored as 40006 to
                ' 40005, so the loop body does not run.
                For k2 As UInt32 = WriteStartADR(i, j) To WriteEndADR(i, j)

                    ' The digit count of the stored address shows which base initialize_me added.
                    ' Subtracting 40001 or 400001 gives back the zero-based index into WriteReg_g.
                    ' Example: 40001 maps to index 0 and 410001 maps to index 10000.
                    If k2.ToString.Length = 5 Then
                        ' Both address formats are 6 characters before the bar (5 digits plus a
                        ' space, or 6 digits), so 4xxxx and 4xxxxx rows line up from the Dec
                        ' column on. Binary is padded to 16 digits; hex is not padded.
                        s_temp = String.Format("{0:00000} | {1,-5}|{2,-6}|{3,-18}", k2, Convert.ToString(myParant.WriteReg_g(i, k2 - 40001)), _
                                                                                    "0x" & Convert.ToString(myParant.WriteReg_g(i, k2 - 40001), 16), _
                                                                                    "0b" & Convert.ToString(myParant.WriteReg_g(i, k2 - 40001), 2).PadLeft(16, "0"c))

                    Else
                        ' In the six-digit branch the label fills the width by itself, and the
                        ' index is k2 - 400001. Example: 409991 reads WriteReg_g(i, 9990).
                        s_temp = String.Format("{0:000000}| {1,-5}|{2,-6}|{3,-18}", k2, Convert.ToString(myParant.WriteReg_g(i, k2 - 400001)), _
                                                                                    "0x" & Convert.ToString(myParant.WriteReg_g(i, k2 - 400001), 16), _
                                                                                    "0b" & Convert.ToString(myParant.WriteReg_g(i, k2 - 400001), 2).PadLeft(16, "0"c))

                    End If

                    ' Example row: address 40003 holding 300 shows Dec 300, Hex 0x12c (Convert
                    ' gives lower case) and Bin 0b0000000100101100. PadLeft never shortens a
                    ' string, so a binary value longer than 16 digits is printed in full.
                    WriteBuildr(i).AppendLine(s_temp)
                Next
            Next


            ' The input quantity is chosen from the same configuration split as the holding
            ' quantity above.
            Dim read_Reg_Qty As Integer
            If i < 4 Then

                read_Reg_Qty = myParant.ConFigDevice.InputRegSegmQty_1to4

            Else

                read_Reg_Qty = myParant.ConFigDevice.InputRegSegmQty_5

            End If

            
            ' The DeviceCtrlSetting bit is set per device group, not per segment, so all input
            ' rows of one device share the same leading digit. Only the digit count can differ
            ' between segments.
            For j = 0 To read_Reg_Qty - 1

                For k2 As UInt32 = ReadStartADR(i, j) To ReadEndADR(i, j)

                    ' Input addresses can carry either the 3xxxx or the 4xxxx base, so the digit
                    ' count and the leading digit together pick the value to subtract. Example:
                    ' 30005 reads ReadReg_g at index 4, and 40005 also reads index 4.
                    If k2.ToString.Length = 5 Then

                        ' Substring(0, 1) is the leading digit. Any digit other than 4 falls to
                        ' the 30001 branch.
                        If k2.ToString.Substring(0, 1).Equals("4") Then

                            s_temp = String.Format("{0:00000} | {1,-5}|{2,-6}|{3,-18}", k2, Convert.ToString(myParant.ReadReg_g(i, k2 - 40001)), _
                                                                                        "0x" & Convert.ToString(myParant.ReadReg_g(i, k2 - 40001), 16), _
                                                                                        "0b" & Convert.ToString(myParant.ReadReg_g(i, k2 - 40001), 2).PadLeft(16, "0"c))

                        Else

                            ' Example: 30010 reads ReadReg_g(i, 9). The 30001 base is used only
                            ' for ends up to 9998, so five-digit 3xxxx labels stop at 39999.
                            s_temp = String.Format("{0:00000} | {1,-5}|{2,-6}|{3,-18}", k2, Convert.ToString(myParant.ReadReg_g(i, k2 - 30001)), _
                                                                            "0x" & Convert.ToString(myParant.ReadReg_g(i, k2 - 30001), 16), _
                                                                            "0b" & Convert.ToString(myParant.ReadReg_g(i, k2 - 30001), 2).PadLeft(16, "0"c))

                        End If
                    Else

                        ' Six-digit input addresses come from segments whose end is above 9998.
                        ' The same leading-digit test picks 400001 or 300001.
                        If k2.ToString.Substring(0, 1).Equals("4") Then

                            s_temp = String.Format("{0:000000}| {1,-5}|{2,-6}|{3,-18}", k2, Convert.ToString(myParant.ReadReg_g(i, k2 - 400001)), _
                                                                                        "0x" & Convert.ToString(myParant.ReadReg_g(i, k2 - 400001), 16), _
                                                                                        "0b" & Convert.ToString(myParant.ReadReg_g(i, k2 - 400001), 2).PadLeft(16, "0"c))

                        Else

                            ' Example: a segment starting at 9995 with length 10 ends at 10004, so
                            ' it is stored as 309996 to 310005. Row 309996 then reads ReadReg_g(i,
                            ' 9995).
                            s_temp = String.Format("{0:000000}| {1,-5}|{2,-6}|{3,-18}", k2, Convert.ToString(myParant.ReadReg_g(i, k2 - 300001)), _
                                                                                        "0x" & Convert.ToString(myParant.ReadReg_g(i, k2 - 300001), 16), _
                                                                                        "0b" & Convert.ToString(myParant.ReadReg_g(i, k2 - 300001), 2).PadLeft(16, "0"c))
                        End If

                    End If

                    ' Input rows are appended in segment order with no merging, so overlapping
                    ' segments print the same register twice.
                    ReadBuildr(i).AppendLine(s_temp)
                Next
            Next

            Dim coil_Reg_Qty As Integer

            If i < 4 Then
                coil_Reg_Qty = myParant.ConFigDevice.CoilRegSegmQty_1to4
            Else
                coil_Reg_Qty = myParant.ConFigDevice.CoilRegSegmQty_5
            End If

            ' Rows begin at CoilStartADR and advance by 32, so the labels are start, start + 32,
            ' and so on. Each label is printed with at least six digits, so coil 1 appears as
            ' 000001.
            For j = 0 To coil_Reg_Qty - 1

                ' One row covers 32 consecutive coils. The last row of a segment may be shorter,
                ' and its unused high positions stay "0".
                For k3 As UInt32 = CoilStartADR(i, j) To CoilEndADR(i, j) Step 32

                    ' The row starts as the 6-digit address, " |" and 32 characters. All of them
                    ' are "0" except the last, which holds the coil at k3. Only set bits are
                    ' written in afterwards, so clear bits keep the padding zeros.
                    s_temp = String.Format("{0:000000} |{1}", k3, CStr(IIf(myParant.CoilReg_g(i, k3 - 1), "1", "0")).PadLeft(32, "0"c))


                    ' Positions 1 to 31 fill the rest of the row. The loop stops early at the
                    ' segment's end address.
                    For r1 As Integer = 1 To 31

                        ' Example: segment 1 to 40 gives rows 1 and 33. In row 33 the loop checks
                        ' coils 34 to 40 (r1 = 1 to 7) and leaves at r1 = 8, because 41 is past
                        ' 40.
                        If k3 + r1 > CoilEndADR(i, j) Then
                            Exit For
                        End If

                        ' Coil k3 + r1 is 1-based, so its value is at CoilReg_g index k3 + r1 - 1,
                        ' one below the displayed number.
                        If myParant.CoilReg_g(i, k3 + r1 - 1) Then
                            ' Sets coil bit r. The character r places left of the last one is
                            ' removed and a "1" is inserted at the same spot, so the row stays 32
                            ' characters long and address k3 stays at the right end as D0.
                            ' Example: a row starting at coil 1, with coils 1 and 3 on, ends in
                            ' "0101".
                            s_temp = s_temp.Remove((Len(s_temp) - 1 - r1), 1)
                            ' Len is measured after Remove has shortened the row by one, so
                            ' Len(s_temp) - r1 is the same index that Remove used.
                            s_temp = s_temp.Insert((Len(s_temp) - r1), "1")
                        End If

                    Next

                    ' Each 32-coil row becomes one line. A segment of n coils gives (n + 31) \ 32
                    ' rows, so 40 coils give 2 and 32 coils give 1.
                    CoilBuildr(i).AppendLine(s_temp)
                Next
            Next

            Dim discrete_Reg_Qty As Integer

            If i < 4 Then
                discrete_Reg_Qty = myParant.ConFigDevice.DiscreteRegSegmQty_1to4
            Else
                discrete_Reg_Qty = myParant.ConFigDevice.DiscreteRegSegmQty_5
            End If

            ' Discrete rows are built like coil rows, but the value subtracted to reach the array
            ' index is 10001 or 100001 instead of 1.
            For j = 0 To discrete_Reg_Qty - 1

                ' This uses the same 32-per-row stepping as the coils, starting at the stored
                ' discrete address.
                For k4 As UInt32 = DiscreteStartADR(i, j) To DiscreteEndADR(i, j) Step 32

                    ' The digit count of the row's first address selects the base for both the
                    ' label format and D0. Example: 10005 reads DiscreteReg_g(i, 4), and 100005
                    ' also reads index 4.
                    If k4.ToString.Length = 5 Then
                        ' A 5-digit label gets two spaces before "|" and a 6-digit label gets one,
                        ' so the 32 bit columns start at the same place in every row.
                        s_temp = String.Format("{0:00000}  |{1}", k4, CStr(IIf(myParant.DiscreteReg_g(i, k4 - 10001), "1", "0")).PadLeft(32, "0"c))
                    Else
                        s_temp = String.Format("{0:000000} |{1}", k4, CStr(IIf(myParant.DiscreteReg_g(i, k4 - 100001), "1", "0")).PadLeft(32, "0"c))
                    End If


                    ' Bits 1 to 31 of the row are checked, stopping at the segment end, so
                    ' positions past it stay 0.
                    For r As Integer = 1 To 31
                        ' k4 + r is compared with the stored end, and both carry the same base, so
                        ' the comparison needs no offset.
                        If k4 + r > DiscreteEndADR(i, j) Then
                            Exit For
                        End If

                        ' The base is chosen per bit from the digit count of k4 + r, matching the
                        ' 10001 or 100001 offset that initialize_me added.
                        If (k4 + r).ToString.Length = 5 Then
                            ' Example: in row 10001, r = 2 checks address 10003 and reads
                            ' DiscreteReg_g(i, 2). If that value is set, the third character from
                            ' the right becomes 1.
                            If myParant.DiscreteReg_g(i, k4 + r - 10001) Then
                                ' This is the same remove-then-insert step as in the coil rows, so
                                ' the row keeps 32 bit characters and bit r lands r places left of
                                ' D0.
                                s_temp = s_temp.Remove((Len(s_temp) - 1 - r), 1)
                                s_temp = s_temp.Insert((Len(s_temp) - r), "1")

                            End If
                        Else
                            ' With the 10001 base every stored address lies between 10001 and
                            ' 19999, and with 100001 each is at least 100001. The digit count here
                            ' therefore follows the segment's base, the same way the row label
                            ' does.
                            If myParant.DiscreteReg_g(i, k4 + r - 100001) Then
                                s_temp = s_temp.Remove((Len(s_temp) - 1 - r), 1)
                                s_temp = s_temp.Insert((Len(s_temp) - r), "1")

                            End If

                        End If
                    Next

                    ' One line is added per 32 discrete inputs, as for coils.
                    DiscreteBuildr(i).AppendLine(s_temp)
                Next
            Next

            ' Write and input panels are always updated; with no segments they show only the
            ' header line.
            WriteReg_rect(i).Text = WriteBuildr(i).ToString
            ReadReg_rect(i).Text = ReadBuildr(i).ToString
          
            ' A type with no segments disables its box and shows "N/A". A type with segments
            ' re-enables it, so a configuration change in either direction shows on the next tick.
            If i < 4 Then
                ' Enabled is restored before Text is set, so a box that showed N/A on an earlier
                ' tick comes back with the new rows once the quantity is above zero.
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 0 Then
                    CoilReg_rect(i).Enabled = True
                    CoilReg_rect(i).Text = CoilBuildr(i).ToString
                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 = 0 Then
                    ' With no segments the builder holds nothing, since neither a header nor rows
                    ' were added, so N/A is shown instead of an empty box.
                    CoilReg_rect(i).Enabled = False
                    CoilReg_rect(i).Text = "N/A"
                End If

                ' Discrete boxes for devices 1 to 4 follow the same enable and N/A rule, using the
                ' discrete quantity.
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 0 Then
                    DiscreteReg_rect(i).Enabled = True
                    DiscreteReg_rect(i).Text = DiscreteBuildr(i).ToString
                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 = 0 Then
                    DiscreteReg_rect(i).Enabled = False
                    DiscreteReg_rect(i).Text = "N/A"
                End If
            End If

            If i = 4 Then
                ' Device 5 repeats the coil and discrete display rule with the _5 quantities.
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 0 Then
                    CoilReg_rect(i).Enabled = True
                    CoilReg_rect(i).Text = CoilBuildr(i).ToString
                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 = 0 Then
                    CoilReg_rect(i).Enabled = False
                    CoilReg_rect(i).Text = "N/A"
                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 0 Then
                    DiscreteReg_rect(i).Enabled = True
                    DiscreteReg_rect(i).Text = DiscreteBuildr(i).ToString
                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_5 = 0 Then
                    DiscreteReg_rect(i).Enabled = False
                    DiscreteReg_rect(i).Text = "N/A"
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Computes the address tables when the form loads. After that, only the changed flag triggers
    ''' a rebuild.
    ''' </summary>
    Private Sub frmMonitorReg_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' This builds the tables from the configuration current at load time. Without it they stay
        ' at their zero defaults until changed is next set.
        Call initialize_me()

    End Sub

    ''' <summary>
    ''' Converts each configured segment (start address, length) into display addresses by adding a
    ''' base offset. The bases are 40001/400001 for holding, 30001/300001 or 40001/400001 for input,
    ''' 1 for coils and 10001/100001 for discrete. Entries beyond the configured quantity keep
    ''' earlier values but are not read by the tick.
    ''' </summary>
    Private Sub initialize_me()

        ' Tables are built only for devices below DeviceQty. Entries for higher device indexes
        ' keep what they held, and Timer1_Tick does not read them while DeviceQty stays the same.
        For i = 0 To myParant.ConFigDevice.DeviceQty - 1

            ' Holds the base offset of the segment being processed. Each ladder below
            ' overwrites it, and the loop after that ladder sets it again for each segment.
            Dim range_sta_adr As UInt32

            ' Devices 1 to 4 all read the shared _1to4 fields, so their address tables are
            ' identical. Only the value arrays of myParant differ from one device to the next.
            If i < 4 Then


                ' Each rebuild reloads the raw start from the configuration before the offset is
                ' added below, so repeated calls give the same tables instead of stacking offsets.
                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 0 Then

                    WriteStartADR(i, 0) = myParant.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4
                    ' End is start + length - 1 and is still zero-based here; the base is added in
                    ' the loop below. Example: start 100 and length 20 give 100 to 119.
                    WriteEndADR(i, 0) = WriteStartADR(i, 0) + myParant.ConFigDevice.HoldingRegAddrRange1_length_1to4 - 1

                    ' An end address up to 9998 gives the 5-digit 40001 base; anything above it
                    ' gives the 6-digit 400001 base. Example: start 10000 and length 5 give end
                    ' 10004, so the segment is stored as 410001 to 410005.
                    If WriteEndADR(i, 0) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If
                End If


                ' Each following If adds one segment while the quantity exceeds that segment's
                ' index. Quantity 3 fills entries 0 to 2 from the Range1 to Range3 fields and
                ' leaves entries 3 to 9 unchanged.
                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 1 Then

                    WriteStartADR(i, 1) = myParant.ConFigDevice.HoldingRegAddrRange2_startAddr_1to4
                    WriteEndADR(i, 1) = WriteStartADR(i, 1) + myParant.ConFigDevice.HoldingRegAddrRange2_length_1to4 - 1

                    If WriteEndADR(i, 1) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 2 Then

                    WriteStartADR(i, 2) = myParant.ConFigDevice.HoldingRegAddrRange3_startAddr_1to4
                    WriteEndADR(i, 2) = WriteStartADR(i, 2) + myParant.ConFigDevice.HoldingRegAddrRange3_length_1to4 - 1

                    If WriteEndADR(i, 2) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 3 Then

                    WriteStartADR(i, 3) = myParant.ConFigDevice.HoldingRegAddrRange4_startAddr_1to4
                    WriteEndADR(i, 3) = WriteStartADR(i, 3) + myParant.ConFigDevice.HoldingRegAddrRange4_length_1to4 - 1

                    If WriteEndADR(i, 3) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 4 Then

                    WriteStartADR(i, 4) = myParant.ConFigDevice.HoldingRegAddrRange5_startAddr_1to4
                    WriteEndADR(i, 4) = WriteStartADR(i, 4) + myParant.ConFigDevice.HoldingRegAddrRange5_length_1to4 - 1

                    If WriteEndADR(i, 4) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 5 Then

                    WriteStartADR(i, 5) = myParant.ConFigDevice.HoldingRegAddrRange6_startAddr_1to4
                    WriteEndADR(i, 5) = WriteStartADR(i, 5) + myParant.ConFigDevice.HoldingRegAddrRange6_length_1to4 - 1

                    If WriteEndADR(i, 5) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 6 Then

                    WriteStartADR(i, 6) = myParant.ConFigDevice.HoldingRegAddrRange7_startAddr_1to4
                    WriteEndADR(i, 6) = WriteStartADR(i, 6) + myParant.ConFigDevice.HoldingRegAddrRange7_length_1to4 - 1

                    If WriteEndADR(i, 6) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 7 Then

                    WriteStartADR(i, 7) = myParant.ConFigDevice.HoldingRegAddrRange8_startAddr_1to4
                    WriteEndADR(i, 7) = WriteStartADR(i, 7) + myParant.ConFigDevice.HoldingRegAddrRange8_length_1to4 - 1

                    If WriteEndADR(i, 7) <= 9998 Then
                        range_sta_adr = 40001
                    Else

                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 8 Then

                    WriteStartADR(i, 8) = myParant.ConFigDevice.HoldingRegAddrRange9_startAddr_1to4
                    WriteEndADR(i, 8) = WriteStartADR(i, 8) + myParant.ConFigDevice.HoldingRegAddrRange9_length_1to4 - 1

                    If WriteEndADR(i, 8) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                ' Range10 fills the last table column, so the tables hold at most 10 segments per
                ' type. The per-segment loop below runs to quantity - 1 with no cap of its own.
                If myParant.ConFigDevice.HoldingRegSegmQty_1to4 > 9 Then

                    WriteStartADR(i, 9) = myParant.ConFigDevice.HoldingRegAddrRange10_startAddr_1to4
                    WriteEndADR(i, 9) = WriteStartADR(i, 9) + myParant.ConFigDevice.HoldingRegAddrRange10_length_1to4 - 1

                    If WriteEndADR(i, 9) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                ' The ladder above leaves only the offset of the highest configured segment, so
                ' this loop chooses the offset again for each segment from its own end. Example:
                ' start 0 and length 10 give end 9, which is at most 9998, so the offset is 40001
                ' and the segment becomes 40001 to 40010.
                For j = 0 To myParant.ConFigDevice.HoldingRegSegmQty_1to4 - 1

                    ' An end of 9998 is stored as 49999, the last value below 50000, while an end
                    ' of 9999 already takes 400001 and is stored as 410000. Under either base all
                    ' addresses of a segment share one digit count, which Timer1_Tick relies on to
                    ' recover the base.
                    If WriteEndADR(i, j) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If
                    ' The start takes the offset chosen from its segment's end, not from its own
                    ' value, so a segment that crosses 9998 is labelled with six digits from its
                    ' first row. Example: start 9990 and length 20 give 409991 to 410010.
                    WriteStartADR(i, j) = range_sta_adr + WriteStartADR(i, j)
                    WriteEndADR(i, j) = range_sta_adr + WriteEndADR(i, j)

                Next


                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 0 Then

                    ReadStartADR(i, 0) = myParant.ConFigDevice.InputRegAddrRange1_startAddr_1to4
                    ReadEndADR(i, 0) = ReadStartADR(i, 0) + myParant.ConFigDevice.InputRegAddrRange1_length_1to4 - 1

                    If ReadEndADR(i, 0) <= 9998 Then
                        ' Bit &H10 of DeviceCtrlSetting makes the input registers of devices 1 to
                        ' 4 use the 40001/400001 base instead of 30001/300001. Timer1_Tick
                        ' recognises this by the leading digit "4".
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        ' IIf evaluates both candidate values and returns Object, which is
                        ' converted to UInt32 when assigned to range_sta_adr.
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If


                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 1 Then

                    ReadStartADR(i, 1) = myParant.ConFigDevice.InputRegAddrRange2_startAddr_1to4
                    ReadEndADR(i, 1) = ReadStartADR(i, 1) + myParant.ConFigDevice.InputRegAddrRange2_length_1to4 - 1

                    If ReadEndADR(i, 1) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 2 Then

                    ReadStartADR(i, 2) = myParant.ConFigDevice.InputRegAddrRange3_startAddr_1to4
                    ReadEndADR(i, 2) = ReadStartADR(i, 2) + myParant.ConFigDevice.InputRegAddrRange3_length_1to4 - 1

                    If ReadEndADR(i, 2) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 3 Then

                    ReadStartADR(i, 3) = myParant.ConFigDevice.InputRegAddrRange4_startAddr_1to4
                    ReadEndADR(i, 3) = ReadStartADR(i, 3) + myParant.ConFigDevice.InputRegAddrRange4_length_1to4 - 1

                    If ReadEndADR(i, 3) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 4 Then

                    ReadStartADR(i, 4) = myParant.ConFigDevice.InputRegAddrRange5_startAddr_1to4
                    ReadEndADR(i, 4) = ReadStartADR(i, 4) + myParant.ConFigDevice.InputRegAddrRange5_length_1to4 - 1

                    If ReadEndADR(i, 4) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 5 Then

                    ReadStartADR(i, 5) = myParant.ConFigDevice.InputRegAddrRange6_startAddr_1to4
                    ReadEndADR(i, 5) = ReadStartADR(i, 5) + myParant.ConFigDevice.InputRegAddrRange6_length_1to4 - 1

                    If ReadEndADR(i, 5) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 6 Then

                    ReadStartADR(i, 6) = myParant.ConFigDevice.InputRegAddrRange7_startAddr_1to4
                    ReadEndADR(i, 6) = ReadStartADR(i, 6) + myParant.ConFigDevice.InputRegAddrRange7_length_1to4 - 1

                    If ReadEndADR(i, 6) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 7 Then

                    ReadStartADR(i, 7) = myParant.ConFigDevice.InputRegAddrRange8_startAddr_1to4
                    ReadEndADR(i, 7) = ReadStartADR(i, 7) + myParant.ConFigDevice.InputRegAddrRange8_length_1to4 - 1

                    If ReadEndADR(i, 7) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 8 Then

                    ReadStartADR(i, 8) = myParant.ConFigDevice.InputRegAddrRange9_startAddr_1to4
                    ReadEndADR(i, 8) = ReadStartADR(i, 8) + myParant.ConFigDevice.InputRegAddrRange9_length_1to4 - 1

                    If ReadEndADR(i, 8) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                If myParant.ConFigDevice.InputRegSegmQty_1to4 > 9 Then

                    ReadStartADR(i, 9) = myParant.ConFigDevice.InputRegAddrRange10_startAddr_1to4
                    ReadEndADR(i, 9) = ReadStartADR(i, 9) + myParant.ConFigDevice.InputRegAddrRange10_length_1to4 - 1

                    If ReadEndADR(i, 9) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)

                    End If

                End If

                ' Same rule as for holding registers: each segment gets the input offset chosen
                ' from its own end address.
                For j = 0 To myParant.ConFigDevice.InputRegSegmQty_1to4 - 1

                    ' Example with the bit clear: start 4 and length 3 give end 6, stored as 30005
                    ' to 30007, and Timer1_Tick reads ReadReg_g indexes 4 to 6. With the bit set,
                    ' the same segment becomes 40005 to 40007 and reads the same indexes.
                    If ReadEndADR(i, j) <= 9998 Then
                        ' DeviceCtrlSetting is read only during a rebuild, so toggling the bit
                        ' changes the labels only after changed is set or the form loads again.
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H10) = &H10, 400001, 300001)
                    End If
                    ReadStartADR(i, j) = range_sta_adr + ReadStartADR(i, j)
                    ReadEndADR(i, j) = range_sta_adr + ReadEndADR(i, j)

                Next


                ' Coils make no base decision in this ladder. The raw start and start + length - 1
                ' are stored and get the offset of 1 afterwards.
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 0 Then

                    CoilStartADR(i, 0) = myParant.ConFigDevice.CoilRegAddrRange1_startAddr_1to4
                    CoilEndADR(i, 0) = CoilStartADR(i, 0) + myParant.ConFigDevice.CoilRegAddrRange1_length_1to4 - 1

                End If

                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 1 Then

                    CoilStartADR(i, 1) = myParant.ConFigDevice.CoilRegAddrRange2_startAddr_1to4
                    CoilEndADR(i, 1) = CoilStartADR(i, 1) + myParant.ConFigDevice.CoilRegAddrRange2_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 2 Then

                    CoilStartADR(i, 2) = myParant.ConFigDevice.CoilRegAddrRange3_startAddr_1to4
                    CoilEndADR(i, 2) = CoilStartADR(i, 2) + myParant.ConFigDevice.CoilRegAddrRange3_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 3 Then

                    CoilStartADR(i, 3) = myParant.ConFigDevice.CoilRegAddrRange4_startAddr_1to4
                    CoilEndADR(i, 3) = CoilStartADR(i, 3) + myParant.ConFigDevice.CoilRegAddrRange4_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 4 Then

                    CoilStartADR(i, 4) = myParant.ConFigDevice.CoilRegAddrRange5_startAddr_1to4
                    CoilEndADR(i, 4) = CoilStartADR(i, 4) + myParant.ConFigDevice.CoilRegAddrRange5_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 5 Then

                    CoilStartADR(i, 5) = myParant.ConFigDevice.CoilRegAddrRange6_startAddr_1to4
                    CoilEndADR(i, 5) = CoilStartADR(i, 5) + myParant.ConFigDevice.CoilRegAddrRange6_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 6 Then

                    CoilStartADR(i, 6) = myParant.ConFigDevice.CoilRegAddrRange7_startAddr_1to4
                    CoilEndADR(i, 6) = CoilStartADR(i, 6) + myParant.ConFigDevice.CoilRegAddrRange7_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 7 Then

                    CoilStartADR(i, 7) = myParant.ConFigDevice.CoilRegAddrRange8_startAddr_1to4
                    CoilEndADR(i, 7) = CoilStartADR(i, 7) + myParant.ConFigDevice.CoilRegAddrRange8_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 8 Then

                    CoilStartADR(i, 8) = myParant.ConFigDevice.CoilRegAddrRange9_startAddr_1to4
                    CoilEndADR(i, 8) = CoilStartADR(i, 8) + myParant.ConFigDevice.CoilRegAddrRange9_length_1to4 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_1to4 > 9 Then

                    CoilStartADR(i, 9) = myParant.ConFigDevice.CoilRegAddrRange10_startAddr_1to4
                    CoilEndADR(i, 9) = CoilStartADR(i, 9) + myParant.ConFigDevice.CoilRegAddrRange10_length_1to4 - 1

                End If
                ' Coils always use offset 1 and a 6-digit label. Stored coil addresses are
                ' therefore 1-based, and CoilReg_g is read at k3 - 1. Example: start 0 and length
                ' 16 give 1 to 16, read at indexes 0 to 15.
                range_sta_adr = 1
                ' Every coil segment gets the same offset of 1 whatever its end, and Timer1_Tick
                ' prints coil labels with the same six-digit format, so coil addresses past 9999
                ' need no change of format.
                For j = 0 To myParant.ConFigDevice.CoilRegSegmQty_1to4 - 1

                    CoilStartADR(i, j) = range_sta_adr + CoilStartADR(i, j)
                    CoilEndADR(i, j) = range_sta_adr + CoilEndADR(i, j)

                Next


                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 0 Then

                    DiscreteStartADR(i, 0) = myParant.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4
                    DiscreteEndADR(i, 0) = DiscreteStartADR(i, 0) + myParant.ConFigDevice.DiscreteRegAddrRange1_length_1to4 - 1

                    ' Discrete inputs use 10001 for end addresses up to 9998 and 100001 above
                    ' that, chosen again for each segment in the loop below.
                    If DiscreteEndADR(i, 0) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 1 Then

                    DiscreteStartADR(i, 1) = myParant.ConFigDevice.DiscreteRegAddrRange2_startAddr_1to4
                    DiscreteEndADR(i, 1) = DiscreteStartADR(i, 1) + myParant.ConFigDevice.DiscreteRegAddrRange2_length_1to4 - 1

                    If DiscreteEndADR(i, 1) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 2 Then

                    DiscreteStartADR(i, 2) = myParant.ConFigDevice.DiscreteRegAddrRange3_startAddr_1to4
                    DiscreteEndADR(i, 2) = DiscreteStartADR(i, 2) + myParant.ConFigDevice.DiscreteRegAddrRange3_length_1to4 - 1

                    If DiscreteEndADR(i, 2) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 3 Then

                    DiscreteStartADR(i, 3) = myParant.ConFigDevice.DiscreteRegAddrRange4_startAddr_1to4
                    DiscreteEndADR(i, 3) = DiscreteStartADR(i, 3) + myParant.ConFigDevice.DiscreteRegAddrRange4_length_1to4 - 1

                    If DiscreteEndADR(i, 3) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 4 Then

                    DiscreteStartADR(i, 4) = myParant.ConFigDevice.DiscreteRegAddrRange5_startAddr_1to4
                    DiscreteEndADR(i, 4) = DiscreteStartADR(i, 4) + myParant.ConFigDevice.DiscreteRegAddrRange5_length_1to4 - 1

                    If DiscreteEndADR(i, 4) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 5 Then

                    DiscreteStartADR(i, 5) = myParant.ConFigDevice.DiscreteRegAddrRange6_startAddr_1to4
                    DiscreteEndADR(i, 5) = DiscreteStartADR(i, 5) + myParant.ConFigDevice.DiscreteRegAddrRange6_length_1to4 - 1

                    If DiscreteEndADR(i, 5) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 6 Then

                    DiscreteStartADR(i, 6) = myParant.ConFigDevice.DiscreteRegAddrRange7_startAddr_1to4
                    DiscreteEndADR(i, 6) = DiscreteStartADR(i, 6) + myParant.ConFigDevice.DiscreteRegAddrRange7_length_1to4 - 1

                    If DiscreteEndADR(i, 6) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 7 Then

                    DiscreteStartADR(i, 7) = myParant.ConFigDevice.DiscreteRegAddrRange8_startAddr_1to4
                    DiscreteEndADR(i, 7) = DiscreteStartADR(i, 7) + myParant.ConFigDevice.DiscreteRegAddrRange8_length_1to4 - 1

                    If DiscreteEndADR(i, 7) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 8 Then

                    DiscreteStartADR(i, 8) = myParant.ConFigDevice.DiscreteRegAddrRange9_startAddr_1to4
                    DiscreteEndADR(i, 8) = DiscreteStartADR(i, 8) + myParant.ConFigDevice.DiscreteRegAddrRange9_length_1to4 - 1

                    If DiscreteEndADR(i, 8) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If
                If myParant.ConFigDevice.DiscreteRegSegmQty_1to4 > 9 Then

                    DiscreteStartADR(i, 9) = myParant.ConFigDevice.DiscreteRegAddrRange10_startAddr_1to4
                    DiscreteEndADR(i, 9) = DiscreteStartADR(i, 9) + myParant.ConFigDevice.DiscreteRegAddrRange10_length_1to4 - 1

                    If DiscreteEndADR(i, 9) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                ' As for holding registers, each segment gets the offset chosen from its own end.
                For j = 0 To myParant.ConFigDevice.DiscreteRegSegmQty_1to4 - 1

                    ' Example: start 0 and length 8 give end 7, stored as 10001 to 10008.
                    ' Timer1_Tick then draws one row labelled 10001 and reads DiscreteReg_g
                    ' indexes 0 to 7.
                    If DiscreteEndADR(i, j) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If
                    DiscreteStartADR(i, j) = range_sta_adr + DiscreteStartADR(i, j)
                    DiscreteEndADR(i, j) = range_sta_adr + DiscreteEndADR(i, j)

                Next
            Else

                ' Device 5 (i = 4) follows the same steps, using the _5 configuration.
                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 0 Then

                    ' Device 5 tables come only from the _5 fields, so its segments can differ
                    ' from those of devices 1 to 4 in count, addresses and base.
                    WriteStartADR(i, 0) = myParant.ConFigDevice.HoldingRegAddrRange1_startAddr_5
                    WriteEndADR(i, 0) = WriteStartADR(i, 0) + myParant.ConFigDevice.HoldingRegAddrRange1_length_5 - 1

                    If WriteEndADR(i, 0) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 1 Then

                    WriteStartADR(i, 1) = myParant.ConFigDevice.HoldingRegAddrRange2_startAddr_5
                    WriteEndADR(i, 1) = WriteStartADR(i, 1) + myParant.ConFigDevice.HoldingRegAddrRange2_length_5 - 1

                    If WriteEndADR(i, 1) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 2 Then

                    WriteStartADR(i, 2) = myParant.ConFigDevice.HoldingRegAddrRange3_startAddr_5
                    WriteEndADR(i, 2) = WriteStartADR(i, 2) + myParant.ConFigDevice.HoldingRegAddrRange3_length_5 - 1

                    If WriteEndADR(i, 2) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 3 Then

                    WriteStartADR(i, 3) = myParant.ConFigDevice.HoldingRegAddrRange4_startAddr_5
                    WriteEndADR(i, 3) = WriteStartADR(i, 3) + myParant.ConFigDevice.HoldingRegAddrRange4_length_5 - 1

                    If WriteEndADR(i, 3) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 4 Then

                    WriteStartADR(i, 4) = myParant.ConFigDevice.HoldingRegAddrRange5_startAddr_5
                    WriteEndADR(i, 4) = WriteStartADR(i, 4) + myParant.ConFigDevice.HoldingRegAddrRange5_length_5 - 1

                    If WriteEndADR(i, 4) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 5 Then

                    WriteStartADR(i, 5) = myParant.ConFigDevice.HoldingRegAddrRange6_startAddr_5
                    WriteEndADR(i, 5) = WriteStartADR(i, 5) + myParant.ConFigDevice.HoldingRegAddrRange6_length_5 - 1

                    If WriteEndADR(i, 5) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 6 Then

                    WriteStartADR(i, 6) = myParant.ConFigDevice.HoldingRegAddrRange7_startAddr_5
                    WriteEndADR(i, 6) = WriteStartADR(i, 6) + myParant.ConFigDevice.HoldingRegAddrRange7_length_5 - 1

                    If WriteEndADR(i, 6) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 7 Then

                    WriteStartADR(i, 7) = myParant.ConFigDevice.HoldingRegAddrRange8_startAddr_5
                    WriteEndADR(i, 7) = WriteStartADR(i, 7) + myParant.ConFigDevice.HoldingRegAddrRange8_length_5 - 1

                    If WriteEndADR(i, 7) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If

                End If

                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 8 Then

                    WriteStartADR(i, 8) = myParant.ConFigDevice.HoldingRegAddrRange9_startAddr_5
                    WriteEndADR(i, 8) = WriteStartADR(i, 8) + myParant.ConFigDevice.HoldingRegAddrRange9_length_5 - 1

                    If WriteEndADR(i, 8) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001

                    End If

                End If


                If myParant.ConFigDevice.HoldingRegSegmQty_5 > 9 Then

                    WriteStartADR(i, 9) = myParant.ConFigDevice.HoldingRegAddrRange10_startAddr_5
                    WriteEndADR(i, 9) = WriteStartADR(i, 9) + myParant.ConFigDevice.HoldingRegAddrRange10_length_5 - 1

                    If WriteEndADR(i, 9) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001

                    End If

                End If

                ' As for devices 1 to 4, each holding segment gets the offset chosen from its own
                ' end.
                For j = 0 To myParant.ConFigDevice.HoldingRegSegmQty_5 - 1

                    ' Device 5 holding segments use the same 9998 threshold, independently of the
                    ' input flag bit.
                    If WriteEndADR(i, j) <= 9998 Then
                        range_sta_adr = 40001
                    Else
                        range_sta_adr = 400001
                    End If
                    WriteStartADR(i, j) = range_sta_adr + WriteStartADR(i, j)
                    WriteEndADR(i, j) = range_sta_adr + WriteEndADR(i, j)

                Next


                If myParant.ConFigDevice.InputRegSegmQty_5 > 0 Then

                    ReadStartADR(i, 0) = myParant.ConFigDevice.InputRegAddrRange1_startAddr_5
                    ReadEndADR(i, 0) = ReadStartADR(i, 0) + myParant.ConFigDevice.InputRegAddrRange1_length_5 - 1

                    If ReadEndADR(i, 0) <= 9998 Then
                        ' Device 5 uses bit &H20 of DeviceCtrlSetting for the same choice between
                        ' the 4xxxx and 3xxxx bases.
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If

                End If


                If myParant.ConFigDevice.InputRegSegmQty_5 > 1 Then

                    ReadStartADR(i, 1) = myParant.ConFigDevice.InputRegAddrRange2_startAddr_5
                    ReadEndADR(i, 1) = ReadStartADR(i, 1) + myParant.ConFigDevice.InputRegAddrRange2_length_5 - 1

                    If ReadEndADR(i, 1) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 2 Then

                    ReadStartADR(i, 2) = myParant.ConFigDevice.InputRegAddrRange3_startAddr_5
                    ReadEndADR(i, 2) = ReadStartADR(i, 2) + myParant.ConFigDevice.InputRegAddrRange3_length_5 - 1

                    If ReadEndADR(i, 2) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If
                
                If myParant.ConFigDevice.InputRegSegmQty_5 > 3 Then

                    ReadStartADR(i, 3) = myParant.ConFigDevice.InputRegAddrRange4_startAddr_5
                    ReadEndADR(i, 3) = ReadStartADR(i, 3) + myParant.ConFigDevice.InputRegAddrRange4_length_5 - 1

                    If ReadEndADR(i, 3) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 4 Then

                    ReadStartADR(i, 4) = myParant.ConFigDevice.InputRegAddrRange5_startAddr_5
                    ReadEndADR(i, 4) = ReadStartADR(i, 4) + myParant.ConFigDevice.InputRegAddrRange5_length_5 - 1

                    If ReadEndADR(i, 4) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 5 Then

                    ReadStartADR(i, 5) = myParant.ConFigDevice.InputRegAddrRange6_startAddr_5
                    ReadEndADR(i, 5) = ReadStartADR(i, 5) + myParant.ConFigDevice.InputRegAddrRange6_length_5 - 1

                    If ReadEndADR(i, 5) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 6 Then

                    ReadStartADR(i, 6) = myParant.ConFigDevice.InputRegAddrRange7_startAddr_5
                    ReadEndADR(i, 6) = ReadStartADR(i, 6) + myParant.ConFigDevice.InputRegAddrRange7_length_5 - 1

                    If ReadEndADR(i, 6) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 7 Then

                    ReadStartADR(i, 7) = myParant.ConFigDevice.InputRegAddrRange8_startAddr_5
                    ReadEndADR(i, 7) = ReadStartADR(i, 7) + myParant.ConFigDevice.InputRegAddrRange8_length_5 - 1

                    If ReadEndADR(i, 7) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 8 Then

                    ReadStartADR(i, 8) = myParant.ConFigDevice.InputRegAddrRange9_startAddr_5
                    ReadEndADR(i, 8) = ReadStartADR(i, 8) + myParant.ConFigDevice.InputRegAddrRange9_length_5 - 1

                    If ReadEndADR(i, 8) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                If myParant.ConFigDevice.InputRegSegmQty_5 > 9 Then

                    ReadStartADR(i, 9) = myParant.ConFigDevice.InputRegAddrRange10_startAddr_5
                    ReadEndADR(i, 9) = ReadStartADR(i, 9) + myParant.ConFigDevice.InputRegAddrRange10_length_5 - 1

                    If ReadEndADR(i, 9) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)

                    End If
                End If

                ' Each input segment gets the offset chosen from its own end.
                For j = 0 To myParant.ConFigDevice.InputRegSegmQty_5 - 1

                    ' Example with bit &H20 set: start 0 and length 2 give 40001 to 40002.
                    ' Timer1_Tick's leading-digit test then sends these input rows to its 40001
                    ' branch, which still reads ReadReg_g.
                    If ReadEndADR(i, j) <= 9998 Then
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 40001, 30001)
                    Else
                        range_sta_adr = IIf((myParant.ConFigDevice.DeviceCtrlSetting And &H20) = &H20, 400001, 300001)
                    End If
                    ReadStartADR(i, j) = range_sta_adr + ReadStartADR(i, j)
                    ReadEndADR(i, j) = range_sta_adr + ReadEndADR(i, j)

                Next


                ' Device 5 coil segments are loaded the same way as for devices 1 to 4, with no
                ' base decision in the ladder.
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 0 Then

                    CoilStartADR(i, 0) = myParant.ConFigDevice.CoilRegAddrRange1_startAddr_5
                    CoilEndADR(i, 0) = CoilStartADR(i, 0) + myParant.ConFigDevice.CoilRegAddrRange1_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 1 Then

                    CoilStartADR(i, 1) = myParant.ConFigDevice.CoilRegAddrRange2_startAddr_5
                    CoilEndADR(i, 1) = CoilStartADR(i, 1) + myParant.ConFigDevice.CoilRegAddrRange2_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 2 Then

                    CoilStartADR(i, 2) = myParant.ConFigDevice.CoilRegAddrRange3_startAddr_5
                    CoilEndADR(i, 2) = CoilStartADR(i, 2) + myParant.ConFigDevice.CoilRegAddrRange3_length_5 - 1

                End If

                If myParant.ConFigDevice.CoilRegSegmQty_5 > 3 Then

                    CoilStartADR(i, 3) = myParant.ConFigDevice.CoilRegAddrRange4_startAddr_5
                    CoilEndADR(i, 3) = CoilStartADR(i, 3) + myParant.ConFigDevice.CoilRegAddrRange4_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 4 Then

                    CoilStartADR(i, 4) = myParant.ConFigDevice.CoilRegAddrRange5_startAddr_5
                    CoilEndADR(i, 4) = CoilStartADR(i, 4) + myParant.ConFigDevice.CoilRegAddrRange5_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 5 Then

                    CoilStartADR(i, 5) = myParant.ConFigDevice.CoilRegAddrRange6_startAddr_5
                    CoilEndADR(i, 5) = CoilStartADR(i, 5) + myParant.ConFigDevice.CoilRegAddrRange6_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 6 Then

                    CoilStartADR(i, 6) = myParant.ConFigDevice.CoilRegAddrRange7_startAddr_5
                    CoilEndADR(i, 6) = CoilStartADR(i, 6) + myParant.ConFigDevice.CoilRegAddrRange7_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 7 Then

                    CoilStartADR(i, 7) = myParant.ConFigDevice.CoilRegAddrRange8_startAddr_5
                    CoilEndADR(i, 7) = CoilStartADR(i, 7) + myParant.ConFigDevice.CoilRegAddrRange8_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 8 Then

                    CoilStartADR(i, 8) = myParant.ConFigDevice.CoilRegAddrRange9_startAddr_5
                    CoilEndADR(i, 8) = CoilStartADR(i, 8) + myParant.ConFigDevice.CoilRegAddrRange9_length_5 - 1

                End If
                If myParant.ConFigDevice.CoilRegSegmQty_5 > 9 Then

                    CoilStartADR(i, 9) = myParant.ConFigDevice.CoilRegAddrRange10_startAddr_5
                    CoilEndADR(i, 9) = CoilStartADR(i, 9) + myParant.ConFigDevice.CoilRegAddrRange10_length_5 - 1

                End If
                range_sta_adr = 1
                ' Coils of device 5 are also stored 1-based.
                For j = 0 To myParant.ConFigDevice.CoilRegSegmQty_5 - 1

                    CoilStartADR(i, j) = range_sta_adr + CoilStartADR(i, j)
                    CoilEndADR(i, j) = range_sta_adr + CoilEndADR(i, j)

                Next


                ' Device 5 discrete segments use the same 10001/100001 rule as devices 1 to 4,
                ' driven by each segment's end.
                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 0 Then

                    DiscreteStartADR(i, 0) = myParant.ConFigDevice.DiscreteRegAddrRange1_startAddr_5
                    DiscreteEndADR(i, 0) = DiscreteStartADR(i, 0) + myParant.ConFigDevice.DiscreteRegAddrRange1_length_5 - 1

                    If DiscreteEndADR(i, 0) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 1 Then

                    DiscreteStartADR(i, 1) = myParant.ConFigDevice.DiscreteRegAddrRange2_startAddr_5
                    DiscreteEndADR(i, 1) = DiscreteStartADR(i, 1) + myParant.ConFigDevice.DiscreteRegAddrRange2_length_5 - 1

                    If DiscreteEndADR(i, 1) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 2 Then

                    DiscreteStartADR(i, 2) = myParant.ConFigDevice.DiscreteRegAddrRange3_startAddr_5
                    DiscreteEndADR(i, 2) = DiscreteStartADR(i, 2) + myParant.ConFigDevice.DiscreteRegAddrRange3_length_5 - 1

                    If DiscreteEndADR(i, 2) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 3 Then

                    DiscreteStartADR(i, 3) = myParant.ConFigDevice.DiscreteRegAddrRange4_startAddr_5
                    DiscreteEndADR(i, 3) = DiscreteStartADR(i, 3) + myParant.ConFigDevice.DiscreteRegAddrRange4_length_5 - 1

                    If DiscreteEndADR(i, 3) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 4 Then

                    DiscreteStartADR(i, 4) = myParant.ConFigDevice.DiscreteRegAddrRange5_startAddr_5
                    DiscreteEndADR(i, 4) = DiscreteStartADR(i, 4) + myParant.ConFigDevice.DiscreteRegAddrRange5_length_5 - 1

                    If DiscreteEndADR(i, 4) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 5 Then

                    DiscreteStartADR(i, 5) = myParant.ConFigDevice.DiscreteRegAddrRange6_startAddr_5
                    DiscreteEndADR(i, 5) = DiscreteStartADR(i, 5) + myParant.ConFigDevice.DiscreteRegAddrRange6_length_5 - 1

                    If DiscreteEndADR(i, 5) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 6 Then

                    DiscreteStartADR(i, 6) = myParant.ConFigDevice.DiscreteRegAddrRange7_startAddr_5
                    DiscreteEndADR(i, 6) = DiscreteStartADR(i, 6) + myParant.ConFigDevice.DiscreteRegAddrRange7_length_5 - 1

                    If DiscreteEndADR(i, 6) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 7 Then

                    DiscreteStartADR(i, 7) = myParant.ConFigDevice.DiscreteRegAddrRange8_startAddr_5
                    DiscreteEndADR(i, 7) = DiscreteStartADR(i, 7) + myParant.ConFigDevice.DiscreteRegAddrRange8_length_5 - 1

                    If DiscreteEndADR(i, 7) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 8 Then

                    DiscreteStartADR(i, 8) = myParant.ConFigDevice.DiscreteRegAddrRange9_startAddr_5
                    DiscreteEndADR(i, 8) = DiscreteStartADR(i, 8) + myParant.ConFigDevice.DiscreteRegAddrRange9_length_5 - 1

                    If DiscreteEndADR(i, 8) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                If myParant.ConFigDevice.DiscreteRegSegmQty_5 > 9 Then

                    DiscreteStartADR(i, 9) = myParant.ConFigDevice.DiscreteRegAddrRange10_startAddr_5
                    DiscreteEndADR(i, 9) = DiscreteStartADR(i, 9) + myParant.ConFigDevice.DiscreteRegAddrRange10_length_5 - 1

                    If DiscreteEndADR(i, 9) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If

                End If

                ' Each discrete segment gets the offset chosen from its own end.
                For j = 0 To myParant.ConFigDevice.DiscreteRegSegmQty_5 - 1

                    ' Example: start 10000 and length 4 give end 10003, which is above 9998, so
                    ' 110001 to 110004 are stored. Timer1_Tick labels them with six digits and
                    ' reads DiscreteReg_g(i, 10000) to DiscreteReg_g(i, 10003).
                    If DiscreteEndADR(i, j) <= 9998 Then
                        range_sta_adr = 10001
                    Else
                        range_sta_adr = 100001
                    End If
                    DiscreteStartADR(i, j) = range_sta_adr + DiscreteStartADR(i, j)
                    DiscreteEndADR(i, j) = range_sta_adr + DiscreteEndADR(i, j)

                Next
            End If
        Next

    End Sub

End Class
