''' <summary>
''' Asks a name for a disk whose GUID tblDiskName doesn't know yet. The caller stores the name.
''' </summary>
Public Class FrmNameDiskLabel
    Public DatabaseConnectionString As String
    Public DiskID As String
    Public DiskType As String
    Public DiskName As String = String.Empty

    Private Sub FrmNameDiskLabel_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.lblDiskIDValue.Text = DiskID
        Me.lblDiskTypeValue.Text = DiskType
        Me.txtDiskName.Focus()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DiskName = Me.txtDiskName.Text.Trim()
    End Sub
End Class
