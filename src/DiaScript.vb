' Lets the user edit the script stored in a diagram shape's Tag. The constructor must receive the
' shape first, because Load reads it. Load splits the Tag into script text and, for ellipse
' shapes, a timeout. OK rebuilds the combined string into the public script field, which a caller
' reads after DialogResult.OK. A leading "***" marks one kind of state, and text after "###" holds
' the timeout.
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced

Public Class DiaScript

    ''' <summary>
    ''' Left unset on Cancel; on OK it holds the rebuilt Tag text, such as "***abc### 5".
    ''' </summary>
    Public script As String
    Dim myShape As Shape

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' Keeps the "***" prefix that Load removed from the editor, so the marker survives a round
        ' trip.
        If Not myShape.Tag Is Nothing Then
            If myShape.Tag.ToString.Length >= 3 Then
                If myShape.Tag.ToString.Substring(0, 3).Equals("***") Then
                    script = "***"
                End If
            End If
        End If
        script += scriptRichText.Tex
        ' Only the Verify template writes the timeout back, as "### " followed by the box text.
        If myShape.Template.ToString.Equals("Verify") Then
            script += "### " + txtTimeout.Text
        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DiaScript_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "State Script"

        ' When online, the script is read-only and OK is disabled, so only Cancel can close the
        ' dialog and the Tag cannot change.
        If frmPCUtility.online = True Then
            scriptRichText.ReadOnl = True
            OK_Button.Enabled = False
        Else
            scriptRichText.ReadOnl = False
            OK_Button.Enabled = True
        End If

        ' The template name sets the group title and the Hint word list; any other name keeps the
        ' designer defaults.
        Select Case (myShape.Template.ToString)
            Case "Verify"
                Me.GroupBox1.Text = "Script for Verify State"
                Me.scriptRichText.Hint = _
                    {"ReadReg", "WriteReg", "CoilReg", _
                    "DiscreteReg", "DigitalInput", "FaultInput", _
                    "WarningInput", "EnableCom", "Verify"}
            Case "Fault"
                Me.GroupBox1.Text = "Script for Fault State"
                Me.scriptRichText.Hint = _
                    {"ReadReg", "WriteReg", "DiscreteReg", _
                    "EnableCom", "FaultInput"}
            Case "Warn"
                Me.GroupBox1.Text = "Script for Warning State"
                Me.scriptRichText.Hint = _
                    {"ReadReg", "WriteReg", "DiscreteReg", _
                    "EnableCom", "WarningInput"}
            Case "Action"
                Me.GroupBox1.Text = "Script for Action State"
                Me.scriptRichText.Hint = _
                    {"ReadReg", "WriteReg", "CoilReg", _
                    "DiscreteReg", "DigitalInput", "FaultInput", _
                    "WarningInput", "EnableCom", "Reset"}
            Case "Delay"
                Me.GroupBox1.Text = "Script for Delay State"
                Me.scriptRichText.Hint = _
                    {"WriteReg"}
        End Select

        ' Caption 0 of the shape is added to the title, for example "Script for Fault State: F1".
        Dim myIcs As ICaptionedShape = myShape
        Dim displayTxt = myIcs.GetCaptionText(0)
        Me.GroupBox1.Text = Me.GroupBox1.Text + ": " + displayTxt

        ' Tags shorter than three characters are shown unchanged.
        If Not myShape.Tag Is Nothing Then
            If Len(myShape.Tag.ToString) >= 3 Then
                If myShape.Tag.ToString.Substring(0, 3).Equals("***") Then
                    'remove key
                    Me.scriptRichText.Tex = myShape.Tag.ToString.Substring(3)
                Else
                    Me.scriptRichText.Tex = myShape.Tag
                End If
            Else
                Me.scriptRichText.Tex = myShape.Tag
            End If
        End If

        ' Only ellipse shapes carry a timeout; every other shape is treated as a connection and
        ' the box is disabled.
        If myShape.ToString.Equals("GeneralShapes.Ellipse") Then
            If frmPCUtility.online = True Then
                txtTimeout.Enabled = False
            Else
                txtTimeout.Enabled = True
            End If

            If myShape.Tag Is Nothing Then
                txtTimeout.Text = "0"
            ElseIf myShape.Tag.ToString.Length >= 3 AndAlso myShape.Tag.ToString.Substring(0, 3).Equals("***") Then
                'ergodic state
                If myShape.Tag.ToString.Length > 6 Then
                    ' For Tag "***abc### 5", InStr gives 7, and Substring(9) is " 5", which trims
                    ' to "5". The editor held "abc### 5", so pos1 is 4 and it is cut to "abc".
                    Dim pos = InStr(myShape.Tag.ToString, "###")
                    If pos > 0 Then
                        Dim str = myShape.Tag.ToString.Substring(pos + 2)
                        txtTimeout.Text = Trim(str)
                        Dim pos1 = InStr(scriptRichText.Tex, "###")
                        ' A marker at position 1 means there is no script before it, so the editor
                        ' is cleared.
                        If pos1 = 1 Then
                            scriptRichText.Tex = ""
                        Else
                            scriptRichText.Tex = scriptRichText.Tex.Substring(0, pos1 - 1)
                        End If
                    Else
                        txtTimeout.Text = "0"
                    End If
                Else
                    txtTimeout.Text = "0"
                End If

            ElseIf myShape.Tag.ToString.Length > 2 Then
                'general state
                Dim pos = InStrRev(myShape.Tag.ToString, "###")
                ' This branch uses the last "###" in the Tag for the timeout, but cuts the editor
                ' at its first "###".
                If pos > 0 Then
                    Dim str = myShape.Tag.ToString.Substring(pos + 2)
                    txtTimeout.Text = Trim(str)
                    Dim pos1 = InStr(scriptRichText.Tex, "###")
                    If pos1 = 1 Then
                        scriptRichText.Tex = ""
                    Else
                        scriptRichText.Tex = scriptRichText.Tex.Substring(0, pos1 - 1)
                    End If
                Else
                    txtTimeout.Text = "0"
                End If
            Else
                txtTimeout.Text = "0"
            End If
        Else
            'connection
            txtTimeout.Enabled = False
        End If

    End Sub

    Public Sub New(ByVal m_shape As Shape)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myShape = m_shape

    End Sub
End Class
