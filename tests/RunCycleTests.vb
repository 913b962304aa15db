Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced

Public Class RunCycleTests
    Implements IDisposable

    ''' <summary>
    ''' The scratch folder is entered before the main form starts, because the initializers run in
    ''' this order.
    ''' </summary>
    Private ReadOnly oldDir As String = EnterScratchFolder()
    Private ReadOnly main As frmPCUtility = StartMain()
    Private shapes() As Shape

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        LeaveScratchFolder(oldDir)
    End Sub

    ''' <summary>
    ''' Draws Device 1 with the program's templates (initial Action, arc to a Delay of 40, arc to
    ''' a second Action, and a Fault state) and takes the steps Connect takes once the link is open.
    ''' </summary>
    Private Sub StartRunCycle()
        main.frmDevice(0).Show()
        ' With a quantity of 1, only Device 1 takes part in the cycle.
        main.ConFigDevice.DeviceQty = 1

        Dim repository = main.ProjectNShape.Repository
        Dim first As Shape = repository.GetTemplate("Action").CreateShape()
        Dim delay As Shape = repository.GetTemplate("Delay").CreateShape()
        Dim after As Shape = repository.GetTemplate("Action").CreateShape()
        Dim fault As Shape = repository.GetTemplate("Fault").CreateShape()
        Dim arc1 As Shape = repository.GetTemplate("Arc").CreateShape()
        Dim arc2 As Shape = repository.GetTemplate("Arc").CreateShape()
        ' The tag "***" and the Thick style both mark this Action as the initial state. The rest
        ' of the tag is its script.
        first.Tag = "***ReadReg(30001) = 7"
        first.LineStyle = main.ProjectNShape.Design.LineStyles.Thick
        ' The Delay's tag holds its time, 40.
        delay.Tag = "40"
        after.Tag = "ReadReg(30002) = 9"
        fault.Tag = "ReadReg(30003) = 5"
        ' The arcs run first → delay → after. The Fault state has no arcs, so it can only be
        ' entered through a fault input.
        arc1.Connect(ControlPointId.FirstVertex, first, 5)
        arc1.Connect(ControlPointId.LastVertex, delay, 2)
        arc2.Connect(ControlPointId.FirstVertex, delay, 5)
        arc2.Connect(ControlPointId.LastVertex, after, 2)
        shapes = {first, delay, after, fault, arc1, arc2}
        ' Shapes are inserted in array order, but their positions in the diagram differ. Index
        ' gives the position that ActivateState and the assertions use.
        For Each s In shapes
            main.frmDevice(0).DisplayNshape.InsertShape(s)
        Next

        Assert.Equal(1, CreateConnectionArray(main))
        Assert.True(CallPrivate(main, "creatAllScript"))
        ' Device 1's active state starts as the shape that getInitialStateShapeNumber finds, that
        ' is the marked first Action.
        CType(GetPrivate(main, "ActivateState"), Integer())(0) = CallPrivate(main, "getInitialStateShapeNumber", main.frmDevice(0).DisplayNshape.Diagram)
        CallPrivate(main, "clearAllGlobalReg")
        SetPrivate(main, "FirstTimeEnterState", True)
    End Sub

    ''' <summary>
    ''' Returns the shape's position in Device 1's diagram, the same numbering ActivateState holds.
    ''' </summary>
    Private Function Index(s As Shape) As Integer
        Return main.frmDevice(0).DisplayNshape.Diagram.Shapes.IndexOf(s)
    End Function

    <Fact>
    Public Sub ScriptsRunAlongTheArcsAndTheDelayCountsDown()
        StartRunCycle()
        ' The arrays are read once by reference, so later reads of active and modified see each
        ' change executeAllScript makes.
        Dim active() As Integer = GetPrivate(main, "ActivateState")
        Dim modified()() As Boolean = GetPrivate(main, "ReadReg_Modified")
        Dim delayCaption As ICaptionedShape = shapes(1)

        ' The first run executes ReadReg(30001) = 7, which lands at index 0 (30001 is index 0),
        ' and follows arc1 to the Delay.
        CallPrivate(main, "executeAllScript")
        Assert.Equal(7US, main.ReadReg_g(0, 0))
        Assert.Equal(Index(shapes(1)), active(0))

        ' The Delay is entered after the display wait and shows its script's 40 ms.
        For n As Integer = 1 To 10
            If delayCaption.GetCaptionText(0) = "40" Then Exit For
            CallPrivate(main, "executeAllScript")
        Next
        Assert.Equal("40", delayCaption.GetCaptionText(0))
        ' Each run takes 20 ms off the Delay: 40, then 20, then back to its name "Delay", when it
        ' hands over to the second Action.
        CallPrivate(main, "executeAllScript")
        Assert.Equal("20", delayCaption.GetCaptionText(0))
        CallPrivate(main, "executeAllScript")
        Assert.Equal("Delay", delayCaption.GetCaptionText(0))
        Assert.Equal(Index(shapes(2)), active(0))

        ' The flag is cleared first, so the assert shows that the second Action's own write set
        ' it.
        modified(0)(0) = False
        CallPrivate(main, "executeAllScript")
        ' ReadReg(30002) is index 1, which now holds 9.
        Assert.Equal(9US, main.ReadReg_g(0, 1))
        Assert.True(modified(0)(0))
    End Sub

    <Fact>
    Public Sub ASetFaultInputRunsTheFaultStateFirst()
        StartRunCycle()
        ' Fault 3 of device 1 is set before the first run. The Fault state's script then runs in
        ' place of the initial Action: index 2 gets 5 and index 0 stays 0.
        main.FaultInput_g(0, 3) = True
        CallPrivate(main, "executeAllScript")
        Assert.Equal(5US, main.ReadReg_g(0, 2))
        Assert.Equal(0US, main.ReadReg_g(0, 0))
        Assert.Equal(Index(shapes(3)), CType(GetPrivate(main, "ActivateState"), Integer())(0))
    End Sub

    <Fact>
    Public Sub TheTickDoesNothingWhileTheLinkIsClosed()
        ' Were the tick to talk to the closed link, returnOffLine's message box would wait here.
        Dim messages As New List(Of String)
        Using AnswerMessageBoxes(messages)
            ' The tick is run with the link never opened. It must show no message and leave the
            ' control's error string empty.
            CallPrivate(main, "timControl_Tick", main.timControl, EventArgs.Empty)
        End Using
        Assert.Empty(messages)
        Assert.Equal("", main.ModbusCtrl.GetLastErrorString())
    End Sub

End Class
