' Stand-in for the Dataweb.NShape diagram library (see README): the shapes, their control points and glue, own code written from the program's calls.
Imports Dataweb.NShape.Advanced

Namespace Dataweb.NShape

    ''' <summary>Names a control point of a shape; converts from and to Integer.</summary>
    Public Structure ControlPointId
        Private ReadOnly value As Integer

        ''' <summary>No point: what IsConnected answers when not glued.</summary>
        Public Shared ReadOnly None As ControlPointId = New ControlPointId(0)
        ''' <summary>The first and last end of a line (arc).</summary>
        Public Shared ReadOnly FirstVertex As ControlPointId = New ControlPointId(-1)
        Public Shared ReadOnly LastVertex As ControlPointId = New ControlPointId(-2)

        Public Sub New(value As Integer)
            Me.value = value
        End Sub

        Public Shared Widening Operator CType(value As Integer) As ControlPointId
            Return New ControlPointId(value)
        End Operator

        Public Shared Widening Operator CType(id As ControlPointId) As Integer
            Return id.value
        End Operator

        Public Shared Operator =(a As ControlPointId, b As ControlPointId) As Boolean
            Return a.value = b.value
        End Operator

        Public Shared Operator <>(a As ControlPointId, b As ControlPointId) As Boolean
            Return a.value <> b.value
        End Operator

        Public Shared Operator =(a As ControlPointId, b As Integer) As Boolean
            Return a.value = b
        End Operator

        Public Shared Operator <>(a As ControlPointId, b As Integer) As Boolean
            Return a.value <> b
        End Operator

        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is ControlPointId AndAlso CType(obj, ControlPointId).value = value
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return value
        End Function

        Public Overrides Function ToString() As String
            Return value.ToString()
        End Function
    End Structure

    <Flags>
    Public Enum ControlPointCapabilities
        None = 0
        Resize = 1
        Connect = 2
        Glue = 4
        All = 7
    End Enum

    ''' <summary>A shape with an inside to fill.</summary>
    Public Interface IPlanarShape
        Property FillStyle As FillStyle
    End Interface

    ''' <summary>
    ''' A shape of a diagram. Positions are in diagram coordinates; X and Y are the centre.
    ''' Gluing is one-sided: the shape that calls Connect (an arc end, a label's pin) follows
    ''' the point of the other shape it is glued to whenever that shape moves or changes size.
    ''' </summary>
    Partial Public MustInherit Class Shape
        Implements IEntity, ICaptionedShape

        Private myId As Object = Guid.NewGuid()
        Private myTemplate As Template
        Private myLineStyle As LineStyle
        Private myCaption As String = ""
        Private glued As New Dictionary(Of ControlPointId, ShapeConnection)

        ''' <summary>The program's own data; not kept in the project file.</summary>
        Public Property Tag As Object
        Public Property SecurityDomainName As Char = "A"c
        Public Property Diagram As Diagram

        Public ReadOnly Property Id As Object Implements IEntity.Id
            Get
                Return myId
            End Get
        End Property

        Public ReadOnly Property Template As Template
            Get
                Return myTemplate
            End Get
        End Property

        Public Property LineStyle As LineStyle
            Get
                Return myLineStyle
            End Get
            Set(value As LineStyle)
                myLineStyle = value
                NotifyChanged()
            End Set
        End Property

        Public Function GetCaptionText(index As Integer) As String Implements ICaptionedShape.GetCaptionText
            Return myCaption
        End Function

        Public Sub SetCaptionText(index As Integer, text As String) Implements ICaptionedShape.SetCaptionText
            myCaption = If(text, "")
            NotifyChanged()
        End Sub

        ''' <summary>"GeneralShapes." and the kind's name.</summary>
        Public Overrides Function ToString() As String
            Return "GeneralShapes." & Me.GetType().Name
        End Function

        Public MustOverride Property X As Integer
        Public MustOverride Property Y As Integer

        Public MustOverride Function GetBoundingRectangle(tight As Boolean) As Rectangle

        ''' <summary>Every control point of the shape, each with what it can do.</summary>
        Protected MustOverride Function GetControlPoints() As IEnumerable(Of KeyValuePair(Of ControlPointId, ControlPointCapabilities))

        Public MustOverride Function GetControlPointPosition(id As ControlPointId) As Point

        ''' <summary>Moves the own point glued to another shape onto that shape's point.</summary>
        Protected MustOverride Sub FollowConnectionPoint(ownPoint As ControlPointId, position As Point)

        ''' <summary>Puts the own point on the point it is being glued to.</summary>
        Protected Overridable Sub AttachConnectionPoint(ownPoint As ControlPointId, position As Point)
            FollowConnectionPoint(ownPoint, position)
        End Sub

        Public Function GetControlPointIds(capabilities As ControlPointCapabilities) As IEnumerable(Of ControlPointId)
            Return From p In GetControlPoints() Where (p.Value And capabilities) <> 0 Select p.Key
        End Function

        Public Function HasControlPointCapability(id As ControlPointId, capabilities As ControlPointCapabilities) As Boolean
            Return GetControlPointIds(capabilities).Contains(id)
        End Function

        ''' <summary>Glues the own point to the other shape's point; the own point goes there at once.</summary>
        Public Sub Connect(ownPoint As ControlPointId, otherShape As Shape, otherPoint As ControlPointId)
            glued(ownPoint) = New ShapeConnection(ownPoint, otherShape, otherPoint)
            AttachConnectionPoint(ownPoint, otherShape.GetControlPointPosition(otherPoint))
            NotifyMoved()
        End Sub

        Public Sub Disconnect(ownPoint As ControlPointId)
            glued.Remove(ownPoint)
            NotifyChanged()
        End Sub

        ''' <summary>The point of otherShape the own point is glued to, or ControlPointId.None.</summary>
        Public Function IsConnected(ownPoint As ControlPointId, otherShape As Shape) As ControlPointId
            Dim c As ShapeConnection = Nothing
            If glued.TryGetValue(ownPoint, c) AndAlso c.OtherShape Is otherShape Then Return c.OtherPoint
            Return ControlPointId.None
        End Function

        ''' <summary>What this shape's points are glued to.</summary>
        Public Function GetConnections() As IEnumerable(Of ShapeConnection)
            Return glued.Values.ToList()
        End Function

        ''' <summary>Drops the glue of every own point that sticks to the given shape.</summary>
        Friend Sub DisconnectFrom(otherShape As Shape)
            For Each c In glued.Values.Where(Function(g) g.OtherShape Is otherShape).ToList()
                glued.Remove(c.OwnPoint)
            Next
        End Sub

        ''' <summary>Called after the shape's geometry changed: what is glued to it follows, then the diagram is told.</summary>
        Protected Sub NotifyMoved()
            If Diagram IsNot Nothing Then
                For Each other In Diagram.Shapes.ToList()
                    For Each c In other.glued.Values.Where(Function(g) g.OtherShape Is Me).ToList()
                        other.FollowConnectionPoint(c.OwnPoint, GetControlPointPosition(c.OtherPoint))
                        other.NotifyMoved()
                    Next
                Next
            End If
            NotifyChanged()
        End Sub

        Protected Sub NotifyChanged()
            If Diagram IsNot Nothing Then Diagram.OnChanged()
        End Sub

        ''' <summary>A copy with a new id, made from a template, glued to nothing and in no diagram.</summary>
        Friend Function CreateCopy(fromTemplate As Template) As Shape
            Dim copy As Shape = CType(MemberwiseClone(), Shape)
            copy.myId = Guid.NewGuid()
            copy.myTemplate = fromTemplate
            copy.glued = New Dictionary(Of ControlPointId, ShapeConnection)
            copy.Diagram = Nothing
            copy.Tag = Nothing
            Return copy
        End Function

        ''' <summary>Used when a shape is read back from a file.</summary>
        Friend Sub Restore(id As Object, fromTemplate As Template)
            myId = id
            myTemplate = fromTemplate
        End Sub

        ''' <summary>Makes an empty shape of a kind named as in ToString after "GeneralShapes.".</summary>
        Friend Shared Function CreateOfKind(kind As String) As Shape
            Select Case kind
                Case "Box" : Return New GeneralShapes.Box()
                Case "Ellipse" : Return New GeneralShapes.Ellipse()
                Case "Label" : Return New GeneralShapes.Label()
                Case "Text" : Return New GeneralShapes.Text()
                Case "CircularArc" : Return New GeneralShapes.CircularArc()
            End Select
            Throw New ArgumentException("Unknown shape kind " & kind)
        End Function
    End Class

    ''' <summary>One glued point: OwnPoint of the shape sticks to OtherPoint of OtherShape.</summary>
    Public Class ShapeConnection
        Public ReadOnly Property OwnPoint As ControlPointId
        Public ReadOnly Property OtherShape As Shape
        Public ReadOnly Property OtherPoint As ControlPointId

        Public Sub New(ownPoint As ControlPointId, otherShape As Shape, otherPoint As ControlPointId)
            Me.OwnPoint = ownPoint
            Me.OtherShape = otherShape
            Me.OtherPoint = otherPoint
        End Sub
    End Class

    ''' <summary>
    ''' A shape with a rectangle around its centre. Points 1..8 are the corners and edge
    ''' middles (1 top left, 2 top centre, 3 top right, 4 middle left, 5 middle right,
    ''' 6 bottom left, 7 bottom centre, 8 bottom right); 2, 4, 5 and 7 take connections.
    ''' </summary>
    Partial Public MustInherit Class PlanarShape
        Inherits Shape
        Implements IPlanarShape

        Private myX, myY As Integer
        Private myWidth As Integer = 80
        Private myHeight As Integer = 40
        Private myFillStyle As FillStyle

        Public Overrides Property X As Integer
            Get
                Return myX
            End Get
            Set(value As Integer)
                myX = value
                NotifyMoved()
            End Set
        End Property

        Public Overrides Property Y As Integer
            Get
                Return myY
            End Get
            Set(value As Integer)
                myY = value
                NotifyMoved()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return myWidth
            End Get
            Set(value As Integer)
                myWidth = value
                NotifyMoved()
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return myHeight
            End Get
            Set(value As Integer)
                myHeight = value
                NotifyMoved()
            End Set
        End Property

        Public Property FillStyle As FillStyle Implements IPlanarShape.FillStyle
            Get
                Return myFillStyle
            End Get
            Set(value As FillStyle)
                myFillStyle = value
                NotifyChanged()
            End Set
        End Property

        Public Overrides Function GetBoundingRectangle(tight As Boolean) As Rectangle
            Return New Rectangle(myX - myWidth \ 2, myY - myHeight \ 2, myWidth, myHeight)
        End Function

        Protected Overrides Function GetControlPoints() As IEnumerable(Of KeyValuePair(Of ControlPointId, ControlPointCapabilities))
            Dim points As New List(Of KeyValuePair(Of ControlPointId, ControlPointCapabilities))
            For i As Integer = 1 To 8
                Dim caps As ControlPointCapabilities = ControlPointCapabilities.Resize
                If i = 2 OrElse i = 4 OrElse i = 5 OrElse i = 7 Then caps = caps Or ControlPointCapabilities.Connect
                points.Add(New KeyValuePair(Of ControlPointId, ControlPointCapabilities)(i, caps))
            Next
            Return points
        End Function

        Public Overrides Function GetControlPointPosition(id As ControlPointId) As Point
            Dim r As Rectangle = GetBoundingRectangle(True)
            Select Case CInt(id)
                Case 1 : Return New Point(r.Left, r.Top)
                Case 2 : Return New Point(myX, r.Top)
                Case 3 : Return New Point(r.Right, r.Top)
                Case 4 : Return New Point(r.Left, myY)
                Case 5 : Return New Point(r.Right, myY)
                Case 6 : Return New Point(r.Left, r.Bottom)
                Case 7 : Return New Point(myX, r.Bottom)
                Case 8 : Return New Point(r.Right, r.Bottom)
            End Select
            Return New Point(myX, myY)
        End Function

        Protected Overrides Sub FollowConnectionPoint(ownPoint As ControlPointId, position As Point)
            Dim p As Point = GetControlPointPosition(ownPoint)
            myX += position.X - p.X
            myY += position.Y - p.Y
        End Sub

        ''' <summary>Sets centre and size in one go (file reading, templates).</summary>
        Friend Sub SetBounds(x As Integer, y As Integer, width As Integer, height As Integer)
            myX = x
            myY = y
            myWidth = width
            myHeight = height
        End Sub
    End Class

End Namespace

Namespace Dataweb.NShape.GeneralShapes

    ''' <summary>A state drawn as a rectangle (Action, Delay, Fault, Warn).</summary>
    Partial Public Class Box
        Inherits PlanarShape
    End Class

    ''' <summary>A state drawn as an ellipse (Verify).</summary>
    Partial Public Class Ellipse
        Inherits PlanarShape
    End Class

    ''' <summary>Free text in a rectangle.</summary>
    Partial Public Class Text
        Inherits PlanarShape
    End Class

    ''' <summary>
    ''' A text with a pin (point 9, its only connection point) that can be glued to another
    ''' shape's point. While glued, moving the label moves only its body; when the shape it is
    ''' glued to moves, the whole label moves along.
    ''' </summary>
    Partial Public Class Label
        Inherits PlanarShape

        Public Const GluePointId As Integer = 9
        Private pin As Point

        Protected Overrides Function GetControlPoints() As IEnumerable(Of KeyValuePair(Of ControlPointId, ControlPointCapabilities))
            Dim points As New List(Of KeyValuePair(Of ControlPointId, ControlPointCapabilities))
            points.Add(New KeyValuePair(Of ControlPointId, ControlPointCapabilities)(GluePointId, ControlPointCapabilities.Connect Or ControlPointCapabilities.Glue))
            For i As Integer = 1 To 8
                points.Add(New KeyValuePair(Of ControlPointId, ControlPointCapabilities)(i, ControlPointCapabilities.Resize))
            Next
            Return points
        End Function

        Public Overrides Function GetControlPointPosition(id As ControlPointId) As Point
            If CInt(id) = GluePointId Then
                If GetConnections().Any() Then Return pin
                Return New Point(X, Y)
            End If
            Return MyBase.GetControlPointPosition(id)
        End Function

        Protected Overrides Sub AttachConnectionPoint(ownPoint As ControlPointId, position As Point)
            pin = position
        End Sub

        Protected Overrides Sub FollowConnectionPoint(ownPoint As ControlPointId, position As Point)
            ' The body keeps its offset from the pin.
            SetBounds(X + position.X - pin.X, Y + position.Y - pin.Y, Width, Height)
            pin = position
        End Sub

        ''' <summary>Where the pin is (file reading).</summary>
        Friend Property PinPosition As Point
            Get
                Return pin
            End Get
            Set(value As Point)
                pin = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A line from its first end (point -1) to its last end (point -2), both of which can be
    ''' glued to another shape's point. X and Y are the middle of the ends; moving it moves the
    ''' ends that are not glued.
    ''' </summary>
    Partial Public Class CircularArc
        Inherits Shape

        Private p1 As New Point(0, 0)
        Private p2 As New Point(80, 0)

        Public Overrides Property X As Integer
            Get
                Return (p1.X + p2.X) \ 2
            End Get
            Set(value As Integer)
                MoveUngluedEnds(value - X, 0)
            End Set
        End Property

        Public Overrides Property Y As Integer
            Get
                Return (p1.Y + p2.Y) \ 2
            End Get
            Set(value As Integer)
                MoveUngluedEnds(0, value - Y)
            End Set
        End Property

        Private Sub MoveUngluedEnds(dx As Integer, dy As Integer)
            Dim glued = GetConnections().Select(Function(c) CInt(c.OwnPoint)).ToList()
            If Not glued.Contains(-1) Then p1.Offset(dx, dy)
            If Not glued.Contains(-2) Then p2.Offset(dx, dy)
            NotifyMoved()
        End Sub

        ''' <summary>Puts an end (-1 or -2) at a position, as dragging it does.</summary>
        Public Sub MoveControlPointTo(id As ControlPointId, position As Point)
            FollowConnectionPoint(id, position)
            NotifyMoved()
        End Sub

        Public Overrides Function GetBoundingRectangle(tight As Boolean) As Rectangle
            Return Rectangle.FromLTRB(Math.Min(p1.X, p2.X), Math.Min(p1.Y, p2.Y), Math.Max(p1.X, p2.X), Math.Max(p1.Y, p2.Y))
        End Function

        Protected Overrides Function GetControlPoints() As IEnumerable(Of KeyValuePair(Of ControlPointId, ControlPointCapabilities))
            Return {New KeyValuePair(Of ControlPointId, ControlPointCapabilities)(-1, ControlPointCapabilities.Resize Or ControlPointCapabilities.Glue),
                    New KeyValuePair(Of ControlPointId, ControlPointCapabilities)(-2, ControlPointCapabilities.Resize Or ControlPointCapabilities.Glue)}
        End Function

        Public Overrides Function GetControlPointPosition(id As ControlPointId) As Point
            If CInt(id) = -2 Then Return p2
            If CInt(id) = -1 Then Return p1
            Return New Point(X, Y)
        End Function

        Protected Overrides Sub FollowConnectionPoint(ownPoint As ControlPointId, position As Point)
            If CInt(ownPoint) = -1 Then p1 = position
            If CInt(ownPoint) = -2 Then p2 = position
        End Sub
    End Class

End Namespace
