' Logs segments of video clips: the user opens a clip, sets mark in and mark out with the player,
' fills in the lookup fields and candidate ticks, and saves each segment as a row of tblspotinfo.
' After a successful save, the file's segments are read again into dataTableSpotInfo and
' ListViewSpots, and a pair of markers per segment is redrawn on the trackbar. Record navigation
' reads the "n/count" text of TextBoxRecordNumber and loads rows through FillSpotDatarows, using
' the id kept in the list's sixth column. Time codes are converted between text, frame counts and
' the player's movie time through timeCodeInstance, TimeStart and FramesPerSecond. EnableButtons
' works out which controls are usable from SelectedFile, the marks, lblID and Mode, so handlers
' call it after changing those.
Imports MySql.Data.MySqlClient

Partial Public Class FormMainOlympicLog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out each control's enabled state from the current state rather than keeping it
    ''' anywhere. A handler that changes SelectedFile, the marks, lblID, Mode, ClipName or DiskName
    ''' calls this afterwards to bring the form in line.
    ''' </summary>
    Private Sub EnableButtons()
        Try
            ' Loading is possible once either a file is chosen or a disk name is set; most other
            ' controls need a selected file.
            btnLoad.Enabled = (SelectedFile.Length > 0) Or (DiskName <> String.Empty)
            ' Saving needs both marks moved off DefaultMarkTime. btnMarkOut puts a mark out that
            ' lies before the mark in back to that value, which disables the save buttons again.
            ' VB's And evaluates every operand, so each comparison runs even with no file
            ' selected.
            ButtonSaveNext.Enabled = (SelectedFile.Length > 0) And (txtMarkIn.Text <> DefaultMarkTime) And (txtMarkOut.Text <> DefaultMarkTime)
            ButtonSaveHoldNext.Enabled = ButtonSaveNext.Enabled

            btnLoadDefaults.Enabled = ButtonSaveNext.Enabled
            ' lblID shows "..." until FillSpotDatarows puts a stored segment's id there, so update
            ' and delete need a loaded segment.
            ButtonUpdate.Enabled = (SelectedFile.Length > 0) And (lblID.Text <> "...")
            ButtonDelete.Enabled = (SelectedFile.Length > 0) And (lblID.Text <> "...")
            ButtonClear.Enabled = (SelectedFile.Length > 0)

            btnMarkIn.Enabled = (SelectedFile.Length > 0)
            btnMarkOut.Enabled = (SelectedFile.Length > 0)

            btnGotoMarkIn.Enabled = (SelectedFile.Length > 0)
            btnAddFrame.Enabled = (SelectedFile.Length > 0)
            btnSubstractFrameMarkIn.Enabled = (SelectedFile.Length > 0)
            btnSubstractFrameMarkOut.Enabled = (SelectedFile.Length > 0)
            btnAddFrameMarkOut.Enabled = (SelectedFile.Length > 0)
            btnGotoMarkOut.Enabled = (SelectedFile.Length > 0)

            ' The clip name can be saved only in edit mode and while ClipName is still empty.
            btnSaveClipName.Enabled = (SelectedFile.Length > 0) And Mode = EditMode.Edit And ClipName = String.Empty

            cbxLocation.Enabled = (SelectedFile.Length > 0)
            cbxScene.Enabled = (SelectedFile.Length > 0)

            cbxRecordType.Enabled = (SelectedFile.Length > 0)

            cbxEpisode.Enabled = (SelectedFile.Length > 0)
            cbxDay.Enabled = (SelectedFile.Length > 0)

            TextBoxRecordNumber.Enabled = (SelectedFile.Length > 0)
            rbLog.Enabled = (SelectedFile.Length > 0)
            rbEdit.Enabled = (SelectedFile.Length > 0)

            ' Only the checkboxes in the panel are switched here; any other control placed in it
            ' keeps its own state.
            For Each ctrl As Control In PanelCandidates.Controls
                If TypeOf (ctrl) Is CheckBox Then
                    ctrl.Enabled = (SelectedFile.Length > 0)
                End If
            Next

            rtbExtendedDescription.Enabled = (SelectedFile.Length > 0)
            ' As with the clip name, the disk name can be typed only in edit mode and while
            ' DiskName is still empty.
            TextBoxDiskName.Enabled = (SelectedFile.Length > 0) And Mode = EditMode.Edit And DiskName = String.Empty
            btnStop.Enabled = (SelectedFile.Length > 0)
            buttonFastReverse.Enabled = (SelectedFile.Length > 0)
            buttonRewind.Enabled = (SelectedFile.Length > 0)
            btnBack5sec.Enabled = (SelectedFile.Length > 0)
            buttonPlay.Enabled = (SelectedFile.Length > 0)
            btnForwardTimes3.Enabled = (SelectedFile.Length > 0)
            buttonFastForward.Enabled = (SelectedFile.Length > 0)
            TextBoxClipName.Enabled = (SelectedFile.Length > 0)
            btnSaveClipName.Visible = False

        Catch ex As Exception
            ' An exception while setting states is shown together with its inner exception instead
            ' of being passed to the caller.
            MessageBox.Show(String.Concat("Spotter exception (EnableButtons): ", Environment.NewLine, ex.Message, Environment.NewLine, ex.InnerException))
        End Try

    End Sub

    ''' <summary>
    ''' Writes the segment on screen as one new tblspotinfo row. It returns False when the insert
    ''' fails, and the save handlers use that to keep the entered segment. With no file selected
    ''' nothing is written, but it still returns True.
    ''' </summary>
    Private Function InsertTimeCode() As Boolean
        If SelectedFile.Length > 0 Then
            Cursor = Cursors.WaitCursor
            ' The segment length is mark out minus mark in, given as a time code at the clip's
            ' frame rate.
            Dim InOutTime As String = timeCodeInstance.substractTimeCodes(txtMarkOut.Text, txtMarkIn.Text, FramesPerSecond, timeCodeFormat.asTimeCode)
            ' Connect with the database
            Dim myConnection As New MySqlConnection
            Dim myCommand As New MySqlCommand
            myConnection.ConnectionString = DatabaseConnectionString
            myCommand.Connection = myConnection
            myCommand.CommandText = "INSERT INTO tblspotinfo(diskname, disktype, filename, timemarkin, timemarkout, timestart, end, location, episode, shootingday, scenedescription, recordtype, timecode, duration, inouttime, username, clipname, stickerdiskname, kandidaat1, kandidaat2, kandidaat3, kandidaat4, kandidaat5, kandidaat6, kandidaat7, kandidaat8, kandidaat9, kandidaat10, kandidaat11, kandidaat12, kandidaat13, kandidaat14, kandidaat15, kandidaat16, extendeddescription, thumbnail)VALUES(?diskName, ?disktype, ?fileName, ?timeMarkIn, ?timeMarkOut, ?timestart, ?end, ?location, ?episode, ?shootingday, ?scenedescription, ?recordType, ?timecode, ?duration, ?inouttime, ?username, ?clipname, ?stickerdiskname, ?kandidaat1, ?kandidaat2, ?kandidaat3, ?kandidaat4, ?kandidaat5, ?kandidaat6, ?kandidaat7, ?kandidaat8, ?kandidaat9, ?kandidaat10, ?kandidaat11, ?kandidaat12, ?kandidaat13, ?kandidaat14, ?kandidaat15, ?kandidaat16, ?extendeddescription, ?thumbnail)"
            ' Only the first character of the drive text is stored, lower-cased, so a drive shown
            ' as "D:\" is stored as "d".
            myCommand.Parameters.AddWithValue("?diskname", cbxDrives.Text.ToLower.Substring(0, 1))
            myCommand.Parameters.AddWithValue("?disktype", DiskType.Trim)
            myCommand.Parameters.AddWithValue("?fileName", txtSelectedClip.Text.Trim)
            myCommand.Parameters.AddWithValue("?timeMarkIn", txtMarkIn.Text)
            myCommand.Parameters.AddWithValue("?timeMarkOut", txtMarkOut.Text)
            myCommand.Parameters.AddWithValue("?timestart", TimeStart)
            myCommand.Parameters.AddWithValue("?end", TimeEnd)
            myCommand.Parameters.AddWithValue("?location", cbxLocation.Text)
            myCommand.Parameters.AddWithValue("?episode", cbxEpisode.Text.Trim)
            myCommand.Parameters.AddWithValue("?shootingday", cbxDay.Text.Trim)
            myCommand.Parameters.AddWithValue("?scenedescription", cbxScene.Text)
            myCommand.Parameters.AddWithValue("?recordtype", cbxRecordType.Text)

            ' The description goes in as a parameter, so an apostrophe is stored as typed.
            If rtbExtendedDescription.Text.Trim = DefaultDescriptionText Then
                ' The placeholder text is stored as a single space. FillSpotDatarows treats a
                ' blank stored description as empty and shows the placeholder again.
                myCommand.Parameters.AddWithValue("?extendeddescription", " ")
            Else
                myCommand.Parameters.AddWithValue("?extendedDescription", rtbExtendedDescription.Text)
            End If

            ' timecode stores the trackbar position at the moment of saving, not either of the
            ' marks.
            myCommand.Parameters.AddWithValue("?thumbnail", GetVideoThumbnail)
            myCommand.Parameters.AddWithValue("?timecode", TrackBar.Value)
            myCommand.Parameters.AddWithValue("?duration", Duration)
            myCommand.Parameters.AddWithValue("?inouttime", InOutTime)
            myCommand.Parameters.AddWithValue("?username", UserName)
            If ClipName.Length > 0 Then
                myCommand.Parameters.AddWithValue("?clipname", ClipName)
            Else
                myCommand.Parameters.AddWithValue("?clipname", String.Empty)
            End If

            ' A blank or whitespace-only disk name stores an empty string; any other text is
            ' stored untrimmed.
            If TextBoxDiskName.Text.Trim.Length = 0 Then
                myCommand.Parameters.AddWithValue("?stickerdiskname", String.Empty)
            Else
                myCommand.Parameters.AddWithValue("?stickerdiskname", TextBoxDiskName.Text)
            End If

            ' Collect the candidates and write it to the database
            If cbx1.Checked Then
                ' Each candidate tick is stored as "Ja" or "Nee". FillSpotDatarows ticks a box
                ' only for the exact text "Ja", so both places must use the same words.
                myCommand.Parameters.AddWithValue("?kandidaat1", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat1", "Nee")
            End If

            If cbx2.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat2", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat2", "Nee")
            End If

            If cbx3.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat3", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat3", "Nee")
            End If

            If cbx4.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat4", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat4", "Nee")
            End If

            If cbx5.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat5", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat5", "Nee")
            End If

            If cbx6.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat6", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat6", "Nee")
            End If

            If cbx7.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat7", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat7", "Nee")
            End If

            If cbx8.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat8", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat8", "Nee")
            End If

            If cbx9.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat9", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat9", "Nee")
            End If

            If cbx10.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat10", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat10", "Nee")
            End If

            If cbx11.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat11", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat11", "Nee")
            End If

            If cbx12.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat12", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat12", "Nee")
            End If

            If cbx13.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat13", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat13", "Nee")
            End If

            If cbx14.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat14", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat14", "Nee")
            End If

            If cbx15.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat15", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat15", "Nee")
            End If

            If cbx16.Checked Then
                myCommand.Parameters.AddWithValue("?kandidaat16", "Ja")
            Else
                myCommand.Parameters.AddWithValue("?kandidaat16", "Nee")
            End If

            ' Try to run the sql (to Update) the database
            Try
                ' Open is inside the Try, so a failed connection is reported in the same way as a
                ' failed insert. Finally closes the connection and restores the cursor on every
                ' path, including the early Return False.
                myConnection.Open()
                myCommand.ExecuteNonQuery()
            Catch ex As MySqlException
                MsgBox("There was an error updating the database: " & ex.Message, MsgBoxStyle.OkOnly)
                Return False
            Catch ex As SystemException
                MessageBox.Show(ex.Message)
                Return False
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return False
            Finally
                myConnection.Close()
                Cursor = Cursors.Default
            End Try

            ' The marks are reset only after the insert succeeded; a failed save returns False
            ' above and keeps the segment on screen.
            txtMarkIn.Text = DefaultMarkTime
            ' Grey marks a mark at its default value, and red marks one that has been set.
            txtMarkIn.ForeColor = System.Drawing.Color.DarkGray
            txtMarkOut.Text = DefaultMarkTime
            txtMarkOut.ForeColor = System.Drawing.Color.DarkGray
        End If
        Return True
    End Function

    Private Sub LoadRecordType()
        ' Fills cbxRecordType with DefaultRecordType first, followed by the stored record types in
        ' ascending order.
        FillLookupList(cbxRecordType, DefaultRecordType, "SELECT RecordType from tblRecordType order by RecordType asc", "RecordType")
    End Sub

    Private Sub buttonPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPlay.Click
        If SelectedFile <> String.Empty Then
            Cursor = Cursors.WaitCursor
            ' The button's caption holds the playback state: "Play" means paused or stopped, so
            ' the same button both starts and pauses the movie.
            If buttonPlay.Text = "Play" Then
                quickTimePlayer.Movie.Play()
                textBoxLoadedFile.Text = quickTimePlayer.URL
                ' The timer is switched on when playback starts, and switched off again on pause
                ' and on stop.
                Me.Timer.Enabled = True
                buttonPlay.Text = "Pause"

            ElseIf buttonPlay.Text = "Pause" Then
                quickTimePlayer.Movie.Pause()
                buttonPlay.Text = "Play"
                Me.Timer.Enabled = False
            End If
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub buttonPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        If SelectedFile <> String.Empty Then
            quickTimePlayer.Movie.Stop()
            ' Putting the caption back to Play makes the next click on buttonPlay start playback
            ' rather than pause it.
            buttonPlay.Text = "Play"
            Me.Timer.Enabled = False
        End If
    End Sub

    Private Sub buttonFastForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFastForward.Click
        If SelectedFile <> String.Empty Then
            ' Passes 4 to Play, against 3 for btnForwardTimes3. Neither handler changes the play
            ' caption or the timer, so buttonPlay still shows the state left by the last play or
            ' pause.
            quickTimePlayer.Movie.Play(4)
        End If
    End Sub

    Private Sub btnForwardTimes3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForwardTimes3.Click
        If SelectedFile <> String.Empty Then
            quickTimePlayer.Movie.Play(3)
        End If
    End Sub

    Private Sub TrackBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar.ValueChanged
        ' Not used
    End Sub

    Private Sub btnNextRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRecord.Click
        ' DatasetIndex is the zero-based index of the loaded segment, so the last row (Count - 1)
        ' has no next record.
        If DatasetIndex < (dataTableSpotInfo.Rows.Count - 1) Then
            ' Get the datasetindex out of the recordnumber
            Dim RecordArray() = TextBoxRecordNumber.Text.Split("/")
            ' The first part is the record number, counted from 1, so it is the next record's index
            DatasetIndex = RecordArray(0)

            ' Fill the fields with the next record
            Dim spotID As Integer = Convert.ToInt32(Me.ListViewSpots.Items(DatasetIndex).SubItems(5).Text)
            ' Example: with "2/5" shown, the index becomes 2, the third list item. Its id is read
            ' from SubItems(5) and the row is loaded as record 3, so the box then reads "3/5".
            ' Right after a reload the box reads "0/5", and the first item is loaded. The list
            ' items are in the same order as the table rows because LoadSpotInfoDataset builds
            ' both from the same rows.
            FillSpotDatarows(spotID, DatasetIndex + 1)

        Else
            ' At the last record the index is moved past the end, and the guard above stays false
            ' on later clicks.
            DatasetIndex = dataTableSpotInfo.Rows.Count
        End If

        EnableButtons()
    End Sub

    Private Sub btnPreviousRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousRecord.Click
        If SelectedFile.Length > 0 Then
            If DatasetIndex >= 0 Then
                ' Get the datasetindex out of the recordnumber
                Dim RecordArray() = TextBoxRecordNumber.Text.Split("/")
                ' The first part is the record number, counted from 1; the previous record's index is two less
                DatasetIndex = RecordArray(0) - 2
                ' Example: from "3/5" the index becomes 1 and record 2 is loaded. From "1/5" it
                ' would be -1, so it is held at 0 and the first record is loaded again.
                If DatasetIndex < 0 Then
                    DatasetIndex = 0
                End If
                ' Fill the fields with the previous record
                Dim spotID As Integer = Convert.ToInt32(Me.ListViewSpots.Items(DatasetIndex).SubItems(5).Text)
                FillSpotDatarows(spotID, DatasetIndex + 1)

            Else
                ' A negative index, as set by a reload, skips the lookup and sets the index to 1.
                DatasetIndex = 1
            End If

        End If
        EnableButtons()
    End Sub

    Private Sub ButtonSaveNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSaveNext.Click
        ' Saves the segment, then resets the form so the next segment starts from the defaults.
        If SelectedFile.Length > 0 Then
            Cursor = Cursors.WaitCursor
            ' A lookup that still shows its default entry counts as empty. The save is refused
            ' with a warning until all five lookups, both marks and the clip name are filled.
            If TextBoxClipName.Text = DefaultClipNameText Or TextBoxClipName.Text.Length = 0 Or txtMarkIn.Text = DefaultMarkTime Or txtMarkOut.Text = DefaultMarkTime Or cbxLocation.Text = DefaultLocation Or cbxScene.Text = DefaultScene Or cbxRecordType.Text = DefaultRecordType Or cbxEpisode.Text = DefaultEpisode Or cbxDay.Text = DefaultDay Then
                MessageBox.Show("The clipname, or one or more masterdata fields are empty", " Field empty", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' First write timecodes and data; a failed insert leaves the segment as entered.
                If Not InsertTimeCode() Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                ' The default data receives the entered values only after the insert has
                ' succeeded.
                defaultData.Update(cbxLocation.Text, cbxScene.Text, cbxRecordType.Text, cbxEpisode.Text, cbxDay.Text, TextBoxClipName.Text, cbx1.Checked, cbx2.Checked, cbx3.Checked, cbx4.Checked, _
                                    cbx5.Checked, cbx6.Checked, cbx7.Checked, cbx8.Checked, cbx9.Checked, cbx10.Checked, cbx11.Checked, cbx12.Checked, cbx13.Checked, cbx14.Checked, _
                                    cbx15.Checked, cbx16.Checked)

                'Refresh the dataset
                RefreshDataset(DiskName, System.IO.Path.GetFileName(SelectedFile))
                ' Then load the defaults
                cbxLocation.SelectedIndex = 0
                ' Index 0 is the default entry that FillLookupList adds first, so these lines put
                ' each lookup back to its placeholder.
                cbxScene.SelectedIndex = 0
                cbxRecordType.SelectedIndex = 0
                TextBoxClipName.Text = DefaultClipNameText
                cbxEpisode.SelectedIndex = 0
                cbxDay.SelectedIndex = 0
                txtMarkIn.Text = DefaultMarkTime
                txtMarkIn.ForeColor = System.Drawing.Color.DarkGray
                txtMarkOut.Text = DefaultMarkTime
                txtMarkOut.ForeColor = System.Drawing.Color.DarkGray
                rtbExtendedDescription.Text = DefaultDescriptionText
                ' Finally reset colors and buttons etc.
                Mode = EditMode.Scroll
                ' Back in scroll mode, EnableButtons disables the save buttons, because both marks
                ' are back at DefaultMarkTime.
                SetColors()
                EnableButtons()
                rtbExtendedDescription.Focus()
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnMarkIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkIn.Click
        If SelectedFile.Length > 0 Then
            ' The mark's text is the time shown in TextBoxTime. Its Tag holds the trackbar value,
            ' which is the same movie-time unit that FillSpotDatarows stores through MovieTimeOf.
            txtMarkIn.Text = TextBoxTime.Text
            txtMarkIn.Tag = TrackBar.Value
            ' Set to red in order to indicate "current time".
            txtMarkIn.ForeColor = System.Drawing.Color.Red
            ' Once a markin has been logged there may also be a markout

            Mode = EditMode.Edit
        End If
    End Sub

    Private Sub btnMarkOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkOut.Click
        If SelectedFile.Length > 0 Then
            txtMarkOut.Text = TextBoxTime.Text
            txtMarkOut.Tag = TrackBar.Value
            ' The marks are compared as their digits with the colons removed; with fixed two-digit
            ' fields this keeps time order. For example, in 00:01:00:00 gives 10000 and out
            ' 00:00:59:24 gives 5924, which is smaller, so the mark out is reset.
            Dim MarkIn As Integer = Convert.ToInt32(txtMarkIn.Text.Replace(":", ""))
            Dim MarkOut As Integer = Convert.ToInt32(txtMarkOut.Text.Replace(":", ""))
            If MarkOut < MarkIn Then
                If MessageBox.Show("Mark Out time cannot be smaller than Mark In time" + Environment.NewLine + "Mark Out is now set to 00:00:00:00", "Markout < Markin", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtMarkOut.Text = DefaultMarkTime
                    txtMarkOut.ForeColor = System.Drawing.Color.DarkGray
                End If
            Else
                txtMarkOut.ForeColor = System.Drawing.Color.Red
            End If
            ' Setting the mark out pauses playback and sets the caption to Play to match, whether
            ' or not the mark was accepted.
            quickTimePlayer.Movie.Pause()
            buttonPlay.Text = "Play"
            Mode = EditMode.Scroll
            EnableButtons()
        End If
    End Sub

    ''' <summary>
    ''' Saves like ButtonSaveNext, but keeps the lookups, the clip name and the candidate ticks, and
    ''' starts the next segment where this one ended.
    ''' </summary>
    Private Sub ButtonSaveHoldNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSaveHoldNext.Click
        If SelectedFile.Length > 0 Then
            Cursor = Cursors.WaitCursor
            If TextBoxClipName.Text = DefaultClipNameText Or TextBoxClipName.Text.Length = 0 Or txtMarkIn.Text = DefaultMarkTime Or txtMarkOut.Text = DefaultMarkTime Or cbxLocation.Text = DefaultLocation Or cbxScene.Text = DefaultScene Or cbxRecordType.Text = DefaultRecordType Or cbxEpisode.Text = DefaultEpisode Or cbxDay.Text = DefaultDay Then
                MessageBox.Show("The clipname, or one or more masterdata fields are empty", " Field empty", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' The mark out's text and tag are copied before the insert, because InsertTimeCode
                ' resets both marks to DefaultMarkTime.
                Dim TempMarkIn As String = txtMarkOut.Text
                Dim TempMarkInTag As String = txtMarkOut.Tag
                ' First write timecodes and data; a failed insert leaves the segment as entered.
                If Not InsertTimeCode() Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                defaultData.Update(cbxLocation.Text, cbxScene.Text, cbxRecordType.Text, cbxEpisode.Text, cbxDay.Text, TextBoxClipName.Text, cbx1.Checked, cbx2.Checked, cbx3.Checked, cbx4.Checked, _
                                    cbx5.Checked, cbx6.Checked, cbx7.Checked, cbx8.Checked, cbx9.Checked, cbx10.Checked, cbx11.Checked, cbx12.Checked, cbx13.Checked, cbx14.Checked, _
                                    cbx15.Checked, cbx16.Checked)
                'Refresh the dataset
                RefreshDataset(DiskName, System.IO.Path.GetFileName(SelectedFile))
                ' Then load the defaults
                rtbExtendedDescription.Text = DefaultDescriptionText

                ' The saved mark out becomes the new mark in, shown in red as a set mark, while
                ' the mark out stays grey at its default.
                txtMarkIn.Text = TempMarkIn
                txtMarkIn.Tag = TempMarkInTag
                txtMarkIn.ForeColor = System.Drawing.Color.Red
                txtMarkOut.ForeColor = System.Drawing.Color.DarkGray
                ' Finally reset colors and buttons etc.
                Mode = EditMode.Scroll
                SetColors()
                rtbExtendedDescription.Focus()
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ButtonSaveCandidates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSave.Click
        SaveChangesToCandidates()
    End Sub

    ''' <summary>
    ''' Writes each candidate textbox's text to tblcandidates under its index, with one UPDATE and
    ''' one connection per textbox. It then reads the table again, so the textboxes and the checkbox
    ''' captions show what was stored.
    ''' </summary>
    Private Sub SaveChangesToCandidates()
        Cursor = Cursors.WaitCursor
        Dim TextboxCName As String
        ' Indexes 0 to 16 are tried. An index with no TextboxC control of that number is skipped,
        ' and control names are compared ignoring case.
        For Index As Integer = 0 To 16
            TextboxCName = "TextboxC" & Index
            For Each ctrl As Control In Me.TabPageCandidates.Controls
                If TypeOf (ctrl) Is TextBox And ctrl.Name.ToLower = TextboxCName.ToLower() Then
                    Dim myCommand As New MySqlCommand
                    Dim myConnection As New MySqlConnection
                    myCommand.Connection = myConnection
                    myConnection.ConnectionString = DatabaseConnectionString
                    myCommand.CommandText = "update tblcandidates set candidatename = ?candidate where candidateindex = ?candidateindex"
                    myCommand.Parameters.AddWithValue("?candidate", ctrl.Text)
                    myCommand.Parameters.AddWithValue("?candidateindex", Index)
                    ' Try to run the sql (to Update) the database
                    Try
                        ' A failed update is reported, and the loop goes on with the next
                        ' candidate.
                        myConnection.Open()
                        myCommand.ExecuteNonQuery()
                    Catch ex As MySqlException
                        MsgBox("There was an error updating the database: " & ex.Message, MsgBoxStyle.OkOnly)
                    Catch ex As SystemException
                        MessageBox.Show(ex.Message)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    Finally
                        myConnection.Close()
                        Cursor = Cursors.Default
                    End Try
                End If
            Next
        Next
        LoadCandidates()
    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        If MessageBox.Show("Changes will be lost. Cancel anyway?", "Cancel changes to candidates?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Reading the stored names again throws away any edits made in the textboxes.
            LoadCandidates()
        End If
    End Sub

    Private Sub rbLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLocation.Click
    End Sub

    Private Sub ListBoxSubDirs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxSubDirs.Click, ListBoxSubDirs.DoubleClick
        ' Handles both click and double-click. Any exception, such as SelectedItem being Nothing
        ' when no item is selected, is swallowed, so the click does nothing.
        Try
            If (Me.ListBoxSubDirs.Items.Count > 0) Then
                If (Me.ListBoxSubDirs.SelectedItem.ToString.Length <> 0) Then
                    PopulateFiles(Me.ListBoxSubDirs.SelectedItem.ToString)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills one of the lookup combo boxes from its table. The default entry is added first so
    ''' that index 0 means nothing chosen: the save handlers compare against the default texts, and
    ''' the reset after a save selects index 0. An empty table leaves only the default entry.
    ''' </summary>
    Private Sub FillLookupList(ByVal comboBox As ComboBox, ByVal defaultText As String, ByVal query As String, ByVal column As String)
        ' The default entry goes in before the query runs, so it stays in the list even when the
        ' query fails.
        Cursor = Cursors.WaitCursor
        comboBox.Items.Clear()
        comboBox.Items.Add(defaultText)

        Dim connection As New MySqlConnection
        Try
            connection.ConnectionString = DatabaseConnectionString
            Dim adapter As New MySqlDataAdapter(query, connection)
            Dim dataTable As New DataTable
            ' Fill opens the closed connection for the query and closes it again afterwards.
            adapter.Fill(dataTable)

            For Index As Integer = 0 To (dataTable.Rows.Count - 1)
                ' Each row adds the value of the named column, in the order the query returns the
                ' rows.
                comboBox.Items.Add(dataTable.Rows(Index)(column))
            Next

        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadScene()
        ' Each loader passes its table's query, its column and the default text that the save
        ' handlers compare against.
        FillLookupList(cbxScene, DefaultScene, "SELECT SceneDescription from tblScene order by SceneDescription asc", "SceneDescription")
    End Sub

    Private Sub LoadLocations()
        FillLookupList(cbxLocation, DefaultLocation, "SELECT Location from tblLocation order by Location asc", "Location")
    End Sub

    Private Sub LoadEpisodes()
        FillLookupList(cbxEpisode, DefaultEpisode, "SELECT Episode from tblEpisode order by Episode asc", "Episode")
    End Sub

    Private Sub LoadDays()
        FillLookupList(cbxDay, DefaultDay, "SELECT DayNumber from tblDayNumber order by DayNumber asc", "DayNumber")
    End Sub

    ''' <summary>
    ''' Shows each candidate name, by its candidateindex, in TextBoxC1 to TextBoxC16 and as the
    ''' caption of cbx1 to cbx16.
    ''' </summary>
    Private Sub LoadCandidates()
        Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            connection.ConnectionString = DatabaseConnectionString
            Dim adapter As New MySqlDataAdapter("SELECT candidateindex, candidatename from tblcandidates order by candidateindex asc", connection)
            Dim dataTable As New DataTable
            adapter.Fill(dataTable)

            For Each row As DataRow In dataTable.Rows
                ' Rows are matched to controls by candidateindex, not by position. An index with
                ' no TextBoxC or cbx control of that number changes nothing.
                Dim Index As Integer = Convert.ToInt32(row("candidateindex"))
                ' Find looks only at the direct children of the tab page and the panel, so the
                ' textboxes and checkboxes have to sit directly in those containers.
                For Each ctrl As Control In TabPageCandidates.Controls.Find("TextBoxC" & Index, False).Concat(PanelCandidates.Controls.Find("cbx" & Index, False))
                    ctrl.Text = row("candidatename").ToString
                Next
            Next

        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lists the folder's clip files: MXF for XDCAM, otherwise the types ticked on the Formats tab.
    ''' </summary>
    Private Sub PopulateFiles(ByVal folder As String)
        Dim extensions As New List(Of String)
        ' XDCAM lists only .MXF files. Otherwise, each checked format becomes an upper-case
        ' extension with a leading dot, so "mov" becomes ".MOV".
        If rbXDCAM.Checked Then
            extensions.Add(".MXF")
        Else
            For Each format As Object In clbFormats.CheckedItems
                extensions.Add("." & format.ToString.ToUpper)
            Next
        End If

        ListBoxFiles.Items.Clear()
        ' GetFiles reads only the top level of the folder. Each extension is upper-cased before
        ' the check, so the match ignores case, and a file with no extension never matches.
        For Each file As String In System.IO.Directory.GetFiles(folder)
            If extensions.Contains(System.IO.Path.GetExtension(file).ToUpper) Then
                ListBoxFiles.Items.Add(System.IO.Path.GetFileName(file))
            End If
        Next
        LabelFilesInDirectory.Text = ListBoxFiles.Items.Count & " files"
    End Sub

    ''' <summary>
    ''' Reads the file's segments into dataTableSpotInfo and ListViewSpots (the id in SubItems(5)).
    ''' With drawMarkers, each segment's mark in and mark out is also shown on the trackbar.
    ''' </summary>
    Private Sub LoadSpotInfoDataset(ByVal fileName As String, ByVal drawMarkers As Boolean)
        Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            connection.ConnectionString = DatabaseConnectionString
            ' The file name is bound as a parameter. Rows come in mark-in order, with id deciding
            ' ties, and ListViewSpots is built in the same order; record navigation relies on that
            ' when it maps an index to a list item.
            dataAdapterSpotInfo = New MySqlDataAdapter("SELECT * from tblspotinfo where filename = @fileName order by timemarkin asc, id asc", connection)
            dataAdapterSpotInfo.SelectCommand.Parameters.AddWithValue("@fileName", fileName)
            dataTableSpotInfo = New DataTable
            dataAdapterSpotInfo.Fill(dataTableSpotInfo)

            ListViewSpots.Items.Clear()
            For Each row As DataRow In dataTableSpotInfo.Rows
                Dim item As New ListViewItem(row("timemarkin").ToString)
                item.SubItems.Add(row("timemarkout").ToString)
                item.SubItems.Add(row("extendeddescription").ToString)
                item.SubItems.Add(row("filename").ToString)
                item.SubItems.Add(row("clipname").ToString)
                item.SubItems.Add(row("id").ToString)
                ListViewSpots.Items.Add(item)
            Next
            ' No segment is loaded yet: the next record is the first.
            DatasetIndex = -1
            ' "0/count" shows that nothing is loaded yet, and btnNextRecord turns the 0 into index
            ' 0.
            TextBoxRecordNumber.Text = "0/" & dataTableSpotInfo.Rows.Count

            If drawMarkers Then
                ' Old markers are disposed before the list is cleared. Then two markers are made
                ' per segment, numbered from 1 like the record number.
                For Each marker As SpotterMarker In markerList
                    marker.Dispose()
                Next
                markerList.Clear()
                For Index As Integer = 0 To dataTableSpotInfo.Rows.Count - 1
                    Dim markIn As String = dataTableSpotInfo.Rows(Index)("timemarkin").ToString
                    Dim markOut As String = dataTableSpotInfo.Rows(Index)("timemarkout").ToString
                    ' Each marker sits 6 pixels above the trackbar's bottom edge, and MarkerLeft
                    ' sets its horizontal position.
                    markerList.Add(New SpotterMarker(MarkerLeft(markIn), TrackBar.Bottom - 6, GroupBoxdocktrackbar, MarkerColor.MarkIn, markIn, Index + 1))
                    markerList.Add(New SpotterMarker(MarkerLeft(markOut), TrackBar.Bottom - 6, GroupBoxdocktrackbar, MarkerColor.MarkOut, markOut, Index + 1))
                Next
            End If

        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub RefreshDataset(ByVal diskName As String, ByVal fileName As String)
        ' Reloads the file's segments by file name and redraws the markers.
        LoadSpotInfoDataset(fileName, True)
    End Sub

    ''' <summary>
    ''' Loads one segment into the fields and shows its place as "recordNumber/count".
    ''' </summary>
    Private Sub FillSpotDatarows(ByVal spotID As Integer, ByVal recordNumber As Integer)
        ' Select filters the table that is already loaded by id; with no matching row, nothing on
        ' the form changes.
        Dim rows() As DataRow = dataTableSpotInfo.Select("id = " & spotID)
        If rows.Length > 0 Then
            Dim row As DataRow = rows(0)
            txtMarkIn.Text = row("timemarkin").ToString
            ' The tags are rebuilt in trackbar units from the stored text, the same unit that
            ' btnMarkIn stores.
            txtMarkIn.Tag = MovieTimeOf(txtMarkIn.Text)
            txtMarkIn.ForeColor = System.Drawing.Color.Red
            txtMarkOut.Text = row("timemarkout").ToString
            txtMarkOut.Tag = MovieTimeOf(txtMarkOut.Text)
            txtMarkOut.ForeColor = System.Drawing.Color.Red
            cbxLocation.Text = row("location").ToString
            cbxScene.Text = row("scenedescription").ToString
            cbxRecordType.Text = row("recordtype").ToString
            cbxEpisode.Text = row("episode").ToString
            cbxDay.Text = row("shootingday").ToString
            TextBoxClipName.Text = row("clipname").ToString
            ' A blank stored description, such as the single space that InsertTimeCode writes for
            ' the placeholder, is shown as the placeholder.
            If row("extendeddescription").ToString.Trim.Length = 0 Then
                rtbExtendedDescription.Text = DefaultDescriptionText
            Else
                rtbExtendedDescription.Text = row("extendeddescription").ToString
            End If
            For Index As Integer = 1 To 16
                ' Each box is looked up by name in PanelCandidates and ticked only when its stored
                ' value is "Ja".
                CType(PanelCandidates.Controls("cbx" & Index), CheckBox).Checked = (row("kandidaat" & Index).ToString = "Ja")
            Next
            lblID.Text = spotID.ToString
            ' The zero-based index and the one-based record number are kept in step; for example,
            ' record 3 gives index 2.
            DatasetIndex = recordNumber - 1
            TextBoxRecordNumber.Text = recordNumber & "/" & dataTableSpotInfo.Rows.Count
        End If
    End Sub

    ''' <summary>
    ''' The time code that the player stands at: the clip's start plus the movie's time.
    ''' </summary>
    Private Function currentTimeCode() As String
        ' Movie time is turned into whole frames, with \ truncating the result. At 25 fps and a
        ' time scale of 600, a movie time of 1210 gives 1210 * 25 \ 600 = 50 frames, which are
        ' then added to TimeStart.
        Dim frames As Integer = CInt(quickTimePlayer.Movie.Time * FramesPerSecond \ quickTimePlayer.Movie.TimeScale)
        Return timeCodeInstance.sumTimeCodes(TimeStart, timeCodeInstance.framesToTimeCode(frames, FramesPerSecond), FramesPerSecond, timeCodeFormat.asTimeCode)
    End Function

    ''' <summary>
    ''' The movie time (the trackbar's unit) of a time code of this clip.
    ''' </summary>
    Private Function MovieTimeOf(ByVal timeCode As String) As Integer
        ' Reverses currentTimeCode by scaling the frames since TimeStart back to movie time. At 25
        ' fps and a time scale of 600, 10:00:02:00 with TimeStart 10:00:00:00 is 50 frames, giving
        ' 50 * 600 \ 25 = 1200. A code before TimeStart gives a negative time.
        Dim frames As Integer = timeCodeInstance.timeCodeToFrames(timeCode, FramesPerSecond) - timeCodeInstance.timeCodeToFrames(TimeStart, FramesPerSecond)
        Return frames * quickTimePlayer.Movie.TimeScale \ FramesPerSecond
    End Function

    Private Function MarkerLeft(ByVal timeCode As String) As Integer
        ' Maps a time code to an x position on the trackbar, leaving 12 pixels at each end. CLng
        ' keeps the product in a Long, and Math.Max keeps a zero Maximum from dividing by zero.
        ' Example: Left 10, Width 524, Maximum 6000 and a movie time of 1500 give 10 + 12 + 1500 *
        ' 500 \ 6000 = 147.
        Return TrackBar.Left + 12 + CInt(CLng(MovieTimeOf(timeCode)) * (TrackBar.Width - 24) \ Math.Max(1, TrackBar.Maximum))
    End Function

End Class
