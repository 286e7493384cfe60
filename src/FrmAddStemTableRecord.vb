Imports MySql.Data.MySqlClient
''' <summary>
''' Adds one value to the lookup table chosen by StemtableEdit. DialogResult.OK is set after a
''' stored insert or when the input is empty.
''' </summary>
Public Class FrmAddStemTableRecord
    ''' <summary>
    ''' Selects the table. Both Shown and Insert branch on it, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Public StemtableEdit As StemTable
    ''' <summary>
    ''' Insert uses this as-is for a new connection on every save.
    ''' </summary>
    Public DatabaseConnectionString As String
    Private Sub FrmAddStemTableRecord_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The password controls start hidden, so they appear only for the user table.
        Me.lblPassword.Visible = False
        Me.txtPassword.Visible = False
        If StemtableEdit = StemTable.User Then
            Me.lblPassword.Visible = StemtableEdit = StemTable.User
            Me.txtPassword.Visible = StemtableEdit = StemTable.User
            Me.lblTableName.Text = "User table"
            Me.lblTableValue.Text = "User name:"
        ElseIf StemtableEdit = StemTable.Scene Then
            Me.lblTableName.Text = "Scene table"
            Me.lblTableValue.Text = "Scene:"
        ElseIf StemtableEdit = StemTable.RecordType Then
            Me.lblTableName.Text = "Recordtype table"
            Me.lblTableValue.Text = "Record type:"
        ElseIf StemtableEdit = StemTable.Episode Then
            Me.lblTableName.Text = "Episode table"
            Me.lblTableValue.Text = "Episode:"
        ElseIf StemtableEdit = StemTable.ShootingDay Then
            Me.lblTableName.Text = "Day table"
            Me.lblTableValue.Text = "Day:"
        ElseIf StemtableEdit = StemTable.Location Then
            Me.lblTableName.Text = "Location table"
            Me.lblTableValue.Text = "Location:"
        End If
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Empty input closes the form without inserting. Whitespace-only input still has a length,
        ' so it reaches Insert and is stored trimmed to an empty string.
        If Me.txtInput.Text.Length > 0 Then
            Me.Insert()
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    Private Sub Insert()
        Dim dbcomm As New MySqlCommand
        Dim dbconn As New MySqlConnection
        Dim sqlString As String
        Me.Cursor = Cursors.WaitCursor
        If StemtableEdit = StemTable.User Then
            sqlString = "insert into tblUsers(username, password) values(@value, @password)"
            ' The password is kept salted and hashed (PBKDF2), stored as "salt:hash" in Base64.
            Dim salt(15) As Byte
            ' The 16-byte random salt (indices 0 to 15) makes two equal passwords store different
            ' strings.
            Using random As New System.Security.Cryptography.RNGCryptoServiceProvider
                random.GetBytes(salt)
            End Using
            ' 10000 SHA-256 iterations give a 32-byte key. Base64 turns the 16-byte salt into 24
            ' characters and the hash into 44, so the stored text is 24 + 1 + 44 = 69 characters
            ' long.
            Dim hash As Byte() = New System.Security.Cryptography.Rfc2898DeriveBytes(Me.txtPassword.Text.Trim(), salt, 10000, System.Security.Cryptography.HashAlgorithmName.SHA256).GetBytes(32)
            dbcomm.Parameters.AddWithValue("@password", Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(hash))
        ElseIf StemtableEdit = StemTable.Scene Then
            sqlString = "insert into tblScene(SceneDescription) values(@value)"
        ElseIf StemtableEdit = StemTable.RecordType Then
            sqlString = "insert into tblRecordtype(Recordtype) values(@value)"
        ElseIf StemtableEdit = StemTable.Episode Then
            sqlString = "insert into tblEpisode(episode) values(@value)"
        ElseIf StemtableEdit = StemTable.ShootingDay Then
            sqlString = "insert into tblDaynumber(Daynumber) values(@value)"
        ElseIf StemtableEdit = StemTable.Location Then
            sqlString = "insert into tblLocation(location) values(@value)"
        End If
        ' This is added after the branch so every table uses @value. The password above is trimmed
        ' the same way.
        dbcomm.Parameters.AddWithValue("@value", Me.txtInput.Text.Trim())

        dbcomm.Connection = dbconn
        dbconn.ConnectionString = DatabaseConnectionString

        dbcomm.CommandText = sqlString

        Try
            ' Open and execute run inside Try, so the Finally block closes the connection and
            ' restores the cursor however the insert ends.
            dbconn.Open()
            dbcomm.ExecuteNonQuery()
            ' Only a stored record closes the window as saved; after an error it stays open.
            Me.DialogResult = DialogResult.OK
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Handlers are tried from top to bottom, so database errors get this message and the
            ' wider SystemException and Exception cases catch the rest.
            MsgBox("There was an error updating the database: " & ex.Message)
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dbconn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
