' Deletes rows from one lookup table, chosen by the StemTable value, where that table's
' descriptive column equals the given text. The value is sent as a parameter, and errors are shown
' to the user instead of being thrown.
Imports MySql.Data.MySqlClient

Public Class DeleteStemTableRecord
    Public Sub Delete(ByVal selectedTable As StemTable, ByVal databaseConnectionString As String, ByVal value As String)
        Dim sqlDelete As String = String.Empty
        Dim parameterValue As String = value
        ' Only user names are trimmed before matching; the other tables compare the value exactly
        ' as given.
        If selectedTable = StemTable.User Then
            sqlDelete = "delete from tblUsers where username = @value"
            parameterValue = value.Trim
        ElseIf selectedTable = StemTable.Scene Then
            sqlDelete = "delete from tblScene where SceneDescription = @value"
        ElseIf selectedTable = StemTable.RecordType Then
            sqlDelete = "delete from tblRecordtype where Recordtype = @value"
        ElseIf selectedTable = StemTable.Episode Then
            sqlDelete = "delete from tblEpisode where Episode = @value"
        ElseIf selectedTable = StemTable.ShootingDay Then
            sqlDelete = "delete from tblDaynumber where Daynumber = @value"
        ElseIf selectedTable = StemTable.Location Then
            sqlDelete = "delete from tblLocation where location = @value"
        End If

        Dim sqlCommand As MySqlCommand
        Dim databaseConnection As MySqlConnection

        sqlCommand = New MySqlCommand
        databaseConnection = New MySqlConnection
        sqlCommand.Connection = databaseConnection
        databaseConnection.ConnectionString = databaseConnectionString
        sqlCommand.CommandText = sqlDelete
        sqlCommand.Parameters.AddWithValue("@value", parameterValue)
        Try
            databaseConnection.Open()
            ' Removes every row whose column equals the value, not just the first.
            sqlCommand.ExecuteNonQuery()
        Catch myError As MySqlException
            MsgBox("There was an error deleting from the database: " & myError.Message)
        Catch exc As System.SystemException
            MessageBox.Show(exc.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally closes the connection whether or not the delete succeeded.
            databaseConnection.Close()
        End Try
    End Sub
End Class
