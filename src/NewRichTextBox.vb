Imports System.Text.RegularExpressions

Namespace myRichtext

    ''' <summary>
    ''' The state script editor: a RichTextBox that colours the reserved words and offers the
    ''' hint names for insertion at the caret (Ctrl+Space or the right-click menu).
    ''' </summary>
    Public Class NewRichTextBox
        Inherits UserControl

        ''' <summary>
        ''' The inner RichTextBox fills the control and holds all text, caret and colour state.
        ''' Every property below reads or writes it, and WithEvents lets the KeyDown and TextChanged
        ''' handlers attach to it.
        ''' </summary>
        Friend WithEvents Box As New RichTextBox
        Private HintMenu As New ContextMenuStrip
        Private myWords() As String
        Private myHint() As String
        ''' <summary>
        ''' True only while Colour runs. Colour selects and recolours text itself, and the flag
        ''' makes any call that arrives during that work return at once instead of starting over.
        ''' </summary>
        Private colouring As Boolean

        Public Sub New()
            Box.Dock = DockStyle.Fill
            Box.AcceptsTab = True
            Box.Font = New Font(FontFamily.GenericMonospace, 10)
            Box.ContextMenuStrip = HintMenu
            Controls.Add(Box)
        End Sub

        Public Property Tex As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
            End Set
        End Property

        Public Property ReadOnl As Boolean
            Get
                Return Box.ReadOnly
            End Get
            Set(value As Boolean)
                Box.ReadOnly = value
            End Set
        End Property

        Public Property ReservedWords As String()
            Get
                Return myWords
            End Get
            Set(value As String())
                myWords = value
                ' Recolouring on assignment covers text that was loaded before the word list
                ' arrived.
                Colour()
            End Set
        End Property

        Public Property Hint As String()
            Get
                Return myHint
            End Get
            Set(value As String())
                myHint = value
                ' Each assignment rebuilds the menu from the new array. Nothing leaves the menu
                ' empty, and that also turns off Ctrl+Space, because the key handler needs at
                ' least one item.
                HintMenu.Items.Clear()
                If value Is Nothing Then Return
                For Each h In value
                    HintMenu.Items.Add(h, Nothing, AddressOf HintClick)
                Next
            End Set
        End Property

        Private Sub HintClick(sender As Object, e As EventArgs)
            If Box.ReadOnly Then Return
            ' The clicked item's own text replaces the current selection, or is inserted at the
            ' caret if nothing is selected.
            Box.SelectedText = CType(sender, ToolStripItem).Text
        End Sub

        Private Sub Box_KeyDown(sender As Object, e As KeyEventArgs) Handles Box.KeyDown
            If e.Control AndAlso e.KeyCode = Keys.Space AndAlso HintMenu.Items.Count > 0 Then
                ' Suppressing the key press keeps the space out of the text. The menu opens at the
                ' caret's pixel position inside Box.
                e.SuppressKeyPress = True
                HintMenu.Show(Box, Box.GetPositionFromCharIndex(Box.SelectionStart))
            End If
        End Sub

        Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Box.TextChanged
            Colour()
        End Sub

        ''' <summary>
        ''' Paints the whole text black, then every reserved word blue (words whole, operators
        ''' anywhere), keeping the caret where it was.
        ''' </summary>
        Private Sub Colour()
            If colouring OrElse myWords Is Nothing OrElse Box.TextLength = 0 Then Return
            colouring = True
            ' The selection is saved because SelectAll and each match's Select move it; it is
            ' restored at the end.
            Dim selStart = Box.SelectionStart
            Dim selLength = Box.SelectionLength
            Box.SelectAll()
            Box.SelectionColor = Color.Black
            Dim parts As New List(Of String)
            For Each w In myWords
                If Char.IsLetter(w(0)) Then
                    ' Word boundaries stop a word from matching inside a longer word: "if" is
                    ' coloured in "if x" but not in "endif". Entries that start with any other
                    ' character match wherever they occur.
                    parts.Add("\b" + Regex.Escape(w) + "\b")
                Else
                    parts.Add(Regex.Escape(w))
                End If
            Next
            ' All words form one case-insensitive alternation, scanned left to right without
            ' overlaps. Where two entries could start at the same position, the one listed first
            ' wins.
            For Each m As Match In Regex.Matches(Box.Text, String.Join("|", parts), RegexOptions.IgnoreCase)
                Box.Select(m.Index, m.Length)
                Box.SelectionColor = Color.Blue
            Next
            Box.Select(selStart, selLength)
            colouring = False
        End Sub

    End Class

End Namespace
