Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' Job 8: Bus Settings programs the board over its serial port. COM3 is the near end of a socat
''' pseudo-terminal pair in a folder of the test's own; the board stand-in (stubs/Board) may sit on
''' the far end. SerialPort opens the pty only with stubs/ptyfix in LD_PRELOAD.
''' </summary>
Public Class BusSettingTests
    Implements IDisposable

    Private ReadOnly oldDir As String = EnterScratchFolder()
    Private ReadOnly socat As Process
    Private board As Process
    Private ReadOnly boardOut As New System.Text.StringBuilder
    Private ReadOnly messages As New List(Of String)
    Private ReadOnly dia As diaBusSetting

    Public Sub New()
        socat = Process.Start("socat", "pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=board.pty")
        Do While Not (File.Exists("COM3") AndAlso File.Exists("board.pty"))
            Threading.Thread.Sleep(50)
        Loop
        dia = New diaBusSetting(New frmPCUtility())
        dia.Show()
    End Sub

    Private Sub StartBoard(<CallerFilePath> Optional here As String = "")
        Dim info As New ProcessStartInfo("mono", Path.Combine(Path.GetDirectoryName(here), "../stubs/Board/bin/Debug/net48/Board.exe") & " board.pty")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        board = Process.Start(info)
        AddHandler board.OutputDataReceived, Sub(s, e)
                                                 SyncLock boardOut
                                                     boardOut.AppendLine(e.Data)
                                                 End SyncLock
                                             End Sub
        board.BeginOutputReadLine()
    End Sub

    ' Searches, picks COM3 and presses OK as a user does, closing its progress dialog after
    ' half a second and its message boxes, whose texts it keeps.
    Private Sub SearchAndProgram()
        Using AnswerMessageBoxes(messages, Function(f) TypeOf f Is ProgressDialog AndAlso CInt(GetPrivate(f, "Count")) >= 5)
            CallPrivate(dia, "btnSearch_Click", Nothing, EventArgs.Empty)
            Assert.Contains("COM3", dia.cmbComPort.Items.Cast(Of String)())
            dia.cmbComPort.SelectedItem = "COM3"
            CallPrivate(dia, "OK_Button_Click", Nothing, EventArgs.Empty)
        End Using
    End Sub

    <Fact>
    Public Sub OkProgramsTheBoardFoundBySearch()
        StartBoard()
        dia.cmbUART1BaudRate.SelectedIndex = 3
        dia.cmbUART1Parity.SelectedIndex = 1
        dia.rdoRS422.Checked = True
        dia.txtBTName.Text = "Bench7"
        dia.txtBTPIN.Text = "4321"
        SearchAndProgram()
        Assert.Equal("Config data to Flash sucess,and Blue tooth configuration success", messages.Last())
        Threading.Thread.Sleep(200)
        SyncLock boardOut
            Assert.Contains("UART1: 19200 baud, Even parity, 1 stop bit(s), RTU", boardOut.ToString())
            Assert.Contains("Interface: RS422", boardOut.ToString())
            Assert.Contains("Bluetooth name: Bench7, PIN: 4321", boardOut.ToString())
        End SyncLock
    End Sub

    <Fact>
    Public Sub NoAnswerFromTheBoardReportsNotSaved()
        SearchAndProgram()
        Assert.Equal("Config data failed to store into IC, Please power off and power on. Try Config again", messages.Last())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dia.Close()
        For Each p As Process In {board, socat}
            If p IsNot Nothing Then
                p.Kill()
                p.WaitForExit()
            End If
        Next
        LeaveScratchFolder(oldDir)
    End Sub

End Class
