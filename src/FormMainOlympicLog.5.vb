Imports AxQTOControlLib
Imports System.IO
Public Partial Class FormMainOlympicLog
    Inherits System.Windows.Forms.Form

    Dim DatasetIndex As Integer = 0
    Dim DiskID As String = String.Empty
    Dim DiskType As String = " "
    Dim DiskName As String = " "
    Dim ClipName As String = String.Empty
    Dim blnSliderTC1 As Boolean = False
    Dim markerList As New List(Of SpotterMarker)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnLoadDefaults_Click(sender As Object, e As EventArgs) Handles btnLoadDefaults.Click
        cbxLocation.Text = defaultData.Location
        cbxScene.Text = defaultData.Scene
        cbxRecordType.Text = defaultData.RecordType
        cbxEpisode.Text = defaultData.Episode
        cbxDay.Text = defaultData.Day
        TextBoxClipName.Text = defaultData.ClipName

        cbx1.Checked = defaultData.cbx1
        cbx2.Checked = defaultData.cbx2
        cbx3.Checked = defaultData.cbx3
        cbx4.Checked = defaultData.cbx4
        cbx5.Checked = defaultData.cbx5
        cbx6.Checked = defaultData.cbx6
        cbx7.Checked = defaultData.cbx7
        cbx8.Checked = defaultData.cbx8
        cbx9.Checked = defaultData.cbx9
        cbx10.Checked = defaultData.cbx10
        cbx11.Checked = defaultData.cbx11
        cbx12.Checked = defaultData.cbx12
        cbx13.Checked = defaultData.cbx13
        cbx14.Checked = defaultData.cbx14
        cbx15.Checked = defaultData.cbx15
        cbx16.Checked = defaultData.cbx16
    End Sub

    Private Sub clbFormats_Click(sender As Object, e As EventArgs) Handles clbFormats.Click

    End Sub

    Private Sub LinkLabelFormats_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelFormats.LinkClicked
        System.Diagnostics.Process.Start("Mailto:support@cliplogger.example")
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        Dim frmLogin As New FrmLicense
        frmLogin.ShowDialog()
    End Sub

    Private Sub rbOtherFormats_CheckedChanged(sender As Object, e As EventArgs)
        If rbOtherFormats.Checked Then
            TabControlFormats.SelectedTab = TabPageOtherFormats
        Else
            TabControlFormats.SelectedTab = TabPageMXF
        End If
    End Sub

    Private Sub FormMainOlympicLog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        trd = New System.Threading.Thread(AddressOf ThreadFuzeUseTask)
        trd.IsBackground = True
        trd.Start()
    End Sub
    Private Sub ThreadFuzeUseTask()

        Try
            Dim ws As New WebserviceCaller
            ws.ReportOlympicLogUse()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Function GetVideoThumbnail() As Byte()

        Try
            Dim image As Bitmap
            Dim graphics As Drawing.Graphics
            Dim tempThumbFileName As String = Path.Combine(mxfSingleton.TempDir, "tempThumb.bmp")
            If (File.Exists(Path.Combine(mxfSingleton.TempDir, tempThumbFileName))) Then
                File.Delete(Path.Combine(mxfSingleton.TempDir, tempThumbFileName))
            End If

            graphics = Me.CreateGraphics
            image = New Bitmap(Me.Width, Me.Height)
            DrawToBitmap(image, New Rectangle(quickTimePlayer.Left, quickTimePlayer.Top, quickTimePlayer.Width, quickTimePlayer.Height))
            image.Save(Path.Combine(mxfSingleton.TempDir, tempThumbFileName))

            Using ms As New MemoryStream()
                image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                Return ms.ToArray()
            End Using

        Catch ex As Exception

        End Try

    End Function
    Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim ws As New WebserviceCaller
            ws.ReportOlympicLogUse()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
