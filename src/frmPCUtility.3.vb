Option Explicit On
Option Strict On
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports WSMBS
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Partial Public Class frmPCUtility
    Inherits Form

    Private Sub menuItemComOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemComOnline.Click
        If menuItemComOnline.Text = "Connect" Then

            If frmDevice(0).IsDisposed OrElse frmDevice(0).Visible = False Then
                If frmDevice(1).IsDisposed OrElse frmDevice(1).Visible = False Then
                    If frmDevice(2).IsDisposed OrElse frmDevice(2).Visible = False Then
                        If frmDevice(3).IsDisposed OrElse frmDevice(3).Visible = False Then
                            If frmDevice(4).IsDisposed OrElse frmDevice(4).Visible = False Then
                                menuItemComOnline.Enabled = False  'disable Connect menu
                                MsgBox("Please open State machine file firstly", MsgBoxStyle.Critical, "State machine is not open")
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
            OpenToolStripMenuItem.Enabled = False  'disable Open menu

            Dim DeviceSetting As ConFigDeviceStru
            Dim fsdata As FileStream = Nothing
            Dim bfdata As BinaryFormatter
            Dim Result As Result
            If DeviceComPort Is Nothing Then
                Try
                    fsdata = New FileStream("Garneza_Cur.dcfg", FileMode.Open, FileAccess.Read)
                    bfdata = New BinaryFormatter
                    DeviceSetting = CType(bfdata.Deserialize(fsdata), ConFigDeviceStru)
                    fsdata.Close()
                Catch ex As Exception
                    If fsdata IsNot Nothing Then fsdata.Close()
                    DeviceSetting.DeviceComPort = "COM1"
                End Try
                DeviceComPort = DeviceSetting.DeviceComPort
            End If
            ModbusCtrl.PortName = DeviceComPort
            ModbusCtrl.Parity = Parity.None
            ModbusCtrl.BaudRate = 115200
            ModbusCtrl.RemoveEcho = False
            ModbusCtrl.ResponseTimeout = 1000
            ModbusCtrl.StopBits = 1
            ModbusCtrl.LicenseKey("YOUR-WSMBS-LICENSE-KEY")

            Result = ModbusCtrl.Open()
            If Result <> 0 Then
                MsgBox(ModbusCtrl.GetLastErrorString + vbNewLine + "Please click menu 'Simulator Settings/Device Settings to select corrct COM port and then click x to close dialog", MsgBoxStyle.Critical, "ERROR for open COM")

                DeviceComPort_Is_open = False
                statusLabel.Text = "Disconnected with Simulator"
                OpenToolStripMenuItem.Enabled = True  'enable Open menu
            Else
                menuItemComOnline.Text = "Disonnect"
                DeviceComPort_Is_open = True
                statusLabel.Text = "Connected with Simulator"

                If diaDeviceConfig.IsDisposed Then
                    diaDeviceConfig = New diaDeviceSetting(Me)
                End If
                Try
                    fsdata = New FileStream("Garneza_Cur.dcfg", FileMode.Open, FileAccess.Read)
                    bfdata = New BinaryFormatter
                    ConFigDevice = CType(bfdata.Deserialize(fsdata), ConFigDeviceStru)
                    fsdata.Close()

                Catch ex As Exception
                    If fsdata IsNot Nothing Then fsdata.Close()
                    ConFigDevice.DeviceComPort = "COM1"
                    ConFigDevice.InputRegSegmQty_1to4 = 1
                    ConFigDevice.InputRegAddrRange1_startAddr_1to4 = &H0
                    ConFigDevice.InputRegAddrRange1_length_1to4 = &H3C
                    ConFigDevice.HoldingRegSegmQty_1to4 = 1
                    ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = &H0
                    ConFigDevice.HoldingRegAddrRange1_length_1to4 = &H3C
                    ConFigDevice.DiscreteRegSegmQty_1to4 = 1
                    ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 = &H0
                    ConFigDevice.DiscreteRegAddrRange1_length_1to4 = &H3C
                    ConFigDevice.CoilRegSegmQty_1to4 = 1
                    ConFigDevice.CoilRegAddrRange1_startAddr_1to4 = &H0
                    ConFigDevice.CoilRegAddrRange1_length_1to4 = &H3C
                    ConFigDevice.InputRegSegmQty_5 = 1
                    ConFigDevice.InputRegAddrRange1_startAddr_5 = &H0
                    ConFigDevice.InputRegAddrRange1_length_5 = &H3C
                    ConFigDevice.HoldingRegSegmQty_5 = 1
                    ConFigDevice.HoldingRegAddrRange1_startAddr_5 = &H0
                    ConFigDevice.HoldingRegAddrRange1_length_5 = &H3C
                    ConFigDevice.DiscreteRegSegmQty_5 = 1
                    ConFigDevice.DiscreteRegAddrRange1_startAddr_5 = &H0
                    ConFigDevice.DiscreteRegAddrRange1_length_5 = &H3C
                    ConFigDevice.CoilRegSegmQty_5 = 1
                    ConFigDevice.CoilRegAddrRange1_startAddr_5 = &H0
                    ConFigDevice.CoilRegAddrRange1_length_5 = &H3C
                    ConFigDevice.DeviceQty = 5
                    ConFigDevice.MODBUS_ID1 = &HB
                    ConFigDevice.MODBUS_ID2 = &HC
                    ConFigDevice.MODBUS_ID3 = &HD
                    ConFigDevice.MODBUS_ID4 = &HE
                    ConFigDevice.MODBUS_ID5 = &HF
                    ConFigDevice.DeviceCtrlSetting = &H30
                    ConFigDevice.Watchdog_type = &HD3
                    ConFigDevice.Watchdog_addr_1to4 = &HA
                    ConFigDevice.Watchdog_addr_5 = &HA
                    ConFigDevice.Watchdog_PresetValue_1to4 = &HBB8
                    ConFigDevice.Watchdog_PresetValue_5 = &HBB8
                    ConFigDevice.Watchdog_Periods_1to4 = &H1F4
                    ConFigDevice.Watchdog_Periods_5 = &H1F4
                    ConFigDevice.FaultQty_1to4 = 0
                    ConFigDevice.WarningQty_1to4 = 0
                    ConFigDevice.DinQty_1to4 = 0
                    ConFigDevice.FaultQty_5 = 0
                    ConFigDevice.WarningQty_5 = 0
                    ConFigDevice.DinQty_5 = 0
                End Try


                Dim fourDeviceConfigRegs(178) As Short
                Dim deviceSettingRegs(89) As Short
                Result = ModbusCtrl.ReadUserDefinedRegisters(&H1, &HD, &H0, 89, fourDeviceConfigRegs)
                If Result <> 0 Then
                    MsgBox(ModbusCtrl.GetLastErrorString(), MsgBoxStyle.Critical, "Read Device Config Settings Error")
                    ModbusCtrl.Close()
                    menuItemComOnline.Text = "Connect"
                    DeviceComPort_Is_open = False
                    statusLabel.Text = "Disconnected with Simulator"
                    OpenToolStripMenuItem.Enabled = True  'enable Open menu
                    Exit Sub
                End If
                Result = ModbusCtrl.ReadUserDefinedRegisters(&H1, &HD, &H59, &H5A, deviceSettingRegs)
                If Result <> 0 Then
                    MsgBox(ModbusCtrl.GetLastErrorString(), MsgBoxStyle.Critical, "Read Device Config Settings Error")
                    ModbusCtrl.Close()
                    menuItemComOnline.Text = "Connect"
                    DeviceComPort_Is_open = False
                    statusLabel.Text = "Disconnected with Simulator"
                    OpenToolStripMenuItem.Enabled = True  'enable Open menu
                    Exit Sub
                End If

                For n = &H59 To &HB2
                    fourDeviceConfigRegs(n) = deviceSettingRegs(n - &H59)
                Next
                diaDeviceConfig.Regs2Param(fourDeviceConfigRegs)
                If (ConFigDevice.DeviceCtrlSetting And &H40) = 0 Then
                    ConFigDevice.DiscreteRegSegmQty_1to4 = 0
                    ConFigDevice.CoilRegSegmQty_1to4 = 0
                End If
                If (ConFigDevice.DeviceCtrlSetting And &H80) = 0 Then
                    ConFigDevice.DiscreteRegSegmQty_5 = 0
                    ConFigDevice.CoilRegSegmQty_5 = 0
                End If
                Dim i As Integer
                For i = 4 To 0 Step -1



                    If i <= ConFigDevice.DeviceQty - 1 Then
                        If frmDevice(i).IsDisposed Then
                            frmDevice(i) = New frmState(Me)
                            frmDevice(i).Text = "Device " & (i + 1).ToString
                            frmDevice(i).MdiParent = Me
                            frmDevice(i).Show()
                            If frmDevice(i).DisplayNshape.Diagram IsNot Nothing Then
                                ReDim dirty(i)(CInt(frmDevice(i).DisplayNshape.Diagram.Shapes.Count))
                                For n = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                                    Try
                                        dirty(i)(n) = True
                                    Catch ex As Exception

                                    End Try

                                Next n
                            End If

                        End If
                        If frmDevice(i).DisplayNshape.Diagram Is Nothing Then
                            frmDevice(i).Show()
                            ' Showing loads the diagram only into a window that has not loaded yet;
                            ' a project without this device's diagram cannot run.
                            If frmDevice(i).DisplayNshape.Diagram Is Nothing Then
                                MsgBox("Please open State machine file firstly", MsgBoxStyle.Critical, "State machine is not open")
                                ModbusCtrl.Close()
                                menuItemComOnline.Text = "Connect"
                                DeviceComPort_Is_open = False
                                statusLabel.Text = "Disconnected with Simulator"
                                OpenToolStripMenuItem.Enabled = True  'enable Open menu
                                Exit Sub
                            End If
                            ReDim dirty(i)(CInt(frmDevice(i).DisplayNshape.Diagram.Shapes.Count))
                            For n = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                                Try
                                    dirty(i)(n) = True
                                Catch ex As Exception

                                End Try

                            Next n

                        End If
                        frmDevice(i).Show()
                    Else
                        frmDevice(i).Hide()

                    End If

                Next i
                For i = 0 To 4
                    If i <= ConFigDevice.DeviceQty - 1 Then
                        ReDim NextSeq(i)(frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1)
                        ReDim NextSeq_Fail(i)(frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1)
                    Else
                        ReDim NextSeq(i)(0)
                        ReDim NextSeq_Fail(i)(0)
                    End If
                Next i
                For i = 0 To 4
                    If i <= ConFigDevice.DeviceQty - 1 Then
                        For n = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                            NextSeq(i)(n) = -1
                            NextSeq_Fail(i)(n) = -1
                        Next n
                    Else
                        NextSeq(i)(0) = -1
                        NextSeq_Fail(i)(0) = -1
                    End If
                Next i

                frmMonitorReg.changed = True
                frmFaultInput.changed = True
                frmWarning.changed = True

                Dim ReturnInt As Integer = CreateConnectionArray()
                If ReturnInt < 0 Then
                    MsgBox("Device " & (-ReturnInt).ToString & ": Some connections are floating, please verify connection line", MsgBoxStyle.Critical, "State Machine problem")
                    ModbusCtrl.Close()
                    menuItemComOnline.Text = "Connect"
                    DeviceComPort_Is_open = False
                    statusLabel.Text = "Disconnected with Simulator"
                    OpenToolStripMenuItem.Enabled = True  'enable Open menu
                    Exit Sub
                End If
                If Not creatAllScript() Then
                    ModbusCtrl.Close()
                    menuItemComOnline.Text = "Connect"
                    DeviceComPort_Is_open = False
                    statusLabel.Text = "Disconnected with Simulator"
                    OpenToolStripMenuItem.Enabled = True  'enable Open menu
                    Exit Sub
                End If
                For i = 0 To ConFigDevice.DeviceQty - 1
                    For n = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                        Try
                            dirty(i)(n) = False
                        Catch ex As Exception

                        End Try

                    Next n
                Next i

                'Read Register
                Dim ReadReg(&HFFFF) As UShort
                Dim WriteReg(&HFFFF) As UShort
                Dim linkIsActive_global(1) As Boolean
                Dim initial_sendBuf_b_global(1) As Boolean
                Dim initial_recvBuf_b_global(1) As Boolean
                Dim VerifyComplete_global(1) As Boolean
                Dim ResumeDisplay_global(1) As Boolean
                Dim DelayComplete_global(1) As Boolean
                Dim StateFinished As Boolean
                Dim NextStateNo As UShort
                Dim StateFailed As Boolean
                FirstTimeEnterState = True
                For i = 0 To ConFigDevice.DeviceQty - 1
                    ActivateState(i) = getInitialStateShapeNumber(frmDevice(i).DisplayNshape.Diagram)
                    If ActivateState(i) = -1 Then
                        ActivateState(i) = 0
                        MsgBox("Device " & (i + 1).ToString & " has not been set up initial state Or no any State, Please click it to set up initial state or drag into new State", MsgBoxStyle.Critical, "State Machine problem")
                        ModbusCtrl.Close()
                        menuItemComOnline.Text = "Connect"
                        DeviceComPort_Is_open = False
                        statusLabel.Text = "Disconnected with Simulator"
                        OpenToolStripMenuItem.Enabled = True  'enable Open menu
                        If i > 0 Then
                            For n = 0 To i - 1
                                Dim shape As Shape = frmDevice(n).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(n))
                                changeShapeColor(shape, False)
                                Dim captionedShape As ICaptionedShape = CType(shape, ICaptionedShape)
                                If shape.Template.ToString.Equals("Verify") Then
                                    captionedShape.SetCaptionText(0, Text4ResumeDisplay(n))
                                End If
                                If shape.Template.ToString.Equals("Delay") Then
                                    captionedShape.SetCaptionText(0, Text4ResumeDisplay(n))
                                End If
                            Next
                        End If
                        Exit Sub
                    Else
                        Dim shape As Shape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                        changeShapeColor(shape, True)

                        Dim captionedShape As ICaptionedShape = CType(shape, ICaptionedShape)
                        If shape.Template.ToString.Equals("Verify") Then
                            Text4ResumeDisplay(i) = captionedShape.GetCaptionText(0)
                            If TimeOut(i)(ActivateState(i)) <> 0 Then
                            End If


                        ElseIf shape.Template.ToString.Equals("Delay") Then
                            Text4ResumeDisplay(i) = captionedShape.GetCaptionText(0)
                            If script(i)(ActivateState(i)) Is Nothing Then
                                NextStateNo = 0
                            Else
                                If i < 4 Then

                                    For p As Integer = ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange1_length_1to4 - 1)
                                        WriteReg(p) = WriteReg_g(i, p)
                                    Next
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 1 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange2_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 2 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange3_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 3 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange4_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 4 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange5_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 5 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange6_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 6 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange7_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 7 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange8_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 8 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange9_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 9 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange10_length_1to4 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If

                                    '==================================================
                                    For p As Integer = ConFigDevice.InputRegAddrRange1_startAddr_1to4 To (ConFigDevice.InputRegAddrRange1_startAddr_1to4 + ConFigDevice.InputRegAddrRange1_length_1to4 - 1)
                                        ReadReg(p) = ReadReg_g(i, p)
                                    Next
                                    If ConFigDevice.InputRegSegmQty_1to4 > 1 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange2_startAddr_1to4 To (ConFigDevice.InputRegAddrRange2_startAddr_1to4 + ConFigDevice.InputRegAddrRange2_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 2 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange3_startAddr_1to4 To (ConFigDevice.InputRegAddrRange3_startAddr_1to4 + ConFigDevice.InputRegAddrRange3_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 3 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange4_startAddr_1to4 To (ConFigDevice.InputRegAddrRange4_startAddr_1to4 + ConFigDevice.InputRegAddrRange4_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 4 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange5_startAddr_1to4 To (ConFigDevice.InputRegAddrRange5_startAddr_1to4 + ConFigDevice.InputRegAddrRange5_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 5 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange6_startAddr_1to4 To (ConFigDevice.InputRegAddrRange6_startAddr_1to4 + ConFigDevice.InputRegAddrRange6_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 6 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange7_startAddr_1to4 To (ConFigDevice.InputRegAddrRange7_startAddr_1to4 + ConFigDevice.InputRegAddrRange7_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 7 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange8_startAddr_1to4 To (ConFigDevice.InputRegAddrRange8_startAddr_1to4 + ConFigDevice.InputRegAddrRange8_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 8 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange9_startAddr_1to4 To (ConFigDevice.InputRegAddrRange9_startAddr_1to4 + ConFigDevice.InputRegAddrRange9_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_1to4 > 9 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange10_startAddr_1to4 To (ConFigDevice.InputRegAddrRange10_startAddr_1to4 + ConFigDevice.InputRegAddrRange10_length_1to4 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                Else

                                    For p As Integer = ConFigDevice.HoldingRegAddrRange1_startAddr_5 To (ConFigDevice.HoldingRegAddrRange1_startAddr_5 + ConFigDevice.HoldingRegAddrRange1_length_5 - 1)
                                        WriteReg(p) = WriteReg_g(i, p)
                                    Next
                                    If ConFigDevice.HoldingRegSegmQty_5 > 1 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange2_startAddr_5 To (ConFigDevice.HoldingRegAddrRange2_startAddr_5 + ConFigDevice.HoldingRegAddrRange2_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 2 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange3_startAddr_5 To (ConFigDevice.HoldingRegAddrRange3_startAddr_5 + ConFigDevice.HoldingRegAddrRange3_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 3 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange4_startAddr_5 To (ConFigDevice.HoldingRegAddrRange4_startAddr_5 + ConFigDevice.HoldingRegAddrRange4_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 4 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange5_startAddr_5 To (ConFigDevice.HoldingRegAddrRange5_startAddr_5 + ConFigDevice.HoldingRegAddrRange5_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 5 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange6_startAddr_5 To (ConFigDevice.HoldingRegAddrRange6_startAddr_5 + ConFigDevice.HoldingRegAddrRange6_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 6 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange7_startAddr_5 To (ConFigDevice.HoldingRegAddrRange7_startAddr_5 + ConFigDevice.HoldingRegAddrRange7_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 7 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange8_startAddr_5 To (ConFigDevice.HoldingRegAddrRange8_startAddr_5 + ConFigDevice.HoldingRegAddrRange8_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 8 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange9_startAddr_5 To (ConFigDevice.HoldingRegAddrRange9_startAddr_5 + ConFigDevice.HoldingRegAddrRange9_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 9 Then
                                        For p As Integer = ConFigDevice.HoldingRegAddrRange10_startAddr_5 To (ConFigDevice.HoldingRegAddrRange10_startAddr_5 + ConFigDevice.HoldingRegAddrRange10_length_5 - 1)
                                            WriteReg(p) = WriteReg_g(i, p)
                                        Next
                                    End If

                                    '==================================================
                                    For p As Integer = ConFigDevice.InputRegAddrRange1_startAddr_5 To (ConFigDevice.InputRegAddrRange1_startAddr_5 + ConFigDevice.InputRegAddrRange1_length_5 - 1)
                                        ReadReg(p) = ReadReg_g(i, p)
                                    Next
                                    If ConFigDevice.InputRegSegmQty_5 > 1 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange2_startAddr_5 To (ConFigDevice.InputRegAddrRange2_startAddr_5 + ConFigDevice.InputRegAddrRange2_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 2 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange3_startAddr_5 To (ConFigDevice.InputRegAddrRange3_startAddr_5 + ConFigDevice.InputRegAddrRange3_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 3 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange4_startAddr_5 To (ConFigDevice.InputRegAddrRange4_startAddr_5 + ConFigDevice.InputRegAddrRange4_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 4 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange5_startAddr_5 To (ConFigDevice.InputRegAddrRange5_startAddr_5 + ConFigDevice.InputRegAddrRange5_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 5 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange6_startAddr_5 To (ConFigDevice.InputRegAddrRange6_startAddr_5 + ConFigDevice.InputRegAddrRange6_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 6 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange7_startAddr_5 To (ConFigDevice.InputRegAddrRange7_startAddr_5 + ConFigDevice.InputRegAddrRange7_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 7 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange8_startAddr_5 To (ConFigDevice.InputRegAddrRange8_startAddr_5 + ConFigDevice.InputRegAddrRange8_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 8 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange9_startAddr_5 To (ConFigDevice.InputRegAddrRange9_startAddr_5 + ConFigDevice.InputRegAddrRange9_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 9 Then
                                        For p As Integer = ConFigDevice.InputRegAddrRange10_startAddr_5 To (ConFigDevice.InputRegAddrRange10_startAddr_5 + ConFigDevice.InputRegAddrRange10_length_5 - 1)
                                            ReadReg(p) = ReadReg_g(i, p)
                                        Next
                                    End If
                                End If

                                script(i)(ActivateState(i)).DoWork(ReadReg, WriteReg, linkIsActive_global, initial_sendBuf_b_global, initial_recvBuf_b_global, VerifyComplete_global, ResumeDisplay_global, DelayComplete_global, StateFinished, NextStateNo, StateFailed)
                            End If
                        End If


                    End If

                Next i

                clearAllGlobalReg()
                timControl.Enabled = True ' Inteval Timer scan mbs with diagrams
                SaveToolStripMenuItem.Enabled = False  'disable Save menu
                SaveAsToolStripMenuItem.Enabled = False  'disable SaveAs menu
                SaveAllToolStripMenuItem.Enabled = False  'disable SaveAll menu
            End If
        Else '==== Disconnect
            OpenToolStripMenuItem.Enabled = True  'enable Open menu
            timControl.Enabled = False
            ModbusCtrl.Close()
            menuItemComOnline.Text = "Connect"
            DeviceComPort_Is_open = False
            statusLabel.Text = "Disconnected with Simulator"
            For i = 0 To ConFigDevice.DeviceQty - 1
                If frmDevice(i).DisplayNshape.Diagram Is Nothing Then

                Else
                    Dim shape As Shape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                    changeShapeColor(shape, False)

                    Dim captionedShape As ICaptionedShape = CType(shape, ICaptionedShape)
                    If shape.Template.ToString.Equals("Verify") Then
                        If TimeOut(i)(ActivateState(i)) <> 0 Then
                            captionedShape.SetCaptionText(0, Text4ResumeDisplay(i))
                        End If
                    ElseIf shape.Template.ToString.Equals("Delay") Then
                        captionedShape.SetCaptionText(0, Text4ResumeDisplay(i))
                    End If
                    changeShapeColor(frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(i)), False)
                End If

            Next
            If EntireStateMachine_Modified Then
                SaveToolStripMenuItem.Enabled = True  'enable Save menu
                SaveAsToolStripMenuItem.Enabled = True  'enable SaveAs menu
                SaveAllToolStripMenuItem.Enabled = True  'enable SaveAll menu
            Else
                SaveToolStripMenuItem.Enabled = False  'disable Save menu
                SaveAsToolStripMenuItem.Enabled = False  'disable SaveAs menu
                SaveAllToolStripMenuItem.Enabled = False  'disable SaveAll menu
            End If

        End If
        setSecurity()

    End Sub


End Class
