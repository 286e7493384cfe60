''' <summary>
''' QTLabelEventArgs carries an Integer action code, 0 for Cancel and 1 for Delete. The two private
''' mouse-up handlers in QTLabelProperties raise QTLabelEvent with the matching code and pass on the
''' original sender, not the properties object.
''' </summary>
Public Class QTLabelEventArgs
    Inherits EventArgs
    Enum event_action
        Cancel = 0
        Delete = 1
    End Enum
    Public ea As Integer
    Public Sub New(ByVal ea As Integer)
        Me.ea = ea
    End Sub
End Class

Public Class QTLabelProperties
    Public Event QTLabelEvent(ByVal sender As Object, ByVal e As QTLabelEventArgs)
    Private Sub btn_delete_mouseUp(ByVal sender As Object, ByVal e As EventArgs)
        Dim ea As New QTLabelEventArgs(QTLabelEventArgs.event_action.Delete)
        RaiseEvent QTLabelEvent(sender, ea)
    End Sub

    Private Sub btn_Cancel_MouseUp(ByVal sender As Object, ByVal e As EventArgs)
        Dim ea As New QTLabelEventArgs(QTLabelEventArgs.event_action.Cancel)
        RaiseEvent QTLabelEvent(sender, ea)
    End Sub
End Class
