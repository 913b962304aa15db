Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'txtFault3_1to4
        '
        Me.txtFault3_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault3_1to4.TabIndex = 3
        '
        'txtFault18_1to4
        '
        Me.txtFault18_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault18_1to4.Location = New System.Drawing.Point(268, 60)
        Me.txtFault18_1to4.Name = "txtFault18_1to4"
        Me.txtFault18_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault18_1to4.TabIndex = 3
        '
        'txtFault2_1to4
        '
        Me.txtFault2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault2_1to4.Location = New System.Drawing.Point(102, 63)
        Me.txtFault2_1to4.Name = "txtFault2_1to4"
        Me.txtFault2_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault2_1to4.TabIndex = 3
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(179, 385)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "32th Fault Name:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 388)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 13)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "16th Fault Name:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(179, 362)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(88, 13)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "31th Fault Name:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(13, 365)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "15th Fault Name:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(179, 339)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(88, 13)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "30th Fault Name:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(13, 342)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 13)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "14th Fault Name:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(179, 316)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "29th Fault Name:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(13, 319)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "13th Fault Name:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(179, 293)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 13)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "28th Fault Name:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(13, 296)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "12th Fault Name:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(179, 270)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(88, 13)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = "27th Fault Name:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(13, 273)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "11th Fault Name:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(179, 247)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(88, 13)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "26th Fault Name:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(13, 250)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "10th Fault Name:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(179, 224)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(88, 13)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "25th Fault Name:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(19, 227)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "9th Fault Name:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(179, 201)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 13)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "24th Fault Name:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(19, 204)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "8th Fault Name:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(179, 178)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 13)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "23th Fault Name:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(19, 181)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "7th Fault Name:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(179, 155)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "22th Fault Name:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(19, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "6th Fault Name:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(179, 132)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(88, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "21th Fault Name:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 135)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "5th Fault Name:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(179, 109)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "20th Fault Name:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "4th Fault Name:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(179, 86)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "19th Fault Name:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "3rd Fault Name:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(179, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "18th Fault Name:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(16, 66)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(85, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "2nd Fault Name:"
        '
        'txtFault17_1to4
        '
        Me.txtFault17_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault17_1to4.Location = New System.Drawing.Point(268, 37)
        Me.txtFault17_1to4.Name = "txtFault17_1to4"
        Me.txtFault17_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault17_1to4.TabIndex = 3
        '
        'txtFault1_1to4
        '
        Me.txtFault1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault1_1to4.Location = New System.Drawing.Point(102, 40)
        Me.txtFault1_1to4.Name = "txtFault1_1to4"
        Me.txtFault1_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault1_1to4.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(179, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "17th Fault Name:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "1st Fault Name:"
        '
        'cmbFaultQty_1to4
        '
        Me.cmbFaultQty_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFaultQty_1to4.FormattingEnabled = True
        Me.cmbFaultQty_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbFaultQty_1to4.Location = New System.Drawing.Point(158, 13)
        Me.cmbFaultQty_1to4.Name = "cmbFaultQty_1to4"
        Me.cmbFaultQty_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbFaultQty_1to4.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Supported Fault Quantities:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox8.Controls.Add(Me.cmbQTYCoilReg_1to4)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Location = New System.Drawing.Point(556, 80)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox8.TabIndex = 13
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Coil Register Range"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label17, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd1_1to4, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart1_1to4, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart2_1to4, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd2_1to4, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart3_1to4, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd3_1to4, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart4_1to4, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd4_1to4, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart5_1to4, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd5_1to4, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart6_1to4, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd6_1to4, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart7_1to4, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd7_1to4, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart8_1to4, 0, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd8_1to4, 1, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart9_1to4, 0, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd9_1to4, 1, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilStart10_1to4, 0, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCoilEnd10_1to4, 1, 10)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 11
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label16.Location = New System.Drawing.Point(4, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Start Address"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Location = New System.Drawing.Point(85, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "End Address"
        '
        'txtCoilEnd1_1to4
        '
        Me.txtCoilEnd1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd1_1to4.Location = New System.Drawing.Point(85, 28)
        Me.txtCoilEnd1_1to4.Name = "txtCoilEnd1_1to4"
        Me.txtCoilEnd1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd1_1to4.TabIndex = 0
        '
        'txtCoilStart1_1to4
        '
        Me.txtCoilStart1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart1_1to4.Location = New System.Drawing.Point(4, 28)
        Me.txtCoilStart1_1to4.Name = "txtCoilStart1_1to4"
        Me.txtCoilStart1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart1_1to4.TabIndex = 0
        '
        'txtCoilStart2_1to4
        '
        Me.txtCoilStart2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart2_1to4.Location = New System.Drawing.Point(4, 50)
        Me.txtCoilStart2_1to4.Name = "txtCoilStart2_1to4"
        Me.txtCoilStart2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart2_1to4.TabIndex = 0
        '
        'txtCoilEnd2_1to4
        '
        Me.txtCoilEnd2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd2_1to4.Location = New System.Drawing.Point(85, 50)
        Me.txtCoilEnd2_1to4.Name = "txtCoilEnd2_1to4"
        Me.txtCoilEnd2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd2_1to4.TabIndex = 0
        '
        'txtCoilStart3_1to4
        '
        Me.txtCoilStart3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart3_1to4.Location = New System.Drawing.Point(4, 72)
        Me.txtCoilStart3_1to4.Name = "txtCoilStart3_1to4"
        Me.txtCoilStart3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart3_1to4.TabIndex = 0
        '
        'txtCoilEnd3_1to4
        '
        Me.txtCoilEnd3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd3_1to4.Location = New System.Drawing.Point(85, 72)
        Me.txtCoilEnd3_1to4.Name = "txtCoilEnd3_1to4"
        Me.txtCoilEnd3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd3_1to4.TabIndex = 0
        '
        'txtCoilStart4_1to4
        '
        Me.txtCoilStart4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart4_1to4.Location = New System.Drawing.Point(4, 94)
        Me.txtCoilStart4_1to4.Name = "txtCoilStart4_1to4"
        Me.txtCoilStart4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart4_1to4.TabIndex = 0
        '
        'txtCoilEnd4_1to4
        '
        Me.txtCoilEnd4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd4_1to4.Location = New System.Drawing.Point(85, 94)
        Me.txtCoilEnd4_1to4.Name = "txtCoilEnd4_1to4"
        Me.txtCoilEnd4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd4_1to4.TabIndex = 0
        '
        'txtCoilStart5_1to4
        '
        Me.txtCoilStart5_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart5_1to4.Location = New System.Drawing.Point(4, 116)
        Me.txtCoilStart5_1to4.Name = "txtCoilStart5_1to4"
        Me.txtCoilStart5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart5_1to4.TabIndex = 0
        '
        'txtCoilEnd5_1to4
        '
        Me.txtCoilEnd5_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd5_1to4.Location = New System.Drawing.Point(85, 116)
        Me.txtCoilEnd5_1to4.Name = "txtCoilEnd5_1to4"
        Me.txtCoilEnd5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd5_1to4.TabIndex = 0
        '
        'txtCoilStart6_1to4
        '
        Me.txtCoilStart6_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart6_1to4.Location = New System.Drawing.Point(4, 138)
        Me.txtCoilStart6_1to4.Name = "txtCoilStart6_1to4"
        Me.txtCoilStart6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart6_1to4.TabIndex = 0
        '
        'txtCoilEnd6_1to4
        '
        Me.txtCoilEnd6_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd6_1to4.Location = New System.Drawing.Point(85, 138)
        Me.txtCoilEnd6_1to4.Name = "txtCoilEnd6_1to4"
        Me.txtCoilEnd6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd6_1to4.TabIndex = 0
        '
        'txtCoilStart7_1to4
        '
        Me.txtCoilStart7_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart7_1to4.Location = New System.Drawing.Point(4, 160)
        Me.txtCoilStart7_1to4.Name = "txtCoilStart7_1to4"
        Me.txtCoilStart7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart7_1to4.TabIndex = 0
        '
        'txtCoilEnd7_1to4
        '
        Me.txtCoilEnd7_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd7_1to4.Location = New System.Drawing.Point(85, 160)
        Me.txtCoilEnd7_1to4.Name = "txtCoilEnd7_1to4"
        Me.txtCoilEnd7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd7_1to4.TabIndex = 0
        '
        'txtCoilStart8_1to4
        '
        Me.txtCoilStart8_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart8_1to4.Location = New System.Drawing.Point(4, 182)
        Me.txtCoilStart8_1to4.Name = "txtCoilStart8_1to4"
        Me.txtCoilStart8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart8_1to4.TabIndex = 0
        '
        'txtCoilEnd8_1to4
        '
        Me.txtCoilEnd8_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd8_1to4.Location = New System.Drawing.Point(85, 182)
        Me.txtCoilEnd8_1to4.Name = "txtCoilEnd8_1to4"
        Me.txtCoilEnd8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd8_1to4.TabIndex = 0
        '
        'txtCoilStart9_1to4
        '
        Me.txtCoilStart9_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart9_1to4.Location = New System.Drawing.Point(4, 204)
        Me.txtCoilStart9_1to4.Name = "txtCoilStart9_1to4"
        Me.txtCoilStart9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart9_1to4.TabIndex = 0
        '
        'txtCoilEnd9_1to4
        '
        Me.txtCoilEnd9_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd9_1to4.Location = New System.Drawing.Point(85, 204)
        Me.txtCoilEnd9_1to4.Name = "txtCoilEnd9_1to4"
        Me.txtCoilEnd9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd9_1to4.TabIndex = 0
        '
        'txtCoilStart10_1to4
        '
        Me.txtCoilStart10_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilStart10_1to4.Location = New System.Drawing.Point(4, 226)
        Me.txtCoilStart10_1to4.Name = "txtCoilStart10_1to4"
        Me.txtCoilStart10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilStart10_1to4.TabIndex = 0
        '
        'txtCoilEnd10_1to4
        '
        Me.txtCoilEnd10_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoilEnd10_1to4.Location = New System.Drawing.Point(85, 226)
        Me.txtCoilEnd10_1to4.Name = "txtCoilEnd10_1to4"
        Me.txtCoilEnd10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtCoilEnd10_1to4.TabIndex = 0
        '
        'cmbQTYCoilReg_1to4
        '
        Me.cmbQTYCoilReg_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYCoilReg_1to4.FormattingEnabled = True
        Me.cmbQTYCoilReg_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYCoilReg_1to4.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYCoilReg_1to4.Name = "cmbQTYCoilReg_1to4"
        Me.cmbQTYCoilReg_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYCoilReg_1to4.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Number of Segments"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox7.Controls.Add(Me.cmbQTYDiscreteReg_1to4)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Location = New System.Drawing.Point(374, 80)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Discrete Register Range"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd1_1to4, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart1_1to4, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart2_1to4, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd2_1to4, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart3_1to4, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd3_1to4, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart4_1to4, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd4_1to4, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart5_1to4, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd5_1to4, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart6_1to4, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd6_1to4, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart7_1to4, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd7_1to4, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart8_1to4, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd8_1to4, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart9_1to4, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd9_1to4, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteStart10_1to4, 0, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDiscreteEnd10_1to4, 1, 10)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 11
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Location = New System.Drawing.Point(4, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Start Address"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Location = New System.Drawing.Point(85, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "End Address"
        '
        'txtDiscreteEnd1_1to4
        '
        Me.txtDiscreteEnd1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd1_1to4.Location = New System.Drawing.Point(85, 28)
        Me.txtDiscreteEnd1_1to4.Name = "txtDiscreteEnd1_1to4"
        Me.txtDiscreteEnd1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd1_1to4.TabIndex = 0
        '
        'txtDiscreteStart1_1to4
        '
        Me.txtDiscreteStart1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart1_1to4.Location = New System.Drawing.Point(4, 28)
        Me.txtDiscreteStart1_1to4.Name = "txtDiscreteStart1_1to4"
        Me.txtDiscreteStart1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart1_1to4.TabIndex = 0
        '
        'txtDiscreteStart2_1to4
        '
        Me.txtDiscreteStart2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart2_1to4.Location = New System.Drawing.Point(4, 50)
        Me.txtDiscreteStart2_1to4.Name = "txtDiscreteStart2_1to4"
        Me.txtDiscreteStart2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart2_1to4.TabIndex = 0
        '
        'txtDiscreteEnd2_1to4
        '
        Me.txtDiscreteEnd2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd2_1to4.Location = New System.Drawing.Point(85, 50)
        Me.txtDiscreteEnd2_1to4.Name = "txtDiscreteEnd2_1to4"
        Me.txtDiscreteEnd2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd2_1to4.TabIndex = 0
        '
        'txtDiscreteStart3_1to4
        '
        Me.txtDiscreteStart3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart3_1to4.Location = New System.Drawing.Point(4, 72)
        Me.txtDiscreteStart3_1to4.Name = "txtDiscreteStart3_1to4"
        Me.txtDiscreteStart3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart3_1to4.TabIndex = 0
        '
        'txtDiscreteEnd3_1to4
        '
        Me.txtDiscreteEnd3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd3_1to4.Location = New System.Drawing.Point(85, 72)
        Me.txtDiscreteEnd3_1to4.Name = "txtDiscreteEnd3_1to4"
        Me.txtDiscreteEnd3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd3_1to4.TabIndex = 0
        '
        'txtDiscreteStart4_1to4
        '
        Me.txtDiscreteStart4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart4_1to4.Location = New System.Drawing.Point(4, 94)
        Me.txtDiscreteStart4_1to4.Name = "txtDiscreteStart4_1to4"
        Me.txtDiscreteStart4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart4_1to4.TabIndex = 0
        '
        'txtDiscreteEnd4_1to4
        '
        Me.txtDiscreteEnd4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd4_1to4.Location = New System.Drawing.Point(85, 94)
        Me.txtDiscreteEnd4_1to4.Name = "txtDiscreteEnd4_1to4"
        Me.txtDiscreteEnd4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd4_1to4.TabIndex = 0
        '
        'txtDiscreteStart5_1to4
        '
        Me.txtDiscreteStart5_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart5_1to4.Location = New System.Drawing.Point(4, 116)
        Me.txtDiscreteStart5_1to4.Name = "txtDiscreteStart5_1to4"
        Me.txtDiscreteStart5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart5_1to4.TabIndex = 0
        '
        'txtDiscreteEnd5_1to4
        '
        Me.txtDiscreteEnd5_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd5_1to4.Location = New System.Drawing.Point(85, 116)
        Me.txtDiscreteEnd5_1to4.Name = "txtDiscreteEnd5_1to4"
        Me.txtDiscreteEnd5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd5_1to4.TabIndex = 0
        '
        'txtDiscreteStart6_1to4
        '
        Me.txtDiscreteStart6_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart6_1to4.Location = New System.Drawing.Point(4, 138)
        Me.txtDiscreteStart6_1to4.Name = "txtDiscreteStart6_1to4"
        Me.txtDiscreteStart6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart6_1to4.TabIndex = 0
        '
        'txtDiscreteEnd6_1to4
        '
        Me.txtDiscreteEnd6_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd6_1to4.Location = New System.Drawing.Point(85, 138)
        Me.txtDiscreteEnd6_1to4.Name = "txtDiscreteEnd6_1to4"
        Me.txtDiscreteEnd6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd6_1to4.TabIndex = 0
        '
        'txtDiscreteStart7_1to4
        '
        Me.txtDiscreteStart7_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart7_1to4.Location = New System.Drawing.Point(4, 160)
        Me.txtDiscreteStart7_1to4.Name = "txtDiscreteStart7_1to4"
        Me.txtDiscreteStart7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart7_1to4.TabIndex = 0
        '
        'txtDiscreteEnd7_1to4
        '
        Me.txtDiscreteEnd7_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd7_1to4.Location = New System.Drawing.Point(85, 160)
        Me.txtDiscreteEnd7_1to4.Name = "txtDiscreteEnd7_1to4"
        Me.txtDiscreteEnd7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd7_1to4.TabIndex = 0
        '
        'txtDiscreteStart8_1to4
        '
        Me.txtDiscreteStart8_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart8_1to4.Location = New System.Drawing.Point(4, 182)
        Me.txtDiscreteStart8_1to4.Name = "txtDiscreteStart8_1to4"
        Me.txtDiscreteStart8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart8_1to4.TabIndex = 0
        '
        'txtDiscreteEnd8_1to4
        '
        Me.txtDiscreteEnd8_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd8_1to4.Location = New System.Drawing.Point(85, 182)
        Me.txtDiscreteEnd8_1to4.Name = "txtDiscreteEnd8_1to4"
        Me.txtDiscreteEnd8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd8_1to4.TabIndex = 0
        '
        'txtDiscreteStart9_1to4
        '
        Me.txtDiscreteStart9_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart9_1to4.Location = New System.Drawing.Point(4, 204)
        Me.txtDiscreteStart9_1to4.Name = "txtDiscreteStart9_1to4"
        Me.txtDiscreteStart9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart9_1to4.TabIndex = 0
        '
        'txtDiscreteEnd9_1to4
        '
        Me.txtDiscreteEnd9_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd9_1to4.Location = New System.Drawing.Point(85, 204)
        Me.txtDiscreteEnd9_1to4.Name = "txtDiscreteEnd9_1to4"
        Me.txtDiscreteEnd9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd9_1to4.TabIndex = 0
        '
        'txtDiscreteStart10_1to4
        '
        Me.txtDiscreteStart10_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteStart10_1to4.Location = New System.Drawing.Point(4, 226)
        Me.txtDiscreteStart10_1to4.Name = "txtDiscreteStart10_1to4"
        Me.txtDiscreteStart10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteStart10_1to4.TabIndex = 0
        '
        'txtDiscreteEnd10_1to4
        '
        Me.txtDiscreteEnd10_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscreteEnd10_1to4.Location = New System.Drawing.Point(85, 226)
        Me.txtDiscreteEnd10_1to4.Name = "txtDiscreteEnd10_1to4"
        Me.txtDiscreteEnd10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtDiscreteEnd10_1to4.TabIndex = 0
        '
        'cmbQTYDiscreteReg_1to4
        '
        Me.cmbQTYDiscreteReg_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYDiscreteReg_1to4.FormattingEnabled = True
        Me.cmbQTYDiscreteReg_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYDiscreteReg_1to4.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYDiscreteReg_1to4.Name = "cmbQTYDiscreteReg_1to4"
        Me.cmbQTYDiscreteReg_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYDiscreteReg_1to4.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Number of Segments"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox4.Controls.Add(Me.cmbQTYHoldingReg_1to4)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Location = New System.Drawing.Point(192, 80)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Write Register Range"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd1_1to4, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart1_1to4, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart2_1to4, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd2_1to4, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart3_1to4, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd3_1to4, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart4_1to4, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd4_1to4, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart5_1to4, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd5_1to4, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart6_1to4, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd6_1to4, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart7_1to4, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd7_1to4, 1, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart8_1to4, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd8_1to4, 1, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart9_1to4, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd9_1to4, 1, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingStart10_1to4, 0, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.txtHoldingEnd10_1to4, 1, 10)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 11
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
    End Sub

End Class
