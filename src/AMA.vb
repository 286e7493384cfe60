' Recognises camera media layouts on a drive from their folder structure, reads disk identifiers,
' titles and durations from the media's XML metadata, and maps a disk identifier to a readable
' disk name kept in the MySQL table tblDiskName. Each shared detection method and XML reader works
' on its own and keeps no state. The XML readers load without resolving external resources and
' with namespaces off, then show a message box on failure and return a fixed fallback instead of
' throwing. FindDiskName and InsertDiskName share the DatabaseConnectionString field, which must
' be set first; when no name is stored, FindDiskName asks the user for one and saves it through
' InsertDiskName.
Imports System.Xml
Imports MySql.Data.MySqlClient

Public Class AMA
    ''' <summary>
    ''' Each database call opens its own connection from this string, and FindDiskName hands it on
    ''' to the naming dialog.
    ''' </summary>
    Public DatabaseConnectionString As String

    ''' <summary>
    ''' True only when BPAV and its CLPR and TAKR subfolders all exist; Path.Combine adds the
    ''' separator, so E:\ gives E:\BPAV\CLPR.
    ''' </summary>
    Public Shared Function isDriveXDCAM_EX_Card(ByVal driveLetter As String) As Boolean
        If System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "BPAV")) AndAlso _
            System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "BPAV\CLPR")) AndAlso _
            System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "BPAV\TAKR")) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Needs PROAV with a CLPR subfolder; unlike the EX test, there is no TAKR check.
    ''' </summary>
    Public Shared Function isDriveXDCAM_PROAV(ByVal driveLetter As String) As Boolean
        If System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "PROAV")) AndAlso _
            System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "PROAV\CLPR")) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function isDriveXDCAM_Card(ByVal driveLetter As String) As Boolean
        If System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "Clip")) AndAlso _
            System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "Edit")) AndAlso _
            System.IO.Directory.Exists(IO.Path.Combine(driveLetter, "General")) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds paths by plain concatenation, so driveLetter must end with a separator: E:\ gives
    ''' E:\CONTENTS, but E: alone gives E:CONTENTS.
    ''' </summary>
    Public Shared Function isDriveP2_Card(ByVal driveLetter As String) As Boolean
        If System.IO.Directory.Exists(driveLetter + "CONTENTS") AndAlso _
            System.IO.Directory.Exists(driveLetter + "CONTENTS\CLIP") AndAlso _
            System.IO.Directory.Exists(driveLetter + "CONTENTS\AUDIO") Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function getXDCAM_DiskID(ByVal xmlFile As String) As String
        Dim xmlDoc As New XmlDocument
        Dim node As XmlNode

        Try
            xmlDoc = New XmlDocument
            Using reader As XmlTextReader = New XmlTextReader(xmlFile)
                ' With no resolver, no external DTDs or entities are fetched; with namespaces off,
                ' element names match literally.
                reader.XmlResolver = Nothing
                reader.Namespaces = False
                xmlDoc.Load(reader)
            End Using

            ' Finds the node by position, not by name: the second top-level node, then its first
            ' child. A missing node or attribute throws, and the Catch handles it.
            node = xmlDoc.FirstChild.NextSibling.FirstChild
            Dim volumeSerial As String = node.Attributes.GetNamedItem("value").Value
            Return volumeSerial
        Catch ex As Exception
            MsgBox("Cannot read XDCAM GUID in " + xmlFile + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "Failed to retrieve XDCAM GUID")
        Finally
            xmlDoc = Nothing
        End Try
        ' Reached only after a failure, so callers get this placeholder instead of an exception.
        Return "00:00:00:00"
    End Function

    Public Shared Function getXDCAM_EX_DiskID(ByVal xmlFile As String) As String
        Dim xmlDoc As New XmlDocument
        Dim node As XmlNode

        Try
            xmlDoc = New XmlDocument
            Using reader As XmlTextReader = New XmlTextReader(xmlFile)
                reader.XmlResolver = Nothing
                reader.Namespaces = False
                xmlDoc.Load(reader)
            End Using

            ' With namespaces ignored, the XPath finds the first Attached element anywhere in the
            ' document by its bare name.
            node = xmlDoc.SelectSingleNode("//Attached")
            Dim volumeSerial As String = node.Attributes.GetNamedItem("mediaId").Value
            Return volumeSerial
        Catch ex As Exception
            MsgBox("Cannot read XDCAM EX GUID in " + xmlFile + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "Failed to retrieve XDCAM GUID")
        Finally
            xmlDoc = Nothing
        End Try
        Return "00:00:00:00"
    End Function

    Public Shared Function getXDCAM_EX_TitleusAscii(ByVal xmlFile As String) As String
        Dim TitleusAscii As String = "00:00:00:00"
        Dim xmlDoc As New XmlDocument

        Try
            xmlDoc = New XmlDocument
            Using reader As XmlTextReader = New XmlTextReader(xmlFile)
                reader.XmlResolver = Nothing
                reader.Namespaces = False
                xmlDoc.Load(reader)
            End Using

            Dim node As XmlNode = xmlDoc.SelectSingleNode("//Title")
            TitleusAscii = node.Attributes.GetNamedItem("usAscii").Value
            Return TitleusAscii
        Catch ex As Exception
            MsgBox("Cannot read XDCAM EX Title usAscii " + xmlFile + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "Failed to retrieve XDCAM Title usAscii")
        Finally
            xmlDoc = Nothing
        End Try
        Return "00:00:00:00"
    End Function

    Public Shared Function getDuration(ByVal xmlFile As String) As String
        Dim duration As String = "00:00:00:00"
        Dim xmlDoc As New XmlDocument

        Try
            ' A missing file is not treated as an error: loading is skipped and the initial
            ' placeholder comes back without a message.
            If System.IO.File.Exists(xmlFile) Then 'XDCAM
                xmlDoc = New XmlDocument
                Using reader As XmlTextReader = New XmlTextReader(xmlFile)
                    reader.XmlResolver = Nothing
                    reader.Namespaces = False
                    xmlDoc.Load(reader)
                End Using
                Dim node As XmlNode = xmlDoc.SelectSingleNode("//Duration")
                ' Parses the value attribute as a number and subtracts one, so value 250 gives
                ' "249". A non-numeric value makes CDbl throw, which sends control to the Catch.
                duration = CStr(CDbl(node.Attributes.GetNamedItem("value").Value) - 1)
            End If
            Return duration
        Catch ex As Exception
            MsgBox("Cannot read XDCAM EX duration " + xmlFile + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "Failed to retrieve XDCAM duration")
        Finally
            xmlDoc = Nothing
        End Try
        Return "00:00:00:00"
    End Function

    Public Shared Function getP2_DiskID(ByVal clipPath As String) As String
        ' This call sits outside the Try, so a missing clipPath directory throws to the caller
        ' instead of showing a message.
        Dim XMLFiles As String() = System.IO.Directory.GetFiles(clipPath)
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim node As XmlNode

        If XMLFiles.Length > 0 Then
            ''We hebben ergens 1 xml file die we kunnen parsen om de serial te halen
            Try
                xmlDoc = New XmlDocument
                ' Only the first file returned is parsed. It must be XML with a GlobalClipID
                ' element, and that element's text becomes the result.
                Using reader As XmlTextReader = New XmlTextReader(XMLFiles(0))
                    reader.XmlResolver = Nothing
                    reader.Namespaces = False
                    xmlDoc.Load(reader)
                End Using
                node = xmlDoc.SelectSingleNode("//GlobalClipID")
                Dim gUMID As String = node.InnerText
                Return gUMID
            Catch ex As Exception
                MsgBox("Cannot read P2 GUID  " + ex.Message, MsgBoxStyle.Exclamation, "Failed to retrieve P2 GUID")
            Finally
                xmlDoc = Nothing
            End Try
        End If
        ' An empty directory or a read failure ends here with an empty string, not the placeholder
        ' the XDCAM readers use.
        Return ""
    End Function

    ''' <summary>
    ''' Declared without a return type, so the String comes back as Object. Only the first matching
    ''' row's DiskName is used.
    ''' </summary>
    Public Function FindDiskName(ByVal diskGUID As String, ByVal diskType As String, ByVal userName As String)
        Dim databaseConnection As New MySqlConnection()
        Dim _diskName As String = String.Empty

        Try
            databaseConnection.ConnectionString = DatabaseConnectionString
            Dim mydataadapter As New MySqlDataAdapter("SELECT DiskName from tblDiskName where GUID = @guid" _
                            , databaseConnection)
            mydataadapter.SelectCommand.Parameters.AddWithValue("@guid", diskGUID)

            Dim resultTable As New DataTable
            mydataadapter.Fill(resultTable)

            If resultTable.Rows.Count > 0 Then
                _diskName = CType(resultTable.Rows(0)("DiskName"), String)
            End If
        Catch exc As System.SystemException
            MessageBox.Show(exc.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            databaseConnection.Close()
        End Try

        ' An empty name covers both an unknown GUID and a failed query, so a database error also
        ' opens the naming dialog.
        If _diskName = String.Empty Then
            Dim dlg As New FrmNameDiskLabel()
            dlg.DatabaseConnectionString = DatabaseConnectionString
            dlg.DiskID = diskGUID
            dlg.DiskType = diskType
            ' Only OK stores and returns the entered name; cancelling writes nothing and returns
            ' an empty string.
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' InsertDiskName reports its own errors and does not rethrow them, so the entered
                ' name is returned even if saving it failed.
                Me.InsertDiskName(diskGUID, dlg.DiskName, userName)
                _diskName = dlg.DiskName
            End If
            dlg.Dispose()
        End If
        Return _diskName
    End Function

    ''' <summary>
    ''' Adds one tblDiskName row linking the GUID to its name and to the user who named it.
    ''' </summary>
    Private Sub InsertDiskName(ByVal diskGUID As String, ByVal diskName As String, ByVal userName As String)
        Dim sqlCommand As MySqlCommand
        Dim sqlDiskNameInsert As String
        Dim databaseConnection As MySqlConnection
        sqlDiskNameInsert = "insert into tblDiskName(DiskName, GUID, UserName) values(@diskName, @guid, @userName)"

        sqlCommand = New MySqlCommand
        databaseConnection = New MySqlConnection
        sqlCommand.Connection = databaseConnection
        databaseConnection.ConnectionString = DatabaseConnectionString
        sqlCommand.CommandText = sqlDiskNameInsert
        sqlCommand.Parameters.AddWithValue("@diskName", diskName)
        sqlCommand.Parameters.AddWithValue("@guid", diskGUID)
        sqlCommand.Parameters.AddWithValue("@userName", userName)
        Try
            databaseConnection.Open()
            sqlCommand.ExecuteNonQuery()
        Catch myError As MySqlException
            MsgBox("There was an error updating the database: " & myError.Message)
        Catch exc As System.SystemException
            MessageBox.Show(exc.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            databaseConnection.Close()
        End Try
    End Sub
End Class
