''' <summary>
''' A Serializable value type, so assignment copies every field, and renaming fields can stop saved
''' data from loading back.
''' </summary>
<Serializable()> _
Public Structure ConFigStru
    Public ComPort As String          ' The assigned COM port for this modbusRTU device
    ''' <summary>
    ''' A Byte holds 0 to 255 and cannot store a rate such as 9600, so this is a setting code, not
    ''' the rate itself.
    ''' </summary>
    Public Uart1BaudRate As Byte      ' The RS232 baud rate setting for UART 1 
    Public Uart1StopBit As Byte       ' The stop bit setting for UART 1 
    Public Uart1Parity As Byte        ' The parity bit setting for UART 1
    Public Uart1IsRTU As Boolean      ' This structure is valid for MODBUSRTU protocol
    Public Uart1ModbusID As Byte      ' The ID of this device for MODBUS communication

    Public Uart2BaudRate As Byte      ' The RS232 baud rate setting for UART 2 
    Public Uart2StopBit As Byte       ' The stop bit setting for UART 2 
    Public Uart2Parity As Byte        ' The parity bit setting for UART 2
    Public Uart2IsRTU As Boolean      ' This structure is valid for MODBUSRTU protocol
    Public Uart2ModbusID As Byte      ' The ID of this device for MODBUS communication

    Public Uart3BaudRate As Byte      ' The RS232 baud rate setting for UART 3
    Public Uart3StopBit As Byte       ' The stop bit setting for UART 3
    Public Uart3Parity As Byte        ' The parity bit setting for UART 3
    Public Uart3IsRTU As Boolean      ' This structure is valid for MODBUSRTU protocol
    Public Uart3ModbusID As Byte      ' The ID of this device for MODBUS communication

    Public RS232_RS422_RS485 As Byte  ' The interface definition of this device (0:RS232 1:RS422 2:RS485)
    Public BTEnable As Boolean        ' The bluetooth negotiation of this device
    Public ClearBTBond As Boolean     ' The clear bond of this device
    Public ClearBTAddress As Boolean  ' The clear bluetooth address of this device
    ''' <summary>
    ''' Nothing until assigned, as in any new Structure.
    ''' </summary>
    Public BTName As String          ' The bluetooth module name of this device
    Public BTPIN As String          '  The bluetooth module PIN code of this device

End Structure
