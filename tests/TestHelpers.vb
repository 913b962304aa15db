Imports System.IO
Imports System.Reflection

''' <summary>
''' Shared test helpers: reaching the program's private members, starting it, working in a
''' scratch folder, and answering its message boxes and file dialogs.
''' </summary>
Friend Module TestHelpers

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    Friend Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Try
            Return target.GetType().InvokeMember(name, Flags Or BindingFlags.InvokeMethod, Nothing, target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Friend Function GetPrivate(target As Object, name As String) As Object
        Return target.GetType().GetField(name, Flags).GetValue(target)
    End Function

    Friend Sub SetPrivate(target As Object, name As String, value As Object)
        target.GetType().GetField(name, Flags).SetValue(target, value)
    End Sub

    ''' <summary>Creates and shows the main form as the program's start does.</summary>
    Friend Function StartMain() As frmPCUtility
        Dim app As New PC_Utility.My.MyApplication()
        CallPrivate(app, "OnCreateMainForm")
        Dim main As frmPCUtility = CType(GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", Flags).GetValue(app), frmPCUtility)
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Makes a new folder holding copies of the shipped Garneza files the current one, and
    ''' returns the folder it left (for LeaveScratchFolder).
    ''' </summary>
    Friend Function EnterScratchFolder() As String
        Dim oldDir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        For Each name In {"Garneza_Empty.nspj", "Garneza_Empty.scr", "Garneza_Cur.nspj", "Garneza_Cur.scr"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), name)
        Next
        Return oldDir
    End Function

    Friend Sub LeaveScratchFolder(oldDir As String)
        Dim dir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = oldDir
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Until disposed, closes every message box (under Mono a MessageBoxForm), keeping its text,
    ''' and every other form alsoClose picks.
    ''' </summary>
    Friend Function AnswerMessageBoxes(texts As List(Of String), Optional alsoClose As Func(Of Form, Boolean) = Nothing) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       texts.Add(CStr(GetPrivate(f, "msgbox_text")))
                                       f.Close()
                                   ElseIf alsoClose IsNot Nothing AndAlso alsoClose(f) Then
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Answers the next file dialog (under Mono a form of its own) as a user does: types the file
    ''' name and presses Save or Open. A message of the dialog's own (such as its remembered folder
    ''' being gone) is dismissed first.
    ''' </summary>
    Friend Sub AnswerFileDialog(fileName As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
                               Dim dialog As Form = forms.FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                               If dialog Is Nothing Then Return
                               Dim message As Form = forms.FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                               If message IsNot Nothing Then
                                   message.Close()
                                   Return
                               End If
                               t.Stop()
                               dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                               dialog.AcceptButton.PerformClick()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Sizes Device 1's transition tables as Connect does, then runs CreateConnectionArray.</summary>
    Friend Function CreateConnectionArray(main As frmPCUtility) As Integer
        Dim count As Integer = main.frmDevice(0).DisplayNshape.Diagram.Shapes.Count
        CType(GetPrivate(main, "NextSeq"), Integer()())(0) = Enumerable.Repeat(-1, count).ToArray()
        CType(GetPrivate(main, "NextSeq_Fail"), Integer()())(0) = Enumerable.Repeat(-1, count).ToArray()
        Return CInt(CallPrivate(main, "CreateConnectionArray"))
    End Function

    ' Settings for every group: input ranges behind the 4 prefix, a six-digit read address for
    ' device 5, names, IDs and both watchdogs in their write registers.
    Friend Function SampleDeviceSettings() As ConFigDeviceStru
        Dim c As New ConFigDeviceStru
        c.DeviceComPort = "COM3"
        c.InputRegSegmQty_1to4 = 2
        c.InputRegAddrRange1_startAddr_1to4 = 9
        c.InputRegAddrRange1_length_1to4 = 10
        c.InputRegAddrRange2_startAddr_1to4 = 99
        c.InputRegAddrRange2_length_1to4 = 1
        c.HoldingRegSegmQty_1to4 = 1
        c.HoldingRegAddrRange1_length_1to4 = 60
        c.DiscreteRegSegmQty_1to4 = 1
        c.DiscreteRegAddrRange1_startAddr_1to4 = 4
        c.DiscreteRegAddrRange1_length_1to4 = 16
        c.InputRegSegmQty_5 = 1
        c.InputRegAddrRange1_startAddr_5 = 65534
        c.InputRegAddrRange1_length_5 = 2
        c.HoldingRegSegmQty_5 = 3
        c.HoldingRegAddrRange1_length_5 = 5
        c.HoldingRegAddrRange2_startAddr_5 = 20
        c.HoldingRegAddrRange2_length_5 = 5
        c.HoldingRegAddrRange3_startAddr_5 = 1000
        c.HoldingRegAddrRange3_length_5 = 24
        c.CoilRegSegmQty_5 = 2
        c.CoilRegAddrRange1_length_5 = 8
        c.CoilRegAddrRange2_startAddr_5 = 100
        c.CoilRegAddrRange2_length_5 = 3
        c.DeviceQty = 5
        c.MODBUS_ID1 = 11 : c.MODBUS_ID2 = 12 : c.MODBUS_ID3 = 13 : c.MODBUS_ID4 = 14 : c.MODBUS_ID5 = 15
        c.DeviceCtrlSetting = &H10 + &H40 + &H80
        c.Watchdog_type = &H1 + &H4 + &H40 + &H2 + &H20 + &H80
        c.Watchdog_addr_1to4 = 10
        c.Watchdog_addr_5 = 1010
        c.Watchdog_PresetValue_1to4 = 3000
        c.Watchdog_PresetValue_5 = 7
        c.Watchdog_Periods_1to4 = 500
        c.Watchdog_Periods_5 = 250
        c.FaultQty_1to4 = 2 : c.Fault1Name1_1to4 = "Heat" : c.Fault1Name2_1to4 = "Load"
        c.WarningQty_1to4 = 1 : c.Warning1Name1_1to4 = "Oil"
        c.DinQty_1to4 = 4 : c.Din1Name_1to4 = "A" : c.Din2Name_1to4 = "B" : c.Din3Name_1to4 = "C" : c.Din4Name_1to4 = "D"
        c.FaultQty_5 = 1 : c.Fault1Name1_5 = "Door"
        c.WarningQty_5 = 2 : c.Warning1Name1_5 = "Fan" : c.Warning1Name2_5 = "Dust"
        c.DinQty_5 = 1 : c.Din1Name_5 = "Key"
        Return c
    End Function

End Module
