' Stand-in for the Dataweb.NShape diagram library (see README): diagrams, templates, styles and tools, own code written from the program's calls.
Imports System.ComponentModel

Namespace Dataweb.NShape

    ''' <summary>A named drawing: its shapes, newest first.</summary>
    Partial Public Class Diagram
        Public Property Name As String
        Public Property Width As Integer = 1000
        Public Property Height As Integer = 800
        Public ReadOnly Property Shapes As ShapeCollection

        ''' <summary>Raised when a shape is added, removed, moved or restyled, or its caption changes.</summary>
        Public Event Changed As EventHandler

        Public Sub New(name As String)
            Me.Name = name
            Shapes = New ShapeCollection(Me)
        End Sub

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' The shapes of a diagram. Add puts a new shape first, so a shape's position counts from
    ''' the newest; the order stays as it is through edits, saving and opening.
    ''' </summary>
    Public Class ShapeCollection
        Implements IEnumerable(Of Shape)

        Private ReadOnly owner As Diagram
        Private ReadOnly items As New List(Of Shape)

        Friend Sub New(owner As Diagram)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Shape
            Get
                Return items(index)
            End Get
        End Property

        Public Sub Add(shape As Shape)
            Insert(0, shape)
        End Sub

        ''' <summary>Puts a shape at a position (file reading keeps the stored order).</summary>
        Friend Sub Insert(index As Integer, shape As Shape)
            items.Insert(index, shape)
            shape.Diagram = owner
            owner.OnChanged()
        End Sub

        ''' <summary>Takes the shape out; whatever was glued to it comes loose.</summary>
        Public Sub Remove(shape As Shape)
            If Not items.Remove(shape) Then Return
            For Each other In items
                other.DisconnectFrom(shape)
            Next
            shape.Diagram = Nothing
            owner.OnChanged()
        End Sub

        Public Function Contains(shape As Shape) As Boolean
            Return items.Contains(shape)
        End Function

        Public Function IndexOf(shape As Shape) As Integer
            Return items.IndexOf(shape)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Shape) Implements IEnumerable(Of Shape).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetEnumeratorUntyped() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    ''' <summary>A named pattern shape; ToString is its title.</summary>
    Partial Public Class Template
        Public ReadOnly Property Name As String
        ''' <summary>The pattern every made shape copies (kind, size, styles, caption).</summary>
        Public ReadOnly Property Shape As Shape

        Public Sub New(name As String, shape As Shape)
            Me.Name = name
            Me.Shape = shape
            shape.Restore(shape.Id, Me)
        End Sub

        ''' <summary>A new shape like the pattern, with its own id.</summary>
        Public Function CreateShape() As Shape
            Return Shape.CreateCopy(Me)
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A tool of the tool set: the pointer (no template) or the maker of a template's shapes.</summary>
    Partial Public Class Tool
        Public ReadOnly Property Template As Template

        Public Sub New(template As Template)
            Me.Template = template
        End Sub

        Public ReadOnly Property Title As String
            Get
                If Template Is Nothing Then Return "Pointer"
                Return Template.ToString()
            End Get
        End Property
    End Class

    Partial Public Class LineStyle
        Public Property Name As String
        Public Property LineWidth As Integer = 1
        Public Property ColorValue As Color = Color.Black

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Partial Public Class FillStyle
        Public Property Name As String
        ''' <summary>The colour the inside is filled with ("Black" is fully transparent: no fill).</summary>
        Public Property BaseColor As Color

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>The line styles of a design, by name; each name is one shared instance.</summary>
    Public Class LineStyleCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, LineStyle)

        Public ReadOnly Property Normal As LineStyle
            Get
                Return Item("Normal")
            End Get
        End Property

        Public ReadOnly Property Thick As LineStyle
            Get
                Return Item("Thick")
            End Get
        End Property

        Protected Overrides Function GetKeyForItem(style As LineStyle) As String
            Return style.Name
        End Function
    End Class

    ''' <summary>The fill styles of a design, by name; each name is one shared instance.</summary>
    Public Class FillStyleCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, FillStyle)

        Public ReadOnly Property Black As FillStyle
            Get
                Return Item("Black")
            End Get
        End Property

        Public ReadOnly Property Red As FillStyle
            Get
                Return Item("Red")
            End Get
        End Property

        Public ReadOnly Property Yellow As FillStyle
            Get
                Return Item("Yellow")
            End Get
        End Property

        Public ReadOnly Property Green As FillStyle
            Get
                Return Item("Green")
            End Get
        End Property

        Protected Overrides Function GetKeyForItem(style As FillStyle) As String
            Return style.Name
        End Function
    End Class

    ''' <summary>The styles of the open project.</summary>
    Partial Public Class Design
        Public ReadOnly Property LineStyles As New LineStyleCollection
        Public ReadOnly Property FillStyles As New FillStyleCollection
    End Class

End Namespace

Namespace Dataweb.NShape.Advanced

    ''' <summary>Something kept in the project file under a lasting id.</summary>
    Public Interface IEntity
        ReadOnly Property Id As Object
    End Interface

    Public Interface ICaptionedShape
        Function GetCaptionText(index As Integer) As String
        Sub SetCaptionText(index As Integer, text As String)
    End Interface

    Public NotInheritable Class Geometry
        Private Sub New()
        End Sub

        Public Shared Function GetCenter(rect As Rectangle) As Point
            Return New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
        End Function
    End Class

End Namespace
