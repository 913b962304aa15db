Imports System.IO
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced

Public Class RunCycleTests

    Private startFolder As String = Environment.CurrentDirectory

    ''' <summary>
    ''' Starts the main form in a scratch copy of the shipped project, draws Device 1 with the
    ''' program's templates (initial Action, arc to a Delay of 40, arc to a second Action, and a
    ''' Fault state) and takes the steps Connect takes once the link is open.
    ''' </summary>
    Private Function StartRunCycle(ByRef shapes() As Shape) As frmPCUtility
        Dim folder As String = Path.Combine(Path.GetTempPath(), "RunCycleTests")
        Directory.CreateDirectory(folder)
        For Each f In {"Garneza_Cur.nspj", "Garneza_Cur.scr"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(folder, f), True)
        Next
        Environment.CurrentDirectory = folder
        Dim main As New frmPCUtility()
        main.Show()
        main.frmDevice(0).Show()
        main.ConFigDevice.DeviceQty = 1

        Dim repository = main.ProjectNShape.Repository
        Dim first As Shape = repository.GetTemplate("Action").CreateShape()
        Dim delay As Shape = repository.GetTemplate("Delay").CreateShape()
        Dim after As Shape = repository.GetTemplate("Action").CreateShape()
        Dim fault As Shape = repository.GetTemplate("Fault").CreateShape()
        Dim arc1 As Shape = repository.GetTemplate("Arc").CreateShape()
        Dim arc2 As Shape = repository.GetTemplate("Arc").CreateShape()
        first.Tag = "***ReadReg(30001) = 7"
        first.LineStyle = main.ProjectNShape.Design.LineStyles.Thick
        delay.Tag = "40"
        after.Tag = "ReadReg(30002) = 9"
        fault.Tag = "ReadReg(30003) = 5"
        arc1.Connect(ControlPointId.FirstVertex, first, 5)
        arc1.Connect(ControlPointId.LastVertex, delay, 2)
        arc2.Connect(ControlPointId.FirstVertex, delay, 5)
        arc2.Connect(ControlPointId.LastVertex, after, 2)
        shapes = {first, delay, after, fault, arc1, arc2}
        For Each s In shapes
            main.frmDevice(0).DisplayNshape.InsertShape(s)
        Next

        Dim count As Integer = main.frmDevice(0).DisplayNshape.Diagram.Shapes.Count
        CType(GetPrivate(main, "NextSeq"), Integer()())(0) = Enumerable.Repeat(-1, count).ToArray()
        CType(GetPrivate(main, "NextSeq_Fail"), Integer()())(0) = Enumerable.Repeat(-1, count).ToArray()
        Assert.Equal(1, CallPrivate(main, "CreateConnectionArray"))
        Assert.True(CallPrivate(main, "creatAllScript"))
        CType(GetPrivate(main, "ActivateState"), Integer())(0) = CallPrivate(main, "getInitialStateShapeNumber", main.frmDevice(0).DisplayNshape.Diagram)
        CallPrivate(main, "clearAllGlobalReg")
        SetPrivate(main, "FirstTimeEnterState", True)
        Return main
    End Function

    Private Sub Finish(main As frmPCUtility)
        main.Close()
        Environment.CurrentDirectory = startFolder
    End Sub

    Private Function Index(main As frmPCUtility, s As Shape) As Integer
        Return main.frmDevice(0).DisplayNshape.Diagram.Shapes.IndexOf(s)
    End Function

    <Fact>
    Public Sub ScriptsRunAlongTheArcsAndTheDelayCountsDown()
        Dim shapes() As Shape = Nothing
        Dim main As frmPCUtility = StartRunCycle(shapes)
        Try
            Dim active() As Integer = GetPrivate(main, "ActivateState")
            Dim modified()() As Boolean = GetPrivate(main, "ReadReg_Modified")
            Dim delayCaption As ICaptionedShape = shapes(1)

            CallPrivate(main, "executeAllScript")
            Assert.Equal(7US, main.ReadReg_g(0, 0))
            Assert.Equal(Index(main, shapes(1)), active(0))

            ' The Delay is entered after the display wait and shows its script's 40 ms.
            For n As Integer = 1 To 10
                If delayCaption.GetCaptionText(0) = "40" Then Exit For
                CallPrivate(main, "executeAllScript")
            Next
            Assert.Equal("40", delayCaption.GetCaptionText(0))
            CallPrivate(main, "executeAllScript")
            Assert.Equal("20", delayCaption.GetCaptionText(0))
            CallPrivate(main, "executeAllScript")
            Assert.Equal("Delay", delayCaption.GetCaptionText(0))
            Assert.Equal(Index(main, shapes(2)), active(0))

            modified(0)(0) = False
            CallPrivate(main, "executeAllScript")
            Assert.Equal(9US, main.ReadReg_g(0, 1))
            Assert.True(modified(0)(0))
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub ASetFaultInputRunsTheFaultStateFirst()
        Dim shapes() As Shape = Nothing
        Dim main As frmPCUtility = StartRunCycle(shapes)
        Try
            main.FaultInput_g(0, 3) = True
            CallPrivate(main, "executeAllScript")
            Assert.Equal(5US, main.ReadReg_g(0, 2))
            Assert.Equal(0US, main.ReadReg_g(0, 0))
            Assert.Equal(Index(main, shapes(3)), CType(GetPrivate(main, "ActivateState"), Integer())(0))
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheTickDoesNothingWhileTheLinkIsClosed()
        Dim main As New frmPCUtility()
        main.Show()
        ' Were the tick to talk to the closed link, returnOffLine's message box would wait here.
        Dim shown As String = Nothing
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Text = "PC COM problem" Then
                                            shown = f.Text
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            CallPrivate(main, "timControl_Tick", main.timControl, EventArgs.Empty)
            Assert.Null(shown)
            Assert.Equal("", main.ModbusCtrl.GetLastErrorString())
        Finally
            closer.Dispose()
            main.Close()
        End Try
    End Sub

End Class
