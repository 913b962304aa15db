Imports System
Imports System.IO
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports WSMBS


''' <summary>
''' Dialog that edits the bus and Bluetooth settings in ConfigData, sends them to the device as a
''' 33-byte frame over SerialPort1 at 57600 baud, and reads a two-byte reply. To use the port it
''' closes the parent's ModbusCtrl and reopens it afterwards. ConfigData is saved to a binary file
''' whenever the dialog hides or closes.
''' </summary>
Public Class diaBusSetting
    ''' <summary>
    ''' ConfigData is the state shared by the controls and the file. Param2Form copies it into the
    ''' controls and Form2Param copies the controls back. Load fills it from the file and myHideForm
    ''' writes it out.
    ''' </summary>
    Public ConfigData As ConFigStru
    Dim myParent As frmPCUtility

    ''' <summary>
    ''' Save_old and the next two fields hold the parent's Save, SaveAs and SaveAll menu states as
    ''' they were before Load forced all three on. myHideForm puts them back.
    ''' </summary>
    Dim Save_old As Boolean
    Dim SaveAs_old As Boolean
    Dim SaveAll_old As Boolean

    ''' <summary>
    ''' The order matters. Release the Modbus port, open SerialPort1, encode the frame, pulse RTS,
    ''' write, read the reply, close, then reopen Modbus at 115200.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click


        ' Only indices 0 to 32 are sent. Unused bytes between the PIN and index 31 stay zero from
        ' array initialisation.
        Dim mybuff(0 To 196) As Byte  ' Max BTName=9, Max BTPIN= 6
        Dim i As Byte() ' WE Need to use ASCII to transfer BTname(in String) to Array of Byte => btname_array
        Dim x As ASCIIEncoding
        Dim j As Integer
        '1.	Open and config COM port (CON)
        Dim Need_Init_Modbus As Boolean = False

        Dim f As ProgressDialog

        ' ModbusCtrl holds the same physical port, so it must be closed before SerialPort1 can
        ' open it. Need_Init_Modbus records whether to reopen it later.
        If (myParent.DeviceComPort_Is_open) Then
            Need_Init_Modbus = True
            myParent.ModbusCtrl.Close()
        End If

        Try
            SerialPort1.StopBits = IO.Ports.StopBits.One
            SerialPort1.BaudRate = 57600
            SerialPort1.Handshake = IO.Ports.Handshake.None
            SerialPort1.PortName = cmbComPort.SelectedItem
            SerialPort1.RtsEnable = False
            SerialPort1.Open()

            SerialPort1.DiscardInBuffer()
        Catch ex As Exception
            MsgBox(cmbComPort.SelectedItem & " has problem, please choose other one", MsgBoxStyle.Information, "COM Port Open Error")
            ' On an open failure, Modbus is reopened with its unchanged settings and nothing is
            ' sent.
            If (Need_Init_Modbus) Then myParent.ModbusCtrl.Open()
            Return
        End Try

        ' Form2Param runs first so the frame encodes what the controls show now, not what was last
        ' loaded.
        Form2Param()

        ' Byte 0 is the 0x55 header and byte 31 the 0xAA trailer.
        mybuff(0) = &H55
        ' Each UART byte packs bits 0-3 as the baud index, bit 4 as the stop-bit index, bits 5-6
        ' as the parity index and bit 7 as the RTU flag. For example, baud 3, stop 0, parity 0 and
        ' RTU give 3+0+0+128 = 131 (0x83). Indices wider than their fields would spill into the
        ' next bits.
        mybuff(1) = ConfigData.Uart1BaudRate
        mybuff(1) = mybuff(1) + (ConfigData.Uart1StopBit << 4)
        mybuff(1) = mybuff(1) + (ConfigData.Uart1Parity << 5)
        mybuff(1) = mybuff(1) + (IIf(ConfigData.Uart1IsRTU, 1, 0) << 7)

        mybuff(2) = &H1 'Station ID (unuse)
        mybuff(3) = ConfigData.Uart2BaudRate
        mybuff(3) = mybuff(3) + (ConfigData.Uart2StopBit << 4)
        mybuff(3) = mybuff(3) + (ConfigData.Uart2Parity << 5)
        mybuff(3) = mybuff(3) + (IIf(ConfigData.Uart2IsRTU, 1, 0) << 7)

        mybuff(4) = &H1 'Station ID

        mybuff(5) = ConfigData.Uart3BaudRate
        mybuff(5) = mybuff(5) + (ConfigData.Uart3StopBit << 4)
        mybuff(5) = mybuff(5) + (ConfigData.Uart3Parity << 5)
        mybuff(5) = mybuff(5) + (IIf(ConfigData.Uart3IsRTU, 1, 0) << 7)


        mybuff(6) = &H1 'Station ID
        ' For example, RS485 with all three Bluetooth flags set gives 2+4+16+32 = 54 (0x36). Bits
        ' 3, 6 and 7 stay zero.
        mybuff(7) = ConfigData.RS232_RS422_RS485 'bit0-1:  0x0:RS232,0x1:RS422;0x2:RS485
        mybuff(7) = mybuff(7) + (IIf(ConfigData.BTEnable, 1, 0) << 2)
        mybuff(7) = mybuff(7) + (IIf(ConfigData.ClearBTBond, 1, 0) << 4)
        mybuff(7) = mybuff(7) + (IIf(ConfigData.ClearBTAddress, 1, 0) << 5)
        mybuff(8) = 0 'means Set Bus Communication

        '2.	Get BT Name/PIN (use ASCII to transfer to integer) (CON)
        x = New ASCIIEncoding()

        ' The name's ASCII bytes start at index 9, followed by 0x31 and a 0x00. A 9-character name
        ' fills 9-17, puts 0x31 at 18 and the terminator at 19, so it just reaches the PIN area at
        ' 20. An empty name makes an empty array and the copy loop does nothing.
        ReDim i(ConfigData.BTName.Length - 1)
        x.GetBytes(ConfigData.BTName, 0, ConfigData.BTName.Length, i, 0)
        For j = 0 To ConfigData.BTName.Length - 1
            mybuff(9 + j) = i(j)
        Next
        mybuff(9 + ConfigData.BTName.Length) = &H31 ' number identification

        mybuff(9 + ConfigData.BTName.Length + 1) = 0 ' 0x00 is the end identification
        ' The PIN starts at index 20 with a zero after it. A 6-character PIN ends at 25 with its
        ' terminator at 26.
        ReDim i(ConfigData.BTPIN.Length - 1)
        x.GetBytes(ConfigData.BTPIN, 0, ConfigData.BTPIN.Length, i, 0)
        For j = 0 To ConfigData.BTPIN.Length - 1
            mybuff(20 + 0 + j) = i(j)
        Next
        mybuff(20 + ConfigData.BTPIN.Length) = &H0 'End

        '3.	Output config data + End + 32 Byte frame (CON)
        mybuff(31) = &HAA
        '4.	Checksum (CON)
        Dim CheckSum As Integer
        ' The checksum sums bytes 0-31, negates the sum and keeps the low 8 bits, so all 33 bytes
        ' sum to 0 modulo 256. For example, a sum of 0x155 gives 0xAB, and 0x155+0xAB = 0x200.
        CheckSum = 0
        For j = 0 To 31
            CheckSum = CheckSum + mybuff(j)
        Next

        CheckSum = -CheckSum
        CheckSum = CheckSum And &HFF
        mybuff(32) = CheckSum
        '4.5		Reset and wait, so old command will disappear
        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(170)
        SerialPort1.RtsEnable = False
        System.Threading.Thread.Sleep(200)

        '5.	Send command through COM Port (CON)
        f = New ProgressDialog
        ' The busy loop waits until the driver has sent every byte. Reading starts only after the
        ' modal ShowDialog returns, so any reply waits in the input buffer meanwhile.
        SerialPort1.Write(mybuff, 0, 33)
        Do
        Loop While SerialPort1.BytesToWrite > 0
        f.ShowDialog()


        '6.	Waiting for response (send by MCU) (CON)
        SerialPort1.ReadTimeout = 10
        Dim tmp As Integer
        Try
            tmp = SerialPort1.ReadByte()
            If (tmp = 255) Then
                Try
                    SerialPort1.ReadTimeout = 10
                    tmp = SerialPort1.ReadByte()
                    If (tmp = 255) Then
                        f.Close()
                        '7.	Operator yes (CON)
                        MsgBox("Config data to Flash sucess,and Blue tooth configuration success", MsgBoxStyle.Information, "Configuration Result")
                    Else
                        f.Close()
                        ' 8.	Operator no (CON)
                        MsgBox("Config data to Flash sucess, but Blue tooth configuration fails. Please do action below:" + Chr(13) + Chr(10) + _
              " 1. If you didn't enable Bluetooth,just ignore it and power off and on again." + Chr(13) + Chr(10) + _
              " 2.  If you enabled Bluetooth, Please power off and power on. Try Config again", MsgBoxStyle.Exclamation, "Configuration Result")
                    End If
                Catch ex As Exception
                    f.Close()
                    MsgBox("Config data to Flash sucess, but Blue tooth configuration fails. Please do action below:" + Chr(13) + Chr(10) + _
                    " 1. If you didn't enable Bluetooth,just ignore it and power off and on again." + Chr(13) + Chr(10) + _
                    " 2.  If you enabled Bluetooth, Please power off and power on. Try Config again", MsgBoxStyle.Exclamation, "Configuration Result")
                End Try

            Else
                f.Close()
                '8.	Operator no (CON)
                MsgBox("Config data failed to store into IC, Please power off and power on. Try Config again", MsgBoxStyle.Critical, "Configuration Result")
            End If

        Catch ex As Exception
            f.Close()
            '8.	Operator no (CON)
            MsgBox("Config data failed to store into IC, Please power off and power on. Try Config again", MsgBoxStyle.Critical, "Configuration Result")
        End Try

        ' f is always assigned by this point, so this close runs whichever branch was taken.
        If (f IsNot Nothing) Then
            f.Close()
        End If

        ' This hides the parent's progress bar, which btnSearch may have left visible.
        myParent.statusProgress.Visible = False
        '9.	Close COM Port (CON)
        SerialPort1.DiscardInBuffer()
        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(170)
        SerialPort1.RtsEnable = False

        ' Close errors are swallowed so that the Modbus reopen below still runs.
        Try
            SerialPort1.Close()
        Catch ex As Exception

        End Try
        ' Modbus is reopened on the port chosen in this dialog, which may differ from the one it
        ' used before. The menu text and DeviceComPort_Is_open follow the Open result.
        If (Need_Init_Modbus) Then

            myParent.ModbusCtrl.PortName = cmbComPort.SelectedItem
            myParent.ModbusCtrl.Parity = WSMBS.Parity.None
            myParent.ModbusCtrl.BaudRate = 115200
            myParent.ModbusCtrl.RemoveEcho = False
            myParent.ModbusCtrl.ResponseTimeout = 1000
            myParent.ModbusCtrl.StopBits = 1

            myParent.ModbusCtrl.LicenseKey("YOUR-LICENSE-KEY")

            Dim openResult As Result = myParent.ModbusCtrl.Open()
            If (openResult <> Result.SUCCESS) Then
                myParent.DeviceComPort_Is_open = False
                myParent.menuItemComOnline.Text = "Connect"
            Else
                myParent.menuItemComOnline.Text = "Disonnect"
                myParent.DeviceComPort_Is_open = True
            End If


        Else
            SerialPort1.Close()

        End If

        ' The dialog is hidden rather than closed. myHideForm then saves ConfigData and restores
        ' the parent's menus.
        Me.DialogResult = DialogResult.OK

        Me.Hide()
        myParent.menuItemComOnline.Visible = True
        myHideForm()

    End Sub

    ''' <summary>
    ''' Cancel sends nothing to the device. myHideForm still runs Form2Param and saves, so control
    ''' edits are kept on disk even here.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
        myParent.menuItemComOnline.Visible = True
        myHideForm()
    End Sub

    ''' <summary>
    ''' Every handler uses myParent, so it must be a live main form.
    ''' </summary>
    Public Sub New(ByVal paraent As frmPCUtility)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParent = paraent
    End Sub

    ''' <summary>
    ''' Ports COM1 to COM50 are probed by trying to open each one. The parent's current device port
    ''' is listed without opening, since Modbus may already hold it. The progress value cnt*2
    ''' reaches 100 at COM50.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' initialize the form data
        Dim str As New System.Text.StringBuilder
        Dim cnt As Integer

        ' set port properties
        SerialPort1.Parity = IO.Ports.Parity.None 'Parity
        SerialPort1.StopBits = IO.Ports.StopBits.One 'stop bits
        SerialPort1.BaudRate = 57600
        SerialPort1.Handshake = IO.Ports.Handshake.None

        cmbComPort.Items.Clear()
        myParent.statusProgress.Visible = True
        For cnt = 1 To 50
            myParent.statusProgress.Value = cnt * 2
            SerialPort1.PortName = "COM" & cnt
            If SerialPort1.PortName.Equals(myParent.DeviceComPort) Then
                'if it is choosen port, just add it into the list
                cmbComPort.Items.Add(SerialPort1.PortName)

            Else
                Try
                    SerialPort1.Open()
                Catch ex As Exception
                    ' Ports that fail to open are skipped and never reach the Close below.
                    Continue For
                End Try
                cmbComPort.Items.Add(SerialPort1.PortName)
            End If
            SerialPort1.Close()

        Next
        ' With no ports, OK is disabled so no frame can be sent. Otherwise the first port is
        ' selected, which fires cmbComPort_SelectedIndexChanged.
        If (cmbComPort.Items.Count = 0) Then
            MsgBox("No  any Available COM Port." & vbCrLf, MsgBoxStyle.Information, "Get Available COM ports")
            OK_Button.Enabled = False
        Else
            MsgBox("We got all available COM Ports, Please use Droplist to choose USB/COM port", MsgBoxStyle.Information, "Get Available COM ports")
            cmbComPort.SelectedIndex = 0
            OK_Button.Enabled = True
        End If

    End Sub

    Private Sub btnSearch_Leave(sender As Object, e As EventArgs) Handles btnSearch.Leave
        myParent.statusProgress.Visible = False
    End Sub
    ''' <summary>
    ''' An empty list gets the stored port, or COM1 for an empty value. Otherwise the stored port is
    ''' inserted at the front or back only when it sorts outside the list, using ordinal string
    ''' comparison ("COM10" sorts before "COM2"). A port that sorts between entries is selected only
    ''' if an item matches exactly, otherwise the selection stays unchanged.
    ''' </summary>
    Public Sub Param2Form()
        If (cmbComPort.Items.Count = 0) Then
            cmbComPort.Items.Add(IIf(ConfigData.ComPort = "", "COM1", ConfigData.ComPort))
            cmbComPort.SelectedIndex = 0
        Else
            If (ConfigData.ComPort Is Nothing) Then
                ConfigData.ComPort = "COM1"
            End If

            If (ConfigData.ComPort.CompareTo(cmbComPort.Items(0)) < 0) Then
                cmbComPort.Items.Insert(0, ConfigData.ComPort)
                cmbComPort.SelectedIndex = 0
            ElseIf (ConfigData.ComPort.CompareTo(cmbComPort.Items(cmbComPort.Items.Count - 1)) > 0) Then
                cmbComPort.Items.Add(ConfigData.ComPort)
                cmbComPort.SelectedIndex = cmbComPort.Items.Count - 1
            Else
                Dim i As Integer
                For i = 0 To cmbComPort.Items.Count - 1
                    If (ConfigData.ComPort.Equals(cmbComPort.Items(i))) Then
                        cmbComPort.SelectedIndex = i
                    End If
                Next
            End If
        End If
        ' Stored values are used directly as combo indices. RTU is index 0 and ASCII index 1.
        cmbUART1BaudRate.SelectedIndex = ConfigData.Uart1BaudRate
        cmbUART1Parity.SelectedIndex = ConfigData.Uart1Parity
        cmbUART1StopBits.SelectedIndex = ConfigData.Uart1StopBit
        cmbUART1RTU_ASCII.SelectedIndex = IIf(ConfigData.Uart1IsRTU, 0, 1)
        chkEnableBT.Checked = ConfigData.BTEnable
        chkClearBTBond.Checked = ConfigData.ClearBTBond
        chkClearBTaddress.Checked = ConfigData.ClearBTAddress
        txtBTName.Text = ConfigData.BTName
        txtBTPIN.Text = ConfigData.BTPIN

        ' A value outside 0-2 leaves the radio buttons as they were.
        Select Case ConfigData.RS232_RS422_RS485
            Case 2
                rdoRS485.Checked = True
            Case 1
                rdoRS422.Checked = True
            Case 0
                RdoRS232.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Only UART1 comes from the controls. UART2 and UART3 are reset to baud index 6, parity 0,
    ''' stop 0 and RTU on every call. A missing SelectedItem stores Nothing, which Param2Form later
    ''' turns into COM1.
    ''' </summary>
    Public Sub Form2Param()

        ConfigData.ComPort = cmbComPort.SelectedItem

        ConfigData.Uart1BaudRate = cmbUART1BaudRate.SelectedIndex
        ConfigData.Uart1Parity = cmbUART1Parity.SelectedIndex
        ConfigData.Uart1StopBit = cmbUART1StopBits.SelectedIndex
        ConfigData.Uart1IsRTU = IIf(cmbUART1RTU_ASCII.SelectedIndex = 0, True, False)

        'We don't change the parameter from OK_Button
        ConfigData.Uart2BaudRate = 6
        ConfigData.Uart2Parity = 0
        ConfigData.Uart2StopBit = 0
        ConfigData.Uart2IsRTU = True

        ConfigData.Uart3BaudRate = 6
        ConfigData.Uart3Parity = 0
        ConfigData.Uart3StopBit = 0
        ConfigData.Uart3IsRTU = True
        ConfigData.Uart3ModbusID = 1

        ConfigData.BTEnable = chkEnableBT.Checked
        ConfigData.ClearBTBond = chkClearBTBond.Checked
        ConfigData.ClearBTAddress = chkClearBTaddress.Checked
        ConfigData.BTName = txtBTName.Text
        ConfigData.BTPIN = txtBTPIN.Text

        ' If no radio button is checked, the previous interface value is kept.
        If (rdoRS485.Checked = True) Then
            ConfigData.RS232_RS422_RS485 = 2
        ElseIf (rdoRS422.Checked = True) Then
            ConfigData.RS232_RS422_RS485 = 1
        ElseIf (RdoRS232.Checked = True) Then
            ConfigData.RS232_RS422_RS485 = 0
        End If
    End Sub

    ''' <summary>
    ''' The file is created in the current working directory and overwritten each time. If Serialize
    ''' throws, Finally still closes the stream, but the exception propagates and the menus are not
    ''' restored.
    ''' </summary>
    Private Sub myHideForm()
        Dim fs As FileStream = New FileStream("Garneza_Cur.bcfg", FileMode.Create, FileAccess.Write)
        Dim formatter As BinaryFormatter = New BinaryFormatter

        Try
            Form2Param()
            formatter.Serialize(fs, ConfigData)
        Finally
            fs.Close()
        End Try
        myParent.SaveToolStripMenuItem.Enabled = Save_old
        myParent.SaveAsToolStripMenuItem.Enabled = SaveAs_old
        myParent.SaveAllToolStripMenuItem.Enabled = SaveAll_old
    End Sub


    ''' <summary>
    ''' After OK or Cancel has already hidden the dialog, closing saves the file a second time.
    ''' </summary>
    Private Sub diaBusSetting_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myHideForm()

        myParent.menuItemComOnline.Visible = True

    End Sub

    ''' <summary>
    ''' Any failure here, such as a missing file, unreadable data or a Param2Form exception, falls
    ''' back to the defaults. The menu states are captured only after ConfigData is settled, and
    ''' then all three are enabled while the dialog is open.
    ''' </summary>
    Private Sub diaBusSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim fs As FileStream = Nothing
        Dim formatter As BinaryFormatter
        Try
            fs = New FileStream("Garneza_Cur.bcfg", FileMode.Open, FileAccess.Read)
            formatter = New BinaryFormatter
            ConfigData = formatter.Deserialize(fs)
            Param2Form()
            fs.Close()
        Catch ex As Exception
            If (fs IsNot Nothing) Then
                fs.Close()
            End If
            ' The defaults are UART1 baud index 3, UART2 and UART3 index 6, RS485, and all
            ' Bluetooth flags on.
            ConfigData.Uart1BaudRate = 3
            ConfigData.Uart1Parity = 0
            ConfigData.Uart1StopBit = 0
            ConfigData.Uart1IsRTU = True

            ConfigData.Uart2BaudRate = 6
            ConfigData.Uart2Parity = 0
            ConfigData.Uart2StopBit = 0
            ConfigData.Uart2IsRTU = True

            ConfigData.Uart3BaudRate = 6
            ConfigData.Uart3Parity = 0
            ConfigData.Uart3StopBit = 0
            ConfigData.Uart3IsRTU = True

            ConfigData.BTEnable = True
            ConfigData.ClearBTBond = True
            ConfigData.ClearBTAddress = True
            ConfigData.BTName = "GarnezaEc"
            ConfigData.BTPIN = "1234"

            ConfigData.RS232_RS422_RS485 = 2
            Param2Form()
        End Try

        Save_old = myParent.SaveToolStripMenuItem.Enabled
        SaveAs_old = myParent.SaveAsToolStripMenuItem.Enabled
        SaveAll_old = myParent.SaveAllToolStripMenuItem.Enabled
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True


    End Sub

    ''' <summary>
    ''' These are the same defaults as the Load fallback. They update only ConfigData and the
    ''' controls; the file changes on the next hide or close.
    ''' </summary>
    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        ConfigData.Uart1BaudRate = 3
        ConfigData.Uart1Parity = 0
        ConfigData.Uart1StopBit = 0
        ConfigData.Uart1IsRTU = True

        ConfigData.Uart2BaudRate = 6
        ConfigData.Uart2Parity = 0
        ConfigData.Uart2StopBit = 0
        ConfigData.Uart2IsRTU = True

        ConfigData.Uart3BaudRate = 6
        ConfigData.Uart3Parity = 0
        ConfigData.Uart3StopBit = 0
        ConfigData.Uart3IsRTU = True

        ConfigData.BTEnable = True
        ConfigData.ClearBTBond = True
        ConfigData.ClearBTAddress = True
        ConfigData.BTName = "GarnezaEc"
        ConfigData.BTPIN = "1234"

        ConfigData.RS232_RS422_RS485 = 2
        Param2Form()
    End Sub

    ''' <summary>
    ''' DeviceComPort follows the selection only while the parent is disconnected, so an open
    ''' connection keeps its port name.
    ''' </summary>
    Private Sub cmbComPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbComPort.SelectedIndexChanged
        If (Not myParent.DeviceComPort_Is_open) Then
            myParent.DeviceComPort = cmbComPort.SelectedItem
        End If

    End Sub
End Class
