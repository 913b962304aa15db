Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The inverse of Form2Param: shows myParent.ConFigDevice in the dialog's controls. Each address
    ''' is shown 1-based behind its table prefix (3 or 4 for read, 4 for write, 1 for discrete, 0 for
    ''' coil), as Form2Param reads it back. Only the first N ranges and names of a count N are shown.
    ''' </summary>
    ''' <summary>
    ''' Mono validates every child on close, disabled "N/A" boxes too; .NET checks only what the
    ''' user can reach, so closing shows no message for boxes that are not in use.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        ' Because this overrides the parameterless call, every caller of ValidateChildren() on
        ' this form gets the check limited to enabled controls.
        Return ValidateChildren(ValidationConstraints.Enabled)
    End Function

    ''' <summary>
    ''' Fills the controls section by section in a fixed order. First the COM port and the
    ''' holding-replace flags, then for devices 1 to 4 the input, holding, discrete and coil range
    ''' tables and the fault, warning and digital input names. The same follows for device 5, then
    ''' the device IDs, and last the watchdog. Setting combos, checkboxes and text raises their
    ''' change events, so the order is part of the behaviour; the inline comments say where one
    ''' section must be in place before another.
    ''' </summary>
    Public Sub Param2Form()
        ' cfg is only read below. Nothing in this method writes back to the configuration.
        Dim cfg As ConFigDeviceStru = myParent.ConFigDevice
        ' Holds the one-character table prefix for the section being filled and is reassigned at
        ' the head of each section.
        Dim p As String

        ''''COM port
        If cfg.DeviceComPort IsNot Nothing Then
            ' A stored port that is not in the list yet is added first, so that the SelectedItem
            ' assignment can find it. When DeviceComPort is Nothing, the combo keeps its current
            ' items and selection.
            If Not cmbComPort.Items.Contains(cfg.DeviceComPort) Then cmbComPort.Items.Add(cfg.DeviceComPort)
            cmbComPort.SelectedItem = cfg.DeviceComPort
        End If
        ' The watchdog addresses are emptied before the holding-replace boxes are set, so their
        ' handlers do not re-check an old address against old ranges. They are filled further down.
        txtWatchdogAddr_1to4.Text = ""
        txtWatchdogAddr_5.Text = ""
        ' Bit &H10 of DeviceCtrlSetting sets the devices 1 to 4 replace checkbox and bit &H20 the
        ' device 5 one. Both are set before any range is written, because they decide whether
        ' input ranges and watchdog addresses get prefix "4" or "3".
        chkUseHoldingReplaceInput_1to4.Checked = (cfg.DeviceCtrlSetting And &H10) <> 0
        chkUseHoldingReplaceInput_5.Checked = (cfg.DeviceCtrlSetting And &H20) <> 0
        ''''INPUT REG 1to4
        ' The count is cleared before the boxes are filled and set after, so its handler keeps the
        ' boxes as filled and stores them in the segment arrays, even when the count is unchanged.
        p = IIf(chkUseHoldingReplaceInput_1to4.Checked, "4", "3")
        ' With a stored count of 0 the combo still moves from -1 to 0, so its change event fires
        ' even though no range box is written.
        cmbQTYInputReg_1to4.SelectedIndex = -1
        ' A count below 1 skips every block, and the boxes keep whatever text they held.
        If cfg.InputRegSegmQty_1to4 >= 1 Then
            ' The start is stored 0-based and shown 1-based, padded to four digits behind the
            ' prefix. Start 0 with prefix "3" shows "30001", and start 99 shows "30100".
            txtInputStart1_1to4.Text = p & Format(cfg.InputRegAddrRange1_startAddr_1to4 + 1, "0000")
            ' The end box shows the last address of the range, 1-based: start + length, which
            ' equals (start + 1) + (length - 1). Start 0 with length 10 shows "30010", so the pair
            ' reads 30001 to 30010.
            txtInputEnd1_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange1_startAddr_1to4) + cfg.InputRegAddrRange1_length_1to4, "0000")
        End If
        ' Each block runs only when the count reaches its range number. A count of 3 writes ranges
        ' 1 to 3, and boxes 4 to 10 are not written, so they keep their existing text.
        If cfg.InputRegSegmQty_1to4 >= 2 Then
            txtInputStart2_1to4.Text = p & Format(cfg.InputRegAddrRange2_startAddr_1to4 + 1, "0000")
            txtInputEnd2_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange2_startAddr_1to4) + cfg.InputRegAddrRange2_length_1to4, "0000")
        End If
        ' Ranges are written in ascending order, but each block reads only its own numbered
        ' fields, so the order of the blocks does not change the result.
        If cfg.InputRegSegmQty_1to4 >= 3 Then
            txtInputStart3_1to4.Text = p & Format(cfg.InputRegAddrRange3_startAddr_1to4 + 1, "0000")
            txtInputEnd3_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange3_startAddr_1to4) + cfg.InputRegAddrRange3_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 4 Then
            txtInputStart4_1to4.Text = p & Format(cfg.InputRegAddrRange4_startAddr_1to4 + 1, "0000")
            txtInputEnd4_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange4_startAddr_1to4) + cfg.InputRegAddrRange4_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 5 Then
            txtInputStart5_1to4.Text = p & Format(cfg.InputRegAddrRange5_startAddr_1to4 + 1, "0000")
            txtInputEnd5_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange5_startAddr_1to4) + cfg.InputRegAddrRange5_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 6 Then
            txtInputStart6_1to4.Text = p & Format(cfg.InputRegAddrRange6_startAddr_1to4 + 1, "0000")
            txtInputEnd6_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange6_startAddr_1to4) + cfg.InputRegAddrRange6_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 7 Then
            txtInputStart7_1to4.Text = p & Format(cfg.InputRegAddrRange7_startAddr_1to4 + 1, "0000")
            txtInputEnd7_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange7_startAddr_1to4) + cfg.InputRegAddrRange7_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 8 Then
            txtInputStart8_1to4.Text = p & Format(cfg.InputRegAddrRange8_startAddr_1to4 + 1, "0000")
            txtInputEnd8_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange8_startAddr_1to4) + cfg.InputRegAddrRange8_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 9 Then
            txtInputStart9_1to4.Text = p & Format(cfg.InputRegAddrRange9_startAddr_1to4 + 1, "0000")
            txtInputEnd9_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange9_startAddr_1to4) + cfg.InputRegAddrRange9_length_1to4, "0000")
        End If
        If cfg.InputRegSegmQty_1to4 >= 10 Then
            txtInputStart10_1to4.Text = p & Format(cfg.InputRegAddrRange10_startAddr_1to4 + 1, "0000")
            txtInputEnd10_1to4.Text = p & Format(CInt(cfg.InputRegAddrRange10_startAddr_1to4) + cfg.InputRegAddrRange10_length_1to4, "0000")
        End If
        ' The stored count is used directly as the item index, so index 0 stands for no ranges.
        ' The value must lie within the combo's items, or the SelectedIndex setter throws.
        cmbQTYInputReg_1to4.SelectedIndex = cfg.InputRegSegmQty_1to4
        ''''HOLDING REG 1to4
        p = "4"
        ' Holding ranges always carry prefix "4". The replace checkbox changes only how input
        ' ranges and the watchdog address are shown.
        cmbQTYHoldingReg_1to4.SelectedIndex = -1
        If cfg.HoldingRegSegmQty_1to4 >= 1 Then
            ' Example: a holding start of 9 with a length of 2 shows "40010" in the start box and
            ' "40011" in the end box.
            txtHoldingStart1_1to4.Text = p & Format(cfg.HoldingRegAddrRange1_startAddr_1to4 + 1, "0000")
            txtHoldingEnd1_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange1_startAddr_1to4) + cfg.HoldingRegAddrRange1_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 2 Then
            txtHoldingStart2_1to4.Text = p & Format(cfg.HoldingRegAddrRange2_startAddr_1to4 + 1, "0000")
            txtHoldingEnd2_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange2_startAddr_1to4) + cfg.HoldingRegAddrRange2_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 3 Then
            txtHoldingStart3_1to4.Text = p & Format(cfg.HoldingRegAddrRange3_startAddr_1to4 + 1, "0000")
            txtHoldingEnd3_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange3_startAddr_1to4) + cfg.HoldingRegAddrRange3_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 4 Then
            txtHoldingStart4_1to4.Text = p & Format(cfg.HoldingRegAddrRange4_startAddr_1to4 + 1, "0000")
            txtHoldingEnd4_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange4_startAddr_1to4) + cfg.HoldingRegAddrRange4_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 5 Then
            txtHoldingStart5_1to4.Text = p & Format(cfg.HoldingRegAddrRange5_startAddr_1to4 + 1, "0000")
            txtHoldingEnd5_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange5_startAddr_1to4) + cfg.HoldingRegAddrRange5_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 6 Then
            txtHoldingStart6_1to4.Text = p & Format(cfg.HoldingRegAddrRange6_startAddr_1to4 + 1, "0000")
            txtHoldingEnd6_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange6_startAddr_1to4) + cfg.HoldingRegAddrRange6_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 7 Then
            txtHoldingStart7_1to4.Text = p & Format(cfg.HoldingRegAddrRange7_startAddr_1to4 + 1, "0000")
            txtHoldingEnd7_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange7_startAddr_1to4) + cfg.HoldingRegAddrRange7_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 8 Then
            txtHoldingStart8_1to4.Text = p & Format(cfg.HoldingRegAddrRange8_startAddr_1to4 + 1, "0000")
            txtHoldingEnd8_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange8_startAddr_1to4) + cfg.HoldingRegAddrRange8_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 9 Then
            txtHoldingStart9_1to4.Text = p & Format(cfg.HoldingRegAddrRange9_startAddr_1to4 + 1, "0000")
            txtHoldingEnd9_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange9_startAddr_1to4) + cfg.HoldingRegAddrRange9_length_1to4, "0000")
        End If
        If cfg.HoldingRegSegmQty_1to4 >= 10 Then
            txtHoldingStart10_1to4.Text = p & Format(cfg.HoldingRegAddrRange10_startAddr_1to4 + 1, "0000")
            txtHoldingEnd10_1to4.Text = p & Format(CInt(cfg.HoldingRegAddrRange10_startAddr_1to4) + cfg.HoldingRegAddrRange10_length_1to4, "0000")
        End If
        ' Same clear-then-set step as for the input count, so the holding count's change event
        ' sees the boxes already filled.
        cmbQTYHoldingReg_1to4.SelectedIndex = cfg.HoldingRegSegmQty_1to4
        ''''DISCRETE REG 1to4
        p = "1"
        ' Discrete ranges use prefix "1" and otherwise follow the holding section exactly.
        cmbQTYDiscreteReg_1to4.SelectedIndex = -1
        If cfg.DiscreteRegSegmQty_1to4 >= 1 Then
            ' Example: start 0 with length 16 shows "10001" to "10016".
            txtDiscreteStart1_1to4.Text = p & Format(cfg.DiscreteRegAddrRange1_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd1_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange1_startAddr_1to4) + cfg.DiscreteRegAddrRange1_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 2 Then
            txtDiscreteStart2_1to4.Text = p & Format(cfg.DiscreteRegAddrRange2_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd2_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange2_startAddr_1to4) + cfg.DiscreteRegAddrRange2_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 3 Then
            txtDiscreteStart3_1to4.Text = p & Format(cfg.DiscreteRegAddrRange3_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd3_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange3_startAddr_1to4) + cfg.DiscreteRegAddrRange3_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 4 Then
            txtDiscreteStart4_1to4.Text = p & Format(cfg.DiscreteRegAddrRange4_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd4_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange4_startAddr_1to4) + cfg.DiscreteRegAddrRange4_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 5 Then
            txtDiscreteStart5_1to4.Text = p & Format(cfg.DiscreteRegAddrRange5_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd5_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange5_startAddr_1to4) + cfg.DiscreteRegAddrRange5_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 6 Then
            txtDiscreteStart6_1to4.Text = p & Format(cfg.DiscreteRegAddrRange6_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd6_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange6_startAddr_1to4) + cfg.DiscreteRegAddrRange6_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 7 Then
            txtDiscreteStart7_1to4.Text = p & Format(cfg.DiscreteRegAddrRange7_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd7_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange7_startAddr_1to4) + cfg.DiscreteRegAddrRange7_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 8 Then
            txtDiscreteStart8_1to4.Text = p & Format(cfg.DiscreteRegAddrRange8_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd8_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange8_startAddr_1to4) + cfg.DiscreteRegAddrRange8_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 9 Then
            txtDiscreteStart9_1to4.Text = p & Format(cfg.DiscreteRegAddrRange9_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd9_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange9_startAddr_1to4) + cfg.DiscreteRegAddrRange9_length_1to4, "0000")
        End If
        If cfg.DiscreteRegSegmQty_1to4 >= 10 Then
            txtDiscreteStart10_1to4.Text = p & Format(cfg.DiscreteRegAddrRange10_startAddr_1to4 + 1, "0000")
            txtDiscreteEnd10_1to4.Text = p & Format(CInt(cfg.DiscreteRegAddrRange10_startAddr_1to4) + cfg.DiscreteRegAddrRange10_length_1to4, "0000")
        End If
        ' The discrete count is restored last for the same reason as the input and holding counts.
        cmbQTYDiscreteReg_1to4.SelectedIndex = cfg.DiscreteRegSegmQty_1to4
        ''''COIL REG 1to4
        p = "0"
        ' Coil ranges use prefix "0", so their text starts with a zero digit and carries five
        ' characters for addresses up to 9999.
        cmbQTYCoilReg_1to4.SelectedIndex = -1
        If cfg.CoilRegSegmQty_1to4 >= 1 Then
            ' Example: start 4 with length 1 shows "00005" in both boxes, a one-address range
            ' whose start and end match.
            txtCoilStart1_1to4.Text = p & Format(cfg.CoilRegAddrRange1_startAddr_1to4 + 1, "0000")
            txtCoilEnd1_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange1_startAddr_1to4) + cfg.CoilRegAddrRange1_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 2 Then
            txtCoilStart2_1to4.Text = p & Format(cfg.CoilRegAddrRange2_startAddr_1to4 + 1, "0000")
            txtCoilEnd2_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange2_startAddr_1to4) + cfg.CoilRegAddrRange2_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 3 Then
            txtCoilStart3_1to4.Text = p & Format(cfg.CoilRegAddrRange3_startAddr_1to4 + 1, "0000")
            txtCoilEnd3_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange3_startAddr_1to4) + cfg.CoilRegAddrRange3_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 4 Then
            txtCoilStart4_1to4.Text = p & Format(cfg.CoilRegAddrRange4_startAddr_1to4 + 1, "0000")
            txtCoilEnd4_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange4_startAddr_1to4) + cfg.CoilRegAddrRange4_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 5 Then
            txtCoilStart5_1to4.Text = p & Format(cfg.CoilRegAddrRange5_startAddr_1to4 + 1, "0000")
            txtCoilEnd5_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange5_startAddr_1to4) + cfg.CoilRegAddrRange5_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 6 Then
            txtCoilStart6_1to4.Text = p & Format(cfg.CoilRegAddrRange6_startAddr_1to4 + 1, "0000")
            txtCoilEnd6_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange6_startAddr_1to4) + cfg.CoilRegAddrRange6_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 7 Then
            txtCoilStart7_1to4.Text = p & Format(cfg.CoilRegAddrRange7_startAddr_1to4 + 1, "0000")
            txtCoilEnd7_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange7_startAddr_1to4) + cfg.CoilRegAddrRange7_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 8 Then
            txtCoilStart8_1to4.Text = p & Format(cfg.CoilRegAddrRange8_startAddr_1to4 + 1, "0000")
            txtCoilEnd8_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange8_startAddr_1to4) + cfg.CoilRegAddrRange8_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 9 Then
            txtCoilStart9_1to4.Text = p & Format(cfg.CoilRegAddrRange9_startAddr_1to4 + 1, "0000")
            txtCoilEnd9_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange9_startAddr_1to4) + cfg.CoilRegAddrRange9_length_1to4, "0000")
        End If
        If cfg.CoilRegSegmQty_1to4 >= 10 Then
            txtCoilStart10_1to4.Text = p & Format(cfg.CoilRegAddrRange10_startAddr_1to4 + 1, "0000")
            txtCoilEnd10_1to4.Text = p & Format(CInt(cfg.CoilRegAddrRange10_startAddr_1to4) + cfg.CoilRegAddrRange10_length_1to4, "0000")
        End If
        ' This closes the four range tables of devices 1 to 4. The name lists follow, then the
        ' same tables for device 5.
        cmbQTYCoilReg_1to4.SelectedIndex = cfg.CoilRegSegmQty_1to4
        ' ''' Fault
        cmbFaultQty_1to4.SelectedIndex = cfg.FaultQty_1to4
        ' Unlike the range counts, the fault count is selected first and is not cleared
        ' beforehand. Its change event, if the index changes, therefore runs before any name is
        ' written. Names are copied from Fault1Name1 upward for as many entries as the count says,
        ' up to 32. A count of 2 fills txtFault1 and txtFault2 only, and the other boxes keep
        ' their text.
        If cfg.FaultQty_1to4 >= 1 Then txtFault1_1to4.Text = cfg.Fault1Name1_1to4
        If cfg.FaultQty_1to4 >= 2 Then txtFault2_1to4.Text = cfg.Fault1Name2_1to4
        If cfg.FaultQty_1to4 >= 3 Then txtFault3_1to4.Text = cfg.Fault1Name3_1to4
        If cfg.FaultQty_1to4 >= 4 Then txtFault4_1to4.Text = cfg.Fault1Name4_1to4
        If cfg.FaultQty_1to4 >= 5 Then txtFault5_1to4.Text = cfg.Fault1Name5_1to4
        If cfg.FaultQty_1to4 >= 6 Then txtFault6_1to4.Text = cfg.Fault1Name6_1to4
        If cfg.FaultQty_1to4 >= 7 Then txtFault7_1to4.Text = cfg.Fault1Name7_1to4
        If cfg.FaultQty_1to4 >= 8 Then txtFault8_1to4.Text = cfg.Fault1Name8_1to4
        If cfg.FaultQty_1to4 >= 9 Then txtFault9_1to4.Text = cfg.Fault1Name9_1to4
        If cfg.FaultQty_1to4 >= 10 Then txtFault10_1to4.Text = cfg.Fault1Name10_1to4
        If cfg.FaultQty_1to4 >= 11 Then txtFault11_1to4.Text = cfg.Fault1Name11_1to4
        If cfg.FaultQty_1to4 >= 12 Then txtFault12_1to4.Text = cfg.Fault1Name12_1to4
        If cfg.FaultQty_1to4 >= 13 Then txtFault13_1to4.Text = cfg.Fault1Name13_1to4
        If cfg.FaultQty_1to4 >= 14 Then txtFault14_1to4.Text = cfg.Fault1Name14_1to4
        If cfg.FaultQty_1to4 >= 15 Then txtFault15_1to4.Text = cfg.Fault1Name15_1to4
        ' Each line pairs box N with field Fault1NameN. Adding or removing a fault slot means
        ' changing the box, the field and this threshold together.
        If cfg.FaultQty_1to4 >= 16 Then txtFault16_1to4.Text = cfg.Fault1Name16_1to4
        If cfg.FaultQty_1to4 >= 17 Then txtFault17_1to4.Text = cfg.Fault1Name17_1to4
        If cfg.FaultQty_1to4 >= 18 Then txtFault18_1to4.Text = cfg.Fault1Name18_1to4
        If cfg.FaultQty_1to4 >= 19 Then txtFault19_1to4.Text = cfg.Fault1Name19_1to4
        If cfg.FaultQty_1to4 >= 20 Then txtFault20_1to4.Text = cfg.Fault1Name20_1to4
        If cfg.FaultQty_1to4 >= 21 Then txtFault21_1to4.Text = cfg.Fault1Name21_1to4
        If cfg.FaultQty_1to4 >= 22 Then txtFault22_1to4.Text = cfg.Fault1Name22_1to4
        If cfg.FaultQty_1to4 >= 23 Then txtFault23_1to4.Text = cfg.Fault1Name23_1to4
        If cfg.FaultQty_1to4 >= 24 Then txtFault24_1to4.Text = cfg.Fault1Name24_1to4
        If cfg.FaultQty_1to4 >= 25 Then txtFault25_1to4.Text = cfg.Fault1Name25_1to4
        If cfg.FaultQty_1to4 >= 26 Then txtFault26_1to4.Text = cfg.Fault1Name26_1to4
        If cfg.FaultQty_1to4 >= 27 Then txtFault27_1to4.Text = cfg.Fault1Name27_1to4
        If cfg.FaultQty_1to4 >= 28 Then txtFault28_1to4.Text = cfg.Fault1Name28_1to4
        If cfg.FaultQty_1to4 >= 29 Then txtFault29_1to4.Text = cfg.Fault1Name29_1to4
        If cfg.FaultQty_1to4 >= 30 Then txtFault30_1to4.Text = cfg.Fault1Name30_1to4
        If cfg.FaultQty_1to4 >= 31 Then txtFault31_1to4.Text = cfg.Fault1Name31_1to4
        ' Thirty-two is the highest slot filled here. Nothing in this method writes a thirty-third
        ' fault name, whatever the count.
        If cfg.FaultQty_1to4 >= 32 Then txtFault32_1to4.Text = cfg.Fault1Name32_1to4
        ' ''' Warning
        cmbWarningQty_1to4.SelectedIndex = cfg.WarningQty_1to4
        ' Warnings follow the fault pattern: count first, then names from Warning1Name1 upward, up
        ' to 32, with boxes beyond the count left untouched.
        If cfg.WarningQty_1to4 >= 1 Then txtWarning1_1to4.Text = cfg.Warning1Name1_1to4
        If cfg.WarningQty_1to4 >= 2 Then txtWarning2_1to4.Text = cfg.Warning1Name2_1to4
        If cfg.WarningQty_1to4 >= 3 Then txtWarning3_1to4.Text = cfg.Warning1Name3_1to4
        If cfg.WarningQty_1to4 >= 4 Then txtWarning4_1to4.Text = cfg.Warning1Name4_1to4
        If cfg.WarningQty_1to4 >= 5 Then txtWarning5_1to4.Text = cfg.Warning1Name5_1to4
        If cfg.WarningQty_1to4 >= 6 Then txtWarning6_1to4.Text = cfg.Warning1Name6_1to4
        If cfg.WarningQty_1to4 >= 7 Then txtWarning7_1to4.Text = cfg.Warning1Name7_1to4
        If cfg.WarningQty_1to4 >= 8 Then txtWarning8_1to4.Text = cfg.Warning1Name8_1to4
        If cfg.WarningQty_1to4 >= 9 Then txtWarning9_1to4.Text = cfg.Warning1Name9_1to4
        If cfg.WarningQty_1to4 >= 10 Then txtWarning10_1to4.Text = cfg.Warning1Name10_1to4
        If cfg.WarningQty_1to4 >= 11 Then txtWarning11_1to4.Text = cfg.Warning1Name11_1to4
        If cfg.WarningQty_1to4 >= 12 Then txtWarning12_1to4.Text = cfg.Warning1Name12_1to4
        If cfg.WarningQty_1to4 >= 13 Then txtWarning13_1to4.Text = cfg.Warning1Name13_1to4
        If cfg.WarningQty_1to4 >= 14 Then txtWarning14_1to4.Text = cfg.Warning1Name14_1to4
        If cfg.WarningQty_1to4 >= 15 Then txtWarning15_1to4.Text = cfg.Warning1Name15_1to4
        ' As with faults, box N, field Warning1NameN and threshold N must stay in step.
        If cfg.WarningQty_1to4 >= 16 Then txtWarning16_1to4.Text = cfg.Warning1Name16_1to4
        If cfg.WarningQty_1to4 >= 17 Then txtWarning17_1to4.Text = cfg.Warning1Name17_1to4
        If cfg.WarningQty_1to4 >= 18 Then txtWarning18_1to4.Text = cfg.Warning1Name18_1to4
        If cfg.WarningQty_1to4 >= 19 Then txtWarning19_1to4.Text = cfg.Warning1Name19_1to4
        If cfg.WarningQty_1to4 >= 20 Then txtWarning20_1to4.Text = cfg.Warning1Name20_1to4
        If cfg.WarningQty_1to4 >= 21 Then txtWarning21_1to4.Text = cfg.Warning1Name21_1to4
        If cfg.WarningQty_1to4 >= 22 Then txtWarning22_1to4.Text = cfg.Warning1Name22_1to4
        If cfg.WarningQty_1to4 >= 23 Then txtWarning23_1to4.Text = cfg.Warning1Name23_1to4
        If cfg.WarningQty_1to4 >= 24 Then txtWarning24_1to4.Text = cfg.Warning1Name24_1to4
        If cfg.WarningQty_1to4 >= 25 Then txtWarning25_1to4.Text = cfg.Warning1Name25_1to4
        If cfg.WarningQty_1to4 >= 26 Then txtWarning26_1to4.Text = cfg.Warning1Name26_1to4
        If cfg.WarningQty_1to4 >= 27 Then txtWarning27_1to4.Text = cfg.Warning1Name27_1to4
        If cfg.WarningQty_1to4 >= 28 Then txtWarning28_1to4.Text = cfg.Warning1Name28_1to4
        If cfg.WarningQty_1to4 >= 29 Then txtWarning29_1to4.Text = cfg.Warning1Name29_1to4
        If cfg.WarningQty_1to4 >= 30 Then txtWarning30_1to4.Text = cfg.Warning1Name30_1to4
        If cfg.WarningQty_1to4 >= 31 Then txtWarning31_1to4.Text = cfg.Warning1Name31_1to4
        If cfg.WarningQty_1to4 >= 32 Then txtWarning32_1to4.Text = cfg.Warning1Name32_1to4
        ' ''' Din
        cmbDigitalInputQty_1to4.SelectedIndex = cfg.DinQty_1to4
        ' Up to four digital input names. The count combo is again selected before the names, and
        ' the field names here carry the number before "Name" rather than after it.
        If cfg.DinQty_1to4 >= 1 Then txtDInput1_1to4.Text = cfg.Din1Name_1to4
        If cfg.DinQty_1to4 >= 2 Then txtDInput2_1to4.Text = cfg.Din2Name_1to4
        If cfg.DinQty_1to4 >= 3 Then txtDInput3_1to4.Text = cfg.Din3Name_1to4
        ' With a count of 0 no name is written, and the combo sits at index 0.
        If cfg.DinQty_1to4 >= 4 Then txtDInput4_1to4.Text = cfg.Din4Name_1to4
        ''''INPUT REG 5
        p = IIf(chkUseHoldingReplaceInput_5.Checked, "4", "3")
        ' Device 5 repeats the layout of devices 1 to 4 with its own fields and controls. Its
        ' input prefix follows chkUseHoldingReplaceInput_5, set from bit &H20 above, and not the
        ' devices 1 to 4 checkbox.
        cmbQTYInputReg_5.SelectedIndex = -1
        If cfg.InputRegSegmQty_5 >= 1 Then
            ' Example: with the device 5 replace box checked, start 0 shows "40001" instead of
            ' "30001". The end follows the same start + length rule.
            txtInputStart1_5.Text = p & Format(cfg.InputRegAddrRange1_startAddr_5 + 1, "0000")
            txtInputEnd1_5.Text = p & Format(CInt(cfg.InputRegAddrRange1_startAddr_5) + cfg.InputRegAddrRange1_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 2 Then
            txtInputStart2_5.Text = p & Format(cfg.InputRegAddrRange2_startAddr_5 + 1, "0000")
            txtInputEnd2_5.Text = p & Format(CInt(cfg.InputRegAddrRange2_startAddr_5) + cfg.InputRegAddrRange2_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 3 Then
            txtInputStart3_5.Text = p & Format(cfg.InputRegAddrRange3_startAddr_5 + 1, "0000")
            txtInputEnd3_5.Text = p & Format(CInt(cfg.InputRegAddrRange3_startAddr_5) + cfg.InputRegAddrRange3_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 4 Then
            txtInputStart4_5.Text = p & Format(cfg.InputRegAddrRange4_startAddr_5 + 1, "0000")
            txtInputEnd4_5.Text = p & Format(CInt(cfg.InputRegAddrRange4_startAddr_5) + cfg.InputRegAddrRange4_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 5 Then
            txtInputStart5_5.Text = p & Format(cfg.InputRegAddrRange5_startAddr_5 + 1, "0000")
            txtInputEnd5_5.Text = p & Format(CInt(cfg.InputRegAddrRange5_startAddr_5) + cfg.InputRegAddrRange5_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 6 Then
            txtInputStart6_5.Text = p & Format(cfg.InputRegAddrRange6_startAddr_5 + 1, "0000")
            txtInputEnd6_5.Text = p & Format(CInt(cfg.InputRegAddrRange6_startAddr_5) + cfg.InputRegAddrRange6_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 7 Then
            txtInputStart7_5.Text = p & Format(cfg.InputRegAddrRange7_startAddr_5 + 1, "0000")
            txtInputEnd7_5.Text = p & Format(CInt(cfg.InputRegAddrRange7_startAddr_5) + cfg.InputRegAddrRange7_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 8 Then
            txtInputStart8_5.Text = p & Format(cfg.InputRegAddrRange8_startAddr_5 + 1, "0000")
            txtInputEnd8_5.Text = p & Format(CInt(cfg.InputRegAddrRange8_startAddr_5) + cfg.InputRegAddrRange8_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 9 Then
            txtInputStart9_5.Text = p & Format(cfg.InputRegAddrRange9_startAddr_5 + 1, "0000")
            txtInputEnd9_5.Text = p & Format(CInt(cfg.InputRegAddrRange9_startAddr_5) + cfg.InputRegAddrRange9_length_5, "0000")
        End If
        If cfg.InputRegSegmQty_5 >= 10 Then
            txtInputStart10_5.Text = p & Format(cfg.InputRegAddrRange10_startAddr_5 + 1, "0000")
            txtInputEnd10_5.Text = p & Format(CInt(cfg.InputRegAddrRange10_startAddr_5) + cfg.InputRegAddrRange10_length_5, "0000")
        End If
        ' Restoring the count after the boxes are filled makes its change event fire, even for an
        ' unchanged count, as in the devices 1 to 4 section.
        cmbQTYInputReg_5.SelectedIndex = cfg.InputRegSegmQty_5
        ''''HOLDING REG 5
        p = "4"
        ' Holding ranges of device 5 use prefix "4" whatever the replace checkbox says.
        cmbQTYHoldingReg_5.SelectedIndex = -1
        If cfg.HoldingRegSegmQty_5 >= 1 Then
            ' Example: start 199 with length 1 shows "40200" in both boxes.
            txtHoldingStart1_5.Text = p & Format(cfg.HoldingRegAddrRange1_startAddr_5 + 1, "0000")
            txtHoldingEnd1_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange1_startAddr_5) + cfg.HoldingRegAddrRange1_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 2 Then
            txtHoldingStart2_5.Text = p & Format(cfg.HoldingRegAddrRange2_startAddr_5 + 1, "0000")
            txtHoldingEnd2_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange2_startAddr_5) + cfg.HoldingRegAddrRange2_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 3 Then
            txtHoldingStart3_5.Text = p & Format(cfg.HoldingRegAddrRange3_startAddr_5 + 1, "0000")
            txtHoldingEnd3_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange3_startAddr_5) + cfg.HoldingRegAddrRange3_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 4 Then
            txtHoldingStart4_5.Text = p & Format(cfg.HoldingRegAddrRange4_startAddr_5 + 1, "0000")
            txtHoldingEnd4_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange4_startAddr_5) + cfg.HoldingRegAddrRange4_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 5 Then
            txtHoldingStart5_5.Text = p & Format(cfg.HoldingRegAddrRange5_startAddr_5 + 1, "0000")
            txtHoldingEnd5_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange5_startAddr_5) + cfg.HoldingRegAddrRange5_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 6 Then
            txtHoldingStart6_5.Text = p & Format(cfg.HoldingRegAddrRange6_startAddr_5 + 1, "0000")
            txtHoldingEnd6_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange6_startAddr_5) + cfg.HoldingRegAddrRange6_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 7 Then
            txtHoldingStart7_5.Text = p & Format(cfg.HoldingRegAddrRange7_startAddr_5 + 1, "0000")
            txtHoldingEnd7_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange7_startAddr_5) + cfg.HoldingRegAddrRange7_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 8 Then
            txtHoldingStart8_5.Text = p & Format(cfg.HoldingRegAddrRange8_startAddr_5 + 1, "0000")
            txtHoldingEnd8_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange8_startAddr_5) + cfg.HoldingRegAddrRange8_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 9 Then
            txtHoldingStart9_5.Text = p & Format(cfg.HoldingRegAddrRange9_startAddr_5 + 1, "0000")
            txtHoldingEnd9_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange9_startAddr_5) + cfg.HoldingRegAddrRange9_length_5, "0000")
        End If
        If cfg.HoldingRegSegmQty_5 >= 10 Then
            txtHoldingStart10_5.Text = p & Format(cfg.HoldingRegAddrRange10_startAddr_5 + 1, "0000")
            txtHoldingEnd10_5.Text = p & Format(CInt(cfg.HoldingRegAddrRange10_startAddr_5) + cfg.HoldingRegAddrRange10_length_5, "0000")
        End If
        ' Same clear-then-set sequence as the other count combos.
        cmbQTYHoldingReg_5.SelectedIndex = cfg.HoldingRegSegmQty_5
        ''''DISCRETE REG 5
        p = "1"
        ' Discrete ranges of device 5 use prefix "1".
        cmbQTYDiscreteReg_5.SelectedIndex = -1
        If cfg.DiscreteRegSegmQty_5 >= 1 Then
            ' Example: start 15 with length 4 shows "10016" to "10019".
            txtDiscreteStart1_5.Text = p & Format(cfg.DiscreteRegAddrRange1_startAddr_5 + 1, "0000")
            txtDiscreteEnd1_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange1_startAddr_5) + cfg.DiscreteRegAddrRange1_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 2 Then
            txtDiscreteStart2_5.Text = p & Format(cfg.DiscreteRegAddrRange2_startAddr_5 + 1, "0000")
            txtDiscreteEnd2_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange2_startAddr_5) + cfg.DiscreteRegAddrRange2_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 3 Then
            txtDiscreteStart3_5.Text = p & Format(cfg.DiscreteRegAddrRange3_startAddr_5 + 1, "0000")
            txtDiscreteEnd3_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange3_startAddr_5) + cfg.DiscreteRegAddrRange3_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 4 Then
            txtDiscreteStart4_5.Text = p & Format(cfg.DiscreteRegAddrRange4_startAddr_5 + 1, "0000")
            txtDiscreteEnd4_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange4_startAddr_5) + cfg.DiscreteRegAddrRange4_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 5 Then
            txtDiscreteStart5_5.Text = p & Format(cfg.DiscreteRegAddrRange5_startAddr_5 + 1, "0000")
            txtDiscreteEnd5_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange5_startAddr_5) + cfg.DiscreteRegAddrRange5_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 6 Then
            txtDiscreteStart6_5.Text = p & Format(cfg.DiscreteRegAddrRange6_startAddr_5 + 1, "0000")
            txtDiscreteEnd6_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange6_startAddr_5) + cfg.DiscreteRegAddrRange6_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 7 Then
            txtDiscreteStart7_5.Text = p & Format(cfg.DiscreteRegAddrRange7_startAddr_5 + 1, "0000")
            txtDiscreteEnd7_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange7_startAddr_5) + cfg.DiscreteRegAddrRange7_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 8 Then
            txtDiscreteStart8_5.Text = p & Format(cfg.DiscreteRegAddrRange8_startAddr_5 + 1, "0000")
            txtDiscreteEnd8_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange8_startAddr_5) + cfg.DiscreteRegAddrRange8_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 9 Then
            txtDiscreteStart9_5.Text = p & Format(cfg.DiscreteRegAddrRange9_startAddr_5 + 1, "0000")
            txtDiscreteEnd9_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange9_startAddr_5) + cfg.DiscreteRegAddrRange9_length_5, "0000")
        End If
        If cfg.DiscreteRegSegmQty_5 >= 10 Then
            txtDiscreteStart10_5.Text = p & Format(cfg.DiscreteRegAddrRange10_startAddr_5 + 1, "0000")
            txtDiscreteEnd10_5.Text = p & Format(CInt(cfg.DiscreteRegAddrRange10_startAddr_5) + cfg.DiscreteRegAddrRange10_length_5, "0000")
        End If
        ' The discrete count for device 5 is set after its boxes, like every range count in this
        ' method.
        cmbQTYDiscreteReg_5.SelectedIndex = cfg.DiscreteRegSegmQty_5
        ''''COIL REG 5
        p = "0"
        ' Coil ranges of device 5 use prefix "0".
        cmbQTYCoilReg_5.SelectedIndex = -1
        If cfg.CoilRegSegmQty_5 >= 1 Then
            ' Example: start 0 with length 8 shows "00001" to "00008".
            txtCoilStart1_5.Text = p & Format(cfg.CoilRegAddrRange1_startAddr_5 + 1, "0000")
            txtCoilEnd1_5.Text = p & Format(CInt(cfg.CoilRegAddrRange1_startAddr_5) + cfg.CoilRegAddrRange1_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 2 Then
            txtCoilStart2_5.Text = p & Format(cfg.CoilRegAddrRange2_startAddr_5 + 1, "0000")
            txtCoilEnd2_5.Text = p & Format(CInt(cfg.CoilRegAddrRange2_startAddr_5) + cfg.CoilRegAddrRange2_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 3 Then
            txtCoilStart3_5.Text = p & Format(cfg.CoilRegAddrRange3_startAddr_5 + 1, "0000")
            txtCoilEnd3_5.Text = p & Format(CInt(cfg.CoilRegAddrRange3_startAddr_5) + cfg.CoilRegAddrRange3_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 4 Then
            txtCoilStart4_5.Text = p & Format(cfg.CoilRegAddrRange4_startAddr_5 + 1, "0000")
            txtCoilEnd4_5.Text = p & Format(CInt(cfg.CoilRegAddrRange4_startAddr_5) + cfg.CoilRegAddrRange4_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 5 Then
            txtCoilStart5_5.Text = p & Format(cfg.CoilRegAddrRange5_startAddr_5 + 1, "0000")
            txtCoilEnd5_5.Text = p & Format(CInt(cfg.CoilRegAddrRange5_startAddr_5) + cfg.CoilRegAddrRange5_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 6 Then
            txtCoilStart6_5.Text = p & Format(cfg.CoilRegAddrRange6_startAddr_5 + 1, "0000")
            txtCoilEnd6_5.Text = p & Format(CInt(cfg.CoilRegAddrRange6_startAddr_5) + cfg.CoilRegAddrRange6_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 7 Then
            txtCoilStart7_5.Text = p & Format(cfg.CoilRegAddrRange7_startAddr_5 + 1, "0000")
            txtCoilEnd7_5.Text = p & Format(CInt(cfg.CoilRegAddrRange7_startAddr_5) + cfg.CoilRegAddrRange7_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 8 Then
            txtCoilStart8_5.Text = p & Format(cfg.CoilRegAddrRange8_startAddr_5 + 1, "0000")
            txtCoilEnd8_5.Text = p & Format(CInt(cfg.CoilRegAddrRange8_startAddr_5) + cfg.CoilRegAddrRange8_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 9 Then
            txtCoilStart9_5.Text = p & Format(cfg.CoilRegAddrRange9_startAddr_5 + 1, "0000")
            txtCoilEnd9_5.Text = p & Format(CInt(cfg.CoilRegAddrRange9_startAddr_5) + cfg.CoilRegAddrRange9_length_5, "0000")
        End If
        If cfg.CoilRegSegmQty_5 >= 10 Then
            txtCoilStart10_5.Text = p & Format(cfg.CoilRegAddrRange10_startAddr_5 + 1, "0000")
            txtCoilEnd10_5.Text = p & Format(CInt(cfg.CoilRegAddrRange10_startAddr_5) + cfg.CoilRegAddrRange10_length_5, "0000")
        End If
        ' This closes the device 5 range tables. Name lists and IDs follow.
        cmbQTYCoilReg_5.SelectedIndex = cfg.CoilRegSegmQty_5
        ' ''' Fault
        cmbFaultQty_5.SelectedIndex = cfg.FaultQty_5
        ' Device 5 fault names follow the devices 1 to 4 rule: the count is selected first, then
        ' up to 32 names from Fault1Name1_5 upward.
        If cfg.FaultQty_5 >= 1 Then txtFault1_5.Text = cfg.Fault1Name1_5
        If cfg.FaultQty_5 >= 2 Then txtFault2_5.Text = cfg.Fault1Name2_5
        If cfg.FaultQty_5 >= 3 Then txtFault3_5.Text = cfg.Fault1Name3_5
        If cfg.FaultQty_5 >= 4 Then txtFault4_5.Text = cfg.Fault1Name4_5
        If cfg.FaultQty_5 >= 5 Then txtFault5_5.Text = cfg.Fault1Name5_5
        If cfg.FaultQty_5 >= 6 Then txtFault6_5.Text = cfg.Fault1Name6_5
        If cfg.FaultQty_5 >= 7 Then txtFault7_5.Text = cfg.Fault1Name7_5
        If cfg.FaultQty_5 >= 8 Then txtFault8_5.Text = cfg.Fault1Name8_5
        If cfg.FaultQty_5 >= 9 Then txtFault9_5.Text = cfg.Fault1Name9_5
        If cfg.FaultQty_5 >= 10 Then txtFault10_5.Text = cfg.Fault1Name10_5
        If cfg.FaultQty_5 >= 11 Then txtFault11_5.Text = cfg.Fault1Name11_5
        If cfg.FaultQty_5 >= 12 Then txtFault12_5.Text = cfg.Fault1Name12_5
        If cfg.FaultQty_5 >= 13 Then txtFault13_5.Text = cfg.Fault1Name13_5
        If cfg.FaultQty_5 >= 14 Then txtFault14_5.Text = cfg.Fault1Name14_5
        If cfg.FaultQty_5 >= 15 Then txtFault15_5.Text = cfg.Fault1Name15_5
        If cfg.FaultQty_5 >= 16 Then txtFault16_5.Text = cfg.Fault1Name16_5
        If cfg.FaultQty_5 >= 17 Then txtFault17_5.Text = cfg.Fault1Name17_5
        If cfg.FaultQty_5 >= 18 Then txtFault18_5.Text = cfg.Fault1Name18_5
        If cfg.FaultQty_5 >= 19 Then txtFault19_5.Text = cfg.Fault1Name19_5
        If cfg.FaultQty_5 >= 20 Then txtFault20_5.Text = cfg.Fault1Name20_5
        If cfg.FaultQty_5 >= 21 Then txtFault21_5.Text = cfg.Fault1Name21_5
        If cfg.FaultQty_5 >= 22 Then txtFault22_5.Text = cfg.Fault1Name22_5
        If cfg.FaultQty_5 >= 23 Then txtFault23_5.Text = cfg.Fault1Name23_5
        If cfg.FaultQty_5 >= 24 Then txtFault24_5.Text = cfg.Fault1Name24_5
        If cfg.FaultQty_5 >= 25 Then txtFault25_5.Text = cfg.Fault1Name25_5
        If cfg.FaultQty_5 >= 26 Then txtFault26_5.Text = cfg.Fault1Name26_5
        If cfg.FaultQty_5 >= 27 Then txtFault27_5.Text = cfg.Fault1Name27_5
        If cfg.FaultQty_5 >= 28 Then txtFault28_5.Text = cfg.Fault1Name28_5
        If cfg.FaultQty_5 >= 29 Then txtFault29_5.Text = cfg.Fault1Name29_5
        If cfg.FaultQty_5 >= 30 Then txtFault30_5.Text = cfg.Fault1Name30_5
        If cfg.FaultQty_5 >= 31 Then txtFault31_5.Text = cfg.Fault1Name31_5
        If cfg.FaultQty_5 >= 32 Then txtFault32_5.Text = cfg.Fault1Name32_5
        ' ''' Warning
        cmbWarningQty_5.SelectedIndex = cfg.WarningQty_5
        ' Device 5 warning names follow the same count-first pattern, up to 32 names.
        If cfg.WarningQty_5 >= 1 Then txtWarning1_5.Text = cfg.Warning1Name1_5
        If cfg.WarningQty_5 >= 2 Then txtWarning2_5.Text = cfg.Warning1Name2_5
        If cfg.WarningQty_5 >= 3 Then txtWarning3_5.Text = cfg.Warning1Name3_5
        If cfg.WarningQty_5 >= 4 Then txtWarning4_5.Text = cfg.Warning1Name4_5
        If cfg.WarningQty_5 >= 5 Then txtWarning5_5.Text = cfg.Warning1Name5_5
        If cfg.WarningQty_5 >= 6 Then txtWarning6_5.Text = cfg.Warning1Name6_5
        If cfg.WarningQty_5 >= 7 Then txtWarning7_5.Text = cfg.Warning1Name7_5
        If cfg.WarningQty_5 >= 8 Then txtWarning8_5.Text = cfg.Warning1Name8_5
        If cfg.WarningQty_5 >= 9 Then txtWarning9_5.Text = cfg.Warning1Name9_5
        If cfg.WarningQty_5 >= 10 Then txtWarning10_5.Text = cfg.Warning1Name10_5
        If cfg.WarningQty_5 >= 11 Then txtWarning11_5.Text = cfg.Warning1Name11_5
        If cfg.WarningQty_5 >= 12 Then txtWarning12_5.Text = cfg.Warning1Name12_5
        If cfg.WarningQty_5 >= 13 Then txtWarning13_5.Text = cfg.Warning1Name13_5
        If cfg.WarningQty_5 >= 14 Then txtWarning14_5.Text = cfg.Warning1Name14_5
        If cfg.WarningQty_5 >= 15 Then txtWarning15_5.Text = cfg.Warning1Name15_5
        If cfg.WarningQty_5 >= 16 Then txtWarning16_5.Text = cfg.Warning1Name16_5
        If cfg.WarningQty_5 >= 17 Then txtWarning17_5.Text = cfg.Warning1Name17_5
        If cfg.WarningQty_5 >= 18 Then txtWarning18_5.Text = cfg.Warning1Name18_5
        If cfg.WarningQty_5 >= 19 Then txtWarning19_5.Text = cfg.Warning1Name19_5
        If cfg.WarningQty_5 >= 20 Then txtWarning20_5.Text = cfg.Warning1Name20_5
        If cfg.WarningQty_5 >= 21 Then txtWarning21_5.Text = cfg.Warning1Name21_5
        If cfg.WarningQty_5 >= 22 Then txtWarning22_5.Text = cfg.Warning1Name22_5
        If cfg.WarningQty_5 >= 23 Then txtWarning23_5.Text = cfg.Warning1Name23_5
        If cfg.WarningQty_5 >= 24 Then txtWarning24_5.Text = cfg.Warning1Name24_5
        If cfg.WarningQty_5 >= 25 Then txtWarning25_5.Text = cfg.Warning1Name25_5
        If cfg.WarningQty_5 >= 26 Then txtWarning26_5.Text = cfg.Warning1Name26_5
        If cfg.WarningQty_5 >= 27 Then txtWarning27_5.Text = cfg.Warning1Name27_5
        If cfg.WarningQty_5 >= 28 Then txtWarning28_5.Text = cfg.Warning1Name28_5
        If cfg.WarningQty_5 >= 29 Then txtWarning29_5.Text = cfg.Warning1Name29_5
        If cfg.WarningQty_5 >= 30 Then txtWarning30_5.Text = cfg.Warning1Name30_5
        If cfg.WarningQty_5 >= 31 Then txtWarning31_5.Text = cfg.Warning1Name31_5
        If cfg.WarningQty_5 >= 32 Then txtWarning32_5.Text = cfg.Warning1Name32_5
        ' ''' Din
        cmbDigitalInputQty_5.SelectedIndex = cfg.DinQty_5
        ' Up to four digital input names for device 5, written after its count combo is set.
        If cfg.DinQty_5 >= 1 Then txtDInput1_5.Text = cfg.Din1Name_5
        If cfg.DinQty_5 >= 2 Then txtDInput2_5.Text = cfg.Din2Name_5
        If cfg.DinQty_5 >= 3 Then txtDInput3_5.Text = cfg.Din3Name_5
        If cfg.DinQty_5 >= 4 Then txtDInput4_5.Text = cfg.Din4Name_5
        ''''Device IDs
        txtModbusID1.Text = cfg.MODBUS_ID1
        If cfg.DeviceQty >= 2 Then txtModbusID2.Text = cfg.MODBUS_ID2
        If cfg.DeviceQty >= 3 Then txtModbusID3.Text = cfg.MODBUS_ID3
        If cfg.DeviceQty >= 4 Then txtModbusID4.Text = cfg.MODBUS_ID4
        If cfg.DeviceQty >= 5 Then txtModbusID5.Text = cfg.MODBUS_ID5
        ' The device combo is offset by one: DeviceQty 1 selects index 0 and 5 selects index 4. A
        ' DeviceQty of 0 gives index -1, which clears the selection.
        cmbDeviceQty.SelectedIndex = cfg.DeviceQty - 1
        ''''Watchdog
        ' The address and ranges are in place before the write-register and enable boxes are set,
        ' because their handlers check the address against the ranges.
        txtWatchdogPreset_1to4.Text = cfg.Watchdog_PresetValue_1to4
        ' Preset and period values are shown as stored, without the prefix and the 1-based shift
        ' used for addresses.
        txtWatchdogPeriods_1to4.Text = cfg.Watchdog_Periods_1to4
        ' Bit &H40 of Watchdog_type marks the devices 1 to 4 watchdog as a write register. In that
        ' case, or when holding replaces input, the address gets prefix "4", otherwise "3".
        ' Example: address 0 gives "30001" with neither set and "40001" with &H40 set.
        p = IIf((cfg.Watchdog_type And &H40) <> 0 OrElse chkUseHoldingReplaceInput_1to4.Checked, "4", "3")
        ' This fills the address that was emptied at the top of the method. The ranges it is
        ' checked against are already in place.
        txtWatchdogAddr_1to4.Text = p & Format(cfg.Watchdog_addr_1to4 + 1, "0000")
        ' The write-register checkbox is set after its address, as the comment above requires.
        chkWatchdogInWriteReg_1to4.Checked = (cfg.Watchdog_type And &H40) <> 0
        txtWatchdogPreset_5.Text = cfg.Watchdog_PresetValue_5
        txtWatchdogPeriods_5.Text = cfg.Watchdog_Periods_5
        ' Device 5 uses bit &H80 in the same way, together with its own replace checkbox.
        p = IIf((cfg.Watchdog_type And &H80) <> 0 OrElse chkUseHoldingReplaceInput_5.Checked, "4", "3")
        ' Example: with &H80 clear and the device 5 replace box unchecked, address 9 shows
        ' "30010".
        txtWatchdogAddr_5.Text = p & Format(cfg.Watchdog_addr_5 + 1, "0000")
        chkWatchdogInWriteReg_5.Checked = (cfg.Watchdog_type And &H80) <> 0
        ' Bit &H1 enables the devices 1 to 4 watchdog. It is set only after both addresses and
        ' both write-register boxes are filled.
        chkWatchdogEnable_1to4.Checked = (cfg.Watchdog_type And &H1) <> 0
        ' Bits &H4 and &H8 select type 1 or type 2 for devices 1 to 4 and are tested in that
        ' order, so type 1 wins if both are set. With neither, type 0 is selected. Example:
        ' Watchdog_type &H45 gives enabled, type 1, write register and address prefix "4".
        If (cfg.Watchdog_type And &H4) <> 0 Then
            rdoWatchdogType1_1to4.Checked = True
        ElseIf (cfg.Watchdog_type And &H8) <> 0 Then
            rdoWatchdogType2_1to4.Checked = True
        Else
            rdoWatchdogType0_1to4.Checked = True
        End If
        ' Bit &H2 enables the device 5 watchdog.
        chkWatchdogEnable_5.Checked = (cfg.Watchdog_type And &H2) <> 0
        ' Device 5 uses &H10 and &H20 for the same type choice, with &H10 tested first. With
        ' neither set, type 0 is selected.
        If (cfg.Watchdog_type And &H10) <> 0 Then
            rdoWatchdogType1_5.Checked = True
        ElseIf (cfg.Watchdog_type And &H20) <> 0 Then
            rdoWatchdogType2_5.Checked = True
        Else
            rdoWatchdogType0_5.Checked = True
        End If
    End Sub
End Class
