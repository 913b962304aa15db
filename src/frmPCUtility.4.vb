Imports WSMBS
Imports Dataweb.NShape
Imports Dataweb.NShape.WinFormsUI
Imports System.Threading

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    Private Sub closed_App()
        timControl.Enabled = False

        '''''''''''''''''''''''''''''''''''''''''''''''''
        'Change current shape color to tranparence and recover ResumeDisplay
        For j As Integer = 0 To ConFigDevice.DeviceQty - 1
            If frmDevice(j).DisplayNshape.Diagram Is Nothing Then
                Continue For
            End If

            'If there is no matched State Machine reading from file, current active state may exceed number of state machine.
            If ActivateState(j) <= frmDevice(j).DisplayNshape.Diagram.Shapes.Count - 1 Then
                Dim sh As Shape = frmDevice(j).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(j))
                changeShapeColor(sh, False)
                Dim parentShape As Advanced.ICaptionedShape = CType(sh, Advanced.ICaptionedShape)
                If sh.Template.ToString.Equals("Verify") Then
                    If TimeOut(j) IsNot Nothing Then
                        If TimeOut(j)(ActivateState(j)) <> 0 Then
                            parentShape.SetCaptionText(0, Text4ResumeDisplay(j))
                        End If
                    End If
                ElseIf sh.Template.ToString.Equals("Delay") AndAlso Text4ResumeDisplay(j) IsNot Nothing Then
                    parentShape.SetCaptionText(0, Text4ResumeDisplay(j))
                End If
            End If
        Next

        If ProjectNShape.Name.Equals("Garneza_Cur") Then
            ProjectNShape.Repository.SaveChanges()
            StoreScriptTag_toFile(ProjectNShape.Name & ".scr")
        Else
            If (Not frmDevice(0).IsDisposed AndAlso frmDevice(0).Visible) OrElse
               (Not frmDevice(1).IsDisposed AndAlso frmDevice(1).Visible) OrElse
               (Not frmDevice(2).IsDisposed AndAlso frmDevice(2).Visible) OrElse
               (Not frmDevice(3).IsDisposed AndAlso frmDevice(3).Visible) OrElse
               (Not frmDevice(4).IsDisposed AndAlso frmDevice(4).Visible) Then
                If EntireStateMachine_Modified Then
                    If MsgBox("Do you want to save State Machine?", MsgBoxStyle.YesNo, "Store State machine") = MsgBoxResult.Yes Then
                        ProjectNShape.Repository.SaveChanges()
                        StoreScriptTag_toFile(ProjectNShape.Name & ".scr")
                        CopyFile(ProjectNShape.Name + XmlStore1.FileExtension, FileName4StateMachine)
                        CopyFile(ProjectNShape.Name + ".scr", FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr")
                        CopyFile(FileName4StateMachine, "Garneza_Cur.nspj")
                        CopyFile(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr", "Garneza_Cur.scr")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub frmPCUtility_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        closed_App()
    End Sub

    Private Sub frmPCUtility_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.menuItemComOnline.Enabled = False
        statusLabel.Text = "Disconnected with Simulator"
        statusLabel.Visible = True
        statusProgress.Visible = False

        frmDevice(0) = New frmState(Me)
        frmDevice(1) = New frmState(Me)
        frmDevice(2) = New frmState(Me)
        frmDevice(3) = New frmState(Me)
        frmDevice(4) = New frmState(Me)

        frmDevice(0).Text = "Device 1"
        frmDevice(1).Text = "Device 2"
        frmDevice(2).Text = "Device 3"
        frmDevice(3).Text = "Device 4"
        frmDevice(4).Text = "Device 5"

        frmDevice(0).MdiParent = Me
        frmDevice(1).MdiParent = Me
        frmDevice(2).MdiParent = Me
        frmDevice(3).MdiParent = Me
        frmDevice(4).MdiParent = Me

        ' Create the initial project
        XmlStore1.DirectoryName = Environment.CurrentDirectory
        XmlStore1.FileExtension = "nspj"
        ProjectNShape.Name = "Garneza_Cur"
        ProjectNShape.LibrarySearchPaths.Add(XmlStore1.DirectoryName)
        ProjectNShape.AutoLoadLibraries = True
        ProjectNShape.Open()
        For i As Integer = 4 To 0 Step -1
            frmDevice(i).Show()
        Next
        resumeScriptTag_frmFile("Garneza_Cur.scr")
        setSecurity_init()

        StateMachineModified(0) = True
        StateMachineModified(1) = True
        StateMachineModified(2) = True
        StateMachineModified(3) = True
        StateMachineModified(4) = True
        EntireStateMachine_Modified = False

        SaveToolStripMenuItem.Enabled = False
        SaveAsToolStripMenuItem.Enabled = False
        SaveAllToolStripMenuItem.Enabled = False

        Try
            Using s As IO.FileStream = New IO.FileStream("Garneza_Cur.dcfg", IO.FileMode.Open, IO.FileAccess.Read)
                Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                ConFigDevice = b.Deserialize(s)
            End Using
        Catch ex As Exception
            ConFigDevice.DeviceComPort = "COM1"
            ConFigDevice.InputRegSegmQty_1to4 = 1
            ConFigDevice.InputRegAddrRange1_startAddr_1to4 = 0
            ConFigDevice.InputRegAddrRange1_length_1to4 = 60
            ConFigDevice.HoldingRegSegmQty_1to4 = 1
            ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 = 0
            ConFigDevice.HoldingRegAddrRange1_length_1to4 = 60
            ConFigDevice.DiscreteRegSegmQty_1to4 = 1
            ConFigDevice.DiscreteRegAddrRange1_startAddr_1to4 = 0
            ConFigDevice.DiscreteRegAddrRange1_length_1to4 = 60
            ConFigDevice.CoilRegSegmQty_1to4 = 1
            ConFigDevice.CoilRegAddrRange1_startAddr_1to4 = 0
            ConFigDevice.CoilRegAddrRange1_length_1to4 = 60

            ConFigDevice.InputRegSegmQty_5 = 1
            ConFigDevice.InputRegAddrRange1_startAddr_5 = 0
            ConFigDevice.InputRegAddrRange1_length_5 = 60
            ConFigDevice.HoldingRegSegmQty_5 = 1
            ConFigDevice.HoldingRegAddrRange1_startAddr_5 = 0
            ConFigDevice.HoldingRegAddrRange1_length_5 = 60
            ConFigDevice.DiscreteRegSegmQty_5 = 1
            ConFigDevice.DiscreteRegAddrRange1_startAddr_5 = 0
            ConFigDevice.DiscreteRegAddrRange1_length_5 = 60
            ConFigDevice.CoilRegSegmQty_5 = 1
            ConFigDevice.CoilRegAddrRange1_startAddr_5 = 0
            ConFigDevice.CoilRegAddrRange1_length_5 = 60

            ConFigDevice.DeviceQty = 5
            ConFigDevice.MODBUS_ID1 = 11
            ConFigDevice.MODBUS_ID2 = 12
            ConFigDevice.MODBUS_ID3 = 13
            ConFigDevice.MODBUS_ID4 = 14
            ConFigDevice.MODBUS_ID5 = 15
            ConFigDevice.DeviceCtrlSetting = &H30

            ConFigDevice.Watchdog_type = &HD3
            ConFigDevice.Watchdog_addr_1to4 = 10
            ConFigDevice.Watchdog_addr_5 = 10
            ConFigDevice.Watchdog_PresetValue_1to4 = 3000
            ConFigDevice.Watchdog_PresetValue_5 = 3000
            ConFigDevice.Watchdog_Periods_1to4 = 500
            ConFigDevice.Watchdog_Periods_5 = 500

            ConFigDevice.FaultQty_1to4 = 0
            ConFigDevice.WarningQty_1to4 = 0
            ConFigDevice.DinQty_1to4 = 0

            ConFigDevice.FaultQty_5 = 0
            ConFigDevice.WarningQty_5 = 0
            ConFigDevice.DinQty_5 = 0
        End Try
    End Sub

    Private Sub DevicesSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DevicesSettingsToolStripMenuItem.Click

        If diaDeviceConfig.IsDisposed Then
            diaDeviceConfig = New diaDeviceSetting(Me)
        End If
        diaDeviceConfig.MdiParent = Me

        Me.menuItemComOnline.Visible = False

        diaDeviceConfig.Param2Form()
        diaDeviceConfig.Show()
    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click
        Dim i As Integer
        FileName4StateMachine = Nothing

        ' Create the initial project
        ProjectNShape.Close()
        If frmDevice(0).IsDisposed Then
        Else
            frmDevice(0).Close()
        End If
        If frmDevice(1).IsDisposed Then
        Else
            frmDevice(1).Close()
        End If
        If frmDevice(2).IsDisposed Then
        Else
            frmDevice(2).Close()
        End If
        If frmDevice(3).IsDisposed Then
        Else
            frmDevice(3).Close()
        End If
        If frmDevice(4).IsDisposed Then
        Else
            frmDevice(4).Close()
        End If

        My.Computer.FileSystem.CopyFile("Garneza_Empty.nspj", "Garneza_Cur.nspj", True)
        My.Computer.FileSystem.CopyFile("Garneza_Empty.scr", "Garneza_Cur.scr", True)
        menuItemComOnline.Enabled = True
        ProjectNShape.Name = "Garneza_Cur"
        ProjectNShape.Open()
        For i = 4 To 0 Step -1
            If frmDevice(i).IsDisposed Then
                frmDevice(i) = New frmState(Me)
            End If
            frmDevice(i).Text = "Device " & i + 1
            frmDevice(i).MdiParent = Me
            frmDevice(i).Show()
        Next
        resumeScriptTag_frmFile("Garneza_Cur.scr")
        setSecurity()

        StateMachineModified(0) = True
        StateMachineModified(1) = True
        StateMachineModified(2) = True
        StateMachineModified(3) = True
        StateMachineModified(4) = True

        Me.InitialStateLockToolStripMenuItem.Checked = False
    End Sub

    Private Sub InitialStateLockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitialStateLockToolStripMenuItem.Click
        InitialStateLockToolStripMenuItem.Checked = Not InitialStateLockToolStripMenuItem.Checked
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Dim OriginalFileName_temp As String
        Dim ErrorCode_temp As UShort
        Dim Result_temp As Boolean

        If diaDeviceConfig.IsDisposed Then
            diaDeviceConfig = New diaDeviceSetting(Me)
        End If

        Dim fdlg As OpenFileDialog = New OpenFileDialog
        fdlg.Filter = "Bus Config File(*.bcfg)|*.bcfg|Device Config File(*.dcfg)|*.dcfg|State Machine File(*.nspj)|*.nspj"
        If diaBUSConfig.Visible = True Then
            fdlg.FilterIndex = 1
        ElseIf diaDeviceConfig.Visible = True Then
            fdlg.FilterIndex = 2
        Else
            fdlg.FilterIndex = 3
        End If

        If fdlg.ShowDialog = DialogResult.OK Then
            If fdlg.FilterIndex = 1 Then
                FileName4BusConfig = fdlg.FileName
                Using s As IO.FileStream = CType(fdlg.OpenFile(), IO.FileStream)
                    Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    b.Binder = New ConfigFileBinder(GetType(ConFigStru))
                    diaBUSConfig.ConfigData = b.Deserialize(s)
                    diaBUSConfig.Param2Form()

                End Using
            ElseIf fdlg.FilterIndex = 2 Then
                FileName4DeviceConfig = fdlg.FileName
                Using s As IO.FileStream = CType(fdlg.OpenFile(), IO.FileStream)
                    Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    b.Binder = New ConfigFileBinder(GetType(ConFigDeviceStru))
                    ConFigDevice = b.Deserialize(s)
                    diaDeviceConfig.Param2Form()

                End Using
            ElseIf fdlg.FilterIndex = 3 Then
                If (FileName4StateMachine Is Nothing) Then
                Else
                    OriginalFileName_temp = FileName4StateMachine
                End If
                FileName4StateMachine = fdlg.FileName
                ProjectNShape.Close()

                If frmDevice(0).IsDisposed Then
                Else
                    frmDevice(0).Close()
                End If
                If frmDevice(1).IsDisposed Then
                Else
                    frmDevice(1).Close()
                End If
                If frmDevice(2).IsDisposed Then
                Else
                    frmDevice(2).Close()
                End If
                If frmDevice(3).IsDisposed Then
                Else
                    frmDevice(3).Close()
                End If
                If frmDevice(4).IsDisposed Then
                Else
                    frmDevice(4).Close()
                End If

                ProjectNShape.Name = FileName4StateMachine.Substring(0, Len(FileName4StateMachine) - 5)
                ProjectNShape.Open()

                Dim i As Integer
                'show frmDevice and clean state
                For i = IIf(online = True, ConFigDevice.DeviceQty - 1, 4) To 0 Step -1
                    If frmDevice(i).IsDisposed Then
                        frmDevice(i) = New frmState(Me)
                    End If
                    frmDevice(i).Text = "Device " & i + 1
                    frmDevice(i).MdiParent = Me
                    If menuItemComOnline.Text.Equals("Connect") Then
                        frmDevice(i).Show()
                    Else
                        If i <= ConFigDevice.DeviceQty - 1 Then
                            frmDevice(i).Show()
                        Else
                            frmDevice(i).Hide()
                        End If
                    End If
                    ReDim dirty(i)(0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count)
                    For j As Integer = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                        Try
                            dirty(i)(j) = True
                        Catch q As Exception
                        End Try
                    Next
                Next
                resumeScriptTag_frmFile(FileName4StateMachine.Substring(0, Len(FileName4StateMachine) - 5) & ".scr")
                setSecurity()

                menuItemComOnline.Enabled = True
                EntireStateMachine_Modified = False
                SaveToolStripMenuItem.Enabled = False
                SaveAsToolStripMenuItem.Enabled = False
                SaveAllToolStripMenuItem.Enabled = False
                InitialStateLockToolStripMenuItem.Checked = True

                If (OriginalFileName_temp Is Nothing) Then
                    StateMachineModified(0) = True
                    StateMachineModified(1) = True
                    StateMachineModified(2) = True
                    StateMachineModified(3) = True
                    StateMachineModified(4) = True
                ElseIf FileName4StateMachine.Equals(OriginalFileName_temp) Then
                Else
                    StateMachineModified(0) = True
                    StateMachineModified(1) = True
                    StateMachineModified(2) = True
                    StateMachineModified(3) = True
                    StateMachineModified(4) = True
                End If

                If menuItemComOnline.Text.Equals("Disonnect") Then
                    timControl.Enabled = False
                    For i = 0 To 4
                        If i <= ConFigDevice.DeviceQty - 1 Then
                            ReDim NextSeq(i)(0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1)
                            ReDim NextSeq_Fail(i)(0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1)
                        Else
                            ReDim NextSeq(i)(0 To 0)
                            ReDim NextSeq_Fail(i)(0 To 0)
                        End If
                    Next
                    For i = 0 To 4
                        If i <= ConFigDevice.DeviceQty - 1 Then
                            For j As Integer = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                                NextSeq(i)(j) = -1
                                NextSeq_Fail(i)(j) = -1
                            Next
                        Else
                            NextSeq(i)(0) = -1
                            NextSeq_Fail(i)(0) = -1
                        End If
                    Next

                    ''''''''''''''''''''''''''''''''''''
                    'Create scr files associated with nspj files
                    ''''''''''''''''''''''''''''''''''''
                    Dim retval As Integer = CreateConnectionArray()
                    If retval < 0 Then
                        MsgBox("Device " & CStr(0 - retval) & ": Some connections are floating, please verify connection line", MsgBoxStyle.Critical, "State Machine problem")
                        ModbusCtrl.Close()
                        Me.menuItemComOnline.Text = "Connect"
                        DeviceComPort_Is_open = False
                        statusLabel.Text = "Disconnected with Simulator"
                        Exit Sub
                    End If

                    If creatAllScript() = False Then
                        ModbusCtrl.Close()
                        Me.menuItemComOnline.Text = "Connect"
                        DeviceComPort_Is_open = False
                        statusLabel.Text = "Disconnected with Simulator"
                        Exit Sub
                    End If
                    For i = 0 To ConFigDevice.DeviceQty - 1
                        For j As Integer = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                            Try
                                dirty(i)(j) = False
                            Catch q As Exception
                            End Try
                        Next
                    Next
                    Dim tempReg1(0 To 65535) As UInt16
                    Dim tempReg2(0 To 65535) As UInt16
                    Dim previousCoilAction(0 To 1) As Boolean
                    Dim previousDiscreteInputAction(0 To 1) As Boolean
                    Dim HoldingRegAction(0 To 1) As Boolean
                    Dim ReadOut_Holding(0 To 1) As Boolean
                    Dim InputRegAction(0 To 1) As Boolean
                    Dim ReadOut_Input(0 To 1) As Boolean
                    Dim Show_State_temp As Boolean = False

                    For i = 0 To ConFigDevice.DeviceQty - 1
                        ActivateState(i) = getInitialStateShapeNumber(frmDevice(i).DisplayNshape.Diagram)
                        If ActivateState(i) = -1 Then
                            ActivateState(i) = 0 'when State machine file is empty
                            MsgBox("Device " & CStr(i + 1) & " has not been set up initial state, Please click it to set up initial state", MsgBoxStyle.Critical, "State Machine problem")
                            ModbusCtrl.Close()
                            Me.menuItemComOnline.Text = "Connect"
                            DeviceComPort_Is_open = False
                            statusLabel.Text = "Disconnected with Simulator"
                            Exit Sub
                        Else
                        End If
                        Dim shapeUI As Shape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                        changeShapeColor(shapeUI, True)

                        Dim parentShape As Advanced.ICaptionedShape = CType(shapeUI, Advanced.ICaptionedShape)
                        If shapeUI.Template.ToString.Equals("Verify") Then
                            Text4ResumeDisplay(i) = parentShape.GetCaptionText(0)
                            If TimeOut(i)(ActivateState(i)) <> 0 Then
                                parentShape.SetCaptionText(0, CStr(TimeOut(i)(ActivateState(i))))
                            End If
                        ElseIf shapeUI.Template.ToString.Equals("Delay") Then
                            Text4ResumeDisplay(i) = parentShape.GetCaptionText(0)

                            script(i)(ActivateState(i)).DoWork(tempReg1, tempReg2, previousCoilAction, previousDiscreteInputAction, HoldingRegAction, ReadOut_Holding, InputRegAction, ReadOut_Input, Result_temp, ErrorCode_temp, Show_State_temp)
                            parentShape.SetCaptionText(0, CStr(ErrorCode_temp))
                        End If
                    Next
                    clearAllGlobalReg()
                    timControl.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim OriginalFileName_temp As String

        If diaDeviceConfig.IsDisposed Then
            diaDeviceConfig = New diaDeviceSetting(Me)
        End If

        Dim ActiveFormX As Form = Me.ActiveMdiChild
        Dim fdlg As SaveFileDialog = New SaveFileDialog
        fdlg.Filter = "Bus Config File(*.bcfg)|*.bcfg|Device Config File(*.dcfg)|*.dcfg|State Machine File(*.nspj)|*.nspj"
        If diaBUSConfig.Visible = True AndAlso ActiveFormX Is diaBUSConfig Then
            fdlg.FilterIndex = 1
        ElseIf diaDeviceConfig.Visible = True AndAlso ActiveFormX Is diaDeviceConfig Then
            fdlg.FilterIndex = 2
        Else
            fdlg.FilterIndex = 3
        End If
        If fdlg.ShowDialog = DialogResult.OK Then
            If fdlg.FilterIndex = 1 Then
                FileName4BusConfig = fdlg.FileName
                Using s As IO.FileStream = CType(fdlg.OpenFile(), IO.FileStream)
                    Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    diaBUSConfig.Form2Param()
                    b.Serialize(s, diaBUSConfig.ConfigData)

                End Using
            ElseIf fdlg.FilterIndex = 2 Then
                FileName4DeviceConfig = fdlg.FileName
                Using s As IO.FileStream = CType(fdlg.OpenFile(), IO.FileStream)
                    Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    diaDeviceConfig.Form2Param()
                    b.Serialize(s, ConFigDevice)
                End Using
            ElseIf fdlg.FilterIndex = 3 Then
                OriginalFileName_temp = FileName4StateMachine
                FileName4StateMachine = fdlg.FileName

                My.Computer.FileSystem.CopyFile(ProjectNShape.Name + XmlStore1.FileExtension, "tmp$$$00.nspj", True)
                My.Computer.FileSystem.CopyFile(ProjectNShape.Name + ".scr", "tmp$$$00.scr", True)

                ProjectNShape.Repository.SaveChanges()
                EntireStateMachine_Modified = False
                StoreScriptTag_toFile(ProjectNShape.Name & ".scr")
                If (ProjectNShape.Name.Equals(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5))) Then
                Else
                    CopyFile(ProjectNShape.Name + XmlStore1.FileExtension, FileName4StateMachine)
                    CopyFile(ProjectNShape.Name + ".scr", FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr")

                    Try
                        CopyFile(ProjectNShape.Name & ".scr", "Garneza_Cur.scr")
                        CopyFile(FileName4StateMachine, "Garneza_Cur.nspj")
                    Catch sb As Exception
                    End Try
                    If OriginalFileName_temp <> vbNullString Then
                        My.Computer.FileSystem.CopyFile("tmp$$$00.nspj", OriginalFileName_temp, True)
                        My.Computer.FileSystem.CopyFile("tmp$$$00.scr", OriginalFileName_temp.Substring(0, OriginalFileName_temp.Length - 5) & ".scr", True)
                    End If
                End If
                My.Computer.FileSystem.DeleteFile("tmp$$$00.nspj")
                My.Computer.FileSystem.DeleteFile("tmp$$$00.scr")
            End If
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        If diaDeviceConfig.IsDisposed Then
            diaDeviceConfig = New diaDeviceSetting(Me)
        End If

        Dim ActiveFormX As Form = Me.ActiveMdiChild
        If ActiveFormX Is diaBUSConfig Then
            If (FileName4BusConfig Is Nothing) Then
                SaveAsToolStripMenuItem_Click(sender, e)
            Else
                Using s As IO.FileStream = New IO.FileStream(FileName4BusConfig, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    diaBUSConfig.Form2Param()
                    b.Serialize(s, diaBUSConfig.ConfigData)
                End Using
            End If
        ElseIf ActiveFormX Is diaDeviceConfig Then
            If (FileName4DeviceConfig Is Nothing) Then
                SaveAsToolStripMenuItem_Click(sender, e)
            Else
                Using s As IO.FileStream = New IO.FileStream(FileName4DeviceConfig, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim b As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    diaDeviceConfig.Form2Param()
                    b.Serialize(s, ConFigDevice)
                End Using
            End If
        Else
            If (FileName4StateMachine Is Nothing) Then
                SaveAsToolStripMenuItem_Click(sender, e)
            Else
                ProjectNShape.Repository.SaveChanges()
                EntireStateMachine_Modified = False
                StoreScriptTag_toFile(ProjectNShape.Name & ".scr")
                CopyFile(ProjectNShape.Name + XmlStore1.FileExtension, FileName4StateMachine)
                CopyFile(ProjectNShape.Name + ".scr", FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr")
                CopyFile(ProjectNShape.Name & ".scr", "Garneza_Cur.scr")
                CopyFile(FileName4StateMachine, "Garneza_Cur.nspj")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies source over destination, unless both name the same file: a file copied onto itself
    ''' is emptied.
    ''' </summary>
    Private Sub CopyFile(ByVal source As String, ByVal destination As String)
        If Not IO.Path.GetFullPath(source).Equals(IO.Path.GetFullPath(destination)) Then
            My.Computer.FileSystem.CopyFile(source, destination, True)
        End If
    End Sub

    ''' <summary>
    ''' Lets a configuration file that the user opens hold only the structure its type stands for,
    ''' so that a file from elsewhere cannot make the formatter build objects of any other type.
    ''' </summary>
    Private Class ConfigFileBinder
        Inherits Runtime.Serialization.SerializationBinder

        Private ReadOnly expected As Type

        Public Sub New(ByVal expected As Type)
            Me.expected = expected
        End Sub

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = expected.FullName Then Return expected
            Throw New Runtime.Serialization.SerializationException(typeName & " is no " & expected.Name)
        End Function
    End Class
End Class
