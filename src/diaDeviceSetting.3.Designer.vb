Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.Label10.Location = New System.Drawing.Point(4, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Start Address"
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label11.Location = New System.Drawing.Point(85, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "End Address"
        Me.txtHoldingEnd1_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd1_1to4.Location = New System.Drawing.Point(85, 28)
        Me.txtHoldingEnd1_1to4.Name = "txtHoldingEnd1_1to4"
        Me.txtHoldingEnd1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd1_1to4.TabIndex = 0
        Me.txtHoldingStart1_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart1_1to4.Location = New System.Drawing.Point(4, 28)
        Me.txtHoldingStart1_1to4.Name = "txtHoldingStart1_1to4"
        Me.txtHoldingStart1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart1_1to4.TabIndex = 0
        Me.txtHoldingStart2_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart2_1to4.Location = New System.Drawing.Point(4, 50)
        Me.txtHoldingStart2_1to4.Name = "txtHoldingStart2_1to4"
        Me.txtHoldingStart2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart2_1to4.TabIndex = 0
        Me.txtHoldingEnd2_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd2_1to4.Location = New System.Drawing.Point(85, 50)
        Me.txtHoldingEnd2_1to4.Name = "txtHoldingEnd2_1to4"
        Me.txtHoldingEnd2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd2_1to4.TabIndex = 0
        Me.txtHoldingStart3_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart3_1to4.Location = New System.Drawing.Point(4, 72)
        Me.txtHoldingStart3_1to4.Name = "txtHoldingStart3_1to4"
        Me.txtHoldingStart3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart3_1to4.TabIndex = 0
        Me.txtHoldingEnd3_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd3_1to4.Location = New System.Drawing.Point(85, 72)
        Me.txtHoldingEnd3_1to4.Name = "txtHoldingEnd3_1to4"
        Me.txtHoldingEnd3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd3_1to4.TabIndex = 0
        Me.txtHoldingStart4_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart4_1to4.Location = New System.Drawing.Point(4, 94)
        Me.txtHoldingStart4_1to4.Name = "txtHoldingStart4_1to4"
        Me.txtHoldingStart4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart4_1to4.TabIndex = 0
        Me.txtHoldingEnd4_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd4_1to4.Location = New System.Drawing.Point(85, 94)
        Me.txtHoldingEnd4_1to4.Name = "txtHoldingEnd4_1to4"
        Me.txtHoldingEnd4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd4_1to4.TabIndex = 0
        Me.txtHoldingStart5_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart5_1to4.Location = New System.Drawing.Point(4, 116)
        Me.txtHoldingStart5_1to4.Name = "txtHoldingStart5_1to4"
        Me.txtHoldingStart5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart5_1to4.TabIndex = 0
        Me.txtHoldingEnd5_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd5_1to4.Location = New System.Drawing.Point(85, 116)
        Me.txtHoldingEnd5_1to4.Name = "txtHoldingEnd5_1to4"
        Me.txtHoldingEnd5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd5_1to4.TabIndex = 0
        Me.txtHoldingStart6_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart6_1to4.Location = New System.Drawing.Point(4, 138)
        Me.txtHoldingStart6_1to4.Name = "txtHoldingStart6_1to4"
        Me.txtHoldingStart6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart6_1to4.TabIndex = 0
        Me.txtHoldingEnd6_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd6_1to4.Location = New System.Drawing.Point(85, 138)
        Me.txtHoldingEnd6_1to4.Name = "txtHoldingEnd6_1to4"
        Me.txtHoldingEnd6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd6_1to4.TabIndex = 0
        Me.txtHoldingStart7_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart7_1to4.Location = New System.Drawing.Point(4, 160)
        Me.txtHoldingStart7_1to4.Name = "txtHoldingStart7_1to4"
        Me.txtHoldingStart7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart7_1to4.TabIndex = 0
        Me.txtHoldingEnd7_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd7_1to4.Location = New System.Drawing.Point(85, 160)
        Me.txtHoldingEnd7_1to4.Name = "txtHoldingEnd7_1to4"
        Me.txtHoldingEnd7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd7_1to4.TabIndex = 0
        Me.txtHoldingStart8_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart8_1to4.Location = New System.Drawing.Point(4, 182)
        Me.txtHoldingStart8_1to4.Name = "txtHoldingStart8_1to4"
        Me.txtHoldingStart8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart8_1to4.TabIndex = 0
        Me.txtHoldingEnd8_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd8_1to4.Location = New System.Drawing.Point(85, 182)
        Me.txtHoldingEnd8_1to4.Name = "txtHoldingEnd8_1to4"
        Me.txtHoldingEnd8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd8_1to4.TabIndex = 0
        Me.txtHoldingStart9_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart9_1to4.Location = New System.Drawing.Point(4, 204)
        Me.txtHoldingStart9_1to4.Name = "txtHoldingStart9_1to4"
        Me.txtHoldingStart9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart9_1to4.TabIndex = 0
        Me.txtHoldingEnd9_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd9_1to4.Location = New System.Drawing.Point(85, 204)
        Me.txtHoldingEnd9_1to4.Name = "txtHoldingEnd9_1to4"
        Me.txtHoldingEnd9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd9_1to4.TabIndex = 0
        Me.txtHoldingStart10_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingStart10_1to4.Location = New System.Drawing.Point(4, 226)
        Me.txtHoldingStart10_1to4.Name = "txtHoldingStart10_1to4"
        Me.txtHoldingStart10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingStart10_1to4.TabIndex = 0
        Me.txtHoldingEnd10_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtHoldingEnd10_1to4.Location = New System.Drawing.Point(85, 226)
        Me.txtHoldingEnd10_1to4.Name = "txtHoldingEnd10_1to4"
        Me.txtHoldingEnd10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtHoldingEnd10_1to4.TabIndex = 0
        Me.cmbQTYHoldingReg_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYHoldingReg_1to4.FormattingEnabled = True
        Me.cmbQTYHoldingReg_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYHoldingReg_1to4.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYHoldingReg_1to4.Name = "cmbQTYHoldingReg_1to4"
        Me.cmbQTYHoldingReg_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYHoldingReg_1to4.TabIndex = 0
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Number of Segments"
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox3.Controls.Add(Me.cmbQTYInputReg_1to4)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(175, 300)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Read Register Range"
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd1_1to4, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart1_1to4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart2_1to4, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd2_1to4, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart3_1to4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd3_1to4, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart4_1to4, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd4_1to4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart5_1to4, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd5_1to4, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart6_1to4, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd6_1to4, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart7_1to4, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd7_1to4, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart8_1to4, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd8_1to4, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart9_1to4, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd9_1to4, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputStart10_1to4, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInputEnd10_1to4, 1, 10)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 11
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.909908!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.009008!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(163, 246)
        Me.TableLayoutPanel2.TabIndex = 0
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Location = New System.Drawing.Point(4, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Start Address"
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Location = New System.Drawing.Point(85, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "End Address"
        Me.txtInputEnd1_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd1_1to4.Location = New System.Drawing.Point(85, 28)
        Me.txtInputEnd1_1to4.Name = "txtInputEnd1_1to4"
        Me.txtInputEnd1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd1_1to4.TabIndex = 0
        Me.txtInputStart1_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart1_1to4.Location = New System.Drawing.Point(4, 28)
        Me.txtInputStart1_1to4.Name = "txtInputStart1_1to4"
        Me.txtInputStart1_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart1_1to4.TabIndex = 0
        Me.txtInputStart2_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart2_1to4.Location = New System.Drawing.Point(4, 50)
        Me.txtInputStart2_1to4.Name = "txtInputStart2_1to4"
        Me.txtInputStart2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart2_1to4.TabIndex = 0
        Me.txtInputEnd2_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd2_1to4.Location = New System.Drawing.Point(85, 50)
        Me.txtInputEnd2_1to4.Name = "txtInputEnd2_1to4"
        Me.txtInputEnd2_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd2_1to4.TabIndex = 0
        Me.txtInputStart3_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart3_1to4.Location = New System.Drawing.Point(4, 72)
        Me.txtInputStart3_1to4.Name = "txtInputStart3_1to4"
        Me.txtInputStart3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart3_1to4.TabIndex = 0
        Me.txtInputEnd3_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd3_1to4.Location = New System.Drawing.Point(85, 72)
        Me.txtInputEnd3_1to4.Name = "txtInputEnd3_1to4"
        Me.txtInputEnd3_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd3_1to4.TabIndex = 0
        Me.txtInputStart4_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart4_1to4.Location = New System.Drawing.Point(4, 94)
        Me.txtInputStart4_1to4.Name = "txtInputStart4_1to4"
        Me.txtInputStart4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart4_1to4.TabIndex = 0
        Me.txtInputEnd4_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd4_1to4.Location = New System.Drawing.Point(85, 94)
        Me.txtInputEnd4_1to4.Name = "txtInputEnd4_1to4"
        Me.txtInputEnd4_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd4_1to4.TabIndex = 0
        Me.txtInputStart5_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart5_1to4.Location = New System.Drawing.Point(4, 116)
        Me.txtInputStart5_1to4.Name = "txtInputStart5_1to4"
        Me.txtInputStart5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart5_1to4.TabIndex = 0
        Me.txtInputEnd5_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd5_1to4.Location = New System.Drawing.Point(85, 116)
        Me.txtInputEnd5_1to4.Name = "txtInputEnd5_1to4"
        Me.txtInputEnd5_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd5_1to4.TabIndex = 0
        Me.txtInputStart6_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart6_1to4.Location = New System.Drawing.Point(4, 138)
        Me.txtInputStart6_1to4.Name = "txtInputStart6_1to4"
        Me.txtInputStart6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart6_1to4.TabIndex = 0
        Me.txtInputEnd6_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd6_1to4.Location = New System.Drawing.Point(85, 138)
        Me.txtInputEnd6_1to4.Name = "txtInputEnd6_1to4"
        Me.txtInputEnd6_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd6_1to4.TabIndex = 0
        Me.txtInputStart7_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart7_1to4.Location = New System.Drawing.Point(4, 160)
        Me.txtInputStart7_1to4.Name = "txtInputStart7_1to4"
        Me.txtInputStart7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart7_1to4.TabIndex = 0
        Me.txtInputEnd7_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd7_1to4.Location = New System.Drawing.Point(85, 160)
        Me.txtInputEnd7_1to4.Name = "txtInputEnd7_1to4"
        Me.txtInputEnd7_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd7_1to4.TabIndex = 0
        Me.txtInputStart8_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart8_1to4.Location = New System.Drawing.Point(4, 182)
        Me.txtInputStart8_1to4.Name = "txtInputStart8_1to4"
        Me.txtInputStart8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart8_1to4.TabIndex = 0
        Me.txtInputEnd8_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd8_1to4.Location = New System.Drawing.Point(85, 182)
        Me.txtInputEnd8_1to4.Name = "txtInputEnd8_1to4"
        Me.txtInputEnd8_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd8_1to4.TabIndex = 0
        Me.txtInputStart9_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart9_1to4.Location = New System.Drawing.Point(4, 204)
        Me.txtInputStart9_1to4.Name = "txtInputStart9_1to4"
        Me.txtInputStart9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart9_1to4.TabIndex = 0
        Me.txtInputEnd9_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd9_1to4.Location = New System.Drawing.Point(85, 204)
        Me.txtInputEnd9_1to4.Name = "txtInputEnd9_1to4"
        Me.txtInputEnd9_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd9_1to4.TabIndex = 0
        Me.txtInputStart10_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputStart10_1to4.Location = New System.Drawing.Point(4, 226)
        Me.txtInputStart10_1to4.Name = "txtInputStart10_1to4"
        Me.txtInputStart10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputStart10_1to4.TabIndex = 0
        Me.txtInputEnd10_1to4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInputEnd10_1to4.Location = New System.Drawing.Point(85, 226)
        Me.txtInputEnd10_1to4.Name = "txtInputEnd10_1to4"
        Me.txtInputEnd10_1to4.Size = New System.Drawing.Size(74, 20)
        Me.txtInputEnd10_1to4.TabIndex = 0
        Me.cmbQTYInputReg_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTYInputReg_1to4.FormattingEnabled = True
        Me.cmbQTYInputReg_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbQTYInputReg_1to4.Location = New System.Drawing.Point(118, 21)
        Me.cmbQTYInputReg_1to4.Name = "cmbQTYInputReg_1to4"
        Me.cmbQTYInputReg_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbQTYInputReg_1to4.TabIndex = 0
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Number of Segments"
        Me.txtModbusID4.Location = New System.Drawing.Point(157, 48)
        Me.txtModbusID4.Name = "txtModbusID4"
        Me.txtModbusID4.Size = New System.Drawing.Size(39, 20)
        Me.txtModbusID4.TabIndex = 2
        Me.txtModbusID3.Location = New System.Drawing.Point(658, 16)
        Me.txtModbusID3.Name = "txtModbusID3"
        Me.txtModbusID3.Size = New System.Drawing.Size(39, 20)
        Me.txtModbusID3.TabIndex = 2
        Me.txtModbusID2.Location = New System.Drawing.Point(397, 16)
        Me.txtModbusID2.Name = "txtModbusID2"
        Me.txtModbusID2.Size = New System.Drawing.Size(39, 20)
        Me.txtModbusID2.TabIndex = 2
        Me.txtModbusID1.Location = New System.Drawing.Point(157, 20)
        Me.txtModbusID1.Name = "txtModbusID1"
        Me.txtModbusID1.Size = New System.Drawing.Size(39, 20)
        Me.txtModbusID1.TabIndex = 2
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Modbus ID for the 4th Device:"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(508, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Modbus ID for the 3rd Device:"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(247, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Modbus ID for the 2nd Device:"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Modbus ID for the 1st Device:"
        Me.chkUseHoldingReplaceInput_1to4.AutoSize = True
        Me.chkUseHoldingReplaceInput_1to4.Location = New System.Drawing.Point(328, 50)
        Me.chkUseHoldingReplaceInput_1to4.Name = "chkUseHoldingReplaceInput_1to4"
        Me.chkUseHoldingReplaceInput_1to4.Size = New System.Drawing.Size(245, 17)
        Me.chkUseHoldingReplaceInput_1to4.TabIndex = 0
        Me.chkUseHoldingReplaceInput_1to4.Text = "Use Holding Register to replace Input Register"
        Me.chkUseHoldingReplaceInput_1to4.UseVisualStyleBackColor = True
        Me.grpDevice5Settings.Controls.Add(Me.grpDigitalInput)
        Me.grpDevice5Settings.Controls.Add(Me.grpcommand2)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox20)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox17)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox18)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox12)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox14)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox15)
        Me.grpDevice5Settings.Controls.Add(Me.GroupBox16)
        Me.grpDevice5Settings.Controls.Add(Me.txtModbusID5)
        Me.grpDevice5Settings.Controls.Add(Me.Label106)
        Me.grpDevice5Settings.Controls.Add(Me.chkUseHoldingReplaceInput_5)
        Me.grpDevice5Settings.Location = New System.Drawing.Point(18, 1237)
        Me.grpDevice5Settings.Name = "grpDevice5Settings"
        Me.grpDevice5Settings.Size = New System.Drawing.Size(747, 1146)
        Me.grpDevice5Settings.TabIndex = 7
        Me.grpDevice5Settings.TabStop = False
        Me.grpDevice5Settings.Text = "Settings for the 5th Device"
        Me.grpDigitalInput.Controls.Add(Me.Label182)
        Me.grpDigitalInput.Controls.Add(Me.txtDInput4_5)
        Me.grpDigitalInput.Controls.Add(Me.Label183)
        Me.grpDigitalInput.Controls.Add(Me.txtDInput3_5)
        Me.grpDigitalInput.Controls.Add(Me.Label184)
        Me.grpDigitalInput.Controls.Add(Me.txtDInput2_5)
        Me.grpDigitalInput.Controls.Add(Me.Label185)
        Me.grpDigitalInput.Controls.Add(Me.txtDInput1_5)
        Me.grpDigitalInput.Controls.Add(Me.cmbDigitalInputQty_5)
        Me.grpDigitalInput.Controls.Add(Me.Label186)
        Me.grpDigitalInput.Location = New System.Drawing.Point(24, 1022)
        Me.grpDigitalInput.Name = "grpDigitalInput"
        Me.grpDigitalInput.Size = New System.Drawing.Size(701, 81)
        Me.grpDigitalInput.TabIndex = 21
        Me.grpDigitalInput.TabStop = False
        Me.grpDigitalInput.Text = "Digital Inputs"
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(548, 43)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(83, 13)
        Me.Label182.TabIndex = 3
        Me.Label182.Text = "4th Input Name:"
        Me.txtDInput4_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDInput4_5.Location = New System.Drawing.Point(636, 40)
        Me.txtDInput4_5.Name = "txtDInput4_5"
        Me.txtDInput4_5.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput4_5.TabIndex = 3
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(377, 43)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(83, 13)
        Me.Label183.TabIndex = 3
        Me.Label183.Text = "3rd Input Name:"
        Me.txtDInput3_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDInput3_5.Location = New System.Drawing.Point(465, 40)
        Me.txtDInput3_5.Name = "txtDInput3_5"
        Me.txtDInput3_5.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput3_5.TabIndex = 3
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(191, 46)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(86, 13)
        Me.Label184.TabIndex = 3
        Me.Label184.Text = "2nd Input Name:"
        Me.txtDInput2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDInput2_5.Location = New System.Drawing.Point(279, 43)
        Me.txtDInput2_5.Name = "txtDInput2_5"
        Me.txtDInput2_5.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput2_5.TabIndex = 3
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(13, 46)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(82, 13)
        Me.Label185.TabIndex = 3
        Me.Label185.Text = "1st Input Name:"
        Me.txtDInput1_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDInput1_5.Location = New System.Drawing.Point(101, 43)
        Me.txtDInput1_5.Name = "txtDInput1_5"
        Me.txtDInput1_5.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput1_5.TabIndex = 3
        Me.cmbDigitalInputQty_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDigitalInputQty_5.FormattingEnabled = True
        Me.cmbDigitalInputQty_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbDigitalInputQty_5.Location = New System.Drawing.Point(222, 17)
        Me.cmbDigitalInputQty_5.Name = "cmbDigitalInputQty_5"
        Me.cmbDigitalInputQty_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbDigitalInputQty_5.TabIndex = 2
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(7, 20)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(209, 13)
        Me.Label186.TabIndex = 1
        Me.Label186.Text = "Supported External Digital Input Quantities:"
        Me.grpcommand2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpcommand2.ColumnCount = 3
        Me.grpcommand2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.6506!))
        Me.grpcommand2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.3494!))
        Me.grpcommand2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.grpcommand2.Controls.Add(Me.btnReadDeviceConfig2, 1, 0)
        Me.grpcommand2.Controls.Add(Me.btnProgramDeviceSettings2, 0, 0)
        Me.grpcommand2.Controls.Add(Me.btnCancel2, 2, 0)
        Me.grpcommand2.Location = New System.Drawing.Point(179, 1111)
        Me.grpcommand2.Name = "grpcommand2"
        Me.grpcommand2.RowCount = 1
        Me.grpcommand2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.grpcommand2.Size = New System.Drawing.Size(426, 29)
        Me.grpcommand2.TabIndex = 0
        Me.btnReadDeviceConfig2.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnReadDeviceConfig2.Location = New System.Drawing.Point(199, 3)
        Me.btnReadDeviceConfig2.Name = "btnReadDeviceConfig2"
        Me.btnReadDeviceConfig2.Size = New System.Drawing.Size(111, 23)
        Me.btnReadDeviceConfig2.TabIndex = 22
        Me.btnReadDeviceConfig2.Text = "Read Device Settings"
        Me.btnReadDeviceConfig2.UseVisualStyleBackColor = True
        Me.btnProgramDeviceSettings2.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnProgramDeviceSettings2.Location = New System.Drawing.Point(3, 3)
        Me.btnProgramDeviceSettings2.Name = "btnProgramDeviceSettings2"
        Me.btnProgramDeviceSettings2.Size = New System.Drawing.Size(190, 23)
        Me.btnProgramDeviceSettings2.TabIndex = 0
        Me.btnProgramDeviceSettings2.Text = "Proram Device Settings into Simulator"
        Me.btnCancel2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCancel2.Location = New System.Drawing.Point(316, 3)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(107, 23)
        Me.btnCancel2.TabIndex = 1
        Me.btnCancel2.Text = "Cancel"
        Me.GroupBox20.Controls.Add(Me.GroupBox21)
        Me.GroupBox20.Controls.Add(Me.Label196)
        Me.GroupBox20.Controls.Add(Me.Label197)
        Me.GroupBox20.Controls.Add(Me.chkWatchdogInWriteReg_5)
        Me.GroupBox20.Controls.Add(Me.chkWatchdogEnable_5)
        Me.GroupBox20.Controls.Add(Me.Label198)
        Me.GroupBox20.Controls.Add(Me.Label199)
        Me.GroupBox20.Controls.Add(Me.txtWatchdogAddr_5)
        Me.GroupBox20.Controls.Add(Me.txtWatchdogPreset_5)
        Me.GroupBox20.Controls.Add(Me.txtWatchdogPeriods_5)
        Me.GroupBox20.Location = New System.Drawing.Point(24, 784)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(701, 228)
        Me.GroupBox20.TabIndex = 20
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Watchdog Settings"
        Me.GroupBox21.Controls.Add(Me.Label187)
        Me.GroupBox21.Controls.Add(Me.Label188)
        Me.GroupBox21.Controls.Add(Me.Label189)
        Me.GroupBox21.Controls.Add(Me.rdoWatchdogType2_5)
        Me.GroupBox21.Controls.Add(Me.rdoWatchdogType1_5)
        Me.GroupBox21.Controls.Add(Me.Label190)
        Me.GroupBox21.Controls.Add(Me.Label191)
        Me.GroupBox21.Controls.Add(Me.Label192)
        Me.GroupBox21.Controls.Add(Me.Label193)
        Me.GroupBox21.Controls.Add(Me.Label194)
        Me.GroupBox21.Controls.Add(Me.Label195)
        Me.GroupBox21.Controls.Add(Me.rdoWatchdogType0_5)
        Me.GroupBox21.Location = New System.Drawing.Point(19, 69)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(659, 150)
        Me.GroupBox21.TabIndex = 7
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Watchdog Type"
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(53, 129)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(578, 13)
        Me.Label187.TabIndex = 6
        Me.Label187.Text = "This device think communication fault if watchdog=0. So master must write Preset " & _
            "Value to watchdog register periodically."
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(54, 93)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(546, 13)
        Me.Label188.TabIndex = 5
        Me.Label188.Text = "communication fault if watch dog value =Preset Value. So Master must write 0 to t" & _
            "his watchdog register periodically"
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(548, 75)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(110, 13)
        Me.Label189.TabIndex = 4
        Me.Label189.Text = "This Device will think "
        Me.rdoWatchdogType2_5.AutoSize = True
        Me.rdoWatchdogType2_5.Location = New System.Drawing.Point(8, 109)
        Me.rdoWatchdogType2_5.Name = "rdoWatchdogType2_5"
        Me.rdoWatchdogType2_5.Size = New System.Drawing.Size(61, 17)
        Me.rdoWatchdogType2_5.TabIndex = 3
        Me.rdoWatchdogType2_5.Text = "Type 2:"
        Me.rdoWatchdogType2_5.UseVisualStyleBackColor = True
        Me.rdoWatchdogType1_5.AutoSize = True
        Me.rdoWatchdogType1_5.Location = New System.Drawing.Point(6, 55)
        Me.rdoWatchdogType1_5.Name = "rdoWatchdogType1_5"
        Me.rdoWatchdogType1_5.Size = New System.Drawing.Size(61, 17)
        Me.rdoWatchdogType1_5.TabIndex = 3
        Me.rdoWatchdogType1_5.Text = "Type 1:"
        Me.rdoWatchdogType1_5.UseVisualStyleBackColor = True
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(410, 39)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(249, 13)
        Me.Label190.TabIndex = 2
        Me.Label190.Text = "Otherwise this device will think Communication fault"
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(68, 111)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(544, 13)
        Me.Label191.TabIndex = 1
        Me.Label191.Text = "Watchdog will decrease 1 from initial Preset value every periods automatically ti" & _
            "ll 0 if watchdog is in Write Register."
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(51, 75)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(482, 13)
        Me.Label192.TabIndex = 1
        Me.Label192.Text = "Watchdog will increase 1 every periods automatically till Preset value if watchdo" & _
            "g is in Write Register."
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(39, 39)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(376, 13)
        Me.Label193.TabIndex = 1
        Me.Label193.Text = "Watchdog will be changed by Modbus Master if watcgdog is in Write Register."
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(68, 57)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(580, 13)
        Me.Label194.TabIndex = 1
        Me.Label194.Text = "Watchdog will decrease 1 every periods automatically if watchdog is not in Write R" & _
            "egister.  This device does nothing else."
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(65, 21)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(576, 13)
        Me.Label195.TabIndex = 1
        Me.Label195.Text = "Watchdog will increase 1 every periods automatically if watchdog is not in Write " & _
            "Register.  This device does nothing else."
        Me.rdoWatchdogType0_5.AutoSize = True
        Me.rdoWatchdogType0_5.Checked = True
        Me.rdoWatchdogType0_5.Location = New System.Drawing.Point(6, 19)
        Me.rdoWatchdogType0_5.Name = "rdoWatchdogType0_5"
        Me.rdoWatchdogType0_5.Size = New System.Drawing.Size(61, 17)
        Me.rdoWatchdogType0_5.TabIndex = 0
        Me.rdoWatchdogType0_5.TabStop = True
        Me.rdoWatchdogType0_5.Text = "Type 0:"
        Me.rdoWatchdogType0_5.UseVisualStyleBackColor = True
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(519, 45)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(96, 13)
        Me.Label196.TabIndex = 6
        Me.Label196.Text = "Watchdog Preset :"
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(323, 44)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(101, 13)
        Me.Label197.TabIndex = 6
        Me.Label197.Text = "Watchdog Address:"
        Me.chkWatchdogInWriteReg_5.AutoSize = True
        Me.chkWatchdogInWriteReg_5.Location = New System.Drawing.Point(27, 43)
        Me.chkWatchdogInWriteReg_5.Name = "chkWatchdogInWriteReg_5"
        Me.chkWatchdogInWriteReg_5.Size = New System.Drawing.Size(198, 17)
        Me.chkWatchdogInWriteReg_5.TabIndex = 5
        Me.chkWatchdogInWriteReg_5.Text = "Watchdog Value is In Write Register"
        Me.chkWatchdogInWriteReg_5.UseVisualStyleBackColor = True
        Me.chkWatchdogEnable_5.AutoSize = True
        Me.chkWatchdogEnable_5.Location = New System.Drawing.Point(27, 20)
        Me.chkWatchdogEnable_5.Name = "chkWatchdogEnable_5"
        Me.chkWatchdogEnable_5.Size = New System.Drawing.Size(112, 17)
        Me.chkWatchdogEnable_5.TabIndex = 5
        Me.chkWatchdogEnable_5.Text = "Watchdog Enable"
        Me.chkWatchdogEnable_5.UseVisualStyleBackColor = True
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(577, 24)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(20, 13)
        Me.Label198.TabIndex = 4
        Me.Label198.Text = "ms"
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(165, 20)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(351, 13)
        Me.Label199.TabIndex = 0
        Me.Label199.Text = "Watchdog Periods (Watchdog value changes once when periods is on ):"
        Me.txtWatchdogAddr_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtWatchdogAddr_5.Location = New System.Drawing.Point(426, 38)
        Me.txtWatchdogAddr_5.Name = "txtWatchdogAddr_5"
        Me.txtWatchdogAddr_5.Size = New System.Drawing.Size(70, 20)
        Me.txtWatchdogAddr_5.TabIndex = 3
        Me.txtWatchdogPreset_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtWatchdogPreset_5.Location = New System.Drawing.Point(620, 40)
        Me.txtWatchdogPreset_5.Name = "txtWatchdogPreset_5"
        Me.txtWatchdogPreset_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWatchdogPreset_5.TabIndex = 3
    End Sub

End Class
