<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarning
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
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDevice1 = New System.Windows.Forms.TabPage()
        Me.grpDevice1Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice1Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice2 = New System.Windows.Forms.TabPage()
        Me.grpDevice2Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice2Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice3 = New System.Windows.Forms.TabPage()
        Me.grpDevice3Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice3Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice4 = New System.Windows.Forms.TabPage()
        Me.grpDevice4Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice4Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice5 = New System.Windows.Forms.TabPage()
        Me.grpDevice5Warning = New System.Windows.Forms.GroupBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabControl1.SuspendLayout()
        Me.tabDevice1.SuspendLayout()
        Me.tabDevice2.SuspendLayout()
        Me.tabDevice3.SuspendLayout()
        Me.tabDevice4.SuspendLayout()
        Me.tabDevice5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabDevice1)
        Me.tabControl1.Controls.Add(Me.tabDevice2)
        Me.tabControl1.Controls.Add(Me.tabDevice3)
        Me.tabControl1.Controls.Add(Me.tabDevice4)
        Me.tabControl1.Controls.Add(Me.tabDevice5)
        Me.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl1.Location = New System.Drawing.Point(0, 0)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(590, 253)
        Me.tabControl1.TabIndex = 1
        '
        'tabDevice1
        '
        Me.tabDevice1.Controls.Add(Me.grpDevice1Discrete)
        Me.tabDevice1.Controls.Add(Me.grpDevice1Warning)
        Me.tabDevice1.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1.Name = "tabDevice1"
        Me.tabDevice1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice1.Size = New System.Drawing.Size(582, 227)
        Me.tabDevice1.TabIndex = 0
        Me.tabDevice1.Tag = "1"
        Me.tabDevice1.Text = "Device 1"
        Me.tabDevice1.UseVisualStyleBackColor = True
        '
        'grpDevice1Discrete
        '
        Me.grpDevice1Discrete.Location = New System.Drawing.Point(6, 229)
        Me.grpDevice1Discrete.Name = "grpDevice1Discrete"
        Me.grpDevice1Discrete.Size = New System.Drawing.Size(570, 52)
        Me.grpDevice1Discrete.TabIndex = 1
        Me.grpDevice1Discrete.TabStop = False
        Me.grpDevice1Discrete.Text = "Discrete Inputs"
        '
        'grpDevice1Warning
        '
        Me.grpDevice1Warning.Location = New System.Drawing.Point(6, 3)
        Me.grpDevice1Warning.Name = "grpDevice1Warning"
        Me.grpDevice1Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice1Warning.TabIndex = 0
        Me.grpDevice1Warning.TabStop = False
        Me.grpDevice1Warning.Text = "Warning Inputs"
        '
        'tabDevice2
        '
        Me.tabDevice2.Controls.Add(Me.grpDevice2Discrete)
        Me.tabDevice2.Controls.Add(Me.grpDevice2Warning)
        Me.tabDevice2.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2.Name = "tabDevice2"
        Me.tabDevice2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice2.Size = New System.Drawing.Size(582, 227)
        Me.tabDevice2.TabIndex = 1
        Me.tabDevice2.Tag = "2"
        Me.tabDevice2.Text = "Device 2"
        Me.tabDevice2.UseVisualStyleBackColor = True
        '
        'grpDevice2Discrete
        '
        Me.grpDevice2Discrete.Location = New System.Drawing.Point(6, 230)
        Me.grpDevice2Discrete.Name = "grpDevice2Discrete"
        Me.grpDevice2Discrete.Size = New System.Drawing.Size(570, 52)
        Me.grpDevice2Discrete.TabIndex = 3
        Me.grpDevice2Discrete.TabStop = False
        Me.grpDevice2Discrete.Text = "Discrete Inputs"
        '
        'grpDevice2Warning
        '
        Me.grpDevice2Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice2Warning.Name = "grpDevice2Warning"
        Me.grpDevice2Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice2Warning.TabIndex = 2
        Me.grpDevice2Warning.TabStop = False
        Me.grpDevice2Warning.Text = "Warning Inputs"
        '
        'tabDevice3
        '
        Me.tabDevice3.Controls.Add(Me.grpDevice3Discrete)
        Me.tabDevice3.Controls.Add(Me.grpDevice3Warning)
        Me.tabDevice3.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3.Name = "tabDevice3"
        Me.tabDevice3.Size = New System.Drawing.Size(582, 227)
        Me.tabDevice3.TabIndex = 2
        Me.tabDevice3.Tag = "3"
        Me.tabDevice3.Text = "Device 3"
        Me.tabDevice3.UseVisualStyleBackColor = True
        '
        'grpDevice3Discrete
        '
        Me.grpDevice3Discrete.Location = New System.Drawing.Point(6, 230)
        Me.grpDevice3Discrete.Name = "grpDevice3Discrete"
        Me.grpDevice3Discrete.Size = New System.Drawing.Size(570, 52)
        Me.grpDevice3Discrete.TabIndex = 3
        Me.grpDevice3Discrete.TabStop = False
        Me.grpDevice3Discrete.Text = "Discrete Inputs"
        '
        'grpDevice3Warning
        '
        Me.grpDevice3Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice3Warning.Name = "grpDevice3Warning"
        Me.grpDevice3Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice3Warning.TabIndex = 2
        Me.grpDevice3Warning.TabStop = False
        Me.grpDevice3Warning.Text = "Warning Inputs"
        '
        'tabDevice4
        '
        Me.tabDevice4.Controls.Add(Me.grpDevice4Discrete)
        Me.tabDevice4.Controls.Add(Me.grpDevice4Warning)
        Me.tabDevice4.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4.Name = "tabDevice4"
        Me.tabDevice4.Size = New System.Drawing.Size(582, 227)
        Me.tabDevice4.TabIndex = 3
        Me.tabDevice4.Tag = "4"
        Me.tabDevice4.Text = "Device 4"
        Me.tabDevice4.UseVisualStyleBackColor = True
        '
        'grpDevice4Discrete
        '
        Me.grpDevice4Discrete.Location = New System.Drawing.Point(6, 230)
        Me.grpDevice4Discrete.Name = "grpDevice4Discrete"
        Me.grpDevice4Discrete.Size = New System.Drawing.Size(570, 52)
        Me.grpDevice4Discrete.TabIndex = 3
        Me.grpDevice4Discrete.TabStop = False
        Me.grpDevice4Discrete.Text = "Discrete Inputs"
        '
        'grpDevice4Warning
        '
        Me.grpDevice4Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice4Warning.Name = "grpDevice4Warning"
        Me.grpDevice4Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice4Warning.TabIndex = 2
        Me.grpDevice4Warning.TabStop = False
        Me.grpDevice4Warning.Text = "Warning Inputs"
        '
        'tabDevice5
        '
        Me.tabDevice5.Controls.Add(Me.grpDevice5Warning)
        Me.tabDevice5.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice5.Name = "tabDevice5"
        Me.tabDevice5.Size = New System.Drawing.Size(582, 227)
        Me.tabDevice5.TabIndex = 4
        Me.tabDevice5.Tag = "5"
        Me.tabDevice5.Text = "Device 5"
        Me.tabDevice5.UseVisualStyleBackColor = True
        '
        'grpDevice5Warning
        '
        Me.grpDevice5Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice5Warning.Name = "grpDevice5Warning"
        Me.grpDevice5Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice5Warning.TabIndex = 2
        Me.grpDevice5Warning.TabStop = False
        Me.grpDevice5Warning.Text = "Warning Inputs"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'frmWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 253)
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmWarning"
        Me.Text = "Warning Inputs"
        Me.tabControl1.ResumeLayout(False)
        Me.tabDevice1.ResumeLayout(False)
        Me.tabDevice2.ResumeLayout(False)
        Me.tabDevice3.ResumeLayout(False)
        Me.tabDevice4.ResumeLayout(False)
        Me.tabDevice5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDevice1 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice1Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice1Warning As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice2 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice2Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice2Warning As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice3 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice3Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice3Warning As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice4 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice4Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice4Warning As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice5 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice5Warning As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
