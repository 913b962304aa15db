Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'txtWatchdogPreset_1to4
        '
        Me.txtWatchdogPreset_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWatchdogPreset_1to4.TabIndex = 3
        '
        'txtWatchdogPeriods_1to4
        '
        Me.txtWatchdogPeriods_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWatchdogPeriods_1to4.Location = New System.Drawing.Point(519, 18)
        Me.txtWatchdogPeriods_1to4.Name = "txtWatchdogPeriods_1to4"
        Me.txtWatchdogPeriods_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWatchdogPeriods_1to4.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtWarning32_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning16_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning31_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning15_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning30_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning14_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning29_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning13_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning28_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning12_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning27_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning11_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning26_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning10_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning25_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning9_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning24_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning8_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning23_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning7_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning22_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning6_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning21_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning5_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning20_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning4_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning19_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning3_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning18_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning2_1to4)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.Controls.Add(Me.Label72)
        Me.GroupBox6.Controls.Add(Me.Label73)
        Me.GroupBox6.Controls.Add(Me.Label74)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Controls.Add(Me.Label76)
        Me.GroupBox6.Controls.Add(Me.Label77)
        Me.GroupBox6.Controls.Add(Me.Label78)
        Me.GroupBox6.Controls.Add(Me.Label79)
        Me.GroupBox6.Controls.Add(Me.Label80)
        Me.GroupBox6.Controls.Add(Me.Label81)
        Me.GroupBox6.Controls.Add(Me.txtWarning17_1to4)
        Me.GroupBox6.Controls.Add(Me.txtWarning1_1to4)
        Me.GroupBox6.Controls.Add(Me.Label82)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.cmbWarningQty_1to4)
        Me.GroupBox6.Controls.Add(Me.Label84)
        Me.GroupBox6.Location = New System.Drawing.Point(374, 392)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(341, 407)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Warning Settings"
        '
        'txtWarning32_1to4
        '
        Me.txtWarning32_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning32_1to4.Location = New System.Drawing.Point(268, 382)
        Me.txtWarning32_1to4.Name = "txtWarning32_1to4"
        Me.txtWarning32_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning32_1to4.TabIndex = 3
        '
        'txtWarning16_1to4
        '
        Me.txtWarning16_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning16_1to4.Location = New System.Drawing.Point(102, 385)
        Me.txtWarning16_1to4.Name = "txtWarning16_1to4"
        Me.txtWarning16_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning16_1to4.TabIndex = 3
        '
        'txtWarning31_1to4
        '
        Me.txtWarning31_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning31_1to4.Location = New System.Drawing.Point(268, 359)
        Me.txtWarning31_1to4.Name = "txtWarning31_1to4"
        Me.txtWarning31_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning31_1to4.TabIndex = 3
        '
        'txtWarning15_1to4
        '
        Me.txtWarning15_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning15_1to4.Location = New System.Drawing.Point(102, 362)
        Me.txtWarning15_1to4.Name = "txtWarning15_1to4"
        Me.txtWarning15_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning15_1to4.TabIndex = 3
        '
        'txtWarning30_1to4
        '
        Me.txtWarning30_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning30_1to4.Location = New System.Drawing.Point(268, 336)
        Me.txtWarning30_1to4.Name = "txtWarning30_1to4"
        Me.txtWarning30_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning30_1to4.TabIndex = 3
        '
        'txtWarning14_1to4
        '
        Me.txtWarning14_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning14_1to4.Location = New System.Drawing.Point(102, 339)
        Me.txtWarning14_1to4.Name = "txtWarning14_1to4"
        Me.txtWarning14_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning14_1to4.TabIndex = 3
        '
        'txtWarning29_1to4
        '
        Me.txtWarning29_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning29_1to4.Location = New System.Drawing.Point(268, 313)
        Me.txtWarning29_1to4.Name = "txtWarning29_1to4"
        Me.txtWarning29_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning29_1to4.TabIndex = 3
        '
        'txtWarning13_1to4
        '
        Me.txtWarning13_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning13_1to4.Location = New System.Drawing.Point(102, 316)
        Me.txtWarning13_1to4.Name = "txtWarning13_1to4"
        Me.txtWarning13_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning13_1to4.TabIndex = 3
        '
        'txtWarning28_1to4
        '
        Me.txtWarning28_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning28_1to4.Location = New System.Drawing.Point(268, 290)
        Me.txtWarning28_1to4.Name = "txtWarning28_1to4"
        Me.txtWarning28_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning28_1to4.TabIndex = 3
        '
        'txtWarning12_1to4
        '
        Me.txtWarning12_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning12_1to4.Location = New System.Drawing.Point(102, 293)
        Me.txtWarning12_1to4.Name = "txtWarning12_1to4"
        Me.txtWarning12_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning12_1to4.TabIndex = 3
        '
        'txtWarning27_1to4
        '
        Me.txtWarning27_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning27_1to4.Location = New System.Drawing.Point(268, 267)
        Me.txtWarning27_1to4.Name = "txtWarning27_1to4"
        Me.txtWarning27_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning27_1to4.TabIndex = 3
        '
        'txtWarning11_1to4
        '
        Me.txtWarning11_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning11_1to4.Location = New System.Drawing.Point(102, 270)
        Me.txtWarning11_1to4.Name = "txtWarning11_1to4"
        Me.txtWarning11_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning11_1to4.TabIndex = 3
        '
        'txtWarning26_1to4
        '
        Me.txtWarning26_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning26_1to4.Location = New System.Drawing.Point(268, 244)
        Me.txtWarning26_1to4.Name = "txtWarning26_1to4"
        Me.txtWarning26_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning26_1to4.TabIndex = 3
        '
        'txtWarning10_1to4
        '
        Me.txtWarning10_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning10_1to4.Location = New System.Drawing.Point(102, 247)
        Me.txtWarning10_1to4.Name = "txtWarning10_1to4"
        Me.txtWarning10_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning10_1to4.TabIndex = 3
        '
        'txtWarning25_1to4
        '
        Me.txtWarning25_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning25_1to4.Location = New System.Drawing.Point(268, 221)
        Me.txtWarning25_1to4.Name = "txtWarning25_1to4"
        Me.txtWarning25_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning25_1to4.TabIndex = 3
        '
        'txtWarning9_1to4
        '
        Me.txtWarning9_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning9_1to4.Location = New System.Drawing.Point(102, 224)
        Me.txtWarning9_1to4.Name = "txtWarning9_1to4"
        Me.txtWarning9_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning9_1to4.TabIndex = 3
        '
        'txtWarning24_1to4
        '
        Me.txtWarning24_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning24_1to4.Location = New System.Drawing.Point(268, 198)
        Me.txtWarning24_1to4.Name = "txtWarning24_1to4"
        Me.txtWarning24_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning24_1to4.TabIndex = 3
        '
        'txtWarning8_1to4
        '
        Me.txtWarning8_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning8_1to4.Location = New System.Drawing.Point(102, 201)
        Me.txtWarning8_1to4.Name = "txtWarning8_1to4"
        Me.txtWarning8_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning8_1to4.TabIndex = 3
        '
        'txtWarning23_1to4
        '
        Me.txtWarning23_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning23_1to4.Location = New System.Drawing.Point(268, 175)
        Me.txtWarning23_1to4.Name = "txtWarning23_1to4"
        Me.txtWarning23_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning23_1to4.TabIndex = 3
        '
        'txtWarning7_1to4
        '
        Me.txtWarning7_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning7_1to4.Location = New System.Drawing.Point(102, 178)
        Me.txtWarning7_1to4.Name = "txtWarning7_1to4"
        Me.txtWarning7_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning7_1to4.TabIndex = 3
        '
        'txtWarning22_1to4
        '
        Me.txtWarning22_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning22_1to4.Location = New System.Drawing.Point(268, 152)
        Me.txtWarning22_1to4.Name = "txtWarning22_1to4"
        Me.txtWarning22_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning22_1to4.TabIndex = 3
        '
        'txtWarning6_1to4
        '
        Me.txtWarning6_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning6_1to4.Location = New System.Drawing.Point(102, 155)
        Me.txtWarning6_1to4.Name = "txtWarning6_1to4"
        Me.txtWarning6_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning6_1to4.TabIndex = 3
        '
        'txtWarning21_1to4
        '
        Me.txtWarning21_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning21_1to4.Location = New System.Drawing.Point(268, 129)
        Me.txtWarning21_1to4.Name = "txtWarning21_1to4"
        Me.txtWarning21_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning21_1to4.TabIndex = 3
        '
        'txtWarning5_1to4
        '
        Me.txtWarning5_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning5_1to4.Location = New System.Drawing.Point(102, 132)
        Me.txtWarning5_1to4.Name = "txtWarning5_1to4"
        Me.txtWarning5_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning5_1to4.TabIndex = 3
        '
        'txtWarning20_1to4
        '
        Me.txtWarning20_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning20_1to4.Location = New System.Drawing.Point(268, 106)
        Me.txtWarning20_1to4.Name = "txtWarning20_1to4"
        Me.txtWarning20_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning20_1to4.TabIndex = 3
        '
        'txtWarning4_1to4
        '
        Me.txtWarning4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning4_1to4.Location = New System.Drawing.Point(102, 109)
        Me.txtWarning4_1to4.Name = "txtWarning4_1to4"
        Me.txtWarning4_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning4_1to4.TabIndex = 3
        '
        'txtWarning19_1to4
        '
        Me.txtWarning19_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning19_1to4.Location = New System.Drawing.Point(268, 83)
        Me.txtWarning19_1to4.Name = "txtWarning19_1to4"
        Me.txtWarning19_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning19_1to4.TabIndex = 3
        '
        'txtWarning3_1to4
        '
        Me.txtWarning3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning3_1to4.Location = New System.Drawing.Point(102, 86)
        Me.txtWarning3_1to4.Name = "txtWarning3_1to4"
        Me.txtWarning3_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning3_1to4.TabIndex = 3
        '
        'txtWarning18_1to4
        '
        Me.txtWarning18_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning18_1to4.Location = New System.Drawing.Point(268, 60)
        Me.txtWarning18_1to4.Name = "txtWarning18_1to4"
        Me.txtWarning18_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning18_1to4.TabIndex = 3
        '
        'txtWarning2_1to4
        '
        Me.txtWarning2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning2_1to4.Location = New System.Drawing.Point(102, 63)
        Me.txtWarning2_1to4.Name = "txtWarning2_1to4"
        Me.txtWarning2_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning2_1to4.TabIndex = 3
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(165, 385)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(105, 13)
        Me.Label52.TabIndex = 2
        Me.Label52.Text = "32th Warning Name:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(-1, 388)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(105, 13)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "16th Warning Name:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(165, 362)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(105, 13)
        Me.Label54.TabIndex = 2
        Me.Label54.Text = "31th Warning Name:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(-1, 365)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(105, 13)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "15th Warning Name:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(165, 339)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(105, 13)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "30th Warning Name:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(-1, 342)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(105, 13)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = "14th Warning Name:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(165, 316)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(105, 13)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "29th Warning Name:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(-1, 319)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(105, 13)
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "13th Warning Name:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(165, 293)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(105, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "28th Warning Name:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(-1, 296)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(105, 13)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "12th Warning Name:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(165, 270)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(105, 13)
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "27th Warning Name:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(-1, 273)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(105, 13)
        Me.Label63.TabIndex = 2
        Me.Label63.Text = "11th Warning Name:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(165, 247)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(105, 13)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "26th Warning Name:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(-1, 250)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(105, 13)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "10th Warning Name:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(165, 224)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(105, 13)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "25th Warning Name:"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(5, 227)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(99, 13)
        Me.Label67.TabIndex = 2
        Me.Label67.Text = "9th Warning Name:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(165, 201)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(105, 13)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "24th Warning Name:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(5, 204)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(99, 13)
        Me.Label69.TabIndex = 2
        Me.Label69.Text = "8th Warning Name:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(165, 178)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(105, 13)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "23th Warning Name:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(5, 181)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(99, 13)
        Me.Label71.TabIndex = 2
        Me.Label71.Text = "7th Warning Name:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(165, 155)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(105, 13)
        Me.Label72.TabIndex = 2
        Me.Label72.Text = "22th Warning Name:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(5, 158)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(99, 13)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "6th Warning Name:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(165, 132)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(105, 13)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "21th Warning Name:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(5, 135)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(99, 13)
        Me.Label75.TabIndex = 2
        Me.Label75.Text = "5th Warning Name:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(165, 109)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(105, 13)
        Me.Label76.TabIndex = 2
        Me.Label76.Text = "20th Warning Name:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(5, 112)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(99, 13)
        Me.Label77.TabIndex = 2
        Me.Label77.Text = "4th Warning Name:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(165, 86)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(105, 13)
        Me.Label78.TabIndex = 2
        Me.Label78.Text = "19th Warning Name:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(5, 89)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(99, 13)
        Me.Label79.TabIndex = 2
        Me.Label79.Text = "3rd Warning Name:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(165, 63)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(105, 13)
        Me.Label80.TabIndex = 2
        Me.Label80.Text = "18th Warning Name:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(2, 66)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(102, 13)
        Me.Label81.TabIndex = 2
        Me.Label81.Text = "2nd Warning Name:"
        '
        'txtWarning17_1to4
        '
        Me.txtWarning17_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning17_1to4.Location = New System.Drawing.Point(268, 37)
        Me.txtWarning17_1to4.Name = "txtWarning17_1to4"
        Me.txtWarning17_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning17_1to4.TabIndex = 3
        '
        'txtWarning1_1to4
        '
        Me.txtWarning1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning1_1to4.Location = New System.Drawing.Point(102, 40)
        Me.txtWarning1_1to4.Name = "txtWarning1_1to4"
        Me.txtWarning1_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning1_1to4.TabIndex = 3
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(165, 40)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(105, 13)
        Me.Label82.TabIndex = 2
        Me.Label82.Text = "17th Warning Name:"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(6, 43)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(98, 13)
        Me.Label83.TabIndex = 2
        Me.Label83.Text = "1st Warning Name:"
        '
        'cmbWarningQty_1to4
        '
        Me.cmbWarningQty_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWarningQty_1to4.FormattingEnabled = True
        Me.cmbWarningQty_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbWarningQty_1to4.Location = New System.Drawing.Point(169, 13)
        Me.cmbWarningQty_1to4.Name = "cmbWarningQty_1to4"
        Me.cmbWarningQty_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbWarningQty_1to4.TabIndex = 1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(17, 16)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(152, 13)
        Me.Label84.TabIndex = 0
        Me.Label84.Text = "Supported Warning Quantities:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtFault32_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault16_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault31_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault15_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault30_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault14_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault29_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault13_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault28_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault12_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault27_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault11_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault26_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault10_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault25_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault9_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault24_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault8_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault23_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault7_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault22_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault6_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault21_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault5_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault20_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault4_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault19_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault3_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault18_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault2_1to4)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.txtFault17_1to4)
        Me.GroupBox5.Controls.Add(Me.txtFault1_1to4)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.cmbFaultQty_1to4)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 392)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(341, 407)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fault Settings"
        '
        'txtFault32_1to4
        '
        Me.txtFault32_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault32_1to4.Location = New System.Drawing.Point(268, 382)
        Me.txtFault32_1to4.Name = "txtFault32_1to4"
        Me.txtFault32_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault32_1to4.TabIndex = 3
        '
        'txtFault16_1to4
        '
        Me.txtFault16_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault16_1to4.Location = New System.Drawing.Point(102, 385)
        Me.txtFault16_1to4.Name = "txtFault16_1to4"
        Me.txtFault16_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault16_1to4.TabIndex = 3
        '
        'txtFault31_1to4
        '
        Me.txtFault31_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault31_1to4.Location = New System.Drawing.Point(268, 359)
        Me.txtFault31_1to4.Name = "txtFault31_1to4"
        Me.txtFault31_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault31_1to4.TabIndex = 3
        '
        'txtFault15_1to4
        '
        Me.txtFault15_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault15_1to4.Location = New System.Drawing.Point(102, 362)
        Me.txtFault15_1to4.Name = "txtFault15_1to4"
        Me.txtFault15_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault15_1to4.TabIndex = 3
        '
        'txtFault30_1to4
        '
        Me.txtFault30_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault30_1to4.Location = New System.Drawing.Point(268, 336)
        Me.txtFault30_1to4.Name = "txtFault30_1to4"
        Me.txtFault30_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault30_1to4.TabIndex = 3
        '
        'txtFault14_1to4
        '
        Me.txtFault14_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault14_1to4.Location = New System.Drawing.Point(102, 339)
        Me.txtFault14_1to4.Name = "txtFault14_1to4"
        Me.txtFault14_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault14_1to4.TabIndex = 3
        '
        'txtFault29_1to4
        '
        Me.txtFault29_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault29_1to4.Location = New System.Drawing.Point(268, 313)
        Me.txtFault29_1to4.Name = "txtFault29_1to4"
        Me.txtFault29_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault29_1to4.TabIndex = 3
        '
        'txtFault13_1to4
        '
        Me.txtFault13_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault13_1to4.Location = New System.Drawing.Point(102, 316)
        Me.txtFault13_1to4.Name = "txtFault13_1to4"
        Me.txtFault13_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault13_1to4.TabIndex = 3
        '
        'txtFault28_1to4
        '
        Me.txtFault28_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault28_1to4.Location = New System.Drawing.Point(268, 290)
        Me.txtFault28_1to4.Name = "txtFault28_1to4"
        Me.txtFault28_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault28_1to4.TabIndex = 3
        '
        'txtFault12_1to4
        '
        Me.txtFault12_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault12_1to4.Location = New System.Drawing.Point(102, 293)
        Me.txtFault12_1to4.Name = "txtFault12_1to4"
        Me.txtFault12_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault12_1to4.TabIndex = 3
        '
        'txtFault27_1to4
        '
        Me.txtFault27_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault27_1to4.Location = New System.Drawing.Point(268, 267)
        Me.txtFault27_1to4.Name = "txtFault27_1to4"
        Me.txtFault27_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault27_1to4.TabIndex = 3
        '
        'txtFault11_1to4
        '
        Me.txtFault11_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault11_1to4.Location = New System.Drawing.Point(102, 270)
        Me.txtFault11_1to4.Name = "txtFault11_1to4"
        Me.txtFault11_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault11_1to4.TabIndex = 3
        '
        'txtFault26_1to4
        '
        Me.txtFault26_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault26_1to4.Location = New System.Drawing.Point(268, 244)
        Me.txtFault26_1to4.Name = "txtFault26_1to4"
        Me.txtFault26_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault26_1to4.TabIndex = 3
        '
        'txtFault10_1to4
        '
        Me.txtFault10_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault10_1to4.Location = New System.Drawing.Point(102, 247)
        Me.txtFault10_1to4.Name = "txtFault10_1to4"
        Me.txtFault10_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault10_1to4.TabIndex = 3
        '
        'txtFault25_1to4
        '
        Me.txtFault25_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault25_1to4.Location = New System.Drawing.Point(268, 221)
        Me.txtFault25_1to4.Name = "txtFault25_1to4"
        Me.txtFault25_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault25_1to4.TabIndex = 3
        '
        'txtFault9_1to4
        '
        Me.txtFault9_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault9_1to4.Location = New System.Drawing.Point(102, 224)
        Me.txtFault9_1to4.Name = "txtFault9_1to4"
        Me.txtFault9_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault9_1to4.TabIndex = 3
        '
        'txtFault24_1to4
        '
        Me.txtFault24_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault24_1to4.Location = New System.Drawing.Point(268, 198)
        Me.txtFault24_1to4.Name = "txtFault24_1to4"
        Me.txtFault24_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault24_1to4.TabIndex = 3
        '
        'txtFault8_1to4
        '
        Me.txtFault8_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault8_1to4.Location = New System.Drawing.Point(102, 201)
        Me.txtFault8_1to4.Name = "txtFault8_1to4"
        Me.txtFault8_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault8_1to4.TabIndex = 3
        '
        'txtFault23_1to4
        '
        Me.txtFault23_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault23_1to4.Location = New System.Drawing.Point(268, 175)
        Me.txtFault23_1to4.Name = "txtFault23_1to4"
        Me.txtFault23_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault23_1to4.TabIndex = 3
        '
        'txtFault7_1to4
        '
        Me.txtFault7_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault7_1to4.Location = New System.Drawing.Point(102, 178)
        Me.txtFault7_1to4.Name = "txtFault7_1to4"
        Me.txtFault7_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault7_1to4.TabIndex = 3
        '
        'txtFault22_1to4
        '
        Me.txtFault22_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault22_1to4.Location = New System.Drawing.Point(268, 152)
        Me.txtFault22_1to4.Name = "txtFault22_1to4"
        Me.txtFault22_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault22_1to4.TabIndex = 3
        '
        'txtFault6_1to4
        '
        Me.txtFault6_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault6_1to4.Location = New System.Drawing.Point(102, 155)
        Me.txtFault6_1to4.Name = "txtFault6_1to4"
        Me.txtFault6_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault6_1to4.TabIndex = 3
        '
        'txtFault21_1to4
        '
        Me.txtFault21_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault21_1to4.Location = New System.Drawing.Point(268, 129)
        Me.txtFault21_1to4.Name = "txtFault21_1to4"
        Me.txtFault21_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault21_1to4.TabIndex = 3
        '
        'txtFault5_1to4
        '
        Me.txtFault5_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault5_1to4.Location = New System.Drawing.Point(102, 132)
        Me.txtFault5_1to4.Name = "txtFault5_1to4"
        Me.txtFault5_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault5_1to4.TabIndex = 3
        '
        'txtFault20_1to4
        '
        Me.txtFault20_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault20_1to4.Location = New System.Drawing.Point(268, 106)
        Me.txtFault20_1to4.Name = "txtFault20_1to4"
        Me.txtFault20_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault20_1to4.TabIndex = 3
        '
        'txtFault4_1to4
        '
        Me.txtFault4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault4_1to4.Location = New System.Drawing.Point(102, 109)
        Me.txtFault4_1to4.Name = "txtFault4_1to4"
        Me.txtFault4_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault4_1to4.TabIndex = 3
        '
        'txtFault19_1to4
        '
        Me.txtFault19_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault19_1to4.Location = New System.Drawing.Point(268, 83)
        Me.txtFault19_1to4.Name = "txtFault19_1to4"
        Me.txtFault19_1to4.Size = New System.Drawing.Size(53, 20)
        Me.txtFault19_1to4.TabIndex = 3
        '
        'txtFault3_1to4
        '
        Me.txtFault3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault3_1to4.Location = New System.Drawing.Point(102, 86)
        Me.txtFault3_1to4.Name = "txtFault3_1to4"
    End Sub

End Class
