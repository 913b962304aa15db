''' <summary>
''' Being a Structure, assigning or passing this ByVal copies every field, so edits to a copy never
''' reach the original. Under .NET serialization, field names and types are stored with the data, so
''' renaming or retyping a field can stop earlier saved data from loading back. Every String field
''' of a new instance is Nothing, not an empty string.
''' </summary>
<Serializable()> _
Public Structure ConFigDeviceStru

    ''' <summary>
    ''' Nothing until assigned, like every String field here.
    ''' </summary>
    Public DeviceComPort As String          ' The assigned COM port for this modbusRTU device
    ''' <summary>
    ''' Only ten start/length pairs follow, so a count above 10 has no fields for the extra
    ''' segments, although the Byte accepts up to 255.
    ''' </summary>
    Public InputRegSegmQty_1to4 As Byte     ' Quantity of segments of the Input Reg for MODBUS_RTU_1 to MODBUS_RTU_4
    ''' <summary>
    ''' Start and length follow the Modbus request form, so start 100 with length 10 covers
    ''' addresses 100 to 109. UInt16 matches the protocol's 16-bit address field, 0 to 65535.
    ''' </summary>
    Public InputRegAddrRange1_startAddr_1to4 As UInt16  ' The 1st segment start address of the Input Register for MODBUS ID 1 to 4
    ''' <summary>
    ''' Adding start and length in UInt16 arithmetic passes 65535 for values such as 65530 + 10 and
    ''' throws OverflowException under default checking, so widen to Integer before adding.
    ''' </summary>
    Public InputRegAddrRange1_length_1to4 As UInt16  ' The 1st segment length of the Input Register for MODBUS ID 1 to 4
    ''' <summary>
    ''' Pairs beyond the segment count are still present in every instance and keep whatever values
    ''' were last assigned.
    ''' </summary>
    Public InputRegAddrRange2_startAddr_1to4 As UInt16  ' The 2nd segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange2_length_1to4 As UInt16  ' The 2nd segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange3_startAddr_1to4 As UInt16  ' The 3rd segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange3_length_1to4 As UInt16  ' The 3rd segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange4_startAddr_1to4 As UInt16  ' The 4th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange4_length_1to4 As UInt16  ' The 4th segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange5_startAddr_1to4 As UInt16  ' The 5th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange5_length_1to4 As UInt16  ' The 5th segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange6_startAddr_1to4 As UInt16  ' The 6th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange6_length_1to4 As UInt16  ' The 6th segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange7_startAddr_1to4 As UInt16  ' The 7th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange7_length_1to4 As UInt16  ' The 7th segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange8_startAddr_1to4 As UInt16  ' The 8th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange8_length_1to4 As UInt16  ' The 8th segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange9_startAddr_1to4 As UInt16  ' The 9th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange9_length_1to4 As UInt16  ' The 9th segment length of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange10_startAddr_1to4 As UInt16  ' The 10th segment start address of the Input Register for MODBUS ID 1 to 4
    Public InputRegAddrRange10_length_1to4 As UInt16  ' The 10th segment length of the Input Register for MODBUS ID 1 to 4

    ''' <summary>
    ''' Holding registers are the protocol's 16-bit read/write table, unlike the read-only input
    ''' registers above. The same ten-pair limit applies.
    ''' </summary>
    Public HoldingRegSegmQty_1to4 As Byte     ' Quantity of segments of the Holding Reg for modbus server device
    ''' <summary>
    ''' Same start/length rule as the input segments. A length here counts 16-bit registers, so
    ''' length 4 is 8 bytes of data.
    ''' </summary>
    Public HoldingRegAddrRange1_startAddr_1to4 As UInt16  ' The 1st segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange1_length_1to4 As UInt16  ' The 1st segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange2_startAddr_1to4 As UInt16  ' The 2nd segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange2_length_1to4 As UInt16  ' The 2nd segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange3_startAddr_1to4 As UInt16  ' The 3rd segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange3_length_1to4 As UInt16  ' The 3rd segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange4_startAddr_1to4 As UInt16  ' The 4th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange4_length_1to4 As UInt16  ' The 4th segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange5_startAddr_1to4 As UInt16  ' The 5th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange5_length_1to4 As UInt16  ' The 5th segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange6_startAddr_1to4 As UInt16  ' The 6th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange6_length_1to4 As UInt16  ' The 6th segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange7_startAddr_1to4 As UInt16  ' The 7th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange7_length_1to4 As UInt16  ' The 7th segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange8_startAddr_1to4 As UInt16  ' The 8th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange8_length_1to4 As UInt16  ' The 8th segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange9_startAddr_1to4 As UInt16  ' The 9th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange9_length_1to4 As UInt16  ' The 9th segment length of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange10_startAddr_1to4 As UInt16  ' The 10th segment start address of the Holding Register for MODBUS ID 1 to 4
    Public HoldingRegAddrRange10_length_1to4 As UInt16  ' The 10th segment length of the Holding Register for MODBUS ID 1 to 4

    ''' <summary>
    ''' Discrete inputs are single read-only bits, so lengths in this group count bits, not words.
    ''' Length 16 packs into 2 bytes on the wire. The ten-pair limit holds here too.
    ''' </summary>
    Public DiscreteRegSegmQty_1to4 As Byte     ' Quantity of segments of the Discrete Reg for modbus server device
    ''' <summary>
    ''' Start plus length must stay within UInt16 arithmetic as in the input segments, so widen
    ''' before adding.
    ''' </summary>
    Public DiscreteRegAddrRange1_startAddr_1to4 As UInt16  ' The 1st segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange1_length_1to4 As UInt16  ' The 1st segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange2_startAddr_1to4 As UInt16  ' The 2nd segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange2_length_1to4 As UInt16  ' The 2nd segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange3_startAddr_1to4 As UInt16  ' The 3rd segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange3_length_1to4 As UInt16  ' The 3rd segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange4_startAddr_1to4 As UInt16  ' The 4th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange4_length_1to4 As UInt16  ' The 4th segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange5_startAddr_1to4 As UInt16  ' The 5th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange5_length_1to4 As UInt16  ' The 5th segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange6_startAddr_1to4 As UInt16  ' The 6th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange6_length_1to4 As UInt16  ' The 6th segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange7_startAddr_1to4 As UInt16  ' The 7th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange7_length_1to4 As UInt16  ' The 7th segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange8_startAddr_1to4 As UInt16  ' The 8th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange8_length_1to4 As UInt16  ' The 8th segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange9_startAddr_1to4 As UInt16  ' The 9th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange9_length_1to4 As UInt16  ' The 9th segment length of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange10_startAddr_1to4 As UInt16  ' The 10th segment start address of the Discrete Register for MODBUS ID 1 to 4
    Public DiscreteRegAddrRange10_length_1to4 As UInt16  ' The 10th segment length of the Discrete Register for MODBUS ID 1 to 4

    ''' <summary>
    ''' Coils are single read/write bits, so lengths count bits. Length 20 packs into 3 bytes, since
    ''' 20 / 8 is rounded up.
    ''' </summary>
    Public CoilRegSegmQty_1to4 As Byte     ' Quantity of segments of the Coil Reg for modbus server device
    ''' <summary>
    ''' Same start/length rule and overflow caution as the other segment groups.
    ''' </summary>
    Public CoilRegAddrRange1_startAddr_1to4 As UInt16  ' The 1st segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange1_length_1to4 As UInt16  ' The 1st segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange2_startAddr_1to4 As UInt16  ' The 2nd segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange2_length_1to4 As UInt16  ' The 2nd segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange3_startAddr_1to4 As UInt16  ' The 3rd segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange3_length_1to4 As UInt16  ' The 3rd segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange4_startAddr_1to4 As UInt16  ' The 4th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange4_length_1to4 As UInt16  ' The 4th segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange5_startAddr_1to4 As UInt16  ' The 5th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange5_length_1to4 As UInt16  ' The 5th segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange6_startAddr_1to4 As UInt16  ' The 6th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange6_length_1to4 As UInt16  ' The 6th segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange7_startAddr_1to4 As UInt16  ' The 7th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange7_length_1to4 As UInt16  ' The 7th segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange8_startAddr_1to4 As UInt16  ' The 8th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange8_length_1to4 As UInt16  ' The 8th segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange9_startAddr_1to4 As UInt16  ' The 9th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange9_length_1to4 As UInt16  ' The 9th segment length of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange10_startAddr_1to4 As UInt16  ' The 10th segment start address of the Coil Register for MODBUS ID 1 to 4
    Public CoilRegAddrRange10_length_1to4 As UInt16  ' The 10th segment length of the Coil Register for MODBUS ID 1 to 4


    ''' <summary>
    ''' From here a separate copy of all four segment groups applies to ID 5 alone, so its map can
    ''' differ from the one set of _1to4 fields that IDs 1 to 4 share. Each group again has a count
    ''' byte and ten start/length pairs.
    ''' </summary>
    Public InputRegSegmQty_5 As Byte     ' Quantity of segments of the Input Reg for modbus server device
    ''' <summary>
    ''' Start 100 with length 10 covers 100 to 109, and the sum needs widening past UInt16 as for
    ''' IDs 1 to 4.
    ''' </summary>
    Public InputRegAddrRange1_startAddr_5 As UInt16  ' The 1st segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange1_length_5 As UInt16  ' The 1st segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange2_startAddr_5 As UInt16  ' The 2nd segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange2_length_5 As UInt16  ' The 2nd segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange3_startAddr_5 As UInt16  ' The 3rd segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange3_length_5 As UInt16  ' The 3rd segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange4_startAddr_5 As UInt16  ' The 4th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange4_length_5 As UInt16  ' The 4th segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange5_startAddr_5 As UInt16  ' The 5th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange5_length_5 As UInt16  ' The 5th segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange6_startAddr_5 As UInt16  ' The 6th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange6_length_5 As UInt16  ' The 6th segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange7_startAddr_5 As UInt16  ' The 7th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange7_length_5 As UInt16  ' The 7th segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange8_startAddr_5 As UInt16  ' The 8th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange8_length_5 As UInt16  ' The 8th segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange9_startAddr_5 As UInt16  ' The 9th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange9_length_5 As UInt16  ' The 9th segment length of the Input Register for MODBUS ID 5
    Public InputRegAddrRange10_startAddr_5 As UInt16  ' The 10th segment start address of the Input Register for MODBUS ID 5
    Public InputRegAddrRange10_length_5 As UInt16  ' The 10th segment length of the Input Register for MODBUS ID 5

    ''' <summary>
    ''' Holding lengths count 16-bit registers, as in the shared group for IDs 1 to 4.
    ''' </summary>
    Public HoldingRegSegmQty_5 As Byte     ' Quantity of segments of the Holding Reg for modbus server device
    Public HoldingRegAddrRange1_startAddr_5 As UInt16  ' The 1st segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange1_length_5 As UInt16  ' The 1st segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange2_startAddr_5 As UInt16  ' The 2nd segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange2_length_5 As UInt16  ' The 2nd segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange3_startAddr_5 As UInt16  ' The 3rd segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange3_length_5 As UInt16  ' The 3rd segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange4_startAddr_5 As UInt16  ' The 4th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange4_length_5 As UInt16  ' The 4th segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange5_startAddr_5 As UInt16  ' The 5th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange5_length_5 As UInt16  ' The 5th segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange6_startAddr_5 As UInt16  ' The 6th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange6_length_5 As UInt16  ' The 6th segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange7_startAddr_5 As UInt16  ' The 7th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange7_length_5 As UInt16  ' The 7th segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange8_startAddr_5 As UInt16  ' The 8th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange8_length_5 As UInt16  ' The 8th segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange9_startAddr_5 As UInt16  ' The 9th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange9_length_5 As UInt16  ' The 9th segment length of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange10_startAddr_5 As UInt16  ' The 10th segment start address of the Holding Register for MODBUS ID 5
    Public HoldingRegAddrRange10_length_5 As UInt16  ' The 10th segment length of the Holding Register for MODBUS ID 5

    ''' <summary>
    ''' Discrete lengths count bits, so length 16 is 2 bytes of data.
    ''' </summary>
    Public DiscreteRegSegmQty_5 As Byte     ' Quantity of segments of the Discrete Reg for modbus server device
    Public DiscreteRegAddrRange1_startAddr_5 As UInt16  ' The 1st segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange1_length_5 As UInt16  ' The 1st segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange2_startAddr_5 As UInt16  ' The 2nd segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange2_length_5 As UInt16  ' The 2nd segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange3_startAddr_5 As UInt16  ' The 3rd segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange3_length_5 As UInt16  ' The 3rd segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange4_startAddr_5 As UInt16  ' The 4th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange4_length_5 As UInt16  ' The 4th segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange5_startAddr_5 As UInt16  ' The 5th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange5_length_5 As UInt16  ' The 5th segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange6_startAddr_5 As UInt16  ' The 6th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange6_length_5 As UInt16  ' The 6th segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange7_startAddr_5 As UInt16  ' The 7th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange7_length_5 As UInt16  ' The 7th segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange8_startAddr_5 As UInt16  ' The 8th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange8_length_5 As UInt16  ' The 8th segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange9_startAddr_5 As UInt16  ' The 9th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange9_length_5 As UInt16  ' The 9th segment length of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange10_startAddr_5 As UInt16  ' The 10th segment start address of the Discrete Register for MODBUS ID 5
    Public DiscreteRegAddrRange10_length_5 As UInt16  ' The 10th segment length of the Discrete Register for MODBUS ID 5

    ''' <summary>
    ''' Coil lengths count bits, so length 20 is 3 bytes of data.
    ''' </summary>
    Public CoilRegSegmQty_5 As Byte     ' Quantity of segments of the Coil Reg for modbus server device
    Public CoilRegAddrRange1_startAddr_5 As UInt16  ' The 1st segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange1_length_5 As UInt16  ' The 1st segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange2_startAddr_5 As UInt16  ' The 2nd segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange2_length_5 As UInt16  ' The 2nd segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange3_startAddr_5 As UInt16  ' The 3rd segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange3_length_5 As UInt16  ' The 3rd segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange4_startAddr_5 As UInt16  ' The 4th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange4_length_5 As UInt16  ' The 4th segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange5_startAddr_5 As UInt16  ' The 5th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange5_length_5 As UInt16  ' The 5th segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange6_startAddr_5 As UInt16  ' The 6th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange6_length_5 As UInt16  ' The 6th segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange7_startAddr_5 As UInt16  ' The 7th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange7_length_5 As UInt16  ' The 7th segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange8_startAddr_5 As UInt16  ' The 8th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange8_length_5 As UInt16  ' The 8th segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange9_startAddr_5 As UInt16  ' The 9th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange9_length_5 As UInt16  ' The 9th segment length of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange10_startAddr_5 As UInt16  ' The 10th segment start address of the Coil Register for MODBUS ID 5
    Public CoilRegAddrRange10_length_5 As UInt16  ' The 10th segment length of the Coil Register for MODBUS ID 5

    ''' <summary>
    ''' Only five ID fields follow, so a count above 5 leaves extra devices without an ID field.
    ''' </summary>
    Public DeviceQty As Byte           ' The number of MODBUS-Server-Devices(ID1 - ID5 may be devices or empty) 
    ''' <summary>
    ''' Modbus RTU server addresses run 1 to 247, and 0 is the broadcast address that servers do not
    ''' answer. The Byte also admits 248 to 255.
    ''' </summary>
    Public MODBUS_ID1 As Byte           ' The ID of MODBUS device 1
    Public MODBUS_ID2 As Byte           ' The ID of MODBUS device 2
    Public MODBUS_ID3 As Byte           ' The ID of MODBUS device 3
    Public MODBUS_ID4 As Byte           ' The ID of MODBUS device 4
    Public MODBUS_ID5 As Byte           ' The ID of MODBUS device 5
    Public DeviceCtrlSetting As UInt16            ' The target device control setting
    Public Watchdog_type As UInt16   ' The watchdog type of the target device (0: none; 1: bit7 toggle, 2: 1 increasing/period; 3: reset to defptr value when COM active) 
    ''' <summary>
    ''' A UInt16 register address, like the segment starts. One field serves all of IDs 1 to 4, so
    ''' they are all written at the same address.
    ''' </summary>
    Public Watchdog_addr_1to4 As UInt16 ' The RW register address that was continuously written for MODBUS ID 1 to 4
    Public Watchdog_addr_5 As UInt16 ' The RW register address that was continuously written for MODBUS ID 5
    ''' <summary>
    ''' UInt16 matches one 16-bit register, so the preset fits a single register write.
    ''' </summary>
    Public Watchdog_PresetValue_1to4 As UInt16 ' The PresetValue that was continuously written for MODBUS ID 1 to 4
    Public Watchdog_PresetValue_5 As UInt16 ' The PresetValue that was continuously written for MODBUS ID 5
    ''' <summary>
    ''' UInt16 milliseconds cap the period at 65535 ms, about 65.5 s, so 1000 means once per second.
    ''' </summary>
    Public Watchdog_Periods_1to4 As UInt16 ' The period in ms that watchdog should be written for MODBUS ID 1 to 4
    Public Watchdog_Periods_5 As UInt16 ' The period in ms that watchdog should be written for MODBUS ID 5
    ' below for device associated inputs
    Public FaultQty_1to4 As Byte        ' The number of Fault inputs assigned MODBUS ID 1 to 4 
    ''' <summary>
    ''' Thirty-two fault name slots follow, so a FaultQty_1to4 above 32 leaves inputs without a name
    ''' field. Unassigned names stay Nothing.
    ''' </summary>
    Public Fault1Name1_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name2_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name3_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name4_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name5_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name6_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name7_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name8_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name9_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name10_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name11_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name12_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name13_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name14_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name15_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name16_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name17_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name18_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name19_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name20_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name21_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name22_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name23_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name24_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name25_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name26_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name27_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name28_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name29_1to4 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name30_1to4 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 1 to 4
    Public Fault1Name31_1to4 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Fault1Name32_1to4 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public WarningQty_1to4 As Byte      ' The number of Warning inputs assigned MODBUS ID 1 to 4
    ''' <summary>
    ''' Thirty-two warning name slots follow, so a WarningQty_1to4 above 32 leaves inputs without a
    ''' name field.
    ''' </summary>
    Public Warning1Name1_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name2_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name3_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name4_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name5_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name6_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name7_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name8_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name9_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name10_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name11_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name12_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name13_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name14_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name15_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name16_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name17_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name18_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name19_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name20_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name21_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name22_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name23_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name24_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name25_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name26_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name27_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name28_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name29_1to4 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name30_1to4 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name31_1to4 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 1 to 4
    Public Warning1Name32_1to4 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 1 to 4
    Public DinQty_1to4 As Byte              ' The num of Digital input for MODBUS ID 1 to 4
    ''' <summary>
    ''' Only four digital input names exist, so a DinQty_1to4 above 4 has no name fields for the
    ''' rest.
    ''' </summary>
    Public Din1Name_1to4 As String          ' The assigned inputs name for digital input at first position of the corresponding byte for MODBUS ID 1 to 4                  
    Public Din2Name_1to4 As String          ' The assigned inputs name for digital input at second position of the corresponding byte for MODBUS ID 1 to 4  
    Public Din3Name_1to4 As String          ' The assigned inputs name for digital input at third position of the corresponding byte for MODBUS ID 1 to 4  
    Public Din4Name_1to4 As String          ' The assigned inputs name for digital input at fourth position of the corresponding byte for MODBUS ID 1 to 4  
    ' below for device associated inputs
    Public FaultQty_5 As Byte        ' The number of Fault inputs assigned MODBUS ID 5 
    ''' <summary>
    ''' Same thirty-two slot limit as the fault names for IDs 1 to 4. Unassigned names stay Nothing.
    ''' </summary>
    Public Fault1Name1_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name2_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name3_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name4_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name5_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name6_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name7_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name8_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name9_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name10_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name11_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name12_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name13_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name14_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name15_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name16_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name17_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name18_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name19_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name20_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name21_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name22_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name23_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name24_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name25_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name26_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name27_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name28_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public Fault1Name29_5 As String    ' The assigned inputs name for function 1 at first position of the corresponding byte for MODBUS ID 5
    Public Fault1Name30_5 As String    ' The assigned inputs name for function 1 at second position of the corresponding byte fo MODBUS ID 5
    Public Fault1Name31_5 As String    ' The assigned inputs name for function 1 at third position of the corresponding byte for MODBUS ID 5
    Public Fault1Name32_5 As String    ' The assigned inputs name for function 1 at fourth position of the corresponding byte for MODBUS ID 5
    Public WarningQty_5 As Byte      ' The number of Warning inputs assigned MODBUS ID 5
    ''' <summary>
    ''' Thirty-two warning name slots for ID 5, so a WarningQty_5 above 32 leaves inputs without a
    ''' name field.
    ''' </summary>
    Public Warning1Name1_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name2_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name3_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name4_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name5_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name6_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name7_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name8_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name9_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name10_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name11_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name12_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name13_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name14_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name15_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name16_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name17_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name18_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name19_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name20_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name21_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name22_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name23_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name24_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name25_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name26_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name27_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name28_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public Warning1Name29_5 As String     ' The assigned inputs name for function 2 at first position of the corresponding byte for MODBUS ID 5
    Public Warning1Name30_5 As String     ' The assigned inputs name for function 2 at second position of the corresponding byte for MODBUS ID 5
    Public Warning1Name31_5 As String     ' The assigned inputs name for function 2 at third position of the corresponding byte for MODBUS ID 5
    Public Warning1Name32_5 As String     ' The assigned inputs name for function 2 at fourth position of the corresponding byte for MODBUS ID 5
    Public DinQty_5 As Byte              ' The num of Digital input for MODBUS ID 5
    ''' <summary>
    ''' Only four digital input names exist for ID 5, so a DinQty_5 above 4 has no name fields for
    ''' the rest.
    ''' </summary>
    Public Din1Name_5 As String          ' The assigned inputs name for digital input at first position of the corresponding byte for MODBUS ID 5   
    Public Din2Name_5 As String          ' The assigned inputs name for digital input at second position of the corresponding byte for MODBUS ID 5 
    Public Din3Name_5 As String          ' The assigned inputs name for digital input at third position of the corresponding byte for MODBUS ID 5 
    Public Din4Name_5 As String          ' The assigned inputs name for digital input at fourth position of the corresponding byte for MODBUS ID 5 

End Structure
