Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'txtHoldingEnd1_5
        '
        Me.txtHoldingEnd1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd1_5.TabIndex = 0
        '
        'txtHoldingStart1_5
        '
        Me.txtHoldingStart1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart1_5.Location = New System.Drawing.Point(4, 28)
        Me.txtHoldingStart1_5.Name = "txtHoldingStart1_5"
        Me.txtHoldingStart1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart1_5.TabIndex = 0
        '
        'txtHoldingStart2_5
        '
        Me.txtHoldingStart2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart2_5.Location = New System.Drawing.Point(4, 50)
        Me.txtHoldingStart2_5.Name = "txtHoldingStart2_5"
        Me.txtHoldingStart2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart2_5.TabIndex = 0
        '
        'txtHoldingEnd2_5
        '
        Me.txtHoldingEnd2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd2_5.Location = New System.Drawing.Point(85, 50)
        Me.txtHoldingEnd2_5.Name = "txtHoldingEnd2_5"
        Me.txtHoldingEnd2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd2_5.TabIndex = 0
        '
        'txtHoldingStart3_5
        '
        Me.txtHoldingStart3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart3_5.Location = New System.Drawing.Point(4, 72)
        Me.txtHoldingStart3_5.Name = "txtHoldingStart3_5"
        Me.txtHoldingStart3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart3_5.TabIndex = 0
        '
        'txtHoldingEnd3_5
        '
        Me.txtHoldingEnd3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd3_5.Location = New System.Drawing.Point(85, 72)
        Me.txtHoldingEnd3_5.Name = "txtHoldingEnd3_5"
        Me.txtHoldingEnd3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd3_5.TabIndex = 0
        '
        'txtHoldingStart4_5
        '
        Me.txtHoldingStart4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart4_5.Location = New System.Drawing.Point(4, 94)
        Me.txtHoldingStart4_5.Name = "txtHoldingStart4_5"
        Me.txtHoldingStart4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart4_5.TabIndex = 0
        '
        'txtHoldingEnd4_5
        '
        Me.txtHoldingEnd4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd4_5.Location = New System.Drawing.Point(85, 94)
        Me.txtHoldingEnd4_5.Name = "txtHoldingEnd4_5"
        Me.txtHoldingEnd4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd4_5.TabIndex = 0
        '
        'txtHoldingStart5_5
        '
        Me.txtHoldingStart5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart5_5.Location = New System.Drawing.Point(4, 116)
        Me.txtHoldingStart5_5.Name = "txtHoldingStart5_5"
        Me.txtHoldingStart5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart5_5.TabIndex = 0
        '
        'txtHoldingEnd5_5
        '
        Me.txtHoldingEnd5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd5_5.Location = New System.Drawing.Point(85, 116)
        Me.txtHoldingEnd5_5.Name = "txtHoldingEnd5_5"
        Me.txtHoldingEnd5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd5_5.TabIndex = 0
        '
        'txtHoldingStart6_5
        '
        Me.txtHoldingStart6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart6_5.Location = New System.Drawing.Point(4, 138)
        Me.txtHoldingStart6_5.Name = "txtHoldingStart6_5"
        Me.txtHoldingStart6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart6_5.TabIndex = 0
        '
        'txtHoldingEnd6_5
        '
        Me.txtHoldingEnd6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd6_5.Location = New System.Drawing.Point(85, 138)
        Me.txtHoldingEnd6_5.Name = "txtHoldingEnd6_5"
        Me.txtHoldingEnd6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd6_5.TabIndex = 0
        '
        'txtHoldingStart7_5
        '
        Me.txtHoldingStart7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart7_5.Location = New System.Drawing.Point(4, 160)
        Me.txtHoldingStart7_5.Name = "txtHoldingStart7_5"
        Me.txtHoldingStart7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart7_5.TabIndex = 0
        '
        'txtHoldingEnd7_5
        '
        Me.txtHoldingEnd7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd7_5.Location = New System.Drawing.Point(85, 160)
        Me.txtHoldingEnd7_5.Name = "txtHoldingEnd7_5"
        Me.txtHoldingEnd7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd7_5.TabIndex = 0
        '
        'txtHoldingStart8_5
        '
        Me.txtHoldingStart8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart8_5.Location = New System.Drawing.Point(4, 182)
        Me.txtHoldingStart8_5.Name = "txtHoldingStart8_5"
        Me.txtHoldingStart8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart8_5.TabIndex = 0
        '
        'txtHoldingEnd8_5
        '
        Me.txtHoldingEnd8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd8_5.Location = New System.Drawing.Point(85, 182)
        Me.txtHoldingEnd8_5.Name = "txtHoldingEnd8_5"
        Me.txtHoldingEnd8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd8_5.TabIndex = 0
        '
        'txtHoldingStart9_5
        '
        Me.txtHoldingStart9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart9_5.Location = New System.Drawing.Point(4, 204)
        Me.txtHoldingStart9_5.Name = "txtHoldingStart9_5"
        Me.txtHoldingStart9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart9_5.TabIndex = 0
        '
        'txtHoldingEnd9_5
        '
        Me.txtHoldingEnd9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd9_5.Location = New System.Drawing.Point(85, 204)
        Me.txtHoldingEnd9_5.Name = "txtHoldingEnd9_5"
        Me.txtHoldingEnd9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd9_5.TabIndex = 0
        '
        'txtHoldingStart10_5
        '
        Me.txtHoldingStart10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart10_5.Location = New System.Drawing.Point(4, 226)
        Me.txtHoldingStart10_5.Name = "txtHoldingStart10_5"
        Me.txtHoldingStart10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart10_5.TabIndex = 0
        '
        'txtHoldingEnd10_5
        '
        Me.txtHoldingEnd10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd10_5.Location = New System.Drawing.Point(85, 226)
        Me.txtHoldingEnd10_5.Name = "txtHoldingEnd10_5"
        Me.txtHoldingEnd10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd10_5.TabIndex = 0
        '
        'cmbQTYHoldingReg_5
        '
        Me.cmbQTYHoldingReg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYHoldingReg_5.FormattingEnabled = True
        Me.cmbQTYHoldingReg_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYHoldingReg_5.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYHoldingReg_5.Name = "cmbQTYHoldingReg_5"
        Me.cmbQTYHoldingReg_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYHoldingReg_5.TabIndex = 0
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(6, 25)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(106, 13)
        Me.Label112.TabIndex = 0
        Me.Label112.Text = "Number of Segments"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TableLayoutPanel9)
        Me.GroupBox16.Controls.Add(Me.cmbQTYInputReg_5)
        Me.GroupBox16.Controls.Add(Me.Label115)
        Me.GroupBox16.Location = New System.Drawing.Point(21, 63)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox16.TabIndex = 10
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Read Register Range"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label113, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label114, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd1_5, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart1_5, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart2_5, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd2_5, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart3_5, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd3_5, 1, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart4_5, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd4_5, 1, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart5_5, 0, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd5_5, 1, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart6_5, 0, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd6_5, 1, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart7_5, 0, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd7_5, 1, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart8_5, 0, 8)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd8_5, 1, 8)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart9_5, 0, 9)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd9_5, 1, 9)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputStart10_5, 0, 10)
        Me.TableLayoutPanel9.Controls.Add(Me.txtInputEnd10_5, 1, 10)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 11
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label113.Location = New System.Drawing.Point(4, 1)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(74, 13)
        Me.Label113.TabIndex = 0
        Me.Label113.Text = "Start Address"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label114.Location = New System.Drawing.Point(85, 1)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(74, 13)
        Me.Label114.TabIndex = 0
        Me.Label114.Text = "End Address"
        '
        'txtInputEnd1_5
        '
        Me.txtInputEnd1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd1_5.Location = New System.Drawing.Point(85, 28)
        Me.txtInputEnd1_5.Name = "txtInputEnd1_5"
        Me.txtInputEnd1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd1_5.TabIndex = 0
        '
        'txtInputStart1_5
        '
        Me.txtInputStart1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart1_5.Location = New System.Drawing.Point(4, 28)
        Me.txtInputStart1_5.Name = "txtInputStart1_5"
        Me.txtInputStart1_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart1_5.TabIndex = 0
        '
        'txtInputStart2_5
        '
        Me.txtInputStart2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart2_5.Location = New System.Drawing.Point(4, 50)
        Me.txtInputStart2_5.Name = "txtInputStart2_5"
        Me.txtInputStart2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart2_5.TabIndex = 0
        '
        'txtInputEnd2_5
        '
        Me.txtInputEnd2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd2_5.Location = New System.Drawing.Point(85, 50)
        Me.txtInputEnd2_5.Name = "txtInputEnd2_5"
        Me.txtInputEnd2_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd2_5.TabIndex = 0
        '
        'txtInputStart3_5
        '
        Me.txtInputStart3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart3_5.Location = New System.Drawing.Point(4, 72)
        Me.txtInputStart3_5.Name = "txtInputStart3_5"
        Me.txtInputStart3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart3_5.TabIndex = 0
        '
        'txtInputEnd3_5
        '
        Me.txtInputEnd3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd3_5.Location = New System.Drawing.Point(85, 72)
        Me.txtInputEnd3_5.Name = "txtInputEnd3_5"
        Me.txtInputEnd3_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd3_5.TabIndex = 0
        '
        'txtInputStart4_5
        '
        Me.txtInputStart4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart4_5.Location = New System.Drawing.Point(4, 94)
        Me.txtInputStart4_5.Name = "txtInputStart4_5"
        Me.txtInputStart4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart4_5.TabIndex = 0
        '
        'txtInputEnd4_5
        '
        Me.txtInputEnd4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd4_5.Location = New System.Drawing.Point(85, 94)
        Me.txtInputEnd4_5.Name = "txtInputEnd4_5"
        Me.txtInputEnd4_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd4_5.TabIndex = 0
        '
        'txtInputStart5_5
        '
        Me.txtInputStart5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart5_5.Location = New System.Drawing.Point(4, 116)
        Me.txtInputStart5_5.Name = "txtInputStart5_5"
        Me.txtInputStart5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart5_5.TabIndex = 0
        '
        'txtInputEnd5_5
        '
        Me.txtInputEnd5_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd5_5.Location = New System.Drawing.Point(85, 116)
        Me.txtInputEnd5_5.Name = "txtInputEnd5_5"
        Me.txtInputEnd5_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd5_5.TabIndex = 0
        '
        'txtInputStart6_5
        '
        Me.txtInputStart6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart6_5.Location = New System.Drawing.Point(4, 138)
        Me.txtInputStart6_5.Name = "txtInputStart6_5"
        Me.txtInputStart6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart6_5.TabIndex = 0
        '
        'txtInputEnd6_5
        '
        Me.txtInputEnd6_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd6_5.Location = New System.Drawing.Point(85, 138)
        Me.txtInputEnd6_5.Name = "txtInputEnd6_5"
        Me.txtInputEnd6_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd6_5.TabIndex = 0
        '
        'txtInputStart7_5
        '
        Me.txtInputStart7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart7_5.Location = New System.Drawing.Point(4, 160)
        Me.txtInputStart7_5.Name = "txtInputStart7_5"
        Me.txtInputStart7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart7_5.TabIndex = 0
        '
        'txtInputEnd7_5
        '
        Me.txtInputEnd7_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd7_5.Location = New System.Drawing.Point(85, 160)
        Me.txtInputEnd7_5.Name = "txtInputEnd7_5"
        Me.txtInputEnd7_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd7_5.TabIndex = 0
        '
        'txtInputStart8_5
        '
        Me.txtInputStart8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart8_5.Location = New System.Drawing.Point(4, 182)
        Me.txtInputStart8_5.Name = "txtInputStart8_5"
        Me.txtInputStart8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart8_5.TabIndex = 0
        '
        'txtInputEnd8_5
        '
        Me.txtInputEnd8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd8_5.Location = New System.Drawing.Point(85, 182)
        Me.txtInputEnd8_5.Name = "txtInputEnd8_5"
        Me.txtInputEnd8_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd8_5.TabIndex = 0
        '
        'txtInputStart9_5
        '
        Me.txtInputStart9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart9_5.Location = New System.Drawing.Point(4, 204)
        Me.txtInputStart9_5.Name = "txtInputStart9_5"
        Me.txtInputStart9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart9_5.TabIndex = 0
        '
        'txtInputEnd9_5
        '
        Me.txtInputEnd9_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd9_5.Location = New System.Drawing.Point(85, 204)
        Me.txtInputEnd9_5.Name = "txtInputEnd9_5"
        Me.txtInputEnd9_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd9_5.TabIndex = 0
        '
        'txtInputStart10_5
        '
        Me.txtInputStart10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart10_5.Location = New System.Drawing.Point(4, 226)
        Me.txtInputStart10_5.Name = "txtInputStart10_5"
        Me.txtInputStart10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart10_5.TabIndex = 0
        '
        'txtInputEnd10_5
        '
        Me.txtInputEnd10_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd10_5.Location = New System.Drawing.Point(85, 226)
        Me.txtInputEnd10_5.Name = "txtInputEnd10_5"
        Me.txtInputEnd10_5.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd10_5.TabIndex = 0
        '
        'cmbQTYInputReg_5
        '
        Me.cmbQTYInputReg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYInputReg_5.FormattingEnabled = True
        Me.cmbQTYInputReg_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYInputReg_5.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYInputReg_5.Name = "cmbQTYInputReg_5"
        Me.cmbQTYInputReg_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYInputReg_5.TabIndex = 0
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(6, 25)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(106, 13)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "Number of Segments"
        '
        'txtModbusID5
        '
        Me.txtModbusID5.Location = New System.Drawing.Point(157, 20)
        Me.txtModbusID5.Name = "txtModbusID5"
        Me.txtModbusID5.Size = New System.Drawing.Size(39, 20)
        Me.txtModbusID5.TabIndex = 2
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(7, 27)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(149, 13)
        Me.Label106.TabIndex = 1
        Me.Label106.Text = "Modbus ID for the 5th Device:"
        '
        'chkUseHoldingReplaceInput_5
        '
        Me.chkUseHoldingReplaceInput_5.AutoSize = True
        Me.chkUseHoldingReplaceInput_5.Location = New System.Drawing.Point(328, 22)
        Me.chkUseHoldingReplaceInput_5.Name = "chkUseHoldingReplaceInput_5"
        Me.chkUseHoldingReplaceInput_5.Size = New System.Drawing.Size(245, 17)
        Me.chkUseHoldingReplaceInput_5.TabIndex = 0
        Me.chkUseHoldingReplaceInput_5.Text = "Use Holding Register to replace Input Register"
        Me.chkUseHoldingReplaceInput_5.UseVisualStyleBackColor = True
        '
        'grpcommand1
        '
        Me.grpcommand1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpcommand1.ColumnCount = 3
        Me.grpcommand1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.6506!))
        Me.grpcommand1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.3494!))
        Me.grpcommand1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.grpcommand1.Controls.Add(Me.btnReadDeviceConfig1, 1, 0)
        Me.grpcommand1.Controls.Add(Me.OK_Button1, 0, 0)
        Me.grpcommand1.Controls.Add(Me.btnCancel1, 2, 0)
        Me.grpcommand1.Location = New System.Drawing.Point(197, 1206)
        Me.grpcommand1.Name = "grpcommand1"
        Me.grpcommand1.RowCount = 1
        Me.grpcommand1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.grpcommand1.Size = New System.Drawing.Size(426, 29)
        Me.grpcommand1.TabIndex = 0
        '
        'btnReadDeviceConfig1
        '
        Me.btnReadDeviceConfig1.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnReadDeviceConfig1.Location = New System.Drawing.Point(199, 3)
        Me.btnReadDeviceConfig1.Name = "btnReadDeviceConfig1"
        Me.btnReadDeviceConfig1.Size = New System.Drawing.Size(111, 23)
        Me.btnReadDeviceConfig1.TabIndex = 22
        Me.btnReadDeviceConfig1.Text = "Read Device Settings"
        Me.btnReadDeviceConfig1.UseVisualStyleBackColor = True
        '
        'OK_Button1
        '
        Me.OK_Button1.Dock = System.Windows.Forms.DockStyle.Top
        Me.OK_Button1.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button1.Name = "OK_Button1"
        Me.OK_Button1.Size = New System.Drawing.Size(190, 23)
        Me.OK_Button1.TabIndex = 0
        Me.OK_Button1.Text = "Proram Device Settings into Simulator"
        '
        'btnCancel1
        '
        Me.btnCancel1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCancel1.Location = New System.Drawing.Point(316, 3)
        Me.btnCancel1.Name = "btnCancel1"
        Me.btnCancel1.Size = New System.Drawing.Size(107, 23)
        Me.btnCancel1.TabIndex = 1
        Me.btnCancel1.Text = "Cancel"
        '
        'Label200
        '
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label200.Name = "Label200"
        '
        'Label201
        '
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label201.Name = "Label201"
        '
        'diaDeviceSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(800, 700)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbDeviceQty)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpDevice5Settings)
        Me.Controls.Add(Me.grpcommand1)
        Me.Name = "diaDeviceSetting"
        Me.Text = "Devices Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.grpDevice5Settings.ResumeLayout(False)
        Me.grpDevice5Settings.PerformLayout()
        Me.grpDigitalInput.ResumeLayout(False)
        Me.grpDigitalInput.PerformLayout()
        Me.grpcommand2.ResumeLayout(False)
        Me.grpcommand2.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.grpcommand1.ResumeLayout(False)
        Me.grpcommand1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
