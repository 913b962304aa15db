Imports System.IO
Imports System.Reflection
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.Controllers

''' <summary>
''' Jobs 2 and 6 for state machines: File > New, and a Device 1 diagram saved with File > Save As
''' and read back with File > Open, in a folder of the test's own holding the shipped project.
''' </summary>
Public Class NShapeProjectTests
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly main As frmPCUtility

    Public Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        For Each ext In {".nspj", ".scr"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Garneza_Empty" & ext), "Garneza_Empty" & ext)
            File.Copy("Garneza_Empty" & ext, "Garneza_Cur" & ext)
        Next
        Dim app As New PC_Utility.My.MyApplication()
        CallPrivate(app, "OnCreateMainForm")
        main = CType(GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), frmPCUtility)
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        Dim dir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = oldDir
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog (under Mono a form of its own) as a user does: types the file
    ''' name and presses Save or Open. A message of the dialog's own (such as its remembered folder
    ''' being gone) is dismissed first.
    ''' </summary>
    Private Shared Sub AnswerFileDialog(fileName As String)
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

    Private Function Insert(device As Integer, title As String, caption As String, x As Integer, y As Integer) As Shape
        Dim s As Shape = main.ProjectNShape.Repository.GetTemplate(title).CreateShape()
        CType(s, ICaptionedShape).SetCaptionText(0, caption)
        s.X = x
        s.Y = y
        main.frmDevice(device).DisplayNshape.InsertShape(s)
        Return s
    End Function

    Private Function Link(fromShape As Shape, fromPoint As Integer, toShape As Shape, toPoint As Integer) As Shape
        Dim arc As Shape = main.ProjectNShape.Repository.GetTemplate("Arc").CreateShape()
        main.frmDevice(0).DisplayNshape.InsertShape(arc)
        arc.Connect(ControlPointId.FirstVertex, fromShape, fromPoint)
        If toShape IsNot Nothing Then arc.Connect(ControlPointId.LastVertex, toShape, toPoint)
        Return arc
    End Function

    ''' <summary>One line per shape, in collection order: id, kind, template, caption, line style, glue.</summary>
    Private Shared Function Describe(diagram As Diagram) As List(Of String)
        Return diagram.Shapes.Select(Function(s) String.Join(" ", s.Id, s, s.Template, CType(s, ICaptionedShape).GetCaptionText(0), s.LineStyle,
                                                              String.Join(",", s.GetConnections().Select(Function(c) $"{c.OwnPoint}>{c.OtherShape.Id}:{c.OtherPoint}")))).ToList()
    End Function

    ''' <summary>Sizes Device 1's transition tables as Connect does, then runs CreateConnectionArray.</summary>
    Private Function CreateConnectionArray() As Integer
        Dim count As Integer = main.frmDevice(0).DisplayNshape.Diagram.Shapes.Count
        CType(GetPrivate(main, "NextSeq"), Integer()())(0) = Enumerable.Repeat(-1, count).ToArray()
        CType(GetPrivate(main, "NextSeq_Fail"), Integer()())(0) = Enumerable.Repeat(-1, count).ToArray()
        Return CInt(CallPrivate(main, "CreateConnectionArray"))
    End Function

    <Fact>
    Public Sub FileNewShowsFiveEmptyDeviceWindows()
        Dim repository As CachedRepository = main.ProjectNShape.Repository
        repository.GetDiagram("Device 1").Shapes.Add(repository.GetTemplate("Action").CreateShape())
        repository.SaveChanges()

        main.NewToolStripMenuItem.PerformClick()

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
        Link(start, 5, check, 4)
        Link(check, 5, wait, 2)
        Link(check, 7, start, 7)
        Link(wait, 4, start, 2)
        CallPrivate(main.frmDevice(0), "DisplayNshape_ShapeClick", main.frmDevice(0).DisplayNshape, New DiagramPresenterShapeClickEventArgs(start))
        Dim drawn As Diagram = main.frmDevice(0).DisplayNshape.Diagram
        Dim before As List(Of String) = Describe(drawn)
        Dim fileName As String = Path.Combine(Environment.CurrentDirectory, "machine.nspj")

        AnswerFileDialog(fileName)
        main.SaveAsToolStripMenuItem.PerformClick()
        AnswerFileDialog(fileName)
        main.OpenToolStripMenuItem.PerformClick()

        Dim opened As Diagram = main.frmDevice(0).DisplayNshape.Diagram
        Assert.NotSame(drawn, opened)
        Assert.Equal(before, Describe(opened))
        Dim ids As List(Of String) = opened.Shapes.Select(Function(s) s.Id.ToString()).ToList()
        Dim iStart As Integer = ids.IndexOf(start.Id.ToString())
        Dim iCheck As Integer = ids.IndexOf(check.Id.ToString())
        Dim iWait As Integer = ids.IndexOf(wait.Id.ToString())
        Assert.Same(main.ProjectNShape.Design.LineStyles.Thick, opened.Shapes(iStart).LineStyle)
        Assert.Equal(iStart, CallPrivate(main, "getInitialStateShapeNumber", opened))

        Assert.Equal(1, CreateConnectionArray())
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

        Assert.Equal(-1, CreateConnectionArray())
    End Sub

End Class
