Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.txtFault18_5.TabIndex = 3
        Me.txtFault2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtFault2_5.Location = New System.Drawing.Point(102, 63)
        Me.txtFault2_5.Name = "txtFault2_5"
        Me.txtFault2_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault2_5.TabIndex = 3
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(179, 385)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(88, 13)
        Me.Label149.TabIndex = 2
        Me.Label149.Text = "32th Fault Name:"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(13, 388)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(88, 13)
        Me.Label150.TabIndex = 2
        Me.Label150.Text = "16th Fault Name:"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(179, 362)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(88, 13)
        Me.Label151.TabIndex = 2
        Me.Label151.Text = "31th Fault Name:"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(13, 365)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(88, 13)
        Me.Label152.TabIndex = 2
        Me.Label152.Text = "15th Fault Name:"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(179, 339)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(88, 13)
        Me.Label153.TabIndex = 2
        Me.Label153.Text = "30th Fault Name:"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(13, 342)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(88, 13)
        Me.Label154.TabIndex = 2
        Me.Label154.Text = "14th Fault Name:"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(179, 316)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(88, 13)
        Me.Label155.TabIndex = 2
        Me.Label155.Text = "29th Fault Name:"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(13, 319)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(88, 13)
        Me.Label156.TabIndex = 2
        Me.Label156.Text = "13th Fault Name:"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(179, 293)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(88, 13)
        Me.Label157.TabIndex = 2
        Me.Label157.Text = "28th Fault Name:"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(13, 296)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(88, 13)
        Me.Label158.TabIndex = 2
        Me.Label158.Text = "12th Fault Name:"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(179, 270)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(88, 13)
        Me.Label159.TabIndex = 2
        Me.Label159.Text = "27th Fault Name:"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(13, 273)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(88, 13)
        Me.Label160.TabIndex = 2
        Me.Label160.Text = "11th Fault Name:"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(179, 247)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(88, 13)
        Me.Label161.TabIndex = 2
        Me.Label161.Text = "26th Fault Name:"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(13, 250)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(88, 13)
        Me.Label162.TabIndex = 2
        Me.Label162.Text = "10th Fault Name:"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(179, 224)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(88, 13)
        Me.Label163.TabIndex = 2
        Me.Label163.Text = "25th Fault Name:"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(19, 227)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(82, 13)
        Me.Label164.TabIndex = 2
        Me.Label164.Text = "9th Fault Name:"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(179, 201)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(88, 13)
        Me.Label165.TabIndex = 2
        Me.Label165.Text = "24th Fault Name:"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(19, 204)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(82, 13)
        Me.Label166.TabIndex = 2
        Me.Label166.Text = "8th Fault Name:"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(179, 178)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(88, 13)
        Me.Label167.TabIndex = 2
        Me.Label167.Text = "23th Fault Name:"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(19, 181)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(82, 13)
        Me.Label168.TabIndex = 2
        Me.Label168.Text = "7th Fault Name:"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(179, 155)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(88, 13)
        Me.Label169.TabIndex = 2
        Me.Label169.Text = "22th Fault Name:"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(19, 158)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(82, 13)
        Me.Label170.TabIndex = 2
        Me.Label170.Text = "6th Fault Name:"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(179, 132)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(88, 13)
        Me.Label171.TabIndex = 2
        Me.Label171.Text = "21th Fault Name:"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(19, 135)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(82, 13)
        Me.Label172.TabIndex = 2
        Me.Label172.Text = "5th Fault Name:"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(179, 109)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(88, 13)
        Me.Label173.TabIndex = 2
        Me.Label173.Text = "20th Fault Name:"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(19, 112)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(82, 13)
        Me.Label174.TabIndex = 2
        Me.Label174.Text = "4th Fault Name:"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(179, 86)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(88, 13)
        Me.Label175.TabIndex = 2
        Me.Label175.Text = "19th Fault Name:"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(19, 89)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(82, 13)
        Me.Label176.TabIndex = 2
        Me.Label176.Text = "3rd Fault Name:"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(179, 63)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(88, 13)
        Me.Label177.TabIndex = 2
        Me.Label177.Text = "18th Fault Name:"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(16, 66)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(85, 13)
        Me.Label178.TabIndex = 2
        Me.Label178.Text = "2nd Fault Name:"
        '
        'txtFault17_5
        '
        Me.txtFault17_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtFault17_5.Location = New System.Drawing.Point(268, 37)
        Me.txtFault17_5.Name = "txtFault17_5"
        Me.txtFault17_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault17_5.TabIndex = 3
        '
        'txtFault1_5
        '
        Me.txtFault1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtFault1_5.Location = New System.Drawing.Point(102, 40)
        Me.txtFault1_5.Name = "txtFault1_5"
        Me.txtFault1_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault1_5.TabIndex = 3
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(179, 40)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(88, 13)
        Me.Label179.TabIndex = 2
        Me.Label179.Text = "17th Fault Name:"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(20, 43)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(81, 13)
        Me.Label180.TabIndex = 2
        Me.Label180.Text = "1st Fault Name:"
        '
        'cmbFaultQty_5
        '
        Me.cmbFaultQty_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFaultQty_5.FormattingEnabled = True
        Me.cmbFaultQty_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbFaultQty_5.Location = New System.Drawing.Point(158, 13)
        Me.cmbFaultQty_5.Name = "cmbFaultQty_5"
        Me.cmbFaultQty_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbFaultQty_5.TabIndex = 1
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(17, 16)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(135, 13)
        Me.Label181.TabIndex = 0
        Me.Label181.Text = "Supported Fault Quantities:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox12.Controls.Add(Me.cmbQTYCoilReg_5)
        Me.GroupBox12.Controls.Add(Me.Label105)
        Me.GroupBox12.Location = New System.Drawing.Point(567, 63)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox12.TabIndex = 17
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Coil Register Range"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label103, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label104, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd1_5, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart1_5, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart2_5, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd2_5, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart3_5, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd3_5, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart4_5, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd4_5, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart5_5, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd5_5, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart6_5, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd6_5, 1, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart7_5, 0, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd7_5, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart8_5, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd8_5, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart9_5, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd9_5, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilStart10_5, 0, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCoilEnd10_5, 1, 10)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 11
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label103.Location = New System.Drawing.Point(4, 1)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(74, 13)
        Me.Label103.TabIndex = 0
        Me.Label103.Text = "Start Address"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label104.Location = New System.Drawing.Point(85, 1)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(74, 13)
        Me.Label104.TabIndex = 0
        Me.Label104.Text = "End Address"
        '
        'txtCoilEnd1_5
        '
        Me.txtCoilEnd1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd1_5.Location = New System.Drawing.Point(85, 28)
        Me.txtCoilEnd1_5.Name = "txtCoilEnd1_5"
        Me.txtCoilEnd1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd1_5.TabIndex = 0
        '
        'txtCoilStart1_5
        '
        Me.txtCoilStart1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart1_5.Location = New System.Drawing.Point(4, 28)
        Me.txtCoilStart1_5.Name = "txtCoilStart1_5"
        Me.txtCoilStart1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart1_5.TabIndex = 0
        '
        'txtCoilStart2_5
        '
        Me.txtCoilStart2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart2_5.Location = New System.Drawing.Point(4, 50)
        Me.txtCoilStart2_5.Name = "txtCoilStart2_5"
        Me.txtCoilStart2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart2_5.TabIndex = 0
        '
        'txtCoilEnd2_5
        '
        Me.txtCoilEnd2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd2_5.Location = New System.Drawing.Point(85, 50)
        Me.txtCoilEnd2_5.Name = "txtCoilEnd2_5"
        Me.txtCoilEnd2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd2_5.TabIndex = 0
        '
        'txtCoilStart3_5
        '
        Me.txtCoilStart3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart3_5.Location = New System.Drawing.Point(4, 72)
        Me.txtCoilStart3_5.Name = "txtCoilStart3_5"
        Me.txtCoilStart3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart3_5.TabIndex = 0
        '
        'txtCoilEnd3_5
        '
        Me.txtCoilEnd3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd3_5.Location = New System.Drawing.Point(85, 72)
        Me.txtCoilEnd3_5.Name = "txtCoilEnd3_5"
        Me.txtCoilEnd3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd3_5.TabIndex = 0
        '
        'txtCoilStart4_5
        '
        Me.txtCoilStart4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart4_5.Location = New System.Drawing.Point(4, 94)
        Me.txtCoilStart4_5.Name = "txtCoilStart4_5"
        Me.txtCoilStart4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart4_5.TabIndex = 0
        '
        'txtCoilEnd4_5
        '
        Me.txtCoilEnd4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd4_5.Location = New System.Drawing.Point(85, 94)
        Me.txtCoilEnd4_5.Name = "txtCoilEnd4_5"
        Me.txtCoilEnd4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd4_5.TabIndex = 0
        '
        'txtCoilStart5_5
        '
        Me.txtCoilStart5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart5_5.Location = New System.Drawing.Point(4, 116)
        Me.txtCoilStart5_5.Name = "txtCoilStart5_5"
        Me.txtCoilStart5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart5_5.TabIndex = 0
        '
        'txtCoilEnd5_5
        '
        Me.txtCoilEnd5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd5_5.Location = New System.Drawing.Point(85, 116)
        Me.txtCoilEnd5_5.Name = "txtCoilEnd5_5"
        Me.txtCoilEnd5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd5_5.TabIndex = 0
        '
        'txtCoilStart6_5
        '
        Me.txtCoilStart6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart6_5.Location = New System.Drawing.Point(4, 138)
        Me.txtCoilStart6_5.Name = "txtCoilStart6_5"
        Me.txtCoilStart6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart6_5.TabIndex = 0
        '
        'txtCoilEnd6_5
        '
        Me.txtCoilEnd6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd6_5.Location = New System.Drawing.Point(85, 138)
        Me.txtCoilEnd6_5.Name = "txtCoilEnd6_5"
        Me.txtCoilEnd6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd6_5.TabIndex = 0
        '
        'txtCoilStart7_5
        '
        Me.txtCoilStart7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart7_5.Location = New System.Drawing.Point(4, 160)
        Me.txtCoilStart7_5.Name = "txtCoilStart7_5"
        Me.txtCoilStart7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart7_5.TabIndex = 0
        '
        'txtCoilEnd7_5
        '
        Me.txtCoilEnd7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd7_5.Location = New System.Drawing.Point(85, 160)
        Me.txtCoilEnd7_5.Name = "txtCoilEnd7_5"
        Me.txtCoilEnd7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd7_5.TabIndex = 0
        '
        'txtCoilStart8_5
        '
        Me.txtCoilStart8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart8_5.Location = New System.Drawing.Point(4, 182)
        Me.txtCoilStart8_5.Name = "txtCoilStart8_5"
        Me.txtCoilStart8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart8_5.TabIndex = 0
        '
        'txtCoilEnd8_5
        '
        Me.txtCoilEnd8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd8_5.Location = New System.Drawing.Point(85, 182)
        Me.txtCoilEnd8_5.Name = "txtCoilEnd8_5"
        Me.txtCoilEnd8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd8_5.TabIndex = 0
        '
        'txtCoilStart9_5
        '
        Me.txtCoilStart9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart9_5.Location = New System.Drawing.Point(4, 204)
        Me.txtCoilStart9_5.Name = "txtCoilStart9_5"
        Me.txtCoilStart9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart9_5.TabIndex = 0
        '
        'txtCoilEnd9_5
        '
        Me.txtCoilEnd9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd9_5.Location = New System.Drawing.Point(85, 204)
        Me.txtCoilEnd9_5.Name = "txtCoilEnd9_5"
        Me.txtCoilEnd9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd9_5.TabIndex = 0
        '
        'txtCoilStart10_5
        '
        Me.txtCoilStart10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart10_5.Location = New System.Drawing.Point(4, 226)
        Me.txtCoilStart10_5.Name = "txtCoilStart10_5"
        Me.txtCoilStart10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart10_5.TabIndex = 0
        '
        'txtCoilEnd10_5
        '
        Me.txtCoilEnd10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd10_5.Location = New System.Drawing.Point(85, 226)
        Me.txtCoilEnd10_5.Name = "txtCoilEnd10_5"
        Me.txtCoilEnd10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd10_5.TabIndex = 0
        '
        'cmbQTYCoilReg_5
        '
        Me.cmbQTYCoilReg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYCoilReg_5.FormattingEnabled = True
        Me.cmbQTYCoilReg_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYCoilReg_5.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYCoilReg_5.Name = "cmbQTYCoilReg_5"
        Me.cmbQTYCoilReg_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYCoilReg_5.TabIndex = 0
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(6, 25)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(106, 13)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "Number of Segments"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox14.Controls.Add(Me.cmbQTYDiscreteReg_5)
        Me.GroupBox14.Controls.Add(Me.Label109)
        Me.GroupBox14.Location = New System.Drawing.Point(385, 63)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox14.TabIndex = 16
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Discrete Register Range"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label107, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label108, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd1_5, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart1_5, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart2_5, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd2_5, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart3_5, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd3_5, 1, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart4_5, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd4_5, 1, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart5_5, 0, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd5_5, 1, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart6_5, 0, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd6_5, 1, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart7_5, 0, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd7_5, 1, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart8_5, 0, 8)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd8_5, 1, 8)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart9_5, 0, 9)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd9_5, 1, 9)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteStart10_5, 0, 10)
        Me.TableLayoutPanel7.Controls.Add(Me.txtDiscreteEnd10_5, 1, 10)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 11
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label107.Location = New System.Drawing.Point(4, 1)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(74, 13)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "Start Address"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label108.Location = New System.Drawing.Point(85, 1)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(74, 13)
        Me.Label108.TabIndex = 0
        Me.Label108.Text = "End Address"
        '
        'txtDiscreteEnd1_5
        '
        Me.txtDiscreteEnd1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd1_5.Location = New System.Drawing.Point(85, 28)
        Me.txtDiscreteEnd1_5.Name = "txtDiscreteEnd1_5"
        Me.txtDiscreteEnd1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd1_5.TabIndex = 0
        '
        'txtDiscreteStart1_5
        '
        Me.txtDiscreteStart1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart1_5.Location = New System.Drawing.Point(4, 28)
        Me.txtDiscreteStart1_5.Name = "txtDiscreteStart1_5"
        Me.txtDiscreteStart1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart1_5.TabIndex = 0
        '
        'txtDiscreteStart2_5
        '
        Me.txtDiscreteStart2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart2_5.Location = New System.Drawing.Point(4, 50)
        Me.txtDiscreteStart2_5.Name = "txtDiscreteStart2_5"
        Me.txtDiscreteStart2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart2_5.TabIndex = 0
        '
        'txtDiscreteEnd2_5
        '
        Me.txtDiscreteEnd2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd2_5.Location = New System.Drawing.Point(85, 50)
        Me.txtDiscreteEnd2_5.Name = "txtDiscreteEnd2_5"
        Me.txtDiscreteEnd2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd2_5.TabIndex = 0
        '
        'txtDiscreteStart3_5
        '
        Me.txtDiscreteStart3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart3_5.Location = New System.Drawing.Point(4, 72)
        Me.txtDiscreteStart3_5.Name = "txtDiscreteStart3_5"
        Me.txtDiscreteStart3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart3_5.TabIndex = 0
        '
        'txtDiscreteEnd3_5
        '
        Me.txtDiscreteEnd3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd3_5.Location = New System.Drawing.Point(85, 72)
        Me.txtDiscreteEnd3_5.Name = "txtDiscreteEnd3_5"
        Me.txtDiscreteEnd3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd3_5.TabIndex = 0
        '
        'txtDiscreteStart4_5
        '
        Me.txtDiscreteStart4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart4_5.Location = New System.Drawing.Point(4, 94)
        Me.txtDiscreteStart4_5.Name = "txtDiscreteStart4_5"
        Me.txtDiscreteStart4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart4_5.TabIndex = 0
        '
        'txtDiscreteEnd4_5
        '
        Me.txtDiscreteEnd4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd4_5.Location = New System.Drawing.Point(85, 94)
        Me.txtDiscreteEnd4_5.Name = "txtDiscreteEnd4_5"
        Me.txtDiscreteEnd4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd4_5.TabIndex = 0
        '
        'txtDiscreteStart5_5
        '
        Me.txtDiscreteStart5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart5_5.Location = New System.Drawing.Point(4, 116)
        Me.txtDiscreteStart5_5.Name = "txtDiscreteStart5_5"
        Me.txtDiscreteStart5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart5_5.TabIndex = 0
        '
        'txtDiscreteEnd5_5
        '
        Me.txtDiscreteEnd5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd5_5.Location = New System.Drawing.Point(85, 116)
        Me.txtDiscreteEnd5_5.Name = "txtDiscreteEnd5_5"
        Me.txtDiscreteEnd5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd5_5.TabIndex = 0
        '
        'txtDiscreteStart6_5
        '
        Me.txtDiscreteStart6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart6_5.Location = New System.Drawing.Point(4, 138)
        Me.txtDiscreteStart6_5.Name = "txtDiscreteStart6_5"
        Me.txtDiscreteStart6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart6_5.TabIndex = 0
        '
        'txtDiscreteEnd6_5
        '
        Me.txtDiscreteEnd6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd6_5.Location = New System.Drawing.Point(85, 138)
        Me.txtDiscreteEnd6_5.Name = "txtDiscreteEnd6_5"
        Me.txtDiscreteEnd6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd6_5.TabIndex = 0
        '
        'txtDiscreteStart7_5
        '
        Me.txtDiscreteStart7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart7_5.Location = New System.Drawing.Point(4, 160)
        Me.txtDiscreteStart7_5.Name = "txtDiscreteStart7_5"
        Me.txtDiscreteStart7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart7_5.TabIndex = 0
        '
        'txtDiscreteEnd7_5
        '
        Me.txtDiscreteEnd7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd7_5.Location = New System.Drawing.Point(85, 160)
        Me.txtDiscreteEnd7_5.Name = "txtDiscreteEnd7_5"
        Me.txtDiscreteEnd7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd7_5.TabIndex = 0
        '
        'txtDiscreteStart8_5
        '
        Me.txtDiscreteStart8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart8_5.Location = New System.Drawing.Point(4, 182)
        Me.txtDiscreteStart8_5.Name = "txtDiscreteStart8_5"
        Me.txtDiscreteStart8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart8_5.TabIndex = 0
        '
        'txtDiscreteEnd8_5
        '
        Me.txtDiscreteEnd8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd8_5.Location = New System.Drawing.Point(85, 182)
        Me.txtDiscreteEnd8_5.Name = "txtDiscreteEnd8_5"
        Me.txtDiscreteEnd8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd8_5.TabIndex = 0
        '
        'txtDiscreteStart9_5
        '
        Me.txtDiscreteStart9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart9_5.Location = New System.Drawing.Point(4, 204)
        Me.txtDiscreteStart9_5.Name = "txtDiscreteStart9_5"
        Me.txtDiscreteStart9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart9_5.TabIndex = 0
        '
        'txtDiscreteEnd9_5
        '
        Me.txtDiscreteEnd9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd9_5.Location = New System.Drawing.Point(85, 204)
        Me.txtDiscreteEnd9_5.Name = "txtDiscreteEnd9_5"
        Me.txtDiscreteEnd9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd9_5.TabIndex = 0
        '
        'txtDiscreteStart10_5
        '
        Me.txtDiscreteStart10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart10_5.Location = New System.Drawing.Point(4, 226)
        Me.txtDiscreteStart10_5.Name = "txtDiscreteStart10_5"
        Me.txtDiscreteStart10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart10_5.TabIndex = 0
        '
        'txtDiscreteEnd10_5
        '
        Me.txtDiscreteEnd10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd10_5.Location = New System.Drawing.Point(85, 226)
        Me.txtDiscreteEnd10_5.Name = "txtDiscreteEnd10_5"
        Me.txtDiscreteEnd10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd10_5.TabIndex = 0
        '
        'cmbQTYDiscreteReg_5
        '
        Me.cmbQTYDiscreteReg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYDiscreteReg_5.FormattingEnabled = True
        Me.cmbQTYDiscreteReg_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYDiscreteReg_5.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYDiscreteReg_5.Name = "cmbQTYDiscreteReg_5"
        Me.cmbQTYDiscreteReg_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYDiscreteReg_5.TabIndex = 0
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(6, 25)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(106, 13)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = "Number of Segments"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox15.Controls.Add(Me.cmbQTYHoldingReg_5)
        Me.GroupBox15.Controls.Add(Me.Label112)
        Me.GroupBox15.Location = New System.Drawing.Point(203, 63)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox15.TabIndex = 15
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Write Register Range"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label110, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label111, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd1_5, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart1_5, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart2_5, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd2_5, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart3_5, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd3_5, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart4_5, 0, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd4_5, 1, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart5_5, 0, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd5_5, 1, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart6_5, 0, 6)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd6_5, 1, 6)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart7_5, 0, 7)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd7_5, 1, 7)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart8_5, 0, 8)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd8_5, 1, 8)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart9_5, 0, 9)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd9_5, 1, 9)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingStart10_5, 0, 10)
        Me.TableLayoutPanel8.Controls.Add(Me.txtHoldingEnd10_5, 1, 10)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 11
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel8.TabIndex = 0
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label110.Location = New System.Drawing.Point(4, 1)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(74, 13)
        Me.Label110.TabIndex = 0
        Me.Label110.Text = "Start Address"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label111.Location = New System.Drawing.Point(85, 1)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(74, 13)
        Me.Label111.TabIndex = 0
        Me.Label111.Text = "End Address"
        '
        'txtHoldingEnd1_5
        '
        Me.txtHoldingEnd1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd1_5.Location = New System.Drawing.Point(85, 28)
        Me.txtHoldingEnd1_5.Name = "txtHoldingEnd1_5"
    End Sub

End Class
