''' <summary>
''' Draws a 7 by 25 pixel bordered marker at the given position inside the parent. It is green for
''' MarkIn and red for any other color, with the mark number in a small bold label. Hovering shows a
''' hint of IN or Out, the number and the time code. The parameterless constructor skips all of this
''' setup.
''' </summary>
Public Class SpotterMarker
    Inherits Panel
    Public PanelColor As Color = Color.Aqua
    Dim hint As New ToolTip
    Dim number As New Label
    Public Sub New()
    End Sub
    Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal parent As Object, ByVal mc As MarkerColor, ByVal timeCode As String, ByVal marknr As Integer)
        Me.Width = 7
        Me.Height = 25
        Me.Left = left
        Me.Top = top
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.Parent = parent
        If mc = MarkerColor.MarkIn Then
            Me.BackColor = Color.Green
            hint.SetToolTip(Me, "IN " & marknr & ": " & timeCode)
            ' The label sits on top of the panel, so it needs its own hint to show it when
            ' hovered.
            hint.SetToolTip(number, "IN" & marknr & ": " & timeCode)
        Else
            Me.BackColor = Color.Red
            hint.SetToolTip(Me, "Out " & marknr & ": " & timeCode)
            hint.SetToolTip(number, "Out" & marknr & ": " & timeCode)
        End If
        hint.InitialDelay = 25
        hint.Active = True

        number.Parent = Me
        number.Text = marknr
        number.Left = -2
        number.Top = 10
        number.ForeColor = Color.NavajoWhite
        Dim Afnt As New Font("Sans Serif", 6, FontStyle.Bold)
        number.Font = Afnt
    End Sub
End Class
