Partial Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbComPort = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbDeviceQty = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtDInput4_1to4 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtDInput3_1to4 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtDInput2_1to4 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtDInput1_1to4 = New System.Windows.Forms.TextBox()
        Me.cmbDigitalInputQty_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.rdoWatchdogType2_1to4 = New System.Windows.Forms.RadioButton()
        Me.rdoWatchdogType1_1to4 = New System.Windows.Forms.RadioButton()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.rdoWatchdogType0_1to4 = New System.Windows.Forms.RadioButton()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.chkWatchdogInWriteReg_1to4 = New System.Windows.Forms.CheckBox()
        Me.chkWatchdogEnable_1to4 = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtWatchdogAddr_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWatchdogPreset_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWatchdogPeriods_1to4 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtWarning32_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning16_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning31_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning15_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning30_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning14_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning29_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning13_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning28_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning12_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning27_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning11_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning26_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning10_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning25_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning24_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning23_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning22_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning21_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning20_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning19_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning18_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning2_1to4 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtWarning17_1to4 = New System.Windows.Forms.TextBox()
        Me.txtWarning1_1to4 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.cmbWarningQty_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtFault32_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault16_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault31_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault15_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault30_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault14_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault29_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault13_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault28_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault12_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault27_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault11_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault26_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault10_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault25_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault24_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault23_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault22_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault21_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault20_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault19_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault18_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault2_1to4 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFault17_1to4 = New System.Windows.Forms.TextBox()
        Me.txtFault1_1to4 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbFaultQty_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCoilEnd1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart10_1to4 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd10_1to4 = New System.Windows.Forms.TextBox()
        Me.cmbQTYCoilReg_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDiscreteEnd1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart10_1to4 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd10_1to4 = New System.Windows.Forms.TextBox()
        Me.cmbQTYDiscreteReg_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtHoldingEnd1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart10_1to4 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd10_1to4 = New System.Windows.Forms.TextBox()
        Me.cmbQTYHoldingReg_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtInputEnd1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart1_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd2_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd3_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd4_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd5_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd6_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd7_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd8_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd9_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputStart10_1to4 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd10_1to4 = New System.Windows.Forms.TextBox()
        Me.cmbQTYInputReg_1to4 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtModbusID4 = New System.Windows.Forms.TextBox()
        Me.txtModbusID3 = New System.Windows.Forms.TextBox()
        Me.txtModbusID2 = New System.Windows.Forms.TextBox()
        Me.txtModbusID1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkUseHoldingReplaceInput_1to4 = New System.Windows.Forms.CheckBox()
        Me.grpDevice5Settings = New System.Windows.Forms.GroupBox()
        Me.grpDigitalInput = New System.Windows.Forms.GroupBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.txtDInput4_5 = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.txtDInput3_5 = New System.Windows.Forms.TextBox()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.txtDInput2_5 = New System.Windows.Forms.TextBox()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.txtDInput1_5 = New System.Windows.Forms.TextBox()
        Me.cmbDigitalInputQty_5 = New System.Windows.Forms.ComboBox()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.grpcommand2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnReadDeviceConfig2 = New System.Windows.Forms.Button()
        Me.btnProgramDeviceSettings2 = New System.Windows.Forms.Button()
        Me.btnCancel2 = New System.Windows.Forms.Button()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.rdoWatchdogType2_5 = New System.Windows.Forms.RadioButton()
        Me.rdoWatchdogType1_5 = New System.Windows.Forms.RadioButton()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.rdoWatchdogType0_5 = New System.Windows.Forms.RadioButton()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.chkWatchdogInWriteReg_5 = New System.Windows.Forms.CheckBox()
        Me.chkWatchdogEnable_5 = New System.Windows.Forms.CheckBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.txtWatchdogAddr_5 = New System.Windows.Forms.TextBox()
        Me.txtWatchdogPreset_5 = New System.Windows.Forms.TextBox()
        Me.txtWatchdogPeriods_5 = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtWarning32_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning16_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning31_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning15_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning30_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning14_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning29_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning13_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning28_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning12_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning27_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning11_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning26_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning10_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning25_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning9_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning24_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning8_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning23_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning7_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning22_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning6_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning21_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning5_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning20_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning4_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning19_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning3_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning18_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning2_5 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.txtWarning17_5 = New System.Windows.Forms.TextBox()
        Me.txtWarning1_5 = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.cmbWarningQty_5 = New System.Windows.Forms.ComboBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.txtFault32_5 = New System.Windows.Forms.TextBox()
        Me.txtFault16_5 = New System.Windows.Forms.TextBox()
        Me.txtFault31_5 = New System.Windows.Forms.TextBox()
        Me.txtFault15_5 = New System.Windows.Forms.TextBox()
        Me.txtFault30_5 = New System.Windows.Forms.TextBox()
        Me.txtFault14_5 = New System.Windows.Forms.TextBox()
        Me.txtFault29_5 = New System.Windows.Forms.TextBox()
        Me.txtFault13_5 = New System.Windows.Forms.TextBox()
        Me.txtFault28_5 = New System.Windows.Forms.TextBox()
        Me.txtFault12_5 = New System.Windows.Forms.TextBox()
        Me.txtFault27_5 = New System.Windows.Forms.TextBox()
        Me.txtFault11_5 = New System.Windows.Forms.TextBox()
        Me.txtFault26_5 = New System.Windows.Forms.TextBox()
        Me.txtFault10_5 = New System.Windows.Forms.TextBox()
        Me.txtFault25_5 = New System.Windows.Forms.TextBox()
        Me.txtFault9_5 = New System.Windows.Forms.TextBox()
        Me.txtFault24_5 = New System.Windows.Forms.TextBox()
        Me.txtFault8_5 = New System.Windows.Forms.TextBox()
        Me.txtFault23_5 = New System.Windows.Forms.TextBox()
        Me.txtFault7_5 = New System.Windows.Forms.TextBox()
        Me.txtFault22_5 = New System.Windows.Forms.TextBox()
        Me.txtFault6_5 = New System.Windows.Forms.TextBox()
        Me.txtFault21_5 = New System.Windows.Forms.TextBox()
        Me.txtFault5_5 = New System.Windows.Forms.TextBox()
        Me.txtFault20_5 = New System.Windows.Forms.TextBox()
        Me.txtFault4_5 = New System.Windows.Forms.TextBox()
        Me.txtFault19_5 = New System.Windows.Forms.TextBox()
        Me.txtFault3_5 = New System.Windows.Forms.TextBox()
        Me.txtFault18_5 = New System.Windows.Forms.TextBox()
        Me.txtFault2_5 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtFault17_5 = New System.Windows.Forms.TextBox()
        Me.txtFault1_5 = New System.Windows.Forms.TextBox()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.cmbFaultQty_5 = New System.Windows.Forms.ComboBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtCoilEnd1_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart1_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart2_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd2_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart3_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd3_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart4_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd4_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart5_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd5_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart6_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd6_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart7_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd7_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart8_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd8_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart9_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd9_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilStart10_5 = New System.Windows.Forms.TextBox()
        Me.txtCoilEnd10_5 = New System.Windows.Forms.TextBox()
        Me.cmbQTYCoilReg_5 = New System.Windows.Forms.ComboBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtDiscreteEnd1_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart1_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart2_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd2_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart3_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd3_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart4_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd4_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart5_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd5_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart6_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd6_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart7_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd7_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart8_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd8_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart9_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd9_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteStart10_5 = New System.Windows.Forms.TextBox()
        Me.txtDiscreteEnd10_5 = New System.Windows.Forms.TextBox()
        Me.cmbQTYDiscreteReg_5 = New System.Windows.Forms.ComboBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.txtHoldingEnd1_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart1_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart2_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd2_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart3_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd3_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart4_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd4_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart5_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd5_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart6_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd6_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart7_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd7_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart8_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd8_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart9_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd9_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingStart10_5 = New System.Windows.Forms.TextBox()
        Me.txtHoldingEnd10_5 = New System.Windows.Forms.TextBox()
        Me.cmbQTYHoldingReg_5 = New System.Windows.Forms.ComboBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtInputEnd1_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart1_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart2_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd2_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart3_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd3_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart4_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd4_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart5_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd5_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart6_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd6_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart7_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd7_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart8_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd8_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart9_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd9_5 = New System.Windows.Forms.TextBox()
        Me.txtInputStart10_5 = New System.Windows.Forms.TextBox()
        Me.txtInputEnd10_5 = New System.Windows.Forms.TextBox()
        Me.cmbQTYInputReg_5 = New System.Windows.Forms.ComboBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtModbusID5 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.chkUseHoldingReplaceInput_5 = New System.Windows.Forms.CheckBox()
        Me.grpcommand1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnReadDeviceConfig1 = New System.Windows.Forms.Button()
        Me.OK_Button1 = New System.Windows.Forms.Button()
        Me.btnCancel1 = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.grpDevice5Settings.SuspendLayout()
        Me.grpDigitalInput.SuspendLayout()
        Me.grpcommand2.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.grpcommand1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbComPort)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 46)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PC Communication for Device Settings and Monitor"
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.Location = New System.Drawing.Point(163, 19)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(68, 21)
        Me.cmbComPort.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(6, 18)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(92, 25)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search COM"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(104, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Com Port:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(379, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Device Quantities:"
        '
        'cmbDeviceQty
        '
        Me.cmbDeviceQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeviceQty.FormattingEnabled = True
        Me.cmbDeviceQty.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbDeviceQty.Location = New System.Drawing.Point(479, 37)
        Me.cmbDeviceQty.Name = "cmbDeviceQty"
        Me.cmbDeviceQty.Size = New System.Drawing.Size(81, 21)
        Me.cmbDeviceQty.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox11)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.txtModbusID4)
        Me.GroupBox2.Controls.Add(Me.txtModbusID3)
        Me.GroupBox2.Controls.Add(Me.txtModbusID2)
        Me.GroupBox2.Controls.Add(Me.txtModbusID1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.chkUseHoldingReplaceInput_1to4)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(747, 1137)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings for the 1st Device to the 4th Device"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label102)
        Me.GroupBox11.Controls.Add(Me.txtDInput4_1to4)
        Me.GroupBox11.Controls.Add(Me.Label101)
        Me.GroupBox11.Controls.Add(Me.txtDInput3_1to4)
        Me.GroupBox11.Controls.Add(Me.Label100)
        Me.GroupBox11.Controls.Add(Me.txtDInput2_1to4)
        Me.GroupBox11.Controls.Add(Me.Label99)
        Me.GroupBox11.Controls.Add(Me.txtDInput1_1to4)
        Me.GroupBox11.Controls.Add(Me.cmbDigitalInputQty_1to4)
        Me.GroupBox11.Controls.Add(Me.Label98)
        Me.GroupBox11.Location = New System.Drawing.Point(14, 1051)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(701, 81)
        Me.GroupBox11.TabIndex = 17
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Digital Inputs"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(548, 43)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(83, 13)
        Me.Label102.TabIndex = 3
        Me.Label102.Text = "4th Input Name:"
        '
        'txtDInput4_1to4
        '
        Me.txtDInput4_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDInput4_1to4.Location = New System.Drawing.Point(636, 40)
        Me.txtDInput4_1to4.Name = "txtDInput4_1to4"
        Me.txtDInput4_1to4.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput4_1to4.TabIndex = 3
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(377, 43)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(83, 13)
        Me.Label101.TabIndex = 3
        Me.Label101.Text = "3rd Input Name:"
        '
        'txtDInput3_1to4
        '
        Me.txtDInput3_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDInput3_1to4.Location = New System.Drawing.Point(465, 40)
        Me.txtDInput3_1to4.Name = "txtDInput3_1to4"
        Me.txtDInput3_1to4.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput3_1to4.TabIndex = 3
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(191, 46)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(86, 13)
        Me.Label100.TabIndex = 3
        Me.Label100.Text = "2nd Input Name:"
        '
        'txtDInput2_1to4
        '
        Me.txtDInput2_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDInput2_1to4.Location = New System.Drawing.Point(279, 43)
        Me.txtDInput2_1to4.Name = "txtDInput2_1to4"
        Me.txtDInput2_1to4.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput2_1to4.TabIndex = 3
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(13, 46)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(82, 13)
        Me.Label99.TabIndex = 3
        Me.Label99.Text = "1st Input Name:"
        '
        'txtDInput1_1to4
        '
        Me.txtDInput1_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDInput1_1to4.Location = New System.Drawing.Point(101, 43)
        Me.txtDInput1_1to4.Name = "txtDInput1_1to4"
        Me.txtDInput1_1to4.Size = New System.Drawing.Size(64, 20)
        Me.txtDInput1_1to4.TabIndex = 3
        '
        'cmbDigitalInputQty_1to4
        '
        Me.cmbDigitalInputQty_1to4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDigitalInputQty_1to4.FormattingEnabled = True
        Me.cmbDigitalInputQty_1to4.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbDigitalInputQty_1to4.Location = New System.Drawing.Point(222, 17)
        Me.cmbDigitalInputQty_1to4.Name = "cmbDigitalInputQty_1to4"
        Me.cmbDigitalInputQty_1to4.Size = New System.Drawing.Size(51, 21)
        Me.cmbDigitalInputQty_1to4.TabIndex = 2
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(7, 20)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(209, 13)
        Me.Label98.TabIndex = 1
        Me.Label98.Text = "Supported External Digital Input Quantities:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.Label93)
        Me.GroupBox9.Controls.Add(Me.Label87)
        Me.GroupBox9.Controls.Add(Me.chkWatchdogInWriteReg_1to4)
        Me.GroupBox9.Controls.Add(Me.chkWatchdogEnable_1to4)
        Me.GroupBox9.Controls.Add(Me.Label86)
        Me.GroupBox9.Controls.Add(Me.Label85)
        Me.GroupBox9.Controls.Add(Me.txtWatchdogAddr_1to4)
        Me.GroupBox9.Controls.Add(Me.txtWatchdogPreset_1to4)
        Me.GroupBox9.Controls.Add(Me.txtWatchdogPeriods_1to4)
        Me.GroupBox9.Location = New System.Drawing.Point(14, 807)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(701, 228)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Watchdog Settings"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label97)
        Me.GroupBox10.Controls.Add(Me.Label95)
        Me.GroupBox10.Controls.Add(Me.Label94)
        Me.GroupBox10.Controls.Add(Me.rdoWatchdogType2_1to4)
        Me.GroupBox10.Controls.Add(Me.rdoWatchdogType1_1to4)
        Me.GroupBox10.Controls.Add(Me.Label90)
        Me.GroupBox10.Controls.Add(Me.Label96)
        Me.GroupBox10.Controls.Add(Me.Label92)
        Me.GroupBox10.Controls.Add(Me.Label89)
        Me.GroupBox10.Controls.Add(Me.Label91)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.rdoWatchdogType0_1to4)
        Me.GroupBox10.Location = New System.Drawing.Point(27, 66)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(659, 150)
        Me.GroupBox10.TabIndex = 7
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Watchdog Type"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(53, 129)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(578, 13)
        Me.Label97.TabIndex = 6
        Me.Label97.Text = "This device think communication fault if watchdog=0. So master must write Preset " & _
    "Value to watchdog register periodically."
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(54, 93)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(546, 13)
        Me.Label95.TabIndex = 5
        Me.Label95.Text = "communication fault if watch dog value =Preset Value. So Master must write 0 to th" & _
    "is watchdog register periodically"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(540, 75)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(107, 13)
        Me.Label94.TabIndex = 4
        Me.Label94.Text = "This Device will think"
        '
        'rdoWatchdogType2_1to4
        '
        Me.rdoWatchdogType2_1to4.AutoSize = True
        Me.rdoWatchdogType2_1to4.Location = New System.Drawing.Point(8, 109)
        Me.rdoWatchdogType2_1to4.Name = "rdoWatchdogType2_1to4"
        Me.rdoWatchdogType2_1to4.Size = New System.Drawing.Size(61, 17)
        Me.rdoWatchdogType2_1to4.TabIndex = 3
        Me.rdoWatchdogType2_1to4.Text = "Type 2:"
        Me.rdoWatchdogType2_1to4.UseVisualStyleBackColor = True
        '
        'rdoWatchdogType1_1to4
        '
        Me.rdoWatchdogType1_1to4.AutoSize = True
        Me.rdoWatchdogType1_1to4.Location = New System.Drawing.Point(6, 55)
        Me.rdoWatchdogType1_1to4.Name = "rdoWatchdogType1_1to4"
        Me.rdoWatchdogType1_1to4.Size = New System.Drawing.Size(61, 17)
        Me.rdoWatchdogType1_1to4.TabIndex = 3
        Me.rdoWatchdogType1_1to4.Text = "Type 1:"
        Me.rdoWatchdogType1_1to4.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(410, 39)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(249, 13)
        Me.Label90.TabIndex = 2
        Me.Label90.Text = "Otherwise this device will think Communication fault"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(68, 111)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(544, 13)
        Me.Label96.TabIndex = 1
        Me.Label96.Text = "Watchdog will decrease 1 from initial Preset value every periods automatically ti" & _
    "ll 0 if watchdog is in Write Register."
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(51, 75)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(482, 13)
        Me.Label92.TabIndex = 1
        Me.Label92.Text = "Watchdog will increase 1 every periods automatically till Preset value if watchdo" & _
    "g is in Write Register."
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(38, 39)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(376, 13)
        Me.Label89.TabIndex = 1
        Me.Label89.Text = "Watchdog will be changed by Modbus Master if watcgdog is in Write Register."
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(68, 57)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(580, 13)
        Me.Label91.TabIndex = 1
        Me.Label91.Text = "Watchdog will decrease 1 every periods automatically if watchdog is not in Write R" & _
    "egister.  This device does nothing else."
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(65, 21)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(576, 13)
        Me.Label88.TabIndex = 1
        Me.Label88.Text = "Watchdog will increase 1 every periods automatically if watchdog is not in Write R" & _
    "egister.  This device does nothing else."
        '
        'rdoWatchdogType0_1to4
        '
        Me.rdoWatchdogType0_1to4.AutoSize = True
        Me.rdoWatchdogType0_1to4.Checked = True
        Me.rdoWatchdogType0_1to4.Location = New System.Drawing.Point(6, 19)
        Me.rdoWatchdogType0_1to4.Name = "rdoWatchdogType0_1to4"
        Me.rdoWatchdogType0_1to4.Size = New System.Drawing.Size(61, 17)
        Me.rdoWatchdogType0_1to4.TabIndex = 0
        Me.rdoWatchdogType0_1to4.TabStop = True
        Me.rdoWatchdogType0_1to4.Text = "Type 0:"
        Me.rdoWatchdogType0_1to4.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(519, 45)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(96, 13)
        Me.Label93.TabIndex = 6
        Me.Label93.Text = "Watchdog Preset :"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(323, 44)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(101, 13)
        Me.Label87.TabIndex = 6
        Me.Label87.Text = "Watchdog Address:"
        '
        'chkWatchdogInWriteReg_1to4
        '
        Me.chkWatchdogInWriteReg_1to4.AutoSize = True
        Me.chkWatchdogInWriteReg_1to4.Location = New System.Drawing.Point(27, 43)
        Me.chkWatchdogInWriteReg_1to4.Name = "chkWatchdogInWriteReg_1to4"
        Me.chkWatchdogInWriteReg_1to4.Size = New System.Drawing.Size(198, 17)
        Me.chkWatchdogInWriteReg_1to4.TabIndex = 5
        Me.chkWatchdogInWriteReg_1to4.Text = "Watchdog Value is In Write Register"
        Me.chkWatchdogInWriteReg_1to4.UseVisualStyleBackColor = True
        '
        'chkWatchdogEnable_1to4
        '
        Me.chkWatchdogEnable_1to4.AutoSize = True
        Me.chkWatchdogEnable_1to4.Location = New System.Drawing.Point(27, 20)
        Me.chkWatchdogEnable_1to4.Name = "chkWatchdogEnable_1to4"
        Me.chkWatchdogEnable_1to4.Size = New System.Drawing.Size(112, 17)
        Me.chkWatchdogEnable_1to4.TabIndex = 5
        Me.chkWatchdogEnable_1to4.Text = "Watchdog Enable"
        Me.chkWatchdogEnable_1to4.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(577, 24)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(20, 13)
        Me.Label86.TabIndex = 4
        Me.Label86.Text = "ms"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(165, 20)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(351, 13)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "Watchdog Periods (Watchdog value changes once when periods is on ):"
        '
        'txtWatchdogAddr_1to4
        '
        Me.txtWatchdogAddr_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWatchdogAddr_1to4.Location = New System.Drawing.Point(426, 38)
        Me.txtWatchdogAddr_1to4.Name = "txtWatchdogAddr_1to4"
        Me.txtWatchdogAddr_1to4.Size = New System.Drawing.Size(70, 20)
        Me.txtWatchdogAddr_1to4.TabIndex = 3
        '
        'txtWatchdogPreset_1to4
        '
        Me.txtWatchdogPreset_1to4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWatchdogPreset_1to4.Location = New System.Drawing.Point(620, 40)
        Me.txtWatchdogPreset_1to4.Name = "txtWatchdogPreset_1to4"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
