' Stand-in for the Simulator board's bus-settings receiver: reads the 33-byte frames that
' diaBusSetting.OK_Button_Click sends over a pseudo-terminal (path given as the argument), checks
' start byte, end byte and checksum, prints the settings and answers FF FF (good) or 00 (bad).
Imports System.IO
Imports System.Text

Module Board
    Dim BaudRates() As String = {"4800", "9600", "14400", "19200", "38400", "57600", "115200"}
    Dim Parities() As String = {"No", "Even", "Odd"}
    Dim Buses() As String = {"RS232", "RS422", "RS485"}

    Sub Main(ByVal args() As String)
        Dim port As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim frame(32) As Byte
        Dim n As Integer
        Dim j As Integer
        Dim sum As Integer
        Dim name As String

        Console.WriteLine("Board stand-in listening on " & args(0))
        Do
            n = 0
            Do While n < 33
                j = port.Read(frame, n, 33 - n)
                If j = 0 Then Return ' the pseudo-terminal pair is gone
                n = n + j
            Loop
            sum = 0
            For j = 0 To 32
                sum = sum + frame(j)
            Next
            If frame(0) <> &H55 OrElse frame(31) <> &HAA OrElse (sum And &HFF) <> 0 Then
                Console.WriteLine("Bad frame: " & BitConverter.ToString(frame))
                port.Write(New Byte() {&H0}, 0, 1)
            Else
                Console.WriteLine("UART1: " & Uart(frame(1)) & ", UART2: " & Uart(frame(3)) & ", UART3: " & Uart(frame(5)))
                Console.WriteLine("Interface: " & Item(Buses, frame(7) And &H3) & _
                                  ", Bluetooth enable: " & ((frame(7) And &H4) <> 0) & _
                                  ", clear bond: " & ((frame(7) And &H10) <> 0) & _
                                  ", clear address: " & ((frame(7) And &H20) <> 0))
                name = Text(frame, 9, 20)
                If name.EndsWith("1") Then name = name.Substring(0, name.Length - 1) ' the "1" number mark
                Console.WriteLine("Bluetooth name: " & name & ", PIN: " & Text(frame, 20, 31))
                port.Write(New Byte() {&HFF, &HFF}, 0, 2)
            End If
            port.Flush()
        Loop
    End Sub

    ' bits 0-3 baud rate code, bit 4 stop bits, bits 5-6 parity, bit 7 RTU
    Function Uart(ByVal b As Byte) As String
        Return Item(BaudRates, b And &HF) & " baud, " & Item(Parities, (b >> 5) And &H3) & " parity, " & _
               ((b >> 4) And 1) + 1 & " stop bit(s), " & IIf((b And &H80) <> 0, "RTU", "ASCII")
    End Function

    Function Item(ByVal names() As String, ByVal code As Integer) As String
        If code < names.Length Then Return names(code)
        Return "code " & code
    End Function

    ' ASCII text from first up to a 0x00 or limit
    Function Text(ByVal frame() As Byte, ByVal first As Integer, ByVal limit As Integer) As String
        Dim last As Integer = first
        Do While last < limit AndAlso frame(last) <> 0
            last = last + 1
        Loop
        Return Encoding.ASCII.GetString(frame, first, last - first)
    End Function
End Module
