Imports System.Drawing
Imports Dataweb.NShape
Imports Dataweb.NShape.WinFormsUI

''' <summary>
''' Jobs 3 and 4: drawing in a device window of the main form, through the Display's mouse and
''' key handling and the main form's frmState handlers.
''' </summary>
Public Class DisplayTests
    Implements IDisposable

    Private ReadOnly main As frmPCUtility = StartMain()
    Private ReadOnly display As Display

    Public Sub New()
        ' File > New opens the device windows. The display tested is the one in the first device
        ' window.
        main.NewToolStripMenuItem.PerformClick()
        display = main.frmDevice(0).DisplayNshape
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
    End Sub

    ''' <summary>Chooses the toolbox row of that title, as a click in ListView1 does.</summary>
    Private Sub ChooseTool(title As String)
        ' Each row's Selected is set to whether its text matches, so only the matching row stays
        ' chosen. If no row matches, no tool is chosen.
        For Each item As ListViewItem In main.ListView1.Items
            item.Selected = item.Text = title
        Next
    End Sub

    ''' <summary>A left click at a diagram point (zoom 100%, no scrolling).</summary>
    Private Sub ClickAt(x As Integer, y As Integer)
        ' The control coordinates include DiagramMargin on both axes. Adding the margin maps a
        ' diagram point such as (200, 150) to the point the Display converts back.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x + display.DiagramMargin, y + display.DiagramMargin, 0)
        CallPrivate(display, "OnMouseDown", e)
        ' A down and an up at the same point, with no move between them, act as a click.
        CallPrivate(display, "OnMouseUp", e)
    End Sub

    Private Sub DragFrom(x As Integer, y As Integer, toX As Integer, toY As Integer)
        Dim m As Integer = display.DiagramMargin
        CallPrivate(display, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x + m, y + m, 0))
        ' A single move with the button held, between down and up, turns the gesture into a drag
        ' to (toX, toY).
        CallPrivate(display, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, toX + m, toY + m, 0))
        CallPrivate(display, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, toX + m, toY + m, 0))
    End Sub

    <Fact>
    Public Sub InsertingVerifyGivesTrueFalseLabelsAndEnablesSave()
        ' Save starts out disabled, so the final assert shows that the insert itself enabled it.
        Assert.False(main.SaveToolStripMenuItem.Enabled)
        ChooseTool("Verify")
        ClickAt(200, 150)

        Dim shapes = display.Diagram.Shapes
        ' The three shapes are the Verify ellipse and its two labels.
        Assert.Equal(3, shapes.Count)
        Dim verify As Shape = shapes.First(Function(s) s.ToString() = "GeneralShapes.Ellipse")
        Dim labels = shapes.Where(Function(s) s.ToString() = "GeneralShapes.Label").ToList()
        ' The captions are sorted so that the check does not depend on the order the labels were
        ' added.
        Assert.Equal({"False", "True"}, labels.Select(Function(l) CType(l, Advanced.ICaptionedShape).GetCaptionText(0)).OrderBy(Function(t) t))
        ' IsConnected returns a control point id. A nonzero id means the label's first connect
        ' point is glued to the ellipse.
        Assert.All(labels, Sub(l) Assert.NotEqual(0, CInt(l.IsConnected(l.GetControlPointIds(ControlPointCapabilities.Connect).First(), verify))))
        Assert.True(main.SaveToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ClickMarksInitialStateUnlessLocked()
        ChooseTool("Action")
        ClickAt(100, 100)
        ChooseTool("Action")
        ClickAt(300, 100)
        ' The shape inserted first ends up at index 1 and the later one at index 0.
        Dim first As Shape = display.Diagram.Shapes(1)
        Dim second As Shape = display.Diagram.Shapes(0)
        Dim thick As LineStyle = main.ProjectNShape.Design.LineStyles.Thick

        ' Clicking a shape makes it the initial state: it gets the Thick line style and the tag
        ' "***".
        ClickAt(100, 100)
        Assert.Same(thick, first.LineStyle)
        Assert.Equal("***", first.Tag)

        ' Marking a second shape takes the mark from the first, which loses Thick and gets back an
        ' empty tag.
        ClickAt(300, 100)
        Assert.Same(thick, second.LineStyle)
        Assert.NotSame(thick, first.LineStyle)
        Assert.Equal("", first.Tag)

        ' With the lock on, the click below changes no line style.
        main.InitialStateLockToolStripMenuItem.PerformClick()
        ClickAt(100, 100)
        Assert.Same(thick, second.LineStyle)
        Assert.NotSame(thick, first.LineStyle)
    End Sub

    <Fact>
    Public Sub OnlineDomainAllowsMovingButNotDeletingOrInserting()
        ChooseTool("Action")
        ClickAt(100, 100)
        ' The caption "Disconnect" is what setSecurity is given here in place of an open link.
        main.menuItemComOnline.Text = "Disconnect"
        CallPrivate(main, "setSecurity")
        Dim state As Shape = display.Diagram.Shapes(0)

        DragFrom(100, 100, 150, 120)
        ' The drag moved the state by (50, 20), so moving is still allowed online.
        Assert.Equal(New Point(150, 120), New Point(state.X, state.Y))
        CallPrivate(display, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        ChooseTool("Action")
        ClickAt(400, 300)
        ' The Delete key and the second insert both had no effect: the single original shape is
        ' all that remains.
        Assert.Equal({state}, display.Diagram.Shapes.ToArray())
    End Sub

End Class
