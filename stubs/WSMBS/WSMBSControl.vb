' Stand-in for the WSMBS Modbus RTU master component (WSMBS.WSMBSControl), written from PC Utility's
' calls only. Its licence check is in force: no licence key is valid here, so Open always refuses,
' Read/Write on a control that is not open fail, and nothing is ever sent to a serial port.
Imports System.ComponentModel

Namespace WSMBS

    Public Enum Result
        OK = 0
        SUCCESS = 0
        INVALID_LICENSE = 1
        PORT_NOT_OPEN = 2
    End Enum

    Public Enum Mode
        RTU = 0
    End Enum

    Public Enum Parity
        None = 0
        NoParity = 0
        Odd = 1
        Even = 2
    End Enum

    Public Class WSMBSControl
        Inherits Component

        Public Property PortName As String
        Public Property BaudRate As Integer
        Public Property Parity As Parity
        Public Property StopBits As Integer
        Public Property Mode As Mode
        Public Property RemoveEcho As Boolean
        Public Property ResponseTimeout As Integer

        Private key As String
        Private lastError As String = ""

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub LicenseKey(ByVal key As String)
            Me.key = key
        End Sub

        ' No key is valid for this stand-in, so the port is never opened.
        Public Function Open() As Result
            lastError = "The licence key '" & key & "' is not valid; the Modbus port " & PortName & " was not opened."
            Return Result.INVALID_LICENSE
        End Function

        ' Nothing is ever open, so there is nothing to close.
        Public Sub Close()
        End Sub

        Public Function GetLastErrorString() As String
            Return lastError
        End Function

        Public Function ReadUserDefinedRegisters(ByVal slave As Byte, ByVal [function] As Byte, ByVal start As UShort, ByVal quantity As UShort, ByVal values() As Short) As Result
            Return NotOpen()
        End Function

        Public Function WriteUserDefinedRegisters(ByVal slave As Byte, ByVal [function] As Byte, ByVal start As UShort, ByVal quantity As UShort, ByVal values() As Short) As Result
            Return NotOpen()
        End Function

        ' Open never succeeds, so every read or write finds the port closed and sends nothing.
        Private Function NotOpen() As Result
            lastError = "The Modbus port is not open."
            Return Result.PORT_NOT_OPEN
        End Function

    End Class

End Namespace
