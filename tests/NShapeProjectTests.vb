Imports System.IO
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.Controllers

''' <summary>
''' Jobs 2 and 6 for state machines: File > New, and a Device 1 diagram saved with File > Save As
''' and read back with File > Open, in a folder of the test's own holding the shipped project.
''' </summary>
Public Class NShapeProjectTests
    Implements IDisposable

    ''' <summary>
    ''' The field initializers run in order, so the scratch folder is entered before the main form
    ''' starts in it.
    ''' </summary>
    Private ReadOnly oldDir As String = EnterScratchFolder()
    Private ReadOnly main As frmPCUtility = StartMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        LeaveScratchFolder(oldDir)
    End Sub

    Private Function Insert(device As Integer, title As String, caption As String, x As Integer, y As Integer) As Shape
        ' The shape comes from the project's template of that title. Caption 0 is its visible
        ' name.
        Dim s As Shape = main.ProjectNShape.Repository.GetTemplate(title).CreateShape()
        CType(s, ICaptionedShape).SetCaptionText(0, caption)
        s.X = x
        s.Y = y
        ' The shape goes into the display of the given device window, where index 0 is Device 1.
        main.frmDevice(device).DisplayNshape.InsertShape(s)
        Return s
    End Function

    Private Function Link(fromShape As Shape, fromPoint As Integer, toShape As Shape, toPoint As Integer) As Shape
        Dim arc As Shape = main.ProjectNShape.Repository.GetTemplate("Arc").CreateShape()
        ' The arc is always inserted into Device 1's display, whichever device the end shapes are
        ' in.
        main.frmDevice(0).DisplayNshape.InsertShape(arc)
        arc.Connect(ControlPointId.FirstVertex, fromShape, fromPoint)
        ' Passing Nothing leaves the last vertex unglued. ArcLooseAtOneEndIsReportedFloating
        ' relies on this.
        If toShape IsNot Nothing Then arc.Connect(ControlPointId.LastVertex, toShape, toPoint)
        Return arc
    End Function

    ''' <summary>One line per shape, in collection order: id, kind, template, caption, line style, glue.</summary>
    Private Shared Function Describe(diagram As Diagram) As List(Of String)
        ' Every shape, arcs included, gives one string, so a change in order, id, caption, style
        ' or glue after the round trip shows up as a differing line.
        Return diagram.Shapes.Select(Function(s) String.Join(" ", s.Id, s, s.Template, CType(s, ICaptionedShape).GetCaptionText(0), s.LineStyle,
                                                              String.Join(",", s.GetConnections().Select(Function(c) $"{c.OwnPoint}>{c.OtherShape.Id}:{c.OtherPoint}")))).ToList()
    End Function

    <Fact>
    Public Sub FileNewShowsFiveEmptyDeviceWindows()
        Dim repository As CachedRepository = main.ProjectNShape.Repository
        ' A shape is stored in Device 1 and saved, so File > New must empty a diagram that has
        ' content and not just show a fresh one.
        repository.GetDiagram("Device 1").Shapes.Add(repository.GetTemplate("Action").CreateShape())
        repository.SaveChanges()

        main.NewToolStripMenuItem.PerformClick()

        ' Windows 0 to 4 must be visible and hold the empty diagrams Device 1 to Device 5.
        For i As Integer = 0 To 4
            Assert.True(main.frmDevice(i).Visible)
            Assert.Equal("Device " & (i + 1), main.frmDevice(i).DisplayNshape.Diagram.Name)
            Assert.Equal(0, main.frmDevice(i).DisplayNshape.Diagram.Shapes.Count)
        Next
    End Sub

    <Fact>
    Public Sub StateMachineSavedAsAndOpenedComesBackTheSame()
        main.NewToolStripMenuItem.PerformClick()
        Dim start As Shape = Insert(0, "Action", "Start", 100, 100)
        Dim check As Shape = Insert(0, "Verify", "Check", 300, 100)
        Dim wait As Shape = Insert(0, "Delay", "Wait", 300, 300)
        ' From the checks below, point 5 of a state leads to the NextSeq successor. Point 7 of the
        ' Verify leads to its NextSeq_Fail successor.
        Link(start, 5, check, 4)
        Link(check, 5, wait, 2)
        Link(check, 7, start, 7)
        Link(wait, 4, start, 2)
        ' Clicking Start makes it the initial state, which must come back after Open as Thick and
        ' as the initial state number.
        CallPrivate(main.frmDevice(0), "DisplayNshape_ShapeClick", main.frmDevice(0).DisplayNshape, New DiagramPresenterShapeClickEventArgs(start))
        Dim drawn As Diagram = main.frmDevice(0).DisplayNshape.Diagram
        Dim before As List(Of String) = Describe(drawn)
        Dim fileName As String = Path.Combine(Environment.CurrentDirectory, "machine.nspj")

        AnswerFileDialog(fileName)
        main.SaveAsToolStripMenuItem.PerformClick()
        AnswerFileDialog(fileName)
        main.OpenToolStripMenuItem.PerformClick()

        Dim opened As Diagram = main.frmDevice(0).DisplayNshape.Diagram
        ' Open builds a new diagram object. Matching descriptions therefore show a real reload,
        ' not the same object still in place.
        Assert.NotSame(drawn, opened)
        Assert.Equal(before, Describe(opened))
        ' The sequence tables are indexed by shape position in the diagram, so the positions of
        ' the shapes by id are looked up in the opened one.
        Dim ids As List(Of String) = opened.Shapes.Select(Function(s) s.Id.ToString()).ToList()
        Dim iStart As Integer = ids.IndexOf(start.Id.ToString())
        Dim iCheck As Integer = ids.IndexOf(check.Id.ToString())
        Dim iWait As Integer = ids.IndexOf(wait.Id.ToString())
        Assert.Same(main.ProjectNShape.Design.LineStyles.Thick, opened.Shapes(iStart).LineStyle)
        Assert.Equal(iStart, CallPrivate(main, "getInitialStateShapeNumber", opened))

        ' A return of 1 means every arc joined two states. The floating test below gets -1.
        Assert.Equal(1, CreateConnectionArray(main))
        ' Row 0 of each table belongs to Device 1.
        Dim nextSeq As Integer() = CType(GetPrivate(main, "NextSeq"), Integer()())(0)
        Dim nextSeqFail As Integer() = CType(GetPrivate(main, "NextSeq_Fail"), Integer()())(0)
        Assert.Equal(iCheck, nextSeq(iStart))
        Assert.Equal(iWait, nextSeq(iCheck))
        Assert.Equal(iStart, nextSeqFail(iCheck))
        Assert.Equal(iStart, nextSeq(iWait))
    End Sub

    <Fact>
    Public Sub ArcLooseAtOneEndIsReportedFloating()
        main.NewToolStripMenuItem.PerformClick()
        Dim start As Shape = Insert(0, "Action", "Start", 100, 100)
        Link(start, 5, Nothing, 0)

        Assert.Equal(-1, CreateConnectionArray(main))
    End Sub

End Class
