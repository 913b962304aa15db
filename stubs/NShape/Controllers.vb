' Stand-in for the Dataweb.NShape diagram library (see README): the controllers and event data shared with the Display, own code written from the program's calls.
Imports System.ComponentModel

Namespace Dataweb.NShape.Controllers

    ''' <summary>Ties the displays and the tool set to a project; ActiveTool is the tool chosen (Nothing: pointer).</summary>
    Partial Public Class DiagramSetController
        Inherits Component

        Public Property Project As Project
        Public Property ActiveTool As Tool
    End Class

    ''' <summary>Edits the properties of selected shapes; the program attaches none.</summary>
    Partial Public Class PropertyController
        Inherits Component

        Public Property Project As Project
    End Class

    Public Class DiagramPresenterShapeClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property Shape As Shape

        Public Sub New(shape As Shape)
            Me.Shape = shape
        End Sub
    End Class

    Public Class DiagramPresenterShapeEventArgs
        Inherits EventArgs

        Public ReadOnly Property Shape As Shape

        Public Sub New(shape As Shape)
            Me.Shape = shape
        End Sub
    End Class

    Public Class DiagramPresenterShapesEventArgs
        Inherits EventArgs

        Public ReadOnly Property Shapes As IList(Of Shape)

        Public Sub New(shapes As IEnumerable(Of Shape))
            Me.Shapes = shapes.ToList().AsReadOnly()
        End Sub
    End Class

End Namespace

' Imported by the program's files; nothing of them is used.
Namespace Dataweb.NShape.Commands
End Namespace

Namespace Dataweb.NShape.Layers
End Namespace

Namespace Dataweb.NShape.Layouters
End Namespace

Namespace Dataweb.NShape.NETWORKShapes
End Namespace
