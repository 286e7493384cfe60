''' <summary>
''' Shows a description text in a rich text box under a caller-chosen title and highlights
''' comma-separated search terms in it, each term in its own random background color. Callers set
''' Description, TitleBar and optionally SearchText before showing the form. On Load, a non-empty
''' SearchText is copied into the find box and highlighted at once through the same handler the
''' Highlight button uses.
''' </summary>
Public Class FrmDescription


    Dim start As Integer = 0
    Dim indexOfSearchText As Integer = 0

    Private m_Description As String
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown to have an effect.
    ''' </summary>
    Public SearchText As String = ""

    ''' <summary>
    ''' Shared, so every instance draws colors from one generator.
    ''' </summary>
    Private Shared colorRandom As New Random

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            m_Description = value
            rtbExtendedDescription.Text = value
        End Set
    End Property
    Private m_TitleBar As String

    Public Property TitleBar() As String
        Get
            Return m_TitleBar
        End Get
        Set(ByVal value As String)
            m_TitleBar = value
            Me.Text = value
        End Set
    End Property


    Private Sub FrmDescription_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub


    Private Sub rtbExtendedDescription_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub rtbExtendedDescription_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FrmDescription_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

    End Sub

    Private Sub FrmDescription_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub FrmDescription_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rtbExtendedDescription.Focus()
        If SearchText.Length > 0 Then
            cboFindWhat.Text = SearchText
            ' Reusing the button handler makes the first search behave exactly like a click.
            btnHighlight_Click(sender, e)
        End If
    End Sub

    Private Sub btnHighlight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHighlight.Click
        rtbExtendedDescription.ClearBackColor(True)
        Dim searchText_ As String = cboFindWhat.Text.Trim
        Dim searchUnits As String()
        ' Only the whole text is trimmed, so "a, b" splits into "a" and " b", keeping the space.
        searchUnits = searchText_.Split(","c)
        Dim p As String
        For Each p In searchUnits
            rtbExtendedDescription.Highlight(p, GetRandomColor(), chkMatchCase.Checked, chkMatchWholeWord.Checked)
        Next
        ' Each run adds the text to the history, duplicates included.
        cboFindWhat.Items.Add(cboFindWhat.Text)
    End Sub
    Function GetRandomColor() As Color
        ' Next's upper bound is exclusive, so each channel spans 0 to 255, and the three-argument
        ' FromArgb gives an opaque color.
        Return Color.FromArgb(colorRandom.Next(0, 256), colorRandom.Next(0, 256), colorRandom.Next(0, 256))
    End Function
End Class
