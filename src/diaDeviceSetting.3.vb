Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the main form as myParent, which every handler below reads and writes (menus,
    ''' ConFigDevice, the port name), so the argument must not be Nothing.
    ''' </summary>
    Public Sub New(frmMain As frmPCUtility)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParent = frmMain

    End Sub

    ''' <summary>
    ''' The dialog is hidden, not closed, so FormClosed does not run, nothing is written to the
    ''' settings file and the combo box port is not copied to the main form.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles btnCancel2.Click, btnCancel1.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
        myParent.menuItemComOnline.Visible = True

        ' These are the menu states snapshotted in Load before they were forced on, so cancelling
        ' leaves the main menus as they were before the dialog opened.
        myParent.SaveToolStripMenuItem.Enabled = Save_old
        myParent.SaveAsToolStripMenuItem.Enabled = SaveAs_old
        myParent.SaveAllToolStripMenuItem.Enabled = SaveAll_old
    End Sub
    ''' <summary>
    ''' Writes the current settings to the file that Load reads back. Both FormClosed and the OK
    ''' path call it, so any new field must also be handled in Form2Param and Param2Form.
    ''' </summary>
    Private Sub myHideForm()
        ' The fields are read before the file is recreated, so a field that cannot be stored
        ' leaves the saved settings as they were.
        Form2Param()
        ' FileMode.Create truncates an existing file, and the relative name is resolved against
        ' the process working directory, not the executable folder.
        Dim fs As FileStream = New FileStream("Garneza_Cur.dcfg", FileMode.Create, FileAccess.Write)
        Dim formatter As New BinaryFormatter

        ' Here's the Save Data File sub'
        Try
            ' The whole ConFigDevice object is binary serialized, so its type must stay
            ' serializable and field compatible, or Load will fail on old files and fall back to
            ' defaults.
            formatter.Serialize(fs, myParent.ConFigDevice)
        Finally
            fs.Close()
        End Try

        'Restore software orignal status'
        myParent.SaveToolStripMenuItem.Enabled = Save_old
        myParent.SaveAsToolStripMenuItem.Enabled = SaveAs_old
        myParent.SaveAllToolStripMenuItem.Enabled = SaveAll_old

    End Sub
    ''' <summary>
    ''' Closing saves the settings and sets the changed flag on the three other forms, so the values
    ''' they hold are treated as out of date.
    ''' </summary>
    Private Sub diaDeviceSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        myHideForm()
        myParent.menuItemComOnline.Visible = True
        frmMonitorReg.changed = True
        frmFaultInput.changed = True
        frmWarning.changed = True
        ' Both branches do the same thing: the port name is taken from the combo box only while no
        ' port is open, so an active connection keeps its port name.
        If myParent.DeviceComPort Is Nothing Then
            If myParent.DeviceComPort_Is_open = False Then
                myParent.DeviceComPort = CStr(cmbComPort.SelectedItem)
            End If
        Else
            If myParent.DeviceComPort_Is_open = False Then
                myParent.DeviceComPort = CStr(cmbComPort.SelectedItem)
            End If
        End If


    End Sub

    Private Sub diaDeviceSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' This runs before Param2Form, so it reflects the combo box state before the loaded
        ' settings are applied. An index of -1 (nothing selected) also hides the device 5 group.
        If cmbDeviceQty.SelectedIndex <= 3 Then
            grpDevice5Settings.Hide()
            grpcommand1.Show()
        Else
            grpDevice5Settings.Show()
            grpcommand1.Hide()
        End If

        Dim fileReader As FileStream = Nothing
        Try
            ' FileMode.Open throws when the file does not exist, so a first run, a corrupt file or
            ' any failure in Param2Form all end in the Catch block below.
            fileReader = New FileStream("Garneza_Cur.dcfg", FileMode.Open, FileAccess.Read)
            Dim formatter As New BinaryFormatter
            Dim filesave As frmPCUtility = myParent

            ' Here's the Read Data File sub'
            filesave.ConFigDevice = formatter.Deserialize(fileReader)

            ' Set save init.para from saved data file'
            Param2Form()
            ' The type 2 watchdog option is usable only when the write-register box is ticked.
            ' Otherwise it is unchecked before being disabled, so a greyed option is never left
            ' selected.
            If chkWatchdogInWriteReg_1to4.Checked Then
                rdoWatchdogType2_1to4.Enabled = True
            Else
                rdoWatchdogType2_1to4.Checked = False
                rdoWatchdogType2_1to4.Enabled = False
            End If

            If chkWatchdogInWriteReg_5.Checked Then
                rdoWatchdogType2_5.Enabled = True
            Else
                rdoWatchdogType2_5.Checked = False
                rdoWatchdogType2_5.Enabled = False

            End If
            ' The stream is closed here only on success. The Catch block closes it on the failure
            ' path.
            fileReader.Close()

        Catch Ex As Exception
            ' The fallback puts defaults into ConFigDevice and then shows them, so the form is
            ' still filled when no usable file exists.
            If fileReader IsNot Nothing Then fileReader.Close()
            '' for test and debug'
            myParent.ConFigDevice.DeviceComPort = "COM1"
            ' Each register type in both device groups gets one segment starting at address 0 with
            ' a length of 60.
            myParent.ConFigDevice.InputRegSegmQty_1to4 = 1
            myParent.ConFigDevice.InputRegAddrRange1_startAddr_1to4 = 0
            myParent.ConFigDevice.InputRegAddrRange1_length_1to4 = 60
            myParent.ConFigDevice.HoldingRegSegmQty_1to4 = 1
            myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = 0
            myParent.ConFigDevice.HoldingRegAddrRange1_length_1to4 = 60
            myParent.ConFigDevice.DiscreteRegSegmQty_1to4 = 1
            myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 = 0
            myParent.ConFigDevice.DiscreteRegAddrRange1_length_1to4 = 60
            myParent.ConFigDevice.CoilRegSegmQty_1to4 = 1
            myParent.ConFigDevice.CoilRegAddrRange1_startAddr_1to4 = 0
            myParent.ConFigDevice.CoilRegAddrRange1_length_1to4 = 60
            myParent.ConFigDevice.InputRegSegmQty_5 = 1
            myParent.ConFigDevice.InputRegAddrRange1_startAddr_5 = 0
            myParent.ConFigDevice.InputRegAddrRange1_length_5 = 60
            myParent.ConFigDevice.HoldingRegSegmQty_5 = 1
            myParent.ConFigDevice.HoldingRegAddrRange1_startAddr_5 = 0
            myParent.ConFigDevice.HoldingRegAddrRange1_length_5 = 60
            myParent.ConFigDevice.DiscreteRegSegmQty_5 = 1
            myParent.ConFigDevice.DiscreteRegAddrRange1_startAddr_5 = 0
            myParent.ConFigDevice.DiscreteRegAddrRange1_length_5 = 60
            myParent.ConFigDevice.CoilRegSegmQty_5 = 1
            myParent.ConFigDevice.CoilRegAddrRange1_startAddr_5 = 0
            myParent.ConFigDevice.CoilRegAddrRange1_length_5 = 60

            ' Five devices are preset with MODBUS IDs 11 to 15, one per device in order.
            myParent.ConFigDevice.DeviceQty = 5
            myParent.ConFigDevice.MODBUS_ID1 = 11
            myParent.ConFigDevice.MODBUS_ID2 = 12
            myParent.ConFigDevice.MODBUS_ID3 = 13
            myParent.ConFigDevice.MODBUS_ID4 = 14
            myParent.ConFigDevice.MODBUS_ID5 = 15

            myParent.ConFigDevice.DeviceCtrlSetting = 48
            myParent.ConFigDevice.Watchdog_type = &HD3

            myParent.ConFigDevice.Watchdog_addr_1to4 = 10
            myParent.ConFigDevice.Watchdog_addr_5 = 10
            myParent.ConFigDevice.Watchdog_PresetValue_1to4 = 3000
            myParent.ConFigDevice.Watchdog_PresetValue_5 = 3000
            myParent.ConFigDevice.Watchdog_Periods_1to4 = 500
            myParent.ConFigDevice.Watchdog_Periods_5 = 500
            myParent.ConFigDevice.FaultQty_1to4 = 0
            myParent.ConFigDevice.WarningQty_1to4 = 0
            myParent.ConFigDevice.DinQty_1to4 = 0
            myParent.ConFigDevice.FaultQty_5 = 0
            myParent.ConFigDevice.WarningQty_5 = 0
            myParent.ConFigDevice.DinQty_5 = 0

            ' The same watchdog option sync is repeated because Param2Form has just overwritten
            ' the checkboxes with the defaults.
            Param2Form()
            If chkWatchdogInWriteReg_1to4.Checked Then
                rdoWatchdogType2_1to4.Enabled = True
            Else
                rdoWatchdogType2_1to4.Checked = False
                rdoWatchdogType2_1to4.Enabled = False
            End If

            If chkWatchdogInWriteReg_5.Checked Then
                rdoWatchdogType2_5.Enabled = True
            Else
                rdoWatchdogType2_5.Checked = False
                rdoWatchdogType2_5.Enabled = False

            End If
        End Try
        'Save software orignal status and modify menu status'
        Save_old = myParent.SaveToolStripMenuItem.Enabled
        ' The snapshot is taken after loading and before the menus are forced on, so Cancel and
        ' myHideForm restore the states the main form had before this dialog opened.
        SaveAs_old = myParent.SaveAsToolStripMenuItem.Enabled
        SaveAll_old = myParent.SaveAllToolStripMenuItem.Enabled

        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True

    End Sub
    ''' <summary>
    ''' Scans COM1 to COM50 at fixed line settings and refills the port list with the ports that can
    ''' be opened, plus the port this program already has open.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click

        Dim comport As String
        Dim y As Integer
        Dim lpTileSize As System.Text.StringBuilder = New System.Text.StringBuilder()
        Dim z As Integer = 0
        If cmbComPort.Items.Count > 0 Then
            comport = CStr(cmbComPort.SelectedItem)
        Else
            comport = ""
        End If

        SerialPort1.Parity = IO.Ports.Parity.None
        SerialPort1.StopBits = IO.Ports.StopBits.One
        SerialPort1.BaudRate = 115200
        SerialPort1.Handshake = IO.Ports.Handshake.None
        ' The list is rebuilt from scratch, so a port that has vanished since the last search
        ' drops out.
        cmbComPort.Items.Clear()
        myParent.statusProgress.Visible = True

        For y = 1 To 50
            ' The progress bar reaches 100 at COM50, moving 2 per port.
            myParent.statusProgress.Value = 2 * y
            SerialPort1.PortName = "COM" & y
            ' The port the program already holds open would fail to open again, so it is listed
            ' directly. z records its index so it can be reselected after the scan.
            If SerialPort1.PortName.Equals(myParent.DeviceComPort) AndAlso myParent.DeviceComPort_Is_open = True Then
                cmbComPort.Items.Add(SerialPort1.PortName)
                z = cmbComPort.Items.Count - 1
            Else
                Try
                    SerialPort1.Open()
                Catch ex As Exception
                    'This is OK, means the com port is not available'
                    Continue For
                End Try
                cmbComPort.Items.Add(SerialPort1.PortName)
                ' The port is opened only to test that it is available and is closed right away.
                SerialPort1.Close()
            End If
        Next

        ' With no ports found, the four device action buttons are disabled, so nothing can try to
        ' talk to a missing port.
        If cmbComPort.Items.Count = 0 Then
            MsgBox("No  any Available COM Port." & vbCrLf, vbOKOnly + vbInformation, "Get Available COM ports")
            OK_Button1.Enabled = False
            btnReadDeviceConfig1.Enabled = False
            btnProgramDeviceSettings2.Enabled = False
            btnReadDeviceConfig2.Enabled = False
        Else
            MsgBox("We got all available COM Ports, Please use Droplist to choose USB/COM or Bluetooth COM port", vbOKOnly + vbInformation, "Get Available COM ports")
            ' z stays 0 unless the open port was found, so the first port is selected by default.
            ' For example, if COM1, COM3 and COM7 are found and COM3 is open, z is 1 and COM3 is
            ' selected.
            If z < cmbComPort.Items.Count Then
                cmbComPort.SelectedIndex = z
            Else
                cmbComPort.SelectedIndex = 0
            End If
            OK_Button1.Enabled = True
            btnReadDeviceConfig1.Enabled = True
            btnProgramDeviceSettings2.Enabled = True
            btnReadDeviceConfig2.Enabled = True
        End If

    End Sub
End Class
