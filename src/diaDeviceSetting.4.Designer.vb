Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'txtWatchdogPeriods_5
        '
        Me.txtWatchdogPeriods_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWatchdogPeriods_5.Location = New System.Drawing.Point(519, 18)
        Me.txtWatchdogPeriods_5.Name = "txtWatchdogPeriods_5"
        Me.txtWatchdogPeriods_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWatchdogPeriods_5.TabIndex = 3
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtWarning32_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning16_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning31_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning15_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning30_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning14_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning29_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning13_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning28_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning12_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning27_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning11_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning26_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning10_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning25_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning9_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning24_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning8_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning23_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning7_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning22_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning6_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning21_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning5_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning20_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning4_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning19_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning3_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning18_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning2_5)
        Me.GroupBox17.Controls.Add(Me.Label116)
        Me.GroupBox17.Controls.Add(Me.Label117)
        Me.GroupBox17.Controls.Add(Me.Label118)
        Me.GroupBox17.Controls.Add(Me.Label119)
        Me.GroupBox17.Controls.Add(Me.Label120)
        Me.GroupBox17.Controls.Add(Me.Label121)
        Me.GroupBox17.Controls.Add(Me.Label122)
        Me.GroupBox17.Controls.Add(Me.Label123)
        Me.GroupBox17.Controls.Add(Me.Label124)
        Me.GroupBox17.Controls.Add(Me.Label125)
        Me.GroupBox17.Controls.Add(Me.Label126)
        Me.GroupBox17.Controls.Add(Me.Label127)
        Me.GroupBox17.Controls.Add(Me.Label128)
        Me.GroupBox17.Controls.Add(Me.Label129)
        Me.GroupBox17.Controls.Add(Me.Label130)
        Me.GroupBox17.Controls.Add(Me.Label131)
        Me.GroupBox17.Controls.Add(Me.Label132)
        Me.GroupBox17.Controls.Add(Me.Label133)
        Me.GroupBox17.Controls.Add(Me.Label134)
        Me.GroupBox17.Controls.Add(Me.Label135)
        Me.GroupBox17.Controls.Add(Me.Label136)
        Me.GroupBox17.Controls.Add(Me.Label137)
        Me.GroupBox17.Controls.Add(Me.Label138)
        Me.GroupBox17.Controls.Add(Me.Label139)
        Me.GroupBox17.Controls.Add(Me.Label140)
        Me.GroupBox17.Controls.Add(Me.Label141)
        Me.GroupBox17.Controls.Add(Me.Label142)
        Me.GroupBox17.Controls.Add(Me.Label143)
        Me.GroupBox17.Controls.Add(Me.Label144)
        Me.GroupBox17.Controls.Add(Me.Label145)
        Me.GroupBox17.Controls.Add(Me.txtWarning17_5)
        Me.GroupBox17.Controls.Add(Me.txtWarning1_5)
        Me.GroupBox17.Controls.Add(Me.Label146)
        Me.GroupBox17.Controls.Add(Me.Label147)
        Me.GroupBox17.Controls.Add(Me.cmbWarningQty_5)
        Me.GroupBox17.Controls.Add(Me.Label148)
        Me.GroupBox17.Location = New System.Drawing.Point(385, 369)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(341, 407)
        Me.GroupBox17.TabIndex = 19
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Warning Settings"
        '
        'txtWarning32_5
        '
        Me.txtWarning32_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning32_5.Location = New System.Drawing.Point(268, 382)
        Me.txtWarning32_5.Name = "txtWarning32_5"
        Me.txtWarning32_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning32_5.TabIndex = 3
        '
        'txtWarning16_5
        '
        Me.txtWarning16_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning16_5.Location = New System.Drawing.Point(102, 385)
        Me.txtWarning16_5.Name = "txtWarning16_5"
        Me.txtWarning16_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning16_5.TabIndex = 3
        '
        'txtWarning31_5
        '
        Me.txtWarning31_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning31_5.Location = New System.Drawing.Point(268, 359)
        Me.txtWarning31_5.Name = "txtWarning31_5"
        Me.txtWarning31_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning31_5.TabIndex = 3
        '
        'txtWarning15_5
        '
        Me.txtWarning15_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning15_5.Location = New System.Drawing.Point(102, 362)
        Me.txtWarning15_5.Name = "txtWarning15_5"
        Me.txtWarning15_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning15_5.TabIndex = 3
        '
        'txtWarning30_5
        '
        Me.txtWarning30_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning30_5.Location = New System.Drawing.Point(268, 336)
        Me.txtWarning30_5.Name = "txtWarning30_5"
        Me.txtWarning30_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning30_5.TabIndex = 3
        '
        'txtWarning14_5
        '
        Me.txtWarning14_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning14_5.Location = New System.Drawing.Point(102, 339)
        Me.txtWarning14_5.Name = "txtWarning14_5"
        Me.txtWarning14_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning14_5.TabIndex = 3
        '
        'txtWarning29_5
        '
        Me.txtWarning29_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning29_5.Location = New System.Drawing.Point(268, 313)
        Me.txtWarning29_5.Name = "txtWarning29_5"
        Me.txtWarning29_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning29_5.TabIndex = 3
        '
        'txtWarning13_5
        '
        Me.txtWarning13_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning13_5.Location = New System.Drawing.Point(102, 316)
        Me.txtWarning13_5.Name = "txtWarning13_5"
        Me.txtWarning13_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning13_5.TabIndex = 3
        '
        'txtWarning28_5
        '
        Me.txtWarning28_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning28_5.Location = New System.Drawing.Point(268, 290)
        Me.txtWarning28_5.Name = "txtWarning28_5"
        Me.txtWarning28_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning28_5.TabIndex = 3
        '
        'txtWarning12_5
        '
        Me.txtWarning12_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning12_5.Location = New System.Drawing.Point(102, 293)
        Me.txtWarning12_5.Name = "txtWarning12_5"
        Me.txtWarning12_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning12_5.TabIndex = 3
        '
        'txtWarning27_5
        '
        Me.txtWarning27_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning27_5.Location = New System.Drawing.Point(268, 267)
        Me.txtWarning27_5.Name = "txtWarning27_5"
        Me.txtWarning27_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning27_5.TabIndex = 3
        '
        'txtWarning11_5
        '
        Me.txtWarning11_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning11_5.Location = New System.Drawing.Point(102, 270)
        Me.txtWarning11_5.Name = "txtWarning11_5"
        Me.txtWarning11_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning11_5.TabIndex = 3
        '
        'txtWarning26_5
        '
        Me.txtWarning26_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning26_5.Location = New System.Drawing.Point(268, 244)
        Me.txtWarning26_5.Name = "txtWarning26_5"
        Me.txtWarning26_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning26_5.TabIndex = 3
        '
        'txtWarning10_5
        '
        Me.txtWarning10_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning10_5.Location = New System.Drawing.Point(102, 247)
        Me.txtWarning10_5.Name = "txtWarning10_5"
        Me.txtWarning10_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning10_5.TabIndex = 3
        '
        'txtWarning25_5
        '
        Me.txtWarning25_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning25_5.Location = New System.Drawing.Point(268, 221)
        Me.txtWarning25_5.Name = "txtWarning25_5"
        Me.txtWarning25_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning25_5.TabIndex = 3
        '
        'txtWarning9_5
        '
        Me.txtWarning9_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning9_5.Location = New System.Drawing.Point(102, 224)
        Me.txtWarning9_5.Name = "txtWarning9_5"
        Me.txtWarning9_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning9_5.TabIndex = 3
        '
        'txtWarning24_5
        '
        Me.txtWarning24_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning24_5.Location = New System.Drawing.Point(268, 198)
        Me.txtWarning24_5.Name = "txtWarning24_5"
        Me.txtWarning24_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning24_5.TabIndex = 3
        '
        'txtWarning8_5
        '
        Me.txtWarning8_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning8_5.Location = New System.Drawing.Point(102, 201)
        Me.txtWarning8_5.Name = "txtWarning8_5"
        Me.txtWarning8_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning8_5.TabIndex = 3
        '
        'txtWarning23_5
        '
        Me.txtWarning23_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning23_5.Location = New System.Drawing.Point(268, 175)
        Me.txtWarning23_5.Name = "txtWarning23_5"
        Me.txtWarning23_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning23_5.TabIndex = 3
        '
        'txtWarning7_5
        '
        Me.txtWarning7_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning7_5.Location = New System.Drawing.Point(102, 178)
        Me.txtWarning7_5.Name = "txtWarning7_5"
        Me.txtWarning7_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning7_5.TabIndex = 3
        '
        'txtWarning22_5
        '
        Me.txtWarning22_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning22_5.Location = New System.Drawing.Point(268, 152)
        Me.txtWarning22_5.Name = "txtWarning22_5"
        Me.txtWarning22_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning22_5.TabIndex = 3
        '
        'txtWarning6_5
        '
        Me.txtWarning6_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning6_5.Location = New System.Drawing.Point(102, 155)
        Me.txtWarning6_5.Name = "txtWarning6_5"
        Me.txtWarning6_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning6_5.TabIndex = 3
        '
        'txtWarning21_5
        '
        Me.txtWarning21_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning21_5.Location = New System.Drawing.Point(268, 129)
        Me.txtWarning21_5.Name = "txtWarning21_5"
        Me.txtWarning21_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning21_5.TabIndex = 3
        '
        'txtWarning5_5
        '
        Me.txtWarning5_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning5_5.Location = New System.Drawing.Point(102, 132)
        Me.txtWarning5_5.Name = "txtWarning5_5"
        Me.txtWarning5_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning5_5.TabIndex = 3
        '
        'txtWarning20_5
        '
        Me.txtWarning20_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning20_5.Location = New System.Drawing.Point(268, 106)
        Me.txtWarning20_5.Name = "txtWarning20_5"
        Me.txtWarning20_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning20_5.TabIndex = 3
        '
        'txtWarning4_5
        '
        Me.txtWarning4_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning4_5.Location = New System.Drawing.Point(102, 109)
        Me.txtWarning4_5.Name = "txtWarning4_5"
        Me.txtWarning4_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning4_5.TabIndex = 3
        '
        'txtWarning19_5
        '
        Me.txtWarning19_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning19_5.Location = New System.Drawing.Point(268, 83)
        Me.txtWarning19_5.Name = "txtWarning19_5"
        Me.txtWarning19_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning19_5.TabIndex = 3
        '
        'txtWarning3_5
        '
        Me.txtWarning3_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning3_5.Location = New System.Drawing.Point(102, 86)
        Me.txtWarning3_5.Name = "txtWarning3_5"
        Me.txtWarning3_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning3_5.TabIndex = 3
        '
        'txtWarning18_5
        '
        Me.txtWarning18_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning18_5.Location = New System.Drawing.Point(268, 60)
        Me.txtWarning18_5.Name = "txtWarning18_5"
        Me.txtWarning18_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning18_5.TabIndex = 3
        '
        'txtWarning2_5
        '
        Me.txtWarning2_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning2_5.Location = New System.Drawing.Point(102, 63)
        Me.txtWarning2_5.Name = "txtWarning2_5"
        Me.txtWarning2_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning2_5.TabIndex = 3
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(165, 385)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(105, 13)
        Me.Label116.TabIndex = 2
        Me.Label116.Text = "32th Warning Name:"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(-1, 388)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(105, 13)
        Me.Label117.TabIndex = 2
        Me.Label117.Text = "16th Warning Name:"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(165, 362)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(105, 13)
        Me.Label118.TabIndex = 2
        Me.Label118.Text = "31th Warning Name:"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(-1, 365)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(105, 13)
        Me.Label119.TabIndex = 2
        Me.Label119.Text = "15th Warning Name:"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(165, 339)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(105, 13)
        Me.Label120.TabIndex = 2
        Me.Label120.Text = "30th Warning Name:"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(-1, 342)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(105, 13)
        Me.Label121.TabIndex = 2
        Me.Label121.Text = "14th Warning Name:"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(165, 316)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(105, 13)
        Me.Label122.TabIndex = 2
        Me.Label122.Text = "29th Warning Name:"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(-1, 319)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(105, 13)
        Me.Label123.TabIndex = 2
        Me.Label123.Text = "13th Warning Name:"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(165, 293)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(105, 13)
        Me.Label124.TabIndex = 2
        Me.Label124.Text = "28th Warning Name:"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(-1, 296)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(105, 13)
        Me.Label125.TabIndex = 2
        Me.Label125.Text = "12th Warning Name:"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(165, 270)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(105, 13)
        Me.Label126.TabIndex = 2
        Me.Label126.Text = "27th Warning Name:"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(-1, 273)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(105, 13)
        Me.Label127.TabIndex = 2
        Me.Label127.Text = "11th Warning Name:"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(165, 247)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(105, 13)
        Me.Label128.TabIndex = 2
        Me.Label128.Text = "26th Warning Name:"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(-1, 250)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(105, 13)
        Me.Label129.TabIndex = 2
        Me.Label129.Text = "10th Warning Name:"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(165, 224)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(105, 13)
        Me.Label130.TabIndex = 2
        Me.Label130.Text = "25th Warning Name:"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(5, 227)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(99, 13)
        Me.Label131.TabIndex = 2
        Me.Label131.Text = "9th Warning Name:"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(165, 201)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(105, 13)
        Me.Label132.TabIndex = 2
        Me.Label132.Text = "24th Warning Name:"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(5, 204)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(99, 13)
        Me.Label133.TabIndex = 2
        Me.Label133.Text = "8th Warning Name:"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(165, 178)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(105, 13)
        Me.Label134.TabIndex = 2
        Me.Label134.Text = "23th Warning Name:"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(5, 181)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(99, 13)
        Me.Label135.TabIndex = 2
        Me.Label135.Text = "7th Warning Name:"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(165, 155)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(105, 13)
        Me.Label136.TabIndex = 2
        Me.Label136.Text = "22th Warning Name:"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(5, 158)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(99, 13)
        Me.Label137.TabIndex = 2
        Me.Label137.Text = "6th Warning Name:"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(165, 132)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(105, 13)
        Me.Label138.TabIndex = 2
        Me.Label138.Text = "21th Warning Name:"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(5, 135)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(99, 13)
        Me.Label139.TabIndex = 2
        Me.Label139.Text = "5th Warning Name:"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(165, 109)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(105, 13)
        Me.Label140.TabIndex = 2
        Me.Label140.Text = "20th Warning Name:"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(5, 112)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(99, 13)
        Me.Label141.TabIndex = 2
        Me.Label141.Text = "4th Warning Name:"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(165, 86)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(105, 13)
        Me.Label142.TabIndex = 2
        Me.Label142.Text = "19th Warning Name:"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(5, 89)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(99, 13)
        Me.Label143.TabIndex = 2
        Me.Label143.Text = "3rd Warning Name:"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(165, 63)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(105, 13)
        Me.Label144.TabIndex = 2
        Me.Label144.Text = "18th Warning Name:"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(2, 66)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(102, 13)
        Me.Label145.TabIndex = 2
        Me.Label145.Text = "2nd Warning Name:"
        '
        'txtWarning17_5
        '
        Me.txtWarning17_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning17_5.Location = New System.Drawing.Point(268, 37)
        Me.txtWarning17_5.Name = "txtWarning17_5"
        Me.txtWarning17_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning17_5.TabIndex = 3
        '
        'txtWarning1_5
        '
        Me.txtWarning1_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning1_5.Location = New System.Drawing.Point(102, 40)
        Me.txtWarning1_5.Name = "txtWarning1_5"
        Me.txtWarning1_5.Size = New System.Drawing.Size(53, 20)
        Me.txtWarning1_5.TabIndex = 3
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(165, 40)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(105, 13)
        Me.Label146.TabIndex = 2
        Me.Label146.Text = "17th Warning Name:"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(6, 43)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(98, 13)
        Me.Label147.TabIndex = 2
        Me.Label147.Text = "1st Warning Name:"
        '
        'cmbWarningQty_5
        '
        Me.cmbWarningQty_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWarningQty_5.FormattingEnabled = True
        Me.cmbWarningQty_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbWarningQty_5.Location = New System.Drawing.Point(169, 13)
        Me.cmbWarningQty_5.Name = "cmbWarningQty_5"
        Me.cmbWarningQty_5.Size = New System.Drawing.Size(51, 21)
        Me.cmbWarningQty_5.TabIndex = 1
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(17, 16)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(152, 13)
        Me.Label148.TabIndex = 0
        Me.Label148.Text = "Supported Warning Quantities:"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtFault32_5)
        Me.GroupBox18.Controls.Add(Me.txtFault16_5)
        Me.GroupBox18.Controls.Add(Me.txtFault31_5)
        Me.GroupBox18.Controls.Add(Me.txtFault15_5)
        Me.GroupBox18.Controls.Add(Me.txtFault30_5)
        Me.GroupBox18.Controls.Add(Me.txtFault14_5)
        Me.GroupBox18.Controls.Add(Me.txtFault29_5)
        Me.GroupBox18.Controls.Add(Me.txtFault13_5)
        Me.GroupBox18.Controls.Add(Me.txtFault28_5)
        Me.GroupBox18.Controls.Add(Me.txtFault12_5)
        Me.GroupBox18.Controls.Add(Me.txtFault27_5)
        Me.GroupBox18.Controls.Add(Me.txtFault11_5)
        Me.GroupBox18.Controls.Add(Me.txtFault26_5)
        Me.GroupBox18.Controls.Add(Me.txtFault10_5)
        Me.GroupBox18.Controls.Add(Me.txtFault25_5)
        Me.GroupBox18.Controls.Add(Me.txtFault9_5)
        Me.GroupBox18.Controls.Add(Me.txtFault24_5)
        Me.GroupBox18.Controls.Add(Me.txtFault8_5)
        Me.GroupBox18.Controls.Add(Me.txtFault23_5)
        Me.GroupBox18.Controls.Add(Me.txtFault7_5)
        Me.GroupBox18.Controls.Add(Me.txtFault22_5)
        Me.GroupBox18.Controls.Add(Me.txtFault6_5)
        Me.GroupBox18.Controls.Add(Me.txtFault21_5)
        Me.GroupBox18.Controls.Add(Me.txtFault5_5)
        Me.GroupBox18.Controls.Add(Me.txtFault20_5)
        Me.GroupBox18.Controls.Add(Me.txtFault4_5)
        Me.GroupBox18.Controls.Add(Me.txtFault19_5)
        Me.GroupBox18.Controls.Add(Me.txtFault3_5)
        Me.GroupBox18.Controls.Add(Me.txtFault18_5)
        Me.GroupBox18.Controls.Add(Me.txtFault2_5)
        Me.GroupBox18.Controls.Add(Me.Label149)
        Me.GroupBox18.Controls.Add(Me.Label150)
        Me.GroupBox18.Controls.Add(Me.Label151)
        Me.GroupBox18.Controls.Add(Me.Label152)
        Me.GroupBox18.Controls.Add(Me.Label153)
        Me.GroupBox18.Controls.Add(Me.Label154)
        Me.GroupBox18.Controls.Add(Me.Label155)
        Me.GroupBox18.Controls.Add(Me.Label156)
        Me.GroupBox18.Controls.Add(Me.Label157)
        Me.GroupBox18.Controls.Add(Me.Label158)
        Me.GroupBox18.Controls.Add(Me.Label159)
        Me.GroupBox18.Controls.Add(Me.Label160)
        Me.GroupBox18.Controls.Add(Me.Label161)
        Me.GroupBox18.Controls.Add(Me.Label162)
        Me.GroupBox18.Controls.Add(Me.Label163)
        Me.GroupBox18.Controls.Add(Me.Label164)
        Me.GroupBox18.Controls.Add(Me.Label165)
        Me.GroupBox18.Controls.Add(Me.Label166)
        Me.GroupBox18.Controls.Add(Me.Label167)
        Me.GroupBox18.Controls.Add(Me.Label168)
        Me.GroupBox18.Controls.Add(Me.Label169)
        Me.GroupBox18.Controls.Add(Me.Label170)
        Me.GroupBox18.Controls.Add(Me.Label171)
        Me.GroupBox18.Controls.Add(Me.Label172)
        Me.GroupBox18.Controls.Add(Me.Label173)
        Me.GroupBox18.Controls.Add(Me.Label174)
        Me.GroupBox18.Controls.Add(Me.Label175)
        Me.GroupBox18.Controls.Add(Me.Label176)
        Me.GroupBox18.Controls.Add(Me.Label177)
        Me.GroupBox18.Controls.Add(Me.Label178)
        Me.GroupBox18.Controls.Add(Me.txtFault17_5)
        Me.GroupBox18.Controls.Add(Me.txtFault1_5)
        Me.GroupBox18.Controls.Add(Me.Label179)
        Me.GroupBox18.Controls.Add(Me.Label180)
        Me.GroupBox18.Controls.Add(Me.cmbFaultQty_5)
        Me.GroupBox18.Controls.Add(Me.Label181)
        Me.GroupBox18.Location = New System.Drawing.Point(21, 369)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(341, 407)
        Me.GroupBox18.TabIndex = 18
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Fault Settings"
        '
        'txtFault32_5
        '
        Me.txtFault32_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault32_5.Location = New System.Drawing.Point(268, 382)
        Me.txtFault32_5.Name = "txtFault32_5"
        Me.txtFault32_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault32_5.TabIndex = 3
        '
        'txtFault16_5
        '
        Me.txtFault16_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault16_5.Location = New System.Drawing.Point(102, 385)
        Me.txtFault16_5.Name = "txtFault16_5"
        Me.txtFault16_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault16_5.TabIndex = 3
        '
        'txtFault31_5
        '
        Me.txtFault31_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault31_5.Location = New System.Drawing.Point(268, 359)
        Me.txtFault31_5.Name = "txtFault31_5"
        Me.txtFault31_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault31_5.TabIndex = 3
        '
        'txtFault15_5
        '
        Me.txtFault15_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault15_5.Location = New System.Drawing.Point(102, 362)
        Me.txtFault15_5.Name = "txtFault15_5"
        Me.txtFault15_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault15_5.TabIndex = 3
        '
        'txtFault30_5
        '
        Me.txtFault30_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault30_5.Location = New System.Drawing.Point(268, 336)
        Me.txtFault30_5.Name = "txtFault30_5"
        Me.txtFault30_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault30_5.TabIndex = 3
        '
        'txtFault14_5
        '
        Me.txtFault14_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault14_5.Location = New System.Drawing.Point(102, 339)
        Me.txtFault14_5.Name = "txtFault14_5"
        Me.txtFault14_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault14_5.TabIndex = 3
        '
        'txtFault29_5
        '
        Me.txtFault29_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault29_5.Location = New System.Drawing.Point(268, 313)
        Me.txtFault29_5.Name = "txtFault29_5"
        Me.txtFault29_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault29_5.TabIndex = 3
        '
        'txtFault13_5
        '
        Me.txtFault13_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault13_5.Location = New System.Drawing.Point(102, 316)
        Me.txtFault13_5.Name = "txtFault13_5"
        Me.txtFault13_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault13_5.TabIndex = 3
        '
        'txtFault28_5
        '
        Me.txtFault28_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault28_5.Location = New System.Drawing.Point(268, 290)
        Me.txtFault28_5.Name = "txtFault28_5"
        Me.txtFault28_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault28_5.TabIndex = 3
        '
        'txtFault12_5
        '
        Me.txtFault12_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault12_5.Location = New System.Drawing.Point(102, 293)
        Me.txtFault12_5.Name = "txtFault12_5"
        Me.txtFault12_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault12_5.TabIndex = 3
        '
        'txtFault27_5
        '
        Me.txtFault27_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault27_5.Location = New System.Drawing.Point(268, 267)
        Me.txtFault27_5.Name = "txtFault27_5"
        Me.txtFault27_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault27_5.TabIndex = 3
        '
        'txtFault11_5
        '
        Me.txtFault11_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault11_5.Location = New System.Drawing.Point(102, 270)
        Me.txtFault11_5.Name = "txtFault11_5"
        Me.txtFault11_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault11_5.TabIndex = 3
        '
        'txtFault26_5
        '
        Me.txtFault26_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault26_5.Location = New System.Drawing.Point(268, 244)
        Me.txtFault26_5.Name = "txtFault26_5"
        Me.txtFault26_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault26_5.TabIndex = 3
        '
        'txtFault10_5
        '
        Me.txtFault10_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault10_5.Location = New System.Drawing.Point(102, 247)
        Me.txtFault10_5.Name = "txtFault10_5"
        Me.txtFault10_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault10_5.TabIndex = 3
        '
        'txtFault25_5
        '
        Me.txtFault25_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault25_5.Location = New System.Drawing.Point(268, 221)
        Me.txtFault25_5.Name = "txtFault25_5"
        Me.txtFault25_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault25_5.TabIndex = 3
        '
        'txtFault9_5
        '
        Me.txtFault9_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault9_5.Location = New System.Drawing.Point(102, 224)
        Me.txtFault9_5.Name = "txtFault9_5"
        Me.txtFault9_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault9_5.TabIndex = 3
        '
        'txtFault24_5
        '
        Me.txtFault24_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault24_5.Location = New System.Drawing.Point(268, 198)
        Me.txtFault24_5.Name = "txtFault24_5"
        Me.txtFault24_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault24_5.TabIndex = 3
        '
        'txtFault8_5
        '
        Me.txtFault8_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault8_5.Location = New System.Drawing.Point(102, 201)
        Me.txtFault8_5.Name = "txtFault8_5"
        Me.txtFault8_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault8_5.TabIndex = 3
        '
        'txtFault23_5
        '
        Me.txtFault23_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault23_5.Location = New System.Drawing.Point(268, 175)
        Me.txtFault23_5.Name = "txtFault23_5"
        Me.txtFault23_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault23_5.TabIndex = 3
        '
        'txtFault7_5
        '
        Me.txtFault7_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault7_5.Location = New System.Drawing.Point(102, 178)
        Me.txtFault7_5.Name = "txtFault7_5"
        Me.txtFault7_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault7_5.TabIndex = 3
        '
        'txtFault22_5
        '
        Me.txtFault22_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault22_5.Location = New System.Drawing.Point(268, 152)
        Me.txtFault22_5.Name = "txtFault22_5"
        Me.txtFault22_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault22_5.TabIndex = 3
        '
        'txtFault6_5
        '
        Me.txtFault6_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault6_5.Location = New System.Drawing.Point(102, 155)
        Me.txtFault6_5.Name = "txtFault6_5"
        Me.txtFault6_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault6_5.TabIndex = 3
        '
        'txtFault21_5
        '
        Me.txtFault21_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault21_5.Location = New System.Drawing.Point(268, 129)
        Me.txtFault21_5.Name = "txtFault21_5"
        Me.txtFault21_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault21_5.TabIndex = 3
        '
        'txtFault5_5
        '
        Me.txtFault5_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault5_5.Location = New System.Drawing.Point(102, 132)
        Me.txtFault5_5.Name = "txtFault5_5"
        Me.txtFault5_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault5_5.TabIndex = 3
        '
        'txtFault20_5
        '
        Me.txtFault20_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault20_5.Location = New System.Drawing.Point(268, 106)
        Me.txtFault20_5.Name = "txtFault20_5"
        Me.txtFault20_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault20_5.TabIndex = 3
        '
        'txtFault4_5
        '
        Me.txtFault4_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault4_5.Location = New System.Drawing.Point(102, 109)
        Me.txtFault4_5.Name = "txtFault4_5"
        Me.txtFault4_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault4_5.TabIndex = 3
        '
        'txtFault19_5
        '
        Me.txtFault19_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault19_5.Location = New System.Drawing.Point(268, 83)
        Me.txtFault19_5.Name = "txtFault19_5"
        Me.txtFault19_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault19_5.TabIndex = 3
        '
        'txtFault3_5
        '
        Me.txtFault3_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault3_5.Location = New System.Drawing.Point(102, 86)
        Me.txtFault3_5.Name = "txtFault3_5"
        Me.txtFault3_5.Size = New System.Drawing.Size(53, 20)
        Me.txtFault3_5.TabIndex = 3
        '
        'txtFault18_5
        '
        Me.txtFault18_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault18_5.Location = New System.Drawing.Point(268, 60)
        Me.txtFault18_5.Name = "txtFault18_5"
        Me.txtFault18_5.Size = New System.Drawing.Size(53, 20)
    End Sub
End Class
