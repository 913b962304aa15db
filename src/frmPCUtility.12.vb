' Sets a diagram shape's fill to reflect run state: black when not running, otherwise red, yellow
' or green chosen by the shape's template name.
Imports Dataweb.NShape

Partial Public Class frmPCUtility
    Inherits Form

    Private Sub changeShapeColor(myShape As Shape, Optional Run As Boolean = True)
        If myShape Is Nothing Then Return
        If myShape.ToString().Equals("GeneralShapes.CircularArc") Then
            Return
        End If
        ' DirectCast throws if the shape is not planar; circular arcs return before this cast.
        Dim planarShape As IPlanarShape = DirectCast(myShape, IPlanarShape)
        ' Text and label shapes are only excluded in the running branch, so they are painted black
        ' too.
        If Not Run Then
            planarShape.FillStyle = ProjectNShape.Design.FillStyles.Black
        Else
            If myShape.ToString().Equals("GeneralShapes.Text") Then
                Return
            End If
            If myShape.ToString().Equals("GeneralShapes.Label") Then Return
            ' Any template name other than "Fault" or "Warn" falls through to green.
            If myShape.Template.ToString().Equals("Fault") Then
                planarShape.FillStyle = ProjectNShape.Design.FillStyles.Red
            ElseIf myShape.Template.ToString().Equals("Warn") Then
                planarShape.FillStyle = ProjectNShape.Design.FillStyles.Yellow
            Else
                planarShape.FillStyle = ProjectNShape.Design.FillStyles.Green
            End If
        End If
    End Sub

End Class
