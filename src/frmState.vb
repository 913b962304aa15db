' Hosts the NShape diagram of one device's state machine inside a parent utility form, which owns
' all shared state: the modified flags, the Save menu items, the project and the per-device dirty
' and script arrays. On load it attaches the parent's diagram set controller and opens the diagram
' named by the form caption. The caption must read like "Device N" because several handlers parse
' N from it. Every edit event marks the parent as modified and enables saving. Clicks and inserts
' keep exactly one non-text shape drawn thick with a "***" prefix on its Tag. Double-clicks edit a
' shape's Tag script in a dialog.
Imports Dataweb.NShape
Imports Dataweb.NShape.GeneralShapes
Imports System.Text.RegularExpressions
Imports Dataweb.NShape.Controllers
Imports Dataweb.NShape.Advanced

Public Class frmState

    ''' <summary>
    ''' Owning form, dereferenced by every handler, so the constructor must receive a non-null
    ''' parent.
    ''' </summary>
    Private myParent As frmPCUtility

    Public Sub New(ByVal Parent As frmPCUtility)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParent = Parent
    End Sub


    Private Sub frmState_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The controller has to be set before LoadDiagram so the diagram is looked up in the
        ' parent's project, and the caption doubles as the diagram name.
        DisplayNshape.DiagramSetController = myParent.DiagramSetController1
        DisplayNshape.LoadDiagram(Me.Text)

    End Sub

    Private Sub DisplayNshape_ShapeDoubleClick(sender As Object, e As DiagramPresenterShapeClickEventArgs) Handles DisplayNshape.ShapeDoubleClick
        ' Arcs, text and labels are skipped by comparing the shape's type name, so only state
        ' shapes carry editable scripts.
        If e.Shape.ToString.Equals("GeneralShapes.CircularArc") Then Exit Sub
        If e.Shape.ToString.Equals("GeneralShapes.Text") Then Exit Sub
        If e.Shape.ToString.Equals("GeneralShapes.Label") Then Exit Sub
        Dim dialog As DiaScript
        dialog = New DiaScript(e.Shape)
        If dialog.ShowDialog() = DialogResult.OK Then
            Dim tagString As String = e.Shape.Tag
            e.Shape.Tag = dialog.script
            ' Both sides are trimmed, so an edit that only adds or removes surrounding spaces (for
            ' example "go " against "go") is not counted as a change.
            If Trim(e.Shape.Tag).Equals(Trim(tagString)) = False Then ' means something changed
                myParent.EntireStateMachine_Modified = True
                myParent.SaveToolStripMenuItem.Enabled = True
                myParent.SaveAsToolStripMenuItem.Enabled = True
                myParent.SaveAllToolStripMenuItem.Enabled = True
                ' Captions "Device 1" to "Device 5" map to indexes 0 to 4, and any other caption
                ' sets no per-device flag.
                If Me.Text.Equals("Device 1") Then myParent.StateMachineModified(0) = True
                If Me.Text.Equals("Device 2") Then myParent.StateMachineModified(1) = True
                If Me.Text.Equals("Device 3") Then myParent.StateMachineModified(2) = True
                If Me.Text.Equals("Device 4") Then myParent.StateMachineModified(3) = True
                If Me.Text.Equals("Device 5") Then myParent.StateMachineModified(4) = True
            End If
        End If

    End Sub

    Private Sub DisplayNshape_ShapeClick(sender As Object, e As DiagramPresenterShapeClickEventArgs) Handles DisplayNshape.ShapeClick
        If e.Shape.ToString.Equals("GeneralShapes.CircularArc") Then Exit Sub
        If e.Shape.ToString.Equals("GeneralShapes.Text") Then Exit Sub
        If e.Shape.ToString.Equals("GeneralShapes.Label") Then Exit Sub
        ' While the lock menu item is checked, a click changes neither the highlight nor any
        ' modified flag.
        If myParent.InitialStateLockToolStripMenuItem.Checked = True Then
            Exit Sub
        End If
        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
        ' The thick line style, together with the "***" Tag prefix, marks the single highlighted
        ' shape, and the loop below relies on it.
        e.Shape.LineStyle = myParent.ProjectNShape.Design.LineStyles.Thick

        ' A Nothing Tag becomes "***", a Tag shorter than three characters is always prefixed
        ' ("ab" becomes "***ab"), and a longer one is prefixed only if it doesn't already start
        ' with "***", so repeated clicks never stack prefixes.
        If CStr(e.Shape.Tag) IsNot Nothing Then
            If Not (e.Shape.Tag.ToString.Length < 3) Then
                If Not (e.Shape.Tag.ToString.Substring(0, 3).Equals("***")) Then
                    e.Shape.Tag = "***" & e.Shape.Tag.ToString
                End If
            Else
                e.Shape.Tag = "***" & e.Shape.Tag.ToString
            End If
        Else
            e.Shape.Tag = "***"
        End If

        ' setting every shape's line style to normal and adjusting tag accordingly, except for current
        ' clicked shape
        For i As Integer = 0 To DisplayNshape.Diagram.Shapes.Count - 1 Step 1
            ' Only other shapes that are still thick are reset, and their Tag loses its first
            ' three characters whatever they are: "***go" becomes "go", and a Tag of three or
            ' fewer characters becomes empty.
            If (DisplayNshape.Diagram.Shapes(i).Equals(e.Shape) = False) Then
                If (DisplayNshape.Diagram.Shapes(i).LineStyle Is myParent.ProjectNShape.Design.LineStyles.Thick) Then
                    DisplayNshape.Diagram.Shapes(i).LineStyle = myParent.ProjectNShape.Design.LineStyles.Normal
                    If (DisplayNshape.Diagram.Shapes(i).Tag Is Nothing) Then
                        Continue For
                    End If
                    If (DisplayNshape.Diagram.Shapes(i).Tag.ToString.Length > 3) Then
                        DisplayNshape.Diagram.Shapes(i).Tag = DisplayNshape.Diagram.Shapes(i).Tag.ToString.Substring(3)
                    Else
                        DisplayNshape.Diagram.Shapes(i).Tag = ""
                    End If
                End If
            End If
        Next
    End Sub
    Private Sub DisplayNshape_ShapesInserted(sender As Object, e As DiagramPresenterShapesEventArgs) Handles DisplayNshape.ShapesInserted
        Dim foundRect As Boolean = True
        Dim iStateMachine As Integer
        Dim iCount As Integer
        Dim allThickShape As Shape = Nothing
        Dim CurrentShape As Shape
        Dim iA, iB As Integer

        ' so lets say they paste in a whole bunch of text at the form level with one click, we need to make sure that 
        ' any text that goes into the form gets saved. we set them all to modified. well thats what this bool is for


        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True

        ' the first part of this code checks that if when inserting a circle to first add the 2 labels the circle
        ' needs. otherwise if a bunch of stuff gets pasted in the labels will no longer be connected to the circle

        iStateMachine = CType((Me.Text.Substring(6)), Integer) - 1
        ' iStateMachine comes from the caption parsed just above: "Device 3".Substring(6) is " 3",
        ' giving index 2. The number of inserted shapes chooses both the ellipse-label case and
        ' the dirty-array branch below.
        iCount = e.Shapes.Count
        If iCount = 1 Then
            ' Only a lone inserted ellipse gets labels, so pasted groups that already contain
            ' their labels are not given duplicates.
            If e.Shapes(0).ToString.Equals("GeneralShapes.Ellipse") Then
                Dim RectangleTemplate As Template
                Dim Shape1 As Shape
                Dim Shape2 As Shape
                Dim CSeh As ICaptionedShape
                Dim parentEllipse As Shape
                Dim selfConnectionPoint As IEnumerable(Of ControlPointId)


                ' Both labels come from the repository's "Label" template and are captioned "True"
                ' and "False".
                RectangleTemplate = myParent.ProjectNShape.Repository.GetTemplate("Label")
                Shape1 = RectangleTemplate.CreateShape()
                Shape2 = RectangleTemplate.CreateShape()
                CSeh = Shape1
                CSeh.SetCaptionText(0, "True")
                CSeh = Shape2
                CSeh.SetCaptionText(0, "False")

                parentEllipse = e.Shapes(0)
                ' The labels are inserted into the diagram before they are connected and
                ' positioned.
                DisplayNshape.InsertShape(Shape1)
                DisplayNshape.InsertShape(Shape2)

                selfConnectionPoint = Shape1.GetControlPointIds(ControlPointCapabilities.Connect)
                ' The label's first connect point is glued to ellipse control point 5 for True and
                ' 7 for False.
                Shape1.Connect(selfConnectionPoint.ElementAt(0), parentEllipse, 5)

                ' For example, an ellipse with X = 100 and width 80 puts the True label at X = 165
                ' on the ellipse's Y. The False label goes to the ellipse centre's X, half the
                ' height plus 5 below its Y.
                Shape1.X = parentEllipse.X + parentEllipse.GetBoundingRectangle(False).Width - 15
                Shape1.Y = parentEllipse.Y
                selfConnectionPoint = Shape2.GetControlPointIds(ControlPointCapabilities.Connect)
                Shape2.Connect(selfConnectionPoint.ElementAt(0), parentEllipse, 7)
                Shape2.X = Geometry.GetCenter(parentEllipse.GetBoundingRectangle(False)).X
                Shape2.Y = parentEllipse.Y + (parentEllipse.GetBoundingRectangle(False).Height / 2) + 5
            End If
        End If

        ' Any non-text inserted shape sets the device flag, and the last thick one found is kept
        ' as the highlight to preserve.
        For iB = 0 To iCount - 1 Step 1
            CurrentShape = e.Shapes(iB)
            If Not (CurrentShape.ToString.Equals("GeneralShapes.CircularArc")) Then
                If Not (CurrentShape.ToString.Equals("GeneralShapes.Text")) Then
                    If Not (CurrentShape.ToString.Equals("GeneralShapes.Label")) Then
                        myParent.StateMachineModified(iStateMachine) = True
                        If (CurrentShape.LineStyle Is myParent.ProjectNShape.Design.LineStyles.Thick) Then
                            allThickShape = CurrentShape
                        End If
                    End If
                End If
            End If
        Next

        ' Set again without conditions, so an insert of only labels or text still marks the device
        ' as modified.
        myParent.StateMachineModified(iStateMachine) = True
        ' at this point we have the entire state machine set to modified

        If allThickShape IsNot Nothing Then
            ' The diagram is reached through the last inserted shape. Every other thick state
            ' shape is returned to normal, and three characters are cut from its Tag.
            For iA = 0 To CurrentShape.Diagram.Shapes.Count - 1 Step 1
                CurrentShape = CurrentShape.Diagram.Shapes(iA)
                If CurrentShape.ToString.Equals("GeneralShapes.CircularArc") Then Continue For
                If CurrentShape.ToString.Equals("GeneralShapes.Text") Then Continue For
                If CurrentShape.ToString.Equals("GeneralShapes.Label") Then Continue For
                If (CurrentShape.LineStyle Is myParent.ProjectNShape.Design.LineStyles.Thick) Then
                    If Not (CurrentShape Is allThickShape) Then
                        CurrentShape.LineStyle = myParent.ProjectNShape.Design.LineStyles.Normal
                        If CurrentShape.Tag Is Nothing Then Continue For
                        CurrentShape.Tag = (CurrentShape.Tag.ToString.Substring(3))
                    End If
                End If
            Next
        End If

        ' If no dirty array exists for this device, no tracking is done.
        If myParent.dirty(iStateMachine) Is Nothing Then Exit Sub

        If (iCount = 1) Then

            ' its a single object being added need to create a new dirty entry


            If myParent.dirty(iStateMachine) Is Nothing Then Exit Sub
            ' foundRect stays True only when every existing dirty entry is True.
            For iA = 0 To myParent.dirty(iStateMachine).Count - 1 Step 1
                ' I need to check if all the entries are true if so then the order
                ' the functions are shown will be the same. However once even one is
                ' false we need to elimate that error

                If (myParent.dirty(iStateMachine)(iA) = False) Then
                    foundRect = False
                    Exit For
                End If
            Next
            ' With 4 shapes, the first ReDim leaves 5 entries and the next one leaves 7. Added
            ' slots start as False.
            ReDim Preserve myParent.dirty(iStateMachine)(CurrentShape.Diagram.Shapes.Count)

            ReDim Preserve myParent.dirty(iStateMachine)(myParent.dirty(iStateMachine).Count() + 1)

            If (foundRect = False) Then
                ' Entries are shifted up by one from the second-to-last down to index 0, and
                ' script entries at the same positions move with them when the target exists and
                ' is not Nothing. Slot 0 is then marked True.
                For iA = myParent.dirty(iStateMachine).Count() - 2 To 0 Step -1
                    myParent.dirty(iStateMachine)(iA + 1) = myParent.dirty(iStateMachine)(iA)

                    If myParent.script(iStateMachine) IsNot Nothing Then
                        If (iA + 1) <= myParent.script(iStateMachine).Count() - 1 Then
                            If myParent.script(iStateMachine)(iA + 1) Is Nothing Then Continue For
                            myParent.script(iStateMachine)(iA + 1) = myParent.script(iStateMachine)(iA)
                        End If
                    End If
                Next
                myParent.dirty(iStateMachine)(0) = True
            Else
                ' When everything was already True, all entries including the new slots are set
                ' True, so the whole array stays uniform.
                For iA = 0 To myParent.dirty(iStateMachine).Count() - 1 Step 1
                    myParent.dirty(iStateMachine)(iA) = True
                Next
            End If
        Else

            ' its a group of objects being added need to create a single dirty entry for everything
            ReDim myParent.dirty(iStateMachine)(myParent.dirty(iStateMachine).Count() + 1)

            ' The array was rebuilt just above without Preserve, holding two more entries than
            ' before, and every entry is set True for the group.
            For iA = 0 To myParent.dirty(iStateMachine).Count() - 1 Step 1
                myParent.dirty(iStateMachine)(iA) = True
            Next
        End If

    End Sub
    Private Sub DisplayNshape_ShapesRemoved(sender As Object, e As DiagramPresenterShapesEventArgs) Handles DisplayNshape.ShapesRemoved
        Dim iStateMachine As Integer

        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True

        ' Same caption parse as on insert, so removing shapes marks that device as modified.
        iStateMachine = CType((Me.Text.Substring(6)), Integer) - 1
        myParent.StateMachineModified(iStateMachine) = True
    End Sub
    Private Sub DisplayNshape_ShapeMoved(sender As Object, e As DiagramPresenterShapeEventArgs) Handles DisplayNshape.ShapeMoved
        ' Moves, like resizes, rotations and zoom changes below, only set the global flag and
        ' enable saving, without marking a device.
        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
    End Sub

    Private Sub DisplayNshape_ShapeResized(sender As Object, e As DiagramPresenterShapeEventArgs) Handles DisplayNshape.ShapeResized
        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
    End Sub

    Private Sub DisplayNshape_ShapeRotated(sender As Object, e As DiagramPresenterShapeEventArgs) Handles DisplayNshape.ShapeRotated
        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
    End Sub
    Private Sub DisplayNshape_ZoomChanged(sender As Object, e As EventArgs) Handles DisplayNshape.ZoomChanged
        ' A zoom change also enables saving, even though it leaves shapes unchanged.
        myParent.EntireStateMachine_Modified = True
        myParent.SaveToolStripMenuItem.Enabled = True
        myParent.SaveAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
    End Sub
End Class
