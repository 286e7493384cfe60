' Stand-in for Tarro.Windows.Forms.RichTextBox: a RichTextBox that gives every occurrence of a
' text a colour, and clears those highlights again. Mono's RichTextBox keeps one back colour for
' the whole box, so a highlight colours the matched text itself.
Namespace Tarro.Windows.Forms
    Public Class RichTextBox
        Inherits System.Windows.Forms.RichTextBox

        ''' <summary>Colours every occurrence of text; wholeWord skips matches inside a longer word.</summary>
        Public Sub Highlight(ByVal text As String, ByVal color As Color, ByVal matchCase As Boolean, ByVal wholeWord As Boolean)
            If String.IsNullOrEmpty(text) Then Return
            Dim comparison As StringComparison = If(matchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim keepStart As Integer = SelectionStart
            Dim keepLength As Integer = SelectionLength
            Dim found As Integer = Me.Text.IndexOf(text, 0, comparison)
            While found > -1
                If Not wholeWord OrElse IsWordBound(found - 1) AndAlso IsWordBound(found + text.Length) Then
                    [Select](found, text.Length)
                    SelectionColor = color
                End If
                found = Me.Text.IndexOf(text, found + text.Length, comparison)
            End While
            [Select](keepStart, keepLength)
        End Sub

        ''' <summary>Gives the whole text the box's own colour again; restoreSelection keeps the caret where it was.</summary>
        Public Sub ClearBackColor(ByVal restoreSelection As Boolean)
            Dim keepStart As Integer = SelectionStart
            Dim keepLength As Integer = SelectionLength
            SelectAll()
            SelectionColor = ForeColor
            If restoreSelection Then [Select](keepStart, keepLength) Else [Select](0, 0)
        End Sub

        Private Function IsWordBound(ByVal index As Integer) As Boolean
            If index < 0 OrElse index >= Me.Text.Length Then Return True
            Return Not (Char.IsLetterOrDigit(Me.Text(index)) OrElse Me.Text(index) = "_"c)
        End Function
    End Class
End Namespace
