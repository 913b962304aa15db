<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonitorReg
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabMonitor = New System.Windows.Forms.TabControl()
        Me.tabDevice1 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.richDevice1DiscreteReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.richDevice1CoilReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.richDevice1ReadReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.richDevice1WriteReg = New System.Windows.Forms.RichTextBox()
        Me.tabDevice2 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.richDevice2DiscreteReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.richDevice2CoilReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.richDevice2ReadReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.richDevice2WriteReg = New System.Windows.Forms.RichTextBox()
        Me.tabDevice3 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.richDevice3DiscreteReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.richDevice3CoilReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.richDevice3ReadReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.richDevice3WriteReg = New System.Windows.Forms.RichTextBox()
        Me.tabDevice4 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.richDevice4DiscreteReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.richDevice4CoilReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.richDevice4ReadReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.richDevice4WriteReg = New System.Windows.Forms.RichTextBox()
        Me.tabDevice5 = New System.Windows.Forms.TabPage()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.richDevice5DiscreteReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.richDevice5CoilReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.richDevice5ReadReg = New System.Windows.Forms.RichTextBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.richDevice5WriteReg = New System.Windows.Forms.RichTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabMonitor.SuspendLayout()
        Me.tabDevice1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabDevice2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabDevice3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.tabDevice4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.tabDevice5.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMonitor
        '
        Me.tabMonitor.Controls.Add(Me.tabDevice1)
        Me.tabMonitor.Controls.Add(Me.tabDevice2)
        Me.tabMonitor.Controls.Add(Me.tabDevice3)
        Me.tabMonitor.Controls.Add(Me.tabDevice4)
        Me.tabMonitor.Controls.Add(Me.tabDevice5)
        Me.tabMonitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMonitor.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMonitor.Location = New System.Drawing.Point(0, 0)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.SelectedIndex = 0
        Me.tabMonitor.Size = New System.Drawing.Size(651, 387)
        Me.tabMonitor.TabIndex = 1
        '
        'tabDevice1
        '
        Me.tabDevice1.Controls.Add(Me.GroupBox4)
        Me.tabDevice1.Controls.Add(Me.GroupBox3)
        Me.tabDevice1.Controls.Add(Me.GroupBox2)
        Me.tabDevice1.Controls.Add(Me.GroupBox1)
        Me.tabDevice1.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice1.Name = "tabDevice1"
        Me.tabDevice1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice1.Size = New System.Drawing.Size(643, 360)
        Me.tabDevice1.TabIndex = 0
        Me.tabDevice1.Tag = "1"
        Me.tabDevice1.Text = "Device 1"
        Me.tabDevice1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.richDevice1DiscreteReg)
        Me.GroupBox4.Location = New System.Drawing.Point(329, 239)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Discrete Registers"
        '
        'richDevice1DiscreteReg
        '
        Me.richDevice1DiscreteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice1DiscreteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice1DiscreteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice1DiscreteReg.Name = "richDevice1DiscreteReg"
        Me.richDevice1DiscreteReg.ReadOnly = True
        Me.richDevice1DiscreteReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice1DiscreteReg.TabIndex = 0
        Me.richDevice1DiscreteReg.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.richDevice1CoilReg)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 239)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Coil Registers"
        '
        'richDevice1CoilReg
        '
        Me.richDevice1CoilReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice1CoilReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice1CoilReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice1CoilReg.Name = "richDevice1CoilReg"
        Me.richDevice1CoilReg.ReadOnly = True
        Me.richDevice1CoilReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice1CoilReg.TabIndex = 0
        Me.richDevice1CoilReg.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.richDevice1ReadReg)
        Me.GroupBox2.Location = New System.Drawing.Point(329, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Read Registers"
        '
        'richDevice1ReadReg
        '
        Me.richDevice1ReadReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice1ReadReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice1ReadReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice1ReadReg.Name = "richDevice1ReadReg"
        Me.richDevice1ReadReg.ReadOnly = True
        Me.richDevice1ReadReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice1ReadReg.TabIndex = 0
        Me.richDevice1ReadReg.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.richDevice1WriteReg)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Write Registers"
        '
        'richDevice1WriteReg
        '
        Me.richDevice1WriteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice1WriteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice1WriteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice1WriteReg.Name = "richDevice1WriteReg"
        Me.richDevice1WriteReg.ReadOnly = True
        Me.richDevice1WriteReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice1WriteReg.TabIndex = 0
        Me.richDevice1WriteReg.Text = ""
        '
        'tabDevice2
        '
        Me.tabDevice2.Controls.Add(Me.GroupBox5)
        Me.tabDevice2.Controls.Add(Me.GroupBox6)
        Me.tabDevice2.Controls.Add(Me.GroupBox7)
        Me.tabDevice2.Controls.Add(Me.GroupBox8)
        Me.tabDevice2.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice2.Name = "tabDevice2"
        Me.tabDevice2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice2.Size = New System.Drawing.Size(643, 360)
        Me.tabDevice2.TabIndex = 1
        Me.tabDevice2.Tag = "2"
        Me.tabDevice2.Text = "Device 2"
        Me.tabDevice2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.richDevice2DiscreteReg)
        Me.GroupBox5.Location = New System.Drawing.Point(329, 239)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Discrete Registers"
        '
        'richDevice2DiscreteReg
        '
        Me.richDevice2DiscreteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice2DiscreteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice2DiscreteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice2DiscreteReg.Name = "richDevice2DiscreteReg"
        Me.richDevice2DiscreteReg.ReadOnly = True
        Me.richDevice2DiscreteReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice2DiscreteReg.TabIndex = 0
        Me.richDevice2DiscreteReg.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.richDevice2CoilReg)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 239)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Coil Registers"
        '
        'richDevice2CoilReg
        '
        Me.richDevice2CoilReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice2CoilReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice2CoilReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice2CoilReg.Name = "richDevice2CoilReg"
        Me.richDevice2CoilReg.ReadOnly = True
        Me.richDevice2CoilReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice2CoilReg.TabIndex = 0
        Me.richDevice2CoilReg.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.richDevice2ReadReg)
        Me.GroupBox7.Location = New System.Drawing.Point(329, 9)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Read Registers"
        '
        'richDevice2ReadReg
        '
        Me.richDevice2ReadReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice2ReadReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice2ReadReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice2ReadReg.Name = "richDevice2ReadReg"
        Me.richDevice2ReadReg.ReadOnly = True
        Me.richDevice2ReadReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice2ReadReg.TabIndex = 0
        Me.richDevice2ReadReg.Text = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.richDevice2WriteReg)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Write Registers"
        '
        'richDevice2WriteReg
        '
        Me.richDevice2WriteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice2WriteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice2WriteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice2WriteReg.Name = "richDevice2WriteReg"
        Me.richDevice2WriteReg.ReadOnly = True
        Me.richDevice2WriteReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice2WriteReg.TabIndex = 0
        Me.richDevice2WriteReg.Text = ""
        '
        'tabDevice3
        '
        Me.tabDevice3.Controls.Add(Me.GroupBox9)
        Me.tabDevice3.Controls.Add(Me.GroupBox10)
        Me.tabDevice3.Controls.Add(Me.GroupBox11)
        Me.tabDevice3.Controls.Add(Me.GroupBox12)
        Me.tabDevice3.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice3.Name = "tabDevice3"
        Me.tabDevice3.Size = New System.Drawing.Size(643, 360)
        Me.tabDevice3.TabIndex = 2
        Me.tabDevice3.Tag = "3"
        Me.tabDevice3.Text = "Device 3"
        Me.tabDevice3.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.richDevice3DiscreteReg)
        Me.GroupBox9.Location = New System.Drawing.Point(329, 239)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Discrete Registers"
        '
        'richDevice3DiscreteReg
        '
        Me.richDevice3DiscreteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice3DiscreteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice3DiscreteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice3DiscreteReg.Name = "richDevice3DiscreteReg"
        Me.richDevice3DiscreteReg.ReadOnly = True
        Me.richDevice3DiscreteReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice3DiscreteReg.TabIndex = 0
        Me.richDevice3DiscreteReg.Text = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.richDevice3CoilReg)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 239)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Coil Registers"
        '
        'richDevice3CoilReg
        '
        Me.richDevice3CoilReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice3CoilReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice3CoilReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice3CoilReg.Name = "richDevice3CoilReg"
        Me.richDevice3CoilReg.ReadOnly = True
        Me.richDevice3CoilReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice3CoilReg.TabIndex = 0
        Me.richDevice3CoilReg.Text = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.richDevice3ReadReg)
        Me.GroupBox11.Location = New System.Drawing.Point(329, 9)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox11.TabIndex = 5
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Read Registers"
        '
        'richDevice3ReadReg
        '
        Me.richDevice3ReadReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice3ReadReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice3ReadReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice3ReadReg.Name = "richDevice3ReadReg"
        Me.richDevice3ReadReg.ReadOnly = True
        Me.richDevice3ReadReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice3ReadReg.TabIndex = 0
        Me.richDevice3ReadReg.Text = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.richDevice3WriteReg)
        Me.GroupBox12.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox12.TabIndex = 4
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Write Registers"
        '
        'richDevice3WriteReg
        '
        Me.richDevice3WriteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice3WriteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice3WriteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice3WriteReg.Name = "richDevice3WriteReg"
        Me.richDevice3WriteReg.ReadOnly = True
        Me.richDevice3WriteReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice3WriteReg.TabIndex = 0
        Me.richDevice3WriteReg.Text = ""
        '
        'tabDevice4
        '
        Me.tabDevice4.Controls.Add(Me.GroupBox13)
        Me.tabDevice4.Controls.Add(Me.GroupBox14)
        Me.tabDevice4.Controls.Add(Me.GroupBox15)
        Me.tabDevice4.Controls.Add(Me.GroupBox16)
        Me.tabDevice4.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice4.Name = "tabDevice4"
        Me.tabDevice4.Size = New System.Drawing.Size(643, 360)
        Me.tabDevice4.TabIndex = 3
        Me.tabDevice4.Tag = "4"
        Me.tabDevice4.Text = "Device 4"
        Me.tabDevice4.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.richDevice4DiscreteReg)
        Me.GroupBox13.Location = New System.Drawing.Point(329, 239)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox13.TabIndex = 7
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Discrete Registers"
        '
        'richDevice4DiscreteReg
        '
        Me.richDevice4DiscreteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice4DiscreteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice4DiscreteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice4DiscreteReg.Name = "richDevice4DiscreteReg"
        Me.richDevice4DiscreteReg.ReadOnly = True
        Me.richDevice4DiscreteReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice4DiscreteReg.TabIndex = 0
        Me.richDevice4DiscreteReg.Text = ""
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.richDevice4CoilReg)
        Me.GroupBox14.Location = New System.Drawing.Point(9, 239)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox14.TabIndex = 6
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Coil Registers"
        '
        'richDevice4CoilReg
        '
        Me.richDevice4CoilReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice4CoilReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice4CoilReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice4CoilReg.Name = "richDevice4CoilReg"
        Me.richDevice4CoilReg.ReadOnly = True
        Me.richDevice4CoilReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice4CoilReg.TabIndex = 0
        Me.richDevice4CoilReg.Text = ""
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.richDevice4ReadReg)
        Me.GroupBox15.Location = New System.Drawing.Point(329, 9)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox15.TabIndex = 5
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Read Registers"
        '
        'richDevice4ReadReg
        '
        Me.richDevice4ReadReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice4ReadReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice4ReadReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice4ReadReg.Name = "richDevice4ReadReg"
        Me.richDevice4ReadReg.ReadOnly = True
        Me.richDevice4ReadReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice4ReadReg.TabIndex = 0
        Me.richDevice4ReadReg.Text = ""
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.richDevice4WriteReg)
        Me.GroupBox16.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox16.TabIndex = 4
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Write Registers"
        '
        'richDevice4WriteReg
        '
        Me.richDevice4WriteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice4WriteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice4WriteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice4WriteReg.Name = "richDevice4WriteReg"
        Me.richDevice4WriteReg.ReadOnly = True
        Me.richDevice4WriteReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice4WriteReg.TabIndex = 0
        Me.richDevice4WriteReg.Text = ""
        '
        'tabDevice5
        '
        Me.tabDevice5.Controls.Add(Me.GroupBox17)
        Me.tabDevice5.Controls.Add(Me.GroupBox18)
        Me.tabDevice5.Controls.Add(Me.GroupBox19)
        Me.tabDevice5.Controls.Add(Me.GroupBox20)
        Me.tabDevice5.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice5.Name = "tabDevice5"
        Me.tabDevice5.Size = New System.Drawing.Size(643, 360)
        Me.tabDevice5.TabIndex = 4
        Me.tabDevice5.Tag = "5"
        Me.tabDevice5.Text = "Device 5"
        Me.tabDevice5.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.richDevice5DiscreteReg)
        Me.GroupBox17.Location = New System.Drawing.Point(329, 239)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox17.TabIndex = 7
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Discrete Registers"
        '
        'richDevice5DiscreteReg
        '
        Me.richDevice5DiscreteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice5DiscreteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice5DiscreteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice5DiscreteReg.Name = "richDevice5DiscreteReg"
        Me.richDevice5DiscreteReg.ReadOnly = True
        Me.richDevice5DiscreteReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice5DiscreteReg.TabIndex = 0
        Me.richDevice5DiscreteReg.Text = ""
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.richDevice5CoilReg)
        Me.GroupBox18.Location = New System.Drawing.Point(9, 239)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(314, 118)
        Me.GroupBox18.TabIndex = 6
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Coil Registers"
        '
        'richDevice5CoilReg
        '
        Me.richDevice5CoilReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice5CoilReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice5CoilReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice5CoilReg.Name = "richDevice5CoilReg"
        Me.richDevice5CoilReg.ReadOnly = True
        Me.richDevice5CoilReg.Size = New System.Drawing.Size(308, 99)
        Me.richDevice5CoilReg.TabIndex = 0
        Me.richDevice5CoilReg.Text = ""
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.richDevice5ReadReg)
        Me.GroupBox19.Location = New System.Drawing.Point(329, 9)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox19.TabIndex = 5
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Read Registers"
        '
        'richDevice5ReadReg
        '
        Me.richDevice5ReadReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice5ReadReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice5ReadReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice5ReadReg.Name = "richDevice5ReadReg"
        Me.richDevice5ReadReg.ReadOnly = True
        Me.richDevice5ReadReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice5ReadReg.TabIndex = 0
        Me.richDevice5ReadReg.Text = ""
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.richDevice5WriteReg)
        Me.GroupBox20.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(314, 228)
        Me.GroupBox20.TabIndex = 4
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Write Registers"
        '
        'richDevice5WriteReg
        '
        Me.richDevice5WriteReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richDevice5WriteReg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richDevice5WriteReg.Location = New System.Drawing.Point(3, 16)
        Me.richDevice5WriteReg.Name = "richDevice5WriteReg"
        Me.richDevice5WriteReg.ReadOnly = True
        Me.richDevice5WriteReg.Size = New System.Drawing.Size(308, 209)
        Me.richDevice5WriteReg.TabIndex = 0
        Me.richDevice5WriteReg.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300
        '
        'frmMonitorReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 387)
        Me.Controls.Add(Me.tabMonitor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmMonitorReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Monitor Registers"
        Me.tabMonitor.ResumeLayout(False)
        Me.tabDevice1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tabDevice2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.tabDevice3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.tabDevice4.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.tabDevice5.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMonitor As System.Windows.Forms.TabControl
    Friend WithEvents tabDevice1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice2 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice3 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice4 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice5 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents richDevice1ReadReg As System.Windows.Forms.RichTextBox
    Friend WithEvents richDevice1WriteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents richDevice1DiscreteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents richDevice1CoilReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice2DiscreteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice2CoilReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice2ReadReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice2WriteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice3DiscreteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice3CoilReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice3ReadReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice3WriteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice4DiscreteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice4CoilReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice4ReadReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice4WriteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice5DiscreteReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice5CoilReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice5ReadReg As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents richDevice5WriteReg As System.Windows.Forms.RichTextBox
End Class
