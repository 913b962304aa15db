<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaBusSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbComPort = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtBTPIN = New System.Windows.Forms.TextBox()
        Me.chkClearBTaddress = New System.Windows.Forms.CheckBox()
        Me.chkClearBTBond = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBTName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkEnableBT = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RdoRS232 = New System.Windows.Forms.RadioButton()
        Me.rdoRS422 = New System.Windows.Forms.RadioButton()
        Me.rdoRS485 = New System.Windows.Forms.RadioButton()
        Me.cmbUART1RTU_ASCII = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbUART1StopBits = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbUART1Parity = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUART1BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.85714!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.14286!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDefault, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(119, 249)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(349, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(153, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Program Bus Data to board"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(257, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(86, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'btnDefault
        '
        Me.btnDefault.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDefault.Location = New System.Drawing.Point(162, 3)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(87, 23)
        Me.btnDefault.TabIndex = 2
        Me.btnDefault.Text = "Default"
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(104, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Com Port:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbComPort)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PC Communication for Bus Settings"
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.Location = New System.Drawing.Point(163, 27)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(68, 21)
        Me.cmbComPort.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbComPort, "Please choose USB Com port, Don't choose BT Com port")
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(6, 27)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(92, 25)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search COM"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtBTPIN)
        Me.GroupBox2.Controls.Add(Me.chkClearBTaddress)
        Me.GroupBox2.Controls.Add(Me.chkClearBTBond)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtBTName)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.chkEnableBT)
        Me.GroupBox2.Location = New System.Drawing.Point(266, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(358, 68)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bluetooth Settings"
        '
        'txtBTPIN
        '
        Me.txtBTPIN.Location = New System.Drawing.Point(118, 40)
        Me.txtBTPIN.Name = "txtBTPIN"
        Me.txtBTPIN.Size = New System.Drawing.Size(58, 20)
        Me.txtBTPIN.TabIndex = 6
        '
        'chkClearBTaddress
        '
        Me.chkClearBTaddress.AutoSize = True
        Me.chkClearBTaddress.Location = New System.Drawing.Point(266, 43)
        Me.chkClearBTaddress.Name = "chkClearBTaddress"
        Me.chkClearBTaddress.Size = New System.Drawing.Size(91, 17)
        Me.chkClearBTaddress.TabIndex = 5
        Me.chkClearBTaddress.Text = "Clear Address"
        Me.chkClearBTaddress.UseVisualStyleBackColor = True
        '
        'chkClearBTBond
        '
        Me.chkClearBTBond.AutoSize = True
        Me.chkClearBTBond.Location = New System.Drawing.Point(177, 43)
        Me.chkClearBTBond.Name = "chkClearBTBond"
        Me.chkClearBTBond.Size = New System.Drawing.Size(78, 17)
        Me.chkClearBTBond.TabIndex = 4
        Me.chkClearBTBond.Text = "Clear Bond"
        Me.chkClearBTBond.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "PIN (Max Length=6): "
        '
        'txtBTName
        '
        Me.txtBTName.Location = New System.Drawing.Point(246, 17)
        Me.txtBTName.Name = "txtBTName"
        Me.txtBTName.Size = New System.Drawing.Size(90, 20)
        Me.txtBTName.TabIndex = 2
        Me.txtBTName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(133, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name (Max Length=9): "
        '
        'chkEnableBT
        '
        Me.chkEnableBT.AutoSize = True
        Me.chkEnableBT.Location = New System.Drawing.Point(15, 19)
        Me.chkEnableBT.Name = "chkEnableBT"
        Me.chkEnableBT.Size = New System.Drawing.Size(107, 17)
        Me.chkEnableBT.TabIndex = 0
        Me.chkEnableBT.Text = "Enable Bluetooth"
        Me.chkEnableBT.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.cmbUART1RTU_ASCII)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cmbUART1StopBits)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.cmbUART1Parity)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cmbUART1BaudRate)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 99)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(598, 115)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "UART (Bus)  Settings"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RdoRS232)
        Me.GroupBox4.Controls.Add(Me.rdoRS422)
        Me.GroupBox4.Controls.Add(Me.rdoRS485)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 56)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(561, 48)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Communication Bus "
        '
        'RdoRS232
        '
        Me.RdoRS232.AutoSize = True
        Me.RdoRS232.Location = New System.Drawing.Point(413, 19)
        Me.RdoRS232.Name = "RdoRS232"
        Me.RdoRS232.Size = New System.Drawing.Size(58, 17)
        Me.RdoRS232.TabIndex = 0
        Me.RdoRS232.TabStop = True
        Me.RdoRS232.Text = "RS232"
        Me.RdoRS232.UseVisualStyleBackColor = True
        '
        'rdoRS422
        '
        Me.rdoRS422.AutoSize = True
        Me.rdoRS422.Location = New System.Drawing.Point(229, 19)
        Me.rdoRS422.Name = "rdoRS422"
        Me.rdoRS422.Size = New System.Drawing.Size(58, 17)
        Me.rdoRS422.TabIndex = 0
        Me.rdoRS422.TabStop = True
        Me.rdoRS422.Text = "RS422"
        Me.rdoRS422.UseVisualStyleBackColor = True
        '
        'rdoRS485
        '
        Me.rdoRS485.AutoSize = True
        Me.rdoRS485.Location = New System.Drawing.Point(49, 19)
        Me.rdoRS485.Name = "rdoRS485"
        Me.rdoRS485.Size = New System.Drawing.Size(58, 17)
        Me.rdoRS485.TabIndex = 0
        Me.rdoRS485.TabStop = True
        Me.rdoRS485.Text = "RS485"
        Me.rdoRS485.UseVisualStyleBackColor = True
        '
        'cmbUART1RTU_ASCII
        '
        Me.cmbUART1RTU_ASCII.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUART1RTU_ASCII.FormattingEnabled = True
        Me.cmbUART1RTU_ASCII.Items.AddRange(New Object() {"RTU", "ASCII"})
        Me.cmbUART1RTU_ASCII.Location = New System.Drawing.Point(509, 19)
        Me.cmbUART1RTU_ASCII.Name = "cmbUART1RTU_ASCII"
        Me.cmbUART1RTU_ASCII.Size = New System.Drawing.Size(70, 21)
        Me.cmbUART1RTU_ASCII.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(428, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Modbus Type:"
        '
        'cmbUART1StopBits
        '
        Me.cmbUART1StopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUART1StopBits.FormattingEnabled = True
        Me.cmbUART1StopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cmbUART1StopBits.Location = New System.Drawing.Point(360, 18)
        Me.cmbUART1StopBits.Name = "cmbUART1StopBits"
        Me.cmbUART1StopBits.Size = New System.Drawing.Size(48, 21)
        Me.cmbUART1StopBits.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(305, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Stop Bits:"
        '
        'cmbUART1Parity
        '
        Me.cmbUART1Parity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUART1Parity.FormattingEnabled = True
        Me.cmbUART1Parity.Items.AddRange(New Object() {"No", "Even", "Odd"})
        Me.cmbUART1Parity.Location = New System.Drawing.Point(219, 19)
        Me.cmbUART1Parity.Name = "cmbUART1Parity"
        Me.cmbUART1Parity.Size = New System.Drawing.Size(65, 21)
        Me.cmbUART1Parity.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(177, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Parity:"
        '
        'cmbUART1BaudRate
        '
        Me.cmbUART1BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUART1BaudRate.FormattingEnabled = True
        Me.cmbUART1BaudRate.Items.AddRange(New Object() {"4800", "9600", "14400", "19200", "38400", "57600", "115200"})
        Me.cmbUART1BaudRate.Location = New System.Drawing.Point(80, 19)
        Me.cmbUART1BaudRate.Name = "cmbUART1BaudRate"
        Me.cmbUART1BaudRate.Size = New System.Drawing.Size(77, 21)
        Me.cmbUART1BaudRate.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Baud Rate:"
        '
        'diaBusSetting
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(626, 315)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaBusSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bus Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbComPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBTPIN As System.Windows.Forms.TextBox
    Friend WithEvents chkClearBTaddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearBTBond As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBTName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkEnableBT As System.Windows.Forms.CheckBox
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoRS232 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRS422 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRS485 As System.Windows.Forms.RadioButton
    Friend WithEvents cmbUART1RTU_ASCII As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbUART1StopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbUART1Parity As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbUART1BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
End Class
