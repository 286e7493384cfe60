' Backs the form's record-editing and lookup-list tabs. The spot-record part reads the form's
' fields, turns the sixteen candidate check boxes into "Ja"/"Nee" values and writes them into
' tblspotinfo, then reloads the data and resets the form's mode and colours. The lookup part uses
' six radio buttons (scene, day, location, record type, episode, logger). Each one fills
' ListBoxStemTables from its own table, and SetStemTableButtons turns New, Delete and Edit on or
' off from the radio state and the list selection. New and Delete hand the chosen table to other
' forms or classes and then call RefreshAllStemtables to reload the lists. A few handlers drive
' the movie player's position and playback direction.
Option Explicit On
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Text
Imports System.IO
Imports System.Threading
Imports Vlc.DotNet.Core
Imports Vlc.DotNet.Forms
Partial Public Class FormMainOlympicLog
   Inherits System.Windows.Forms.Form

#Region "Properties"

#End Region

#Region "Methods"

   ''' <summary>
   ''' Runs the whole update only after the user confirms. It writes the record, reloads the
   ''' dataset, switches back to Scroll mode, recolours the mode buttons and then runs the load
   ''' button's handler, in that order. lblID.Text must hold an integer for Convert.ToInt32 to
   ''' succeed.
   ''' </summary>
   Private Sub ButtonUpdate_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
            Handles ButtonUpdate.Click

      Dim updateID As Integer

      ' Keeps DatasetIndex at 1 or more, whether or not the user confirms below.
      If DatasetIndex <= 0 Then DatasetIndex = 1


      If MessageBox.Show(String.Format("Are you sure you want to update the selected record? (nr: {0})", Me.lblID.Text), "Update record?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
         updateID = System.Convert.ToInt32(lblID.Text)
         Call UpdateSpotRecord(updateID)
         ' Only the file name part of SelectedFile is passed, so a full path such as
         ' C:\clips\a.mov becomes "a.mov". The second argument is False.
         Call LoadSpotInfoDataset(System.IO.Path.GetFileName(SelectedFile), False)

         Mode = EditMode.Scroll
         Call SetColors()
         ' Reuses the load button's handler with the same sender and arguments instead of copying
         ' its steps.
         Call btnLoad_Click(sender, e)
      End If
   End Sub

   ''' <summary>
   ''' Writes every editable field of the row with the given id in one parameterised UPDATE. Nothing
   ''' happens, and the cursor does not change, when no file is selected. Errors go to message boxes
   ''' and are not rethrown, so the caller carries on and reloads either way.
   ''' </summary>
   Private Sub UpdateSpotRecord(ByVal id As Integer)

      If SelectedFile.Length > 0 Then
         Dim sqlConnection As MySqlConnection
         Dim sqlCmd As MySqlCommand

         Dim inOutTime As String


         Me.Cursor = Cursors.WaitCursor
         ' The stored in-out time is mark-out minus mark-in. It is worked out from the two
         ' timecode text boxes at FramesPerSecond and returned in timecode form.
         inOutTime = timeCodeInstance.substractTimeCodes(txtMarkOut.Text, txtMarkIn.Text, FramesPerSecond, timeCodeFormat.asTimeCode)
         sqlConnection = New MySqlConnection
         sqlCmd = New MySqlCommand



         sqlConnection.ConnectionString = DatabaseConnectionString
         sqlCmd.Connection = sqlConnection

         ' The ?name placeholders are named parameters, so the order of the AddWithValue calls
         ' below does not have to match their order in the SQL.
         sqlCmd.CommandText = "UPDATE tblspotinfo set timemarkin = ?timeMarkIn, clipname = ?clipname, timemarkout = ?timeMarkOut, location = ?location, episode = ?episode, shootingday = ?shootingday, scenedescription = ?scenedescription, recordtype = ?recordtype, kandidaat1 = ?kandidaat1, kandidaat2 = ?kandidaat2, kandidaat3 = ?kandidaat3, kandidaat4 = ?kandidaat4, kandidaat5 = ?kandidaat5, kandidaat6 = ?kandidaat6, kandidaat7 = ?kandidaat7, kandidaat8 = ?kandidaat8, kandidaat9 = ?kandidaat9, kandidaat10 = ?kandidaat10, kandidaat11 = ?kandidaat11, kandidaat12 = ?kandidaat12, kandidaat13 = ?kandidaat13, kandidaat14 = ?kandidaat14, kandidaat15 = ?kandidaat15, kandidaat16 = ?kandidaat16, extendeddescription = ?extendeddescription, duration = ?duration, inouttime = ?inouttime where id = ?id"

         sqlCmd.Parameters.AddWithValue("?timeMarkIn", txtMarkIn.Text)
         sqlCmd.Parameters.AddWithValue("?timeMarkOut", txtMarkOut.Text)
         sqlCmd.Parameters.AddWithValue("?location", cbxLocation.Text)
         sqlCmd.Parameters.AddWithValue("?episode", cbxEpisode.Text.Trim())
         sqlCmd.Parameters.AddWithValue("?clipname", TextBoxClipName.Text.Trim)
         sqlCmd.Parameters.AddWithValue("?shootingday", cbxDay.Text.Trim())
         sqlCmd.Parameters.AddWithValue("?scenedescription", cbxScene.Text)
         sqlCmd.Parameters.AddWithValue("?recordtype", cbxRecordType.Text)

         ' Duration is sent as it stands; it is not worked out from the mark fields here.
         sqlCmd.Parameters.AddWithValue("?duration", Duration)
         sqlCmd.Parameters.AddWithValue("?inouttime", inOutTime)
         sqlCmd.Parameters.AddWithValue("?id", id)

         ' If the description box still holds the default text, the record gets a single space
         ' rather than that default.
         If rtbExtendedDescription.Text.Trim = DefaultDescriptionText Then
            sqlCmd.Parameters.AddWithValue("?extendeddescription", " ")
         Else
            sqlCmd.Parameters.AddWithValue("?extendedDescription", rtbExtendedDescription.Text)
         End If

         ' Each candidate column cbx1 to cbx16 is stored as the string "Ja" when checked and "Nee"
         ' when not, never as a boolean.
         If cbx1.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat1", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat1", "Nee")
         End If
         If cbx2.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat2", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat2", "Nee")
         End If
         If cbx3.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat3", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat3", "Nee")
         End If
         If cbx4.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat4", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat4", "Nee")
         End If
         If cbx5.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat5", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat5", "Nee")
         End If
         If cbx6.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat6", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat6", "Nee")
         End If
         If cbx7.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat7", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat7", "Nee")
         End If
         If cbx8.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat8", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat8", "Nee")
         End If
         If cbx9.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat9", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat9", "Nee")
         End If
         If cbx10.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat10", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat10", "Nee")
         End If
         If cbx11.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat11", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat11", "Nee")
         End If
         If cbx12.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat12", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat12", "Nee")
         End If
         If cbx13.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat13", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat13", "Nee")
         End If
         If cbx14.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat14", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat14", "Nee")
         End If
         If cbx15.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat15", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat15", "Nee")
         End If
         If cbx16.Checked Then
            sqlCmd.Parameters.AddWithValue("?kandidaat16", "Ja")
         Else
            sqlCmd.Parameters.AddWithValue("?kandidaat16", "Nee")
         End If


         ' The Finally block closes the connection and restores the cursor on both success and
         ' error, so the wait cursor never stays after an exception.
         Try
            sqlConnection.Open()
            sqlCmd.ExecuteNonQuery()
         Catch ex As MySqlException
            MsgBox("There was an error updating the database: " & ex.Message)
         Catch err As SystemException
            MessageBox.Show(err.Message)
         Catch ex As Exception
            MessageBox.Show(ex.Message)
         Finally
            sqlConnection.Close()
            Me.Cursor = Cursors.Default
         End Try
      End If
   End Sub

   ''' <summary>
   ''' Removes the tblspotinfo row with the given id. It uses the same SelectedFile guard, cursor
   ''' handling and error handling as UpdateSpotRecord, so with no file selected nothing is deleted.
   ''' </summary>
   Private Sub DeleteTimecode(ByVal timecodeID As Integer)
      If SelectedFile.Length > 0 Then
         Me.Cursor = Cursors.WaitCursor

         Dim sqlConnection As MySqlConnection
         Dim sqlCmd As MySqlCommand
         Dim commandText As String = "delete from tblspotinfo " & _
                                     " where id = ?id"

         sqlCmd = New MySqlCommand
         sqlConnection = New MySqlConnection
         sqlCmd.Connection = sqlConnection
         sqlConnection.ConnectionString = DatabaseConnectionString
         sqlCmd.CommandText = commandText
         sqlCmd.Parameters.AddWithValue("?id", timecodeID)

         Try
            sqlConnection.Open()
            sqlCmd.ExecuteNonQuery()
         Catch ex As MySqlException
            MsgBox("There was an error deleting a spotrecord from the database: " & ex.Message)
         Catch err As SystemException
            MessageBox.Show(err.Message)
         Catch ex As Exception
            MessageBox.Show(ex.Message)
         Finally
            sqlConnection.Close()
            Me.Cursor = Cursors.Default
         End Try
      End If
   End Sub

   ''' <summary>
   ''' Shows the current mode by colour. In Edit mode rbEdit is green and rbLog silver; in every
   ''' other mode, Scroll included, rbLog is green. The description box turns light yellow only
   ''' while it has focus.
   ''' </summary>
   Private Sub SetColors()
      If Mode = EditMode.Edit Then
         rbEdit.ForeColor = Color.Green
         rbLog.ForeColor = Color.Silver
      Else
         rbEdit.ForeColor = Color.Silver
         rbLog.ForeColor = Color.Green
      End If

      If rtbExtendedDescription.Focused Then
         rtbExtendedDescription.BackColor = Color.LemonChiffon
      Else
         rtbExtendedDescription.BackColor = Color.White
      End If
   End Sub

   ''' <summary>
   ''' Steps playback back by 250 units of the movie's time scale and never goes below the start.
   ''' For example, a time of 100 gives -150, which is clamped to 0.
   ''' </summary>
   Private Sub buttonFastReverse_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles buttonFastReverse.Click

      Dim newTime As Integer
      If SelectedFile.Length > 0 Then
         newTime = quickTimePlayer.Movie.Time - 250
         If newTime < 0 Then newTime = 0
         quickTimePlayer.Movie.Time = newTime
      End If
   End Sub

   ''' <summary>
   ''' Starts playback at a rate of -1.0, which runs the movie backwards. Nothing happens when no
   ''' file is selected.
   ''' </summary>
   Private Sub buttonRewind_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
            Handles buttonRewind.Click

      If SelectedFile <> String.Empty Then
         quickTimePlayer.Movie.Play(-1.0F)
      End If
   End Sub

   ''' <summary>
   ''' Turns the Timer back on as soon as the pointer leaves the track bar.
   ''' </summary>
   Private Sub TrackBar_MouseLeave(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
            Handles TrackBar.MouseLeave
      Timer.Enabled = True
   End Sub
  
   ''' <summary>
   ''' Clears all sixteen candidate boxes. It then unchecks itself, so it works like a button and is
   ''' left unchecked after each click.
   ''' </summary>
   Private Sub cbxAllClear_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
         Handles cbxAllClear.Click
      cbx1.Checked = False
      cbx2.Checked = False
      cbx3.Checked = False
      cbx4.Checked = False
      cbx5.Checked = False
      cbx6.Checked = False
      cbx7.Checked = False
      cbx8.Checked = False
      cbx9.Checked = False
      cbx10.Checked = False
      cbx11.Checked = False
      cbx12.Checked = False
      cbx13.Checked = False
      cbx14.Checked = False
      cbx15.Checked = False
      cbx16.Checked = False
      Me.cbxAllClear.Checked = False
   End Sub

#End Region

   ''' <summary>
   ''' Opens a new report window that is not modal on every click. It gives the window this form's
   ''' connection string, so it reads the same database.
   ''' </summary>
   Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
      Dim frmRep As New FrmReport
      frmRep.DatabaseConnectionString = DatabaseConnectionString
      frmRep.Show()
   End Sub

   ''' <summary>
   ''' CheckedChanged fires both when the button becomes checked and when it becomes unchecked, so
   ''' this reload runs on either change. The list is emptied first so values do not pile up across
   ''' reloads.
   ''' </summary>
   Private Sub rbLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLocation.CheckedChanged
      Me.Cursor = Cursors.WaitCursor
      Dim sqlConn As New MySqlConnection
      Try
         ListBoxStemTables.Items.Clear()
         sqlConn.ConnectionString = DatabaseConnectionString
         ' Fill opens the closed connection itself and closes it again, so the Close in Finally
         ' has nothing left to close when Fill succeeds.
         Dim adapter As New MySqlDataAdapter("SELECT Location from tblLocation order by Location asc", sqlConn)
         Dim datatable As DataTable = New DataTable
         adapter.Fill(datatable)
         ' An empty table leaves the list empty. SetStemTableButtons still runs, so Delete and
         ' Edit end up disabled.
         If datatable.Rows.Count > 0 Then
            For i As Integer = 0 To datatable.Rows.Count - 1 Step 1
               ListBoxStemTables.Items.Add(datatable.Rows(i).Item("Location"))
            Next
         End If
         SetStemTableButtons()
      Catch err As SystemException
         MessageBox.Show(err.Message)
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      Finally
         sqlConn.Close()
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' New is on only when one of the six lookup radio buttons is checked. Delete also needs a
   ''' selected item, and Edit needs the list to be non-empty plus a selection. With no radio
   ''' checked, all three are off even if an item is still selected.
   ''' </summary>
   Private Sub SetStemTableButtons()
      btnNew.Enabled = rbScene.Checked Or rbLocation.Checked Or rbRecordType.Checked Or rbDay.Checked Or rbEpisode.Checked Or rbLogger.Checked
      btnDelete.Enabled = ((ListBoxStemTables.SelectedItems.Count > 0) And btnNew.Enabled)
      btnEdit.Enabled = ((ListBoxStemTables.Items.Count > 0) And btnNew.Enabled And ListBoxStemTables.SelectedItems.Count > 0)
   End Sub

   ''' <summary>
   ''' Same reload pattern as the location list, reading the SceneDescription column of tblScene in
   ''' ascending order.
   ''' </summary>
   Private Sub rbScene_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbScene.CheckedChanged
      Me.Cursor = Cursors.WaitCursor
      Dim sqlConn As New MySqlConnection
      Try
         ListBoxStemTables.Items.Clear()
         sqlConn.ConnectionString = DatabaseConnectionString
         Dim adapter As New MySqlDataAdapter("SELECT SceneDescription from tblScene order by SceneDescription asc", sqlConn)
         Dim datatable As DataTable = New DataTable
         adapter.Fill(datatable)

         If datatable.Rows.Count > 0 Then
            For i As Integer = 0 To datatable.Rows.Count - 1 Step 1
               ListBoxStemTables.Items.Add(datatable.Rows(i).Item("SceneDescription"))
            Next
         End If
         SetStemTableButtons()
      Catch err As SystemException
         MessageBox.Show(err.Message)
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      Finally
         sqlConn.Close()
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Same reload pattern, filling the list from the RecordType column of tblRecordType.
   ''' </summary>
   Private Sub rbRecordType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRecordType.CheckedChanged
      Me.Cursor = Cursors.WaitCursor
      Dim sqlConn As New MySqlConnection
      Try
         ListBoxStemTables.Items.Clear()
         sqlConn.ConnectionString = DatabaseConnectionString
         Dim adapter As New MySqlDataAdapter("SELECT RecordType from tblRecordType order by RecordType asc", sqlConn)
         Dim datatable As DataTable = New DataTable
         adapter.Fill(datatable)

         If datatable.Rows.Count > 0 Then
            For i As Integer = 0 To datatable.Rows.Count - 1 Step 1
               ListBoxStemTables.Items.Add(datatable.Rows(i).Item("RecordType"))
            Next
         End If
         SetStemTableButtons()
      Catch err As SystemException
         MessageBox.Show(err.Message)
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      Finally
         sqlConn.Close()
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
   
   End Sub


   ''' <summary>
   ''' Keeps Delete and Edit in step with the selection: selecting an item can turn them on and
   ''' clearing the selection turns them off.
   ''' </summary>
   Private Sub ListBoxStemTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxStemTables.SelectedIndexChanged
      SetStemTableButtons()
   End Sub

   ''' <summary>
   ''' When the typed character has code 20, the current timecode is added to the end of the
   ''' description, with a space on each side. Because the whole Text is replaced, any formatting
   ''' already in the box is lost.
   ''' </summary>
   Private Sub rtbExtendedDescription_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
      If e.KeyChar = ChrW(20) Then
         rtbExtendedDescription.Text = rtbExtendedDescription.Text & " " & currentTimeCode & " "
      End If
   End Sub

   Private Sub rbEpisode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEpisode.CheckedChanged
      Me.Cursor = Cursors.WaitCursor
      Dim sqlConn As New MySqlConnection
      Try
         ListBoxStemTables.Items.Clear()
         sqlConn.ConnectionString = DatabaseConnectionString
         ' The query names the column "episode" but the row is read as "Episode". This works
         ' because DataTable column lookup by name falls back to matching without regard to case.
         Dim adapter As New MySqlDataAdapter("SELECT episode from tblEpisode order by Episode asc", sqlConn)
         Dim datatable As DataTable = New DataTable
         adapter.Fill(datatable)

         If datatable.Rows.Count > 0 Then
            For i As Integer = 0 To datatable.Rows.Count - 1 Step 1
               ListBoxStemTables.Items.Add(datatable.Rows(i).Item("Episode"))
            Next
         End If
         SetStemTableButtons()
      Catch err As SystemException
         MessageBox.Show(err.Message)
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      Finally
         sqlConn.Close()
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   Private Sub rbDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDay.CheckedChanged
      Me.Cursor = Cursors.WaitCursor
      Dim sqlConn As New MySqlConnection
      Try
         ListBoxStemTables.Items.Clear()
         sqlConn.ConnectionString = DatabaseConnectionString
         ' As with episodes, "daynumber" in the query is read back as "DayNumber" through the
         ' case-insensitive column lookup.
         Dim adapter As New MySqlDataAdapter("SELECT daynumber from tblDayNumber order by Daynumber asc", sqlConn)
         Dim datatable As DataTable = New DataTable
         adapter.Fill(datatable)

         If datatable.Rows.Count > 0 Then
            For i As Integer = 0 To datatable.Rows.Count - 1 Step 1
               ListBoxStemTables.Items.Add(datatable.Rows(i).Item("DayNumber"))
            Next
         End If
         SetStemTableButtons()
      Catch err As SystemException
         MessageBox.Show(err.Message)
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      Finally
         sqlConn.Close()
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Fills the list with the usernames from tblusers, sorted ascending, using the same pattern as
   ''' the other lookup lists.
   ''' </summary>
   Private Sub rbLogger_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLogger.CheckedChanged
      Me.Cursor = Cursors.WaitCursor
      Dim sqlConn As New MySqlConnection
      Try
         ListBoxStemTables.Items.Clear()
         sqlConn.ConnectionString = DatabaseConnectionString
         Dim adapter As New MySqlDataAdapter("SELECT username from tblusers order by username asc", sqlConn)
         Dim datatable As DataTable = New DataTable
         adapter.Fill(datatable)

         If datatable.Rows.Count > 0 Then
            For i As Integer = 0 To datatable.Rows.Count - 1 Step 1
               ListBoxStemTables.Items.Add(datatable.Rows(i).Item("username"))
            Next
         End If
         SetStemTableButtons()
      Catch err As SystemException
         MessageBox.Show(err.Message)
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      Finally
         sqlConn.Close()
         Me.Cursor = Cursors.Default
      End Try
   End Sub


   ''' <summary>
   ''' Tells the add dialog which lookup table to extend by mapping the checked radio button to a
   ''' StemTable value. The button is only enabled when a radio is checked, so one mapping applies.
   ''' Only an OK result triggers a reload, so cancelling leaves the lists as they were.
   ''' </summary>
   Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
      Dim frmNew As New FrmAddStemTableRecord
      If rbScene.Checked Then
         frmNew.StemtableEdit = StemTable.Scene
      End If
      If rbDay.Checked Then
         frmNew.StemtableEdit = StemTable.ShootingDay
      End If
      If rbLocation.Checked Then
         frmNew.StemtableEdit = StemTable.Location
      End If
      If rbRecordType.Checked Then
         frmNew.StemtableEdit = StemTable.RecordType
      End If

      If rbEpisode.Checked Then
         frmNew.StemtableEdit = StemTable.Episode
      End If

      If rbLogger.Checked Then
         frmNew.StemtableEdit = StemTable.User
      End If

      frmNew.DatabaseConnectionString = DatabaseConnectionString

      If frmNew.ShowDialog = Windows.Forms.DialogResult.OK Then
         Call RefreshAllStemtables(sender, e)
      End If

   End Sub

   ''' <summary>
   ''' First reloads ListBoxStemTables by calling the handler of whichever radio button is checked.
   ''' It then calls the five Load methods. The sender and arguments are only passed through; the
   ''' handlers do not read them.
   ''' </summary>
   Private Sub RefreshAllStemtables(ByVal sender As Object, ByVal e As EventArgs)

      If rbScene.Checked Then
         rbScene_CheckedChanged(sender, e)
      End If

      If rbDay.Checked Then
         rbDay_CheckedChanged(sender, e)
      End If

      If rbLocation.Checked Then
         rbLocation_CheckedChanged(sender, e)
      End If
      If rbRecordType.Checked Then
         rbRecordType_CheckedChanged(sender, e)
      End If

      If rbEpisode.Checked Then
         rbEpisode_CheckedChanged(sender, e)
      End If

      If rbLogger.Checked Then
         rbLogger_CheckedChanged(sender, e)
      End If

      LoadScene()
      LoadDays()
      LoadLocations()
      LoadRecordType()
      LoadEpisodes()
   End Sub

   Private Sub rbDay_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDay.ClientSizeChanged

   End Sub

   ''' <summary>
   ''' Asks for confirmation using the selected item's text, which is also the value passed to
   ''' DeleteStemTableRecord.Delete.
   ''' </summary>
   Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
      If ListBoxStemTables.SelectedItems.Count > 0 Then
         If System.Windows.Forms.MessageBox.Show("Are you sure you want to delete: " & ListBoxStemTables.SelectedItem.ToString & "?", "Delete record?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' delRec gets a value only from a checked radio button; with none checked it would
            ' keep the enum's zero value. Delete is enabled only while New is, which needs a
            ' checked radio, so in practice one branch sets it.
            Dim delRec As StemTable
            If rbScene.Checked Then
               delRec = StemTable.Scene
            End If
            If rbDay.Checked Then
               delRec = StemTable.ShootingDay
            End If
            If rbLocation.Checked Then
               delRec = StemTable.Location
            End If
            If rbRecordType.Checked Then
               delRec = StemTable.RecordType
            End If

            If rbEpisode.Checked Then
               delRec = StemTable.Episode
            End If

            If rbLogger.Checked Then
               delRec = StemTable.User
            End If

            Dim deleteStemTable As New DeleteStemTableRecord
            deleteStemTable.Delete(delRec, DatabaseConnectionString, ListBoxStemTables.SelectedItem.ToString)
            ' The reload rebuilds the list and clears the selection, so SetStemTableButtons turns
            ' Delete and Edit off again until the user picks another item.
            RefreshAllStemtables(sender, e)
         End If
      End If

   End Sub

#Region "TabbarDefaultDescriptionText"

#End Region


End Class
