' Stand-in for the Dataweb.NShape diagram library (see README): the Display that draws a diagram and lets the user edit it, own code written from the program's calls.
Imports System.Drawing.Drawing2D
Imports Dataweb.NShape.Controllers
Imports Dataweb.NShape.GeneralShapes

Namespace Dataweb.NShape.WinFormsUI

    ''' <summary>
    ''' Draws one diagram of the project of its DiagramSetController and edits it with the
    ''' chosen tool. With the pointer: click, double-click, drag to move, drag a corner of the
    ''' selected shape to resize, Delete to remove the selection, F2 to edit its caption,
    ''' Ctrl+wheel to zoom. With a template's tool a click inserts a shape; with the arc's tool
    ''' a drag from a connection point of one shape to one of another inserts an arc glued to
    ''' both. Every change is checked with the project's security manager for the shape's
    ''' security domain. Events are raised for the user's changes and for InsertShape.
    ''' </summary>
    Public Class Display
        Inherits UserControl

        Private Const HandleSize As Integer = 6
        Private Const DragStart As Integer = 3

        Private myDiagram As Diagram
        Private myZoom As Integer = 100
        Private ReadOnly selection As New List(Of Shape)

        ' What the pressed mouse button is doing.
        Private Enum DragKind
            None
            Press
            Move
            Resize
            Arc
        End Enum
        Private drag As DragKind
        Private pressPoint As Point           ' control coordinates
        Private lastPoint As Point            ' diagram coordinates
        Private pressShape As Shape
        Private resizeCorner As Integer
        Private arcStart As Shape
        Private arcStartPoint As ControlPointId
        Private captionBox As TextBox
        Private captionShape As Shape

        Public Event ShapeClick As EventHandler(Of DiagramPresenterShapeClickEventArgs)
        Public Event ShapeDoubleClick As EventHandler(Of DiagramPresenterShapeClickEventArgs)
        Public Event ShapesInserted As EventHandler(Of DiagramPresenterShapesEventArgs)
        Public Event ShapesRemoved As EventHandler(Of DiagramPresenterShapesEventArgs)
        Public Event ShapeMoved As EventHandler(Of DiagramPresenterShapeEventArgs)
        Public Event ShapeResized As EventHandler(Of DiagramPresenterShapeEventArgs)
        ''' <summary>
        ''' This stub declares ShapeRotated but never raises it, because it offers no rotation
        ''' handle. The library's Display lets the user rotate shapes with the pointer tool.
        ''' </summary>
        Public Event ShapeRotated As EventHandler(Of DiagramPresenterShapeEventArgs)
        Public Event ZoomChanged As EventHandler

        Private myController As DiagramSetController

        ''' <summary>
        ''' This stub stores PropertyController but never reads it. The library's Display passes the
        ''' shapes the user selects to its property controller so that their properties can be
        ''' edited.
        ''' </summary>
        Public Property PropertyController As PropertyController
        ''' <summary>
        ''' This stub keeps BackColorGradient, SelectionInactiveColor, SelectionInteriorColor and
        ''' ToolPreviewBackColor but never paints with them. Its background is the plain BackColor,
        ''' and each diagram is filled white. The library's Display uses these colours when it
        ''' paints.
        ''' </summary>
        Public Property BackColorGradient As Color = SystemColors.Control
        Public Property DiagramMargin As Integer = 40
        Public Property GridColor As Color = Color.Gainsboro
        Public Property GridSize As Integer = 20
        ''' <summary>
        ''' This stub has no context menu at all, so HideDeniedMenuItems and ShowDefaultContextMenu
        ''' are stored and have no effect. In the library, these settings control the Display's
        ''' context menu of editing actions.
        ''' </summary>
        Public Property HideDeniedMenuItems As Boolean
        Public Property ShowDefaultContextMenu As Boolean
        Public Property SelectionHilightColor As Color = Color.Firebrick
        Public Property SelectionInactiveColor As Color = Color.Gray
        Public Property SelectionInteriorColor As Color = Color.WhiteSmoke
        Public Property SelectionNormalColor As Color = Color.DarkGreen
        Public Property ToolPreviewBackColor As Color = Color.LightSteelBlue
        Public Property ToolPreviewColor As Color = Color.SteelBlue

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Control
            AutoScroll = True
        End Sub

        Public Property ShowScrollBars As Boolean
            Get
                Return AutoScroll
            End Get
            Set(value As Boolean)
                AutoScroll = value
            End Set
        End Property

        Public Property DiagramSetController As DiagramSetController
            Get
                Return myController
            End Get
            Set(value As DiagramSetController)
                If myController IsNot Nothing Then RemoveHandler myController.ActiveToolChanged, AddressOf OnActiveToolChanged
                myController = value
                If myController IsNot Nothing Then AddHandler myController.ActiveToolChanged, AddressOf OnActiveToolChanged
            End Set
        End Property

        ''' <summary>The diagram shown; Nothing until LoadDiagram.</summary>
        Public Property Diagram As Diagram
            Get
                Return myDiagram
            End Get
            Set(value As Diagram)
                If myDiagram IsNot Nothing Then RemoveHandler myDiagram.Changed, AddressOf OnDiagramChanged
                myDiagram = value
                selection.Clear()
                If myDiagram IsNot Nothing Then AddHandler myDiagram.Changed, AddressOf OnDiagramChanged
                UpdateScrollSize()
                Invalidate()
            End Set
        End Property

        ''' <summary>Zoom in percent.</summary>
        Public Property ZoomLevel As Integer
            Get
                Return myZoom
            End Get
            Set(value As Integer)
                myZoom = Math.Max(10, Math.Min(400, value))
                UpdateScrollSize()
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property SelectedShapes As IList(Of Shape)
            Get
                Return selection.AsReadOnly()
            End Get
        End Property

        ''' <summary>Shows the diagram of that name of the controller's project.</summary>
        Public Sub LoadDiagram(name As String)
            Diagram = DiagramSetController.Project.Repository.GetDiagram(name)
        End Sub

        ''' <summary>Adds the shape to the shown diagram and raises ShapesInserted.</summary>
        Public Sub InsertShape(shape As Shape)
            myDiagram.Shapes.Add(shape)
            RaiseEvent ShapesInserted(Me, New DiagramPresenterShapesEventArgs({shape}))
        End Sub

        Private Sub OnDiagramChanged(sender As Object, e As EventArgs)
            selection.RemoveAll(Function(s) s.Diagram IsNot myDiagram)
            Invalidate()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                DiagramSetController = Nothing
                If myDiagram IsNot Nothing Then RemoveHandler myDiagram.Changed, AddressOf OnDiagramChanged
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Sub OnActiveToolChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Private Sub UpdateScrollSize()
            If myDiagram Is Nothing Then
                AutoScrollMinSize = Size.Empty
            Else
                AutoScrollMinSize = New Size(myDiagram.Width * myZoom \ 100 + 2 * DiagramMargin, myDiagram.Height * myZoom \ 100 + 2 * DiagramMargin)
            End If
        End Sub

        ' ---- Permissions ----

        Private Function IsGranted(permission As Permission, shape As Shape) As Boolean
            Return IsGranted(permission, shape.SecurityDomainName)
        End Function

        Private Function IsGranted(permission As Permission, domain As Char) As Boolean
            If DiagramSetController Is Nothing OrElse DiagramSetController.Project Is Nothing Then Return True
            Dim manager As ISecurityManager = DiagramSetController.Project.SecurityManager
            Return manager Is Nothing OrElse manager.IsGranted(permission, domain)
        End Function

        ''' <summary>A new shape joins the domain the diagram's shapes are in (the newest one's).</summary>
        Private Function InsertDomain(newShape As Shape) As Char
            If myDiagram.Shapes.Count > 0 Then Return myDiagram.Shapes(0).SecurityDomainName
            Return newShape.SecurityDomainName
        End Function

        ' ---- Coordinates ----

        Private ReadOnly Property ZoomFactor As Single
            Get
                Return myZoom / 100.0F
            End Get
        End Property

        Private Function ToDiagram(p As Point) As Point
            Return New Point(CInt(Math.Floor((p.X - AutoScrollPosition.X - DiagramMargin) / ZoomFactor)), CInt(Math.Floor((p.Y - AutoScrollPosition.Y - DiagramMargin) / ZoomFactor)))
        End Function

        Private Function ToControl(p As Point) As Point
            Return New Point(CInt(p.X * ZoomFactor) + AutoScrollPosition.X + DiagramMargin, CInt(p.Y * ZoomFactor) + AutoScrollPosition.Y + DiagramMargin)
        End Function

        Private Function ToControl(r As Rectangle) As Rectangle
            Dim a As Point = ToControl(r.Location)
            Return New Rectangle(a.X, a.Y, CInt(r.Width * ZoomFactor), CInt(r.Height * ZoomFactor))
        End Function

        ''' <summary>A distance of so many screen pixels, in diagram units.</summary>
        Private Function Tolerance(pixels As Integer) As Integer
            Return Math.Max(1, CInt(Math.Ceiling(pixels / ZoomFactor)))
        End Function

        ' ---- Hit tests ----

        ''' <summary>The topmost (newest) shape at a diagram point, or Nothing.</summary>
        Private Function FindShape(p As Point) As Shape
            If myDiagram Is Nothing Then Return Nothing
            For Each s In myDiagram.Shapes
                If HitTest(s, p) Then Return s
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Hit tests here use the bounding rectangle for every shape except ellipses and arcs. The
        ''' library asks each shape whether it contains the point, so a click in a corner outside a
        ''' non-rectangular outline can select a shape here that the library would not.
        ''' </summary>
        Private Function HitTest(s As Shape, p As Point) As Boolean
            Dim r As Rectangle = s.GetBoundingRectangle(True)
            If TypeOf s Is CircularArc Then
                Return DistanceToSegment(p, s.GetControlPointPosition(-1), s.GetControlPointPosition(-2)) <= Tolerance(4)
            ElseIf TypeOf s Is Ellipse Then
                If r.Width = 0 OrElse r.Height = 0 Then Return False
                Dim dx As Double = (p.X - (r.Left + r.Width / 2.0)) / (r.Width / 2.0)
                Dim dy As Double = (p.Y - (r.Top + r.Height / 2.0)) / (r.Height / 2.0)
                Return dx * dx + dy * dy <= 1
            End If
            Return r.Contains(p)
        End Function

        Private Shared Function DistanceToSegment(p As Point, a As Point, b As Point) As Double
            Dim vx As Double = b.X - a.X, vy As Double = b.Y - a.Y
            Dim len2 As Double = vx * vx + vy * vy
            Dim t As Double = If(len2 = 0, 0, Math.Max(0, Math.Min(1, ((p.X - a.X) * vx + (p.Y - a.Y) * vy) / len2)))
            Dim qx As Double = a.X + t * vx - p.X, qy As Double = a.Y + t * vy - p.Y
            Return Math.Sqrt(qx * qx + qy * qy)
        End Function

        ''' <summary>The shapes an arc may be glued to: every one but arcs and labels.</summary>
        Private Shared Function TakesArcs(s As Shape) As Boolean
            Return Not (TypeOf s Is CircularArc OrElse TypeOf s Is Label)
        End Function

        ''' <summary>The connection point near a diagram point, of the topmost shape that has one there.</summary>
        Private Function FindConnectionPoint(p As Point, ByRef pointId As ControlPointId) As Shape
            If myDiagram Is Nothing Then Return Nothing
            For Each s In myDiagram.Shapes
                If Not TakesArcs(s) Then Continue For
                For Each id In s.GetControlPointIds(ControlPointCapabilities.Connect)
                    Dim c As Point = s.GetControlPointPosition(id)
                    If Math.Abs(c.X - p.X) <= Tolerance(HandleSize) AndAlso Math.Abs(c.Y - p.Y) <= Tolerance(HandleSize) Then
                        pointId = id
                        Return s
                    End If
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>The corner (1, 3, 6 or 8) of the one selected planar shape near a diagram point, or 0.</summary>
        Private Function FindResizeCorner(p As Point) As Integer
            If selection.Count <> 1 OrElse Not TypeOf selection(0) Is PlanarShape Then Return 0
            For Each id In {1, 3, 6, 8}
                Dim c As Point = selection(0).GetControlPointPosition(id)
                If Math.Abs(c.X - p.X) <= Tolerance(HandleSize) AndAlso Math.Abs(c.Y - p.Y) <= Tolerance(HandleSize) Then Return id
            Next
            Return 0
        End Function

        Private ReadOnly Property ActiveTemplate As Template
            Get
                If DiagramSetController Is Nothing OrElse DiagramSetController.ActiveTool Is Nothing Then Return Nothing
                Return DiagramSetController.ActiveTool.Template
            End Get
        End Property

        Private ReadOnly Property ArcToolActive As Boolean
            Get
                Return ActiveTemplate IsNot Nothing AndAlso TypeOf ActiveTemplate.Shape Is CircularArc
            End Get
        End Property

        ' ---- Mouse and keys ----

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If myDiagram Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            Dim p As Point = ToDiagram(e.Location)
            pressPoint = e.Location
            lastPoint = p
            drag = DragKind.None
            If ArcToolActive Then
                arcStart = FindConnectionPoint(p, arcStartPoint)
                If arcStart IsNot Nothing Then drag = DragKind.Arc
                Return
            End If
            If ActiveTemplate IsNot Nothing Then
                InsertFromTemplate(ActiveTemplate, p)
                Return
            End If
            resizeCorner = FindResizeCorner(p)
            If resizeCorner <> 0 Then
                pressShape = selection(0)
                drag = DragKind.Resize
                Return
            End If
            pressShape = FindShape(p)
            If pressShape Is Nothing Then
                selection.Clear()
            ElseIf (ModifierKeys And Keys.Control) <> 0 Then
                If Not selection.Remove(pressShape) Then selection.Add(pressShape)
            ElseIf Not selection.Contains(pressShape) Then
                selection.Clear()
                selection.Add(pressShape)
            End If
            If pressShape IsNot Nothing Then drag = DragKind.Press
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If drag = DragKind.None Then Return
            Dim p As Point = ToDiagram(e.Location)
            Select Case drag
                Case DragKind.Press
                    If Math.Abs(e.X - pressPoint.X) > DragStart OrElse Math.Abs(e.Y - pressPoint.Y) > DragStart Then
                        drag = DragKind.Move
                        MoveSelection(p.X - lastPoint.X, p.Y - lastPoint.Y)
                        lastPoint = p
                    End If
                Case DragKind.Move
                    MoveSelection(p.X - lastPoint.X, p.Y - lastPoint.Y)
                    lastPoint = p
                Case DragKind.Resize
                    ResizeShape(CType(pressShape, PlanarShape), resizeCorner, p)
                    lastPoint = p
                Case DragKind.Arc
                    lastPoint = p
                    Invalidate()
            End Select
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim kind As DragKind = drag
            drag = DragKind.None
            Select Case kind
                Case DragKind.Press
                    RaiseEvent ShapeClick(Me, New DiagramPresenterShapeClickEventArgs(pressShape))
                Case DragKind.Move
                    For Each s In selection.Where(Function(x) IsGranted(Permission.Layout, x)).ToList()
                        RaiseEvent ShapeMoved(Me, New DiagramPresenterShapeEventArgs(s))
                    Next
                Case DragKind.Resize
                    If IsGranted(Permission.Layout, pressShape) Then RaiseEvent ShapeResized(Me, New DiagramPresenterShapeEventArgs(pressShape))
                Case DragKind.Arc
                    Dim endPoint As ControlPointId
                    Dim arcEnd As Shape = FindConnectionPoint(ToDiagram(e.Location), endPoint)
                    If arcEnd IsNot Nothing AndAlso arcEnd IsNot arcStart Then InsertArc(arcStart, arcStartPoint, arcEnd, endPoint)
                    arcStart = Nothing
                    Invalidate()
            End Select
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If myDiagram Is Nothing OrElse e.Button <> MouseButtons.Left OrElse ActiveTemplate IsNot Nothing Then Return
            Dim s As Shape = FindShape(ToDiagram(e.Location))
            If s IsNot Nothing Then RaiseEvent ShapeDoubleClick(Me, New DiagramPresenterShapeClickEventArgs(s))
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If (ModifierKeys And Keys.Control) = 0 Then
                MyBase.OnMouseWheel(e)
                Return
            End If
            Dim old As Integer = myZoom
            ZoomLevel = myZoom + Math.Sign(e.Delta) * 10
            If myZoom <> old Then RaiseEvent ZoomChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If myDiagram Is Nothing Then Return
            If e.KeyCode = Keys.Delete Then
                DeleteSelection()
                e.Handled = True
            ElseIf e.KeyCode = Keys.F2 AndAlso selection.Count = 1 Then
                BeginCaptionEdit(selection(0))
                e.Handled = True
            End If
        End Sub

        ' ---- Editing ----

        Private Sub InsertFromTemplate(template As Template, p As Point)
            Dim s As Shape = template.CreateShape()
            If Not IsGranted(Permission.Insert, InsertDomain(s)) Then Return
            s.SecurityDomainName = InsertDomain(s)
            s.X = p.X
            s.Y = p.Y
            selection.Clear()
            selection.Add(s)
            DiagramSetController.SetActiveTool(Nothing)
            InsertShape(s)
        End Sub

        Private Sub InsertArc(fromShape As Shape, fromPoint As ControlPointId, toShape As Shape, toPoint As ControlPointId)
            Dim arc As Shape = ActiveTemplate.CreateShape()
            Dim domain As Char = InsertDomain(arc)
            If Not (IsGranted(Permission.Insert, domain) AndAlso IsGranted(Permission.Connect, fromShape) AndAlso IsGranted(Permission.Connect, toShape)) Then Return
            arc.SecurityDomainName = domain
            arc.Connect(-1, fromShape, fromPoint)
            arc.Connect(-2, toShape, toPoint)
            selection.Clear()
            selection.Add(arc)
            DiagramSetController.SetActiveTool(Nothing)
            InsertShape(arc)
        End Sub

        Private Sub MoveSelection(dx As Integer, dy As Integer)
            If dx = 0 AndAlso dy = 0 Then Return
            For Each s In selection.ToList()
                If Not IsGranted(Permission.Layout, s) Then Continue For
                ' Moves, resizes, inserts, deletes and caption edits are written straight to the
                ' shapes and the diagram here. The library's Display carries them out as commands
                ' in the project's history, where they can be undone.
                s.X += dx
                s.Y += dy
            Next
        End Sub

        ''' <summary>Moves one corner to p; the opposite corner stays.</summary>
        Private Sub ResizeShape(s As PlanarShape, corner As Integer, p As Point)
            If Not IsGranted(Permission.Layout, s) Then Return
            Dim r As Rectangle = s.GetBoundingRectangle(True)
            Dim fixedX As Integer = If(corner = 1 OrElse corner = 6, r.Right, r.Left)
            Dim fixedY As Integer = If(corner = 1 OrElse corner = 3, r.Bottom, r.Top)
            Dim w As Integer = Math.Max(10, Math.Abs(p.X - fixedX))
            Dim h As Integer = Math.Max(10, Math.Abs(p.Y - fixedY))
            Dim left As Integer = If(corner = 1 OrElse corner = 6, fixedX - w, fixedX)
            Dim top As Integer = If(corner = 1 OrElse corner = 3, fixedY - h, fixedY)
            s.Width = w
            s.Height = h
            s.X = left + w \ 2
            s.Y = top + h \ 2
        End Sub

        Private Sub DeleteSelection()
            Dim removed As List(Of Shape) = selection.Where(Function(s) IsGranted(Permission.Delete, s)).ToList()
            If removed.Count = 0 Then Return
            For Each s In removed
                myDiagram.Shapes.Remove(s)
                selection.Remove(s)
            Next
            RaiseEvent ShapesRemoved(Me, New DiagramPresenterShapesEventArgs(removed))
        End Sub

        ''' <summary>Puts a text box over the shape; Enter or leaving it keeps the text, Escape drops it.</summary>
        Private Sub BeginCaptionEdit(s As Shape)
            If Not IsGranted(Permission.Data, s) Then Return
            captionShape = s
            captionBox = New TextBox With {.Text = s.GetCaptionText(0), .Font = Font}
            Dim r As Rectangle = ToControl(s.GetBoundingRectangle(True))
            captionBox.SetBounds(r.X, r.Y + (r.Height - captionBox.Height) \ 2, Math.Max(60, r.Width), captionBox.Height)
            AddHandler captionBox.KeyDown, AddressOf OnCaptionKeyDown
            AddHandler captionBox.LostFocus, AddressOf OnCaptionLostFocus
            Controls.Add(captionBox)
            captionBox.SelectAll()
            captionBox.Focus()
        End Sub

        Private Sub OnCaptionKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                EndCaptionEdit(True)
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Escape Then
                EndCaptionEdit(False)
                e.SuppressKeyPress = True
            End If
        End Sub

        Private Sub OnCaptionLostFocus(sender As Object, e As EventArgs)
            EndCaptionEdit(True)
        End Sub

        ''' <summary>
        ''' A changed caption is reported as ShapeResized: the program's windows take that event
        ''' as "the shape changed" and mark the diagram modified.
        ''' </summary>
        Private Sub EndCaptionEdit(keep As Boolean)
            If captionBox Is Nothing Then Return
            Dim box As TextBox = captionBox
            Dim s As Shape = captionShape
            captionBox = Nothing
            captionShape = Nothing
            RemoveHandler box.LostFocus, AddressOf OnCaptionLostFocus
            Controls.Remove(box)
            box.Dispose()
            Focus()
            If keep AndAlso box.Text <> s.GetCaptionText(0) Then
                s.SetCaptionText(0, box.Text)
                RaiseEvent ShapeResized(Me, New DiagramPresenterShapeEventArgs(s))
            End If
        End Sub

        ' ---- Painting ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If myDiagram Is Nothing Then Return
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TranslateTransform(AutoScrollPosition.X + DiagramMargin, AutoScrollPosition.Y + DiagramMargin)
            g.ScaleTransform(ZoomFactor, ZoomFactor)
            g.FillRectangle(Brushes.White, 0, 0, myDiagram.Width, myDiagram.Height)
            If GridSize > 0 Then
                Using gridPen As New Pen(GridColor)
                    For x As Integer = GridSize To myDiagram.Width - 1 Step GridSize
                        g.DrawLine(gridPen, x, 0, x, myDiagram.Height)
                    Next
                    For y As Integer = GridSize To myDiagram.Height - 1 Step GridSize
                        g.DrawLine(gridPen, 0, y, myDiagram.Width, y)
                    Next
                End Using
            End If
            ' Oldest first, so the newest shape lies on top.
            For i As Integer = myDiagram.Shapes.Count - 1 To 0 Step -1
                DrawShape(g, myDiagram.Shapes(i))
            Next
            For Each s In selection
                DrawSelection(g, s)
            Next
            If ArcToolActive Then
                Using toolPen As New Pen(Color.FromArgb(255, ToolPreviewColor), 2 / ZoomFactor)
                    For Each s In myDiagram.Shapes.Where(AddressOf TakesArcs)
                        For Each id In s.GetControlPointIds(ControlPointCapabilities.Connect)
                            Dim c As Point = s.GetControlPointPosition(id)
                            g.DrawLine(toolPen, c.X - 4, c.Y - 4, c.X + 4, c.Y + 4)
                            g.DrawLine(toolPen, c.X - 4, c.Y + 4, c.X + 4, c.Y - 4)
                        Next
                    Next
                    If drag = DragKind.Arc Then g.DrawLine(toolPen, arcStart.GetControlPointPosition(arcStartPoint), lastPoint)
                End Using
            End If
        End Sub

        ''' <summary>
        ''' This stub draws each shape itself from its type and bounding rectangle. Any shape other
        ''' than an arc, ellipse or box becomes a filled rectangle without an outline, plus its
        ''' caption. In the library, each shape draws itself with its own outline and styles.
        ''' </summary>
        Private Sub DrawShape(g As Graphics, s As Shape)
            Dim width As Single = 1
            Dim color As Color = Color.Black
            If s.LineStyle IsNot Nothing Then
                width = s.LineStyle.LineWidth
                color = s.LineStyle.ColorValue
            End If
            Using pen As New Pen(color, width)
                Dim r As Rectangle = s.GetBoundingRectangle(True)
                If TypeOf s Is CircularArc Then
                    ' A CircularArc is drawn here as a straight arrow between its two end points.
                    ' In the library, an arc bends through its middle point.
                    DrawArrow(g, pen, s.GetControlPointPosition(-1), s.GetControlPointPosition(-2))
                    Return
                End If
                Dim fill As FillStyle = CType(s, IPlanarShape).FillStyle
                Using brush As New SolidBrush(If(fill Is Nothing, Color.Transparent, fill.BaseColor))
                    If TypeOf s Is Ellipse Then
                        g.FillEllipse(brush, r)
                        g.DrawEllipse(pen, r)
                    ElseIf TypeOf s Is Box Then
                        g.FillRectangle(brush, r)
                        g.DrawRectangle(pen, r)
                    Else
                        g.FillRectangle(brush, r)
                    End If
                End Using
                Using format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(s.GetCaptionText(0), Font, Brushes.Black, r, format)
                End Using
            End Using
        End Sub

        ''' <summary>A line from a to b with an arrow head at b.</summary>
        Private Shared Sub DrawArrow(g As Graphics, pen As Pen, a As Point, b As Point)
            g.DrawLine(pen, a, b)
            Dim angle As Double = Math.Atan2(b.Y - a.Y, b.X - a.X)
            Dim size As Double = 8 + pen.Width * 2
            Dim head As PointF() = {New PointF(b.X, b.Y),
                                    New PointF(CSng(b.X - size * Math.Cos(angle - 0.4)), CSng(b.Y - size * Math.Sin(angle - 0.4))),
                                    New PointF(CSng(b.X - size * Math.Cos(angle + 0.4)), CSng(b.Y - size * Math.Sin(angle + 0.4)))}
            Using brush As New SolidBrush(pen.Color)
                g.FillPolygon(brush, head)
            End Using
        End Sub

        Private Sub DrawSelection(g As Graphics, s As Shape)
            Dim h As Single = HandleSize / ZoomFactor
            Using pen As New Pen(SelectionHilightColor, 1 / ZoomFactor) With {.DashStyle = DashStyle.Dash},
                  handleBrush As New SolidBrush(SelectionNormalColor)
                Dim points As Integer()
                If TypeOf s Is CircularArc Then
                    points = {-1, -2}
                Else
                    Dim r As Rectangle = s.GetBoundingRectangle(True)
                    g.DrawRectangle(pen, r.X - 2, r.Y - 2, r.Width + 4, r.Height + 4)
                    points = {1, 3, 6, 8}
                End If
                For Each id In points
                    Dim c As Point = s.GetControlPointPosition(id)
                    g.FillRectangle(handleBrush, c.X - h / 2, c.Y - h / 2, h, h)
                Next
            End Using
        End Sub
    End Class

End Namespace
