Imports AxQTOControlLib
Imports System.IO
Public Partial Class FormMainOlympicLog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at 0, but ButtonUpdate_Click raises any value of 0 or below to 1 before an update, so
    ''' a dataset index counts from 1.
    ''' </summary>
    Dim DatasetIndex As Integer = 0
    Dim DiskID As String = String.Empty
    ''' <summary>
    ''' DiskType and DiskName start as a single space, not empty, until btnReadCard_Click sets them
    ''' from the card.
    ''' </summary>
    Dim DiskType As String = " "
    Dim DiskName As String = " "
    Dim ClipName As String = String.Empty
    Dim blnSliderTC1 As Boolean = False
    Dim markerList As New List(Of SpotterMarker)

    ''' <summary>
    ''' A form with its own constructor must call InitializeComponent itself, or none of the
    ''' designer controls used by the handlers would exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnLoadDefaults_Click(sender As Object, e As EventArgs) Handles btnLoadDefaults.Click
        ' Copies the values held in defaultData back into the editor. FormMainOlympicLog_Load
        ' builds defaultData with every candidate flag False, so until defaultData is replaced
        ' this button unchecks all sixteen boxes.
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
        ' Any failure to start the mail client, such as none being registered, is swallowed and
        ' the click does nothing.
        Try
            System.Diagnostics.Process.Start("Mailto:support@cliplogger.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        Dim frmLogin As New FrmLicense
        frmLogin.ShowDialog()
    End Sub

    Private Sub rbOtherFormats_CheckedChanged(sender As Object, e As EventArgs) Handles rbOtherFormats.CheckedChanged
        If rbOtherFormats.Checked Then
            ' The radio button chooses the tab: checked shows the other-formats page, unchecked
            ' returns to the MXF page.
            TabControlFormats.SelectedTab = TabPageOtherFormats
        Else
            TabControlFormats.SelectedTab = TabPageMXF
        End If
    End Sub

    Private Sub FormMainOlympicLog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The usage report runs on its own thread so that Shown is not held up by the web call.
        ' IsBackground lets the process exit even while the call is still waiting.
        trd = New System.Threading.Thread(AddressOf ThreadFuzeUseTask)
        trd.IsBackground = True
        trd.Start()
    End Sub
    Private Sub ThreadFuzeUseTask()

        Try
            ' Any exception from the web call is caught here, so a failed report does not end the
            ' thread with an unhandled error.
            Dim ws As New WebserviceCaller
            ws.ReportOlympicLogUse()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the player control as it looks on screen into a bitmap. The image is saved twice, as a
    ''' BMP file in the temp folder and as PNG bytes that are returned. On any error the message is
    ''' shown and the function returns Nothing.
    ''' </summary>
    Private Function GetVideoThumbnail() As Byte()

        Try
            Dim image As Bitmap
            Dim tempThumbFileName As String = Path.Combine(mxfSingleton.TempDir, "tempThumb.bmp")
            ' The old file is deleted first so that Save always writes a new thumbnail in its
            ' place.
            If (File.Exists(tempThumbFileName)) Then
                File.Delete(tempThumbFileName)
            End If

            image = New Bitmap(quickTimePlayer.Width, quickTimePlayer.Height)
            quickTimePlayer.DrawToBitmap(image, New Rectangle(0, 0, quickTimePlayer.Width, quickTimePlayer.Height))
            image.Save(tempThumbFileName)

            Using ms As New MemoryStream()
                image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                image.Dispose()
                Return ms.ToArray()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Does the same work as ThreadFuzeUseTask: one usage report, with any error shown in a message
    ''' box.
    ''' </summary>
    Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim ws As New WebserviceCaller
            ws.ReportOlympicLogUse()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets everything going: the settings, the drive list, the lookups and candidates, the Info
    ''' tab, the placeholders and the marks.
    ''' </summary>
    Private Sub FormMainOlympicLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The order matters here: the connection string and user name must be read from the
        ' singleton before any Load* call queries the database.
        mxfSingleton = MXFSingleton.Instance
        DatabaseConnectionString = mxfSingleton.DatabaseConnectionString
        UserName = mxfSingleton.UserName
        TextBoxIPDatabase.Text = mxfSingleton.DatabaseServer
        ' This TimeCode has no clip and is used only for timecode arithmetic. btnLoad_Click builds
        ' a separate TimeCode for each clip.
        timeCodeInstance = New TimeCode(String.Empty)
        defaultData = New DefaultData(DefaultLocation, DefaultScene, DefaultRecordType, DefaultEpisode, DefaultDay, DefaultClipNameText, False, False, False, False, _
                                      False, False, False, False, False, False, False, False, False, False, False, False)
        SelectedFile = String.Empty

        ' Fills the drive list that btnReadCard_Click reads from cbxDrives.Text.
        cbxDrives.Items.AddRange(Directory.GetLogicalDrives())
        LoadLocations()
        LoadScene()
        LoadRecordType()
        LoadEpisodes()
        LoadDays()
        LoadCandidates()

        lblProductname.Text = My.Application.Info.ProductName
        lblVersion.Text = My.Application.Info.Version.ToString
        lblCompany.Text = My.Application.Info.CompanyName
        lblCopyright.Text = My.Application.Info.Copyright
        ' The build date shown is the last write time of the assembly file, in short date format.
        lblBuildDate.Text = File.GetLastWriteTime(GetType(FormMainOlympicLog).Assembly.Location).ToString("d")
        Dim licenseFile As String = Path.Combine(Application.StartupPath, "license.license")
        ' AndAlso means RegistrationOK is called only when the license file exists.
        If File.Exists(licenseFile) AndAlso Crypt.RegistrationOK(licenseFile, mxfSingleton.Key, Environment.MachineName) Then
            lblRegistered.Text = "Registered"
        Else
            lblRegistered.Text = "Not registered"
        End If

        ' The lookups on their default entries, the placeholders and the marks.
        ButtonClear_Click(sender, e)
        ' Log mode: its handler sets the mode, the colours and the buttons.
        rbLog.Checked = True
    End Sub

    ''' <summary>
    ''' Reads the chosen drive or card: its type, its disk id, its name from tblDiskName (asked once
    ''' for a new disk) and the folders that hold its clips.
    ''' </summary>
    Private Sub btnReadCard_Click(sender As Object, e As EventArgs) Handles btnReadCard.Click
        Dim drive As String = cbxDrives.Text.Trim
        ' With no drive chosen, the method leaves before changing the cursor or clearing the
        ' lists.
        If drive.Length = 0 Then Exit Sub
        ' A bare "E:" becomes "E:\". Without the separator, Path.Combine would build a path
        ' relative to the drive's current folder, and the P2 branch, which joins with plain
        ' concatenation, would give "E:CONTENTS\CLIP".
        If Not drive.EndsWith(Path.DirectorySeparatorChar) Then drive = drive & Path.DirectorySeparatorChar

        Cursor = Cursors.WaitCursor
        ListBoxSubDirs.Items.Clear()
        ListBoxFiles.Items.Clear()
        ' The card types are tested in this order and the first match wins. A drive that matches
        ' none falls through to the "other" branch.
        If AMA.isDriveXDCAM_Card(drive) Then
            DiskType = "xdcam hd"
            DiskID = AMA.getXDCAM_DiskID(Path.Combine(drive, "DISCMETA.XML"))
            ListBoxSubDirs.Items.Add(Path.Combine(drive, "Clip"))
        ElseIf AMA.isDriveXDCAM_EX_Card(drive) Then
            DiskType = "ex"
            DiskID = AMA.getXDCAM_EX_DiskID(Path.Combine(drive, "BPAV\MEDIAPRO.XML"))
            ListBoxSubDirs.Items.AddRange(Directory.GetDirectories(Path.Combine(drive, "BPAV\CLPR")))
        ElseIf AMA.isDriveXDCAM_PROAV(drive) Then
            DiskType = "xdcam proav"
            DiskID = AMA.getXDCAM_EX_DiskID(Path.Combine(drive, "PROAV\INDEX.XML"))
            ListBoxSubDirs.Items.AddRange(Directory.GetDirectories(Path.Combine(drive, "PROAV\CLPR")))
        ElseIf AMA.isDriveP2_Card(drive) Then
            DiskType = "p2"
            DiskID = AMA.getP2_DiskID(drive + "CONTENTS\CLIP")
            ListBoxSubDirs.Items.Add(drive + "CONTENTS\VIDEO")
        Else
            ' Other formats: the folder itself and its sub-folders, named by their path.
            DiskType = "other"
            DiskID = drive
            ListBoxSubDirs.Items.Add(drive)
            ListBoxSubDirs.Items.AddRange(Directory.GetDirectories(drive))
        End If
        Cursor = Cursors.Default

        ' FindDiskName uses the disk id and type found above. DiskName is then passed to
        ' RefreshDataset by ButtonDelete_Click.
        Dim diskNames As New AMA
        diskNames.DatabaseConnectionString = DatabaseConnectionString
        DiskName = diskNames.FindDiskName(DiskID, DiskType, UserName)
        TextBoxDiskName.Text = DiskName
        LabelDiskID.Text = DiskType & ": " & DiskID
        EnableButtons()
    End Sub

    Private Sub ListBoxFiles_DoubleClick(sender As Object, e As EventArgs) Handles ListBoxFiles.DoubleClick
        ' Both a folder and a file must be selected, because the full path is joined from the two
        ' list boxes.
        If ListBoxFiles.SelectedItem IsNot Nothing AndAlso ListBoxSubDirs.SelectedItem IsNot Nothing Then
            SelectedFile = Path.Combine(ListBoxSubDirs.SelectedItem.ToString, ListBoxFiles.SelectedItem.ToString)
            txtSelectedClip.Text = ListBoxFiles.SelectedItem.ToString
            btnLoad_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected clip into the player, reads its start, duration and end from its sidecar
    ''' XML, sizes the trackbar to the clip and lists its segments.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        If SelectedFile.Length > 0 Then
            Cursor = Cursors.WaitCursor
            ' The timer is stopped so ticks do not read the movie while it is being replaced.
            ' TrackBar_MouseLeave turns it back on.
            Timer.Enabled = False
            quickTimePlayer.URL = SelectedFile
            buttonPlay.Text = "Play"
            Dim clipTimeCode As New TimeCode(SelectedFile)
            TimeStart = clipTimeCode.obtainTimeCode()
            Duration = clipTimeCode.extractDuration()
            ' TimeEnd is TimeStart plus Duration, worked out in timecode at FramesPerSecond.
            TimeEnd = timeCodeInstance.sumTimeCodes(TimeStart, Duration, FramesPerSecond, timeCodeFormat.asTimeCode)
            TrackBar.Value = 0
            ' The trackbar works in movie time units, not frames. For example, 250 frames at a
            ' TimeScale of 600 and 25 fps gives 250 * 600 \ 25 = 6000. Integer division drops any
            ' remainder. Math.Max keeps the maximum at least 1 for a zero-length clip.
            TrackBar.Maximum = Math.Max(1, timeCodeInstance.timeCodeToFrames(Duration, FramesPerSecond) * quickTimePlayer.Movie.TimeScale \ FramesPerSecond)
            TextBoxTime.Text = currentTimeCode()
            ' True is passed here, whereas ButtonUpdate_Click reloads with False.
            LoadSpotInfoDataset(Path.GetFileName(SelectedFile), True)
            EnableButtons()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The time display and the trackbar follow the movie.
    ''' </summary>
    Private Sub ShowMovieTime()
        TextBoxTime.Text = currentTimeCode()
        ' Setting TrackBar.Value outside Minimum..Maximum throws, so the movie time is clamped
        ' into range first. For example, 7000 against a maximum of 6000 gives 6000.
        TrackBar.Value = Math.Min(Math.Max(quickTimePlayer.Movie.Time, TrackBar.Minimum), TrackBar.Maximum)
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        If SelectedFile.Length > 0 Then ShowMovieTime()
    End Sub

    Private Sub MoveMovieTime(ByVal seconds As Integer)
        If SelectedFile.Length > 0 Then
            ' Seconds are turned into movie time units through TimeScale. At a TimeScale of 600,
            ' -5 seconds is -3000 units, and a result below 0 is set to 0.
            quickTimePlayer.Movie.Time = Math.Max(0, quickTimePlayer.Movie.Time + seconds * quickTimePlayer.Movie.TimeScale)
            ShowMovieTime()
        End If
    End Sub

    Private Sub btnBack1Sec_Click(sender As Object, e As EventArgs) Handles btnBack1Sec.Click
        MoveMovieTime(-1)
    End Sub

    Private Sub btnBack5sec_Click(sender As Object, e As EventArgs) Handles btnBack5sec.Click
        MoveMovieTime(-5)
    End Sub

    Private Sub btnForward1Sec_Click(sender As Object, e As EventArgs) Handles btnForward1Sec.Click
        MoveMovieTime(1)
    End Sub

    Private Sub TrackBar_MouseUp(sender As Object, e As MouseEventArgs) Handles TrackBar.MouseUp
        If SelectedFile.Length > 0 Then
            ' TrackBar.Value is already in movie time units, because btnLoad_Click scaled Maximum
            ' by TimeScale, so it is copied across unchanged.
            quickTimePlayer.Movie.Time = TrackBar.Value
            ShowMovieTime()
        End If
    End Sub

    Private Sub btnGotoMarkIn_Click(sender As Object, e As EventArgs) Handles btnGotoMarkIn.Click
        ' Tag holds the mark as a movie time and stays Nothing until a mark has been set, in which
        ' case the button does nothing.
        If SelectedFile.Length > 0 AndAlso txtMarkIn.Tag IsNot Nothing Then
            quickTimePlayer.Movie.Time = CInt(txtMarkIn.Tag)
            ShowMovieTime()
        End If
    End Sub

    Private Sub btnGotoMarkOut_Click(sender As Object, e As EventArgs) Handles btnGotoMarkOut.Click
        If SelectedFile.Length > 0 AndAlso txtMarkOut.Tag IsNot Nothing Then
            quickTimePlayer.Movie.Time = CInt(txtMarkOut.Tag)
            ShowMovieTime()
        End If
    End Sub

    Private Sub btnAddFrame_Click(sender As Object, e As EventArgs) Handles btnAddFrame.Click
        ' "00:00:00:01" is one frame in HH:MM:SS:FF form, so each click moves the mark in by a
        ' single frame at FramesPerSecond.
        txtMarkIn.Text = timeCodeInstance.sumTimeCodes(txtMarkIn.Text, "00:00:00:01", FramesPerSecond, timeCodeFormat.asTimeCode)
    End Sub

    Private Sub btnSubstractFrameMarkIn_Click(sender As Object, e As EventArgs) Handles btnSubstractFrameMarkIn.Click
        txtMarkIn.Text = timeCodeInstance.substractTimeCodes(txtMarkIn.Text, "00:00:00:01", FramesPerSecond, timeCodeFormat.asTimeCode)
    End Sub

    Private Sub btnAddFrameMarkOut_Click(sender As Object, e As EventArgs) Handles btnAddFrameMarkOut.Click
        txtMarkOut.Text = timeCodeInstance.sumTimeCodes(txtMarkOut.Text, "00:00:00:01", FramesPerSecond, timeCodeFormat.asTimeCode)
    End Sub

    Private Sub btnSubstractFrameMarkOut_Click(sender As Object, e As EventArgs) Handles btnSubstractFrameMarkOut.Click
        txtMarkOut.Text = timeCodeInstance.substractTimeCodes(txtMarkOut.Text, "00:00:00:01", FramesPerSecond, timeCodeFormat.asTimeCode)
    End Sub

    Private Sub ListViewSpots_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewSpots.SelectedIndexChanged
        If ListViewSpots.SelectedItems.Count > 0 Then
            Dim item As ListViewItem = ListViewSpots.SelectedItems(0)
            ' SubItems(5) of each row must hold the record id as text, since Convert.ToInt32
            ' accepts only digits. The second argument is the row position counted from 1.
            FillSpotDatarows(Convert.ToInt32(item.SubItems(5).Text), item.Index + 1)
            EnableButtons()
        End If
    End Sub

    ''' <summary>
    ''' The first click already selected the segment and filled its fields: go to its mark in.
    ''' </summary>
    Private Sub ListViewSpots_DoubleClick(sender As Object, e As EventArgs) Handles ListViewSpots.DoubleClick
        btnGotoMarkIn_Click(sender, e)
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        If MessageBox.Show(String.Format("Are you sure you want to delete the selected record? (nr: {0})", lblID.Text), "Delete record?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' lblID must hold a numeric id when this runs. The fields are cleared before
            ' RefreshDataset so the deleted record's values are not left in the editor.
            DeleteTimecode(Convert.ToInt32(lblID.Text))
            ButtonClear_Click(sender, e)
            RefreshDataset(DiskName, Path.GetFileName(SelectedFile))
        End If
    End Sub

    ''' <summary>
    ''' Puts every field back to its default, as after Save & Next.
    ''' </summary>
    Private Sub ButtonClear_Click(sender As Object, e As EventArgs) Handles ButtonClear.Click
        ' SelectedIndex = 0 needs each lookup list to have at least one entry. That is why
        ' FormMainOlympicLog_Load fills the lookups before it calls this method.
        cbxLocation.SelectedIndex = 0
        cbxScene.SelectedIndex = 0
        cbxRecordType.SelectedIndex = 0
        cbxEpisode.SelectedIndex = 0
        cbxDay.SelectedIndex = 0
        TextBoxClipName.Text = DefaultClipNameText
        rtbExtendedDescription.Text = DefaultDescriptionText
        txtMarkIn.Text = DefaultMarkTime
        txtMarkIn.ForeColor = System.Drawing.Color.DarkGray
        txtMarkOut.Text = DefaultMarkTime
        txtMarkOut.ForeColor = System.Drawing.Color.DarkGray
        lblID.Text = "..."
        ' Runs the handler directly to clear all sixteen candidate boxes.
        cbxAllClear_Click(sender, e)
        ' Mode is set before SetColors, because SetColors reads it.
        Mode = EditMode.Scroll
        SetColors()
        EnableButtons()
    End Sub

    Private Sub btnSaveClipName_Click(sender As Object, e As EventArgs) Handles btnSaveClipName.Click
        ' The trimmed name is stored in the ClipName field, kept apart from what TextBoxClipName
        ' shows.
        ClipName = TextBoxClipName.Text.Trim
        EnableButtons()
    End Sub

    Private Sub TextBoxClipName_Enter(sender As Object, e As EventArgs) Handles TextBoxClipName.Enter
        ' The placeholder is cleared on entry so that typing does not add to it.
        If TextBoxClipName.Text = DefaultClipNameText Then TextBoxClipName.Text = String.Empty
        SetColors()
    End Sub

    ''' <summary>
    ''' An empty clip name gets its placeholder back; a typed one is the clip name that is saved.
    ''' </summary>
    Private Sub TextBoxClipName_Leave(sender As Object, e As EventArgs) Handles TextBoxClipName.Leave
        If TextBoxClipName.Text.Trim.Length = 0 Then
            TextBoxClipName.Text = DefaultClipNameText
        Else
            ClipName = TextBoxClipName.Text.Trim
        End If
        SetColors()
    End Sub

    Private Sub rtbExtendedDescription_Enter(sender As Object, e As EventArgs) Handles rtbExtendedDescription.Enter
        ' As with the clip name, the placeholder is removed on entry, and
        ' rtbExtendedDescription_Leave puts it back if the box is left blank.
        If rtbExtendedDescription.Text = DefaultDescriptionText Then rtbExtendedDescription.Text = String.Empty
        SetColors()
    End Sub

    Private Sub rtbExtendedDescription_Leave(sender As Object, e As EventArgs) Handles rtbExtendedDescription.Leave
        If rtbExtendedDescription.Text.Trim.Length = 0 Then rtbExtendedDescription.Text = DefaultDescriptionText
        SetColors()
    End Sub

    ''' <summary>
    ''' This handles both CheckedChanged and Click, so one click can run it twice. Mode changes only
    ''' while rbLog is checked, but colours and buttons are refreshed on every call.
    ''' </summary>
    Private Sub rbLog_CheckedChanged(sender As Object, e As EventArgs) Handles rbLog.CheckedChanged, rbLog.Click
        If rbLog.Checked Then Mode = EditMode.Scroll
        SetColors()
        EnableButtons()
    End Sub

    Private Sub rbEdit_CheckedChanged(sender As Object, e As EventArgs) Handles rbEdit.CheckedChanged, rbEdit.Click
        ' On unchecking, Mode is left to rbLog_CheckedChanged. The colours and buttons are
        ' refreshed either way.
        If rbEdit.Checked Then Mode = EditMode.Edit
        SetColors()
        EnableButtons()
    End Sub

End Class
