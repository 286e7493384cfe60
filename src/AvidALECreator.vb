' Writes an Avid ALE log: a tab-delimited text file with a Heading block, a Column header and one
' Data line for each clipTable row whose IsSelected value is true. Format values come from the
' first row's disktype. Timecodes are recomputed at a fixed 25 fps through substractTimeCodes,
' timeCodeToFrames and framesToTimeCode. Each written clip also touches the database: GetGuid
' supplies the ProavidRef column, and SaveALEName records the ALE file name against the clip's
' tblspotinfo id. Both helpers read the DatabaseConnectionString field, which must be set before
' CreateAvidALE runs.
Imports System.IO
Imports System.Text
Public Class AvidALECreator
    Public DatabaseConnectionString As String

    Public Sub CreateAvidALE(ByVal fileName As String, ByVal clipTable As DataTable, ByVal IsXDCAM As Boolean)
        Try
            Dim isWithStereoSound As Boolean = True

            ' Opening the writer this way overwrites any existing file with that name.
            Dim writer As StreamWriter = New StreamWriter(fileName)
            Dim scanFormat As String = "1080"
            Dim ProfileFormat As String = "MPEG 30 i(PAL)"
            ' The type is always read from Rows(0), so the first row alone decides the outcome; a
            ' selected row only makes the check run. P2, XDCAM HD and XDCAM ProAV give PAL with
            ' the MPEG 30 profile, ex gives 1080 with the EX profile, and any other type keeps the
            ' defaults above.
            For t As Integer = 0 To clipTable.Rows.Count - 1
                If CType(clipTable.Rows(t)("IsSelected"), Boolean) = True Then
                    If clipTable.Rows(0)("disktype").ToString().ToLower = "p2" Then
                        scanFormat = "PAL"
                        ProfileFormat = "MPEG 30 i(PAL)"
                        Exit For
                    ElseIf clipTable.Rows(0)("disktype").ToString().ToLower = "xdcam hd" Then
                        scanFormat = "PAL"
                        ProfileFormat = "MPEG 30 i(PAL)"
                        Exit For
                    ElseIf clipTable.Rows(0)("disktype").ToString().ToLower = "xdcam proav" Then
                        scanFormat = "PAL"
                        ProfileFormat = "MPEG 30 i(PAL)"
                        Exit For
                    ElseIf clipTable.Rows(0)("disktype").ToString().ToLower = "ex" Then
                        scanFormat = "1080"
                        ProfileFormat = "XDCAM EX 35Mbits (1080i/50)"
                        Exit For
                    End If
                End If
            Next

            Dim stereo As String
            Dim bitrate As String
            Dim disktype As String

            ' The Tracks value is VA1A2A3A4 in both branches.
            If IsXDCAM Then
                stereo = "VA1A2A3A4"
                bitrate = "50Mbits"
                disktype = "XDCAM HD"
            Else
                stereo = "VA1A2A3A4"
                bitrate = "35Mbits"
                disktype = "XDCAM EX"
            End If

            Dim line As String = ""

            ' The heading values are fixed: a tab delimiter, 48 kHz audio and 25 fps, which
            ' matches the 25 passed to every timecode calculation below.
            writer.WriteLine("Heading")
            writer.WriteLine("FIELD_DELIM" + vbTab + "TABS")
            writer.WriteLine("VIDEO_FORMAT" + vbTab + scanFormat)
            writer.WriteLine("AUDIO_FORMAT" + vbTab + "48khz")
            writer.WriteLine("FPS" + vbTab + "25")
            writer.WriteLine("")
            writer.WriteLine("Column")
            ' The order of these column names must match the order of the fields joined into each
            ' Data line.
            writer.WriteLine("Name" + vbTab + "Source File" + vbTab + "Disk Label" + vbTab + "Duration" + vbTab + "Drive" + vbTab + "IN-OUT" + vbTab + "Mark IN" + vbTab + "Mark OUT" + vbTab + "Audio SR" + vbTab + "Video" + vbTab + "Tracks" + vbTab + "Start" + vbTab + "End" + vbTab + "Tape" + vbTab + "ProavidRef" + vbTab + "Title 1 (ASCII)")

            writer.WriteLine("")
            writer.WriteLine("Data")

            For t As Integer = 0 To clipTable.Rows.Count - 1
                If CType(clipTable.Rows(t)("IsSelected"), Boolean) = True Then
                    Dim diskNameXDcam As String
                    Dim diskNameP2 As String
                    If IsXDCAM Then
                        diskNameXDcam = clipTable.Rows(t)("stickerdiskname")
                        diskNameP2 = String.Empty
                    Else
                        diskNameXDcam = String.Empty
                        diskNameP2 = clipTable.Rows(t)("stickerdiskname")
                    End If
                    Dim timeMarkIn As String
                    Dim timeMarkOut As String
                    Dim timeStart As String
                    Dim timeEnd As String
                    Dim duration As String
                    Dim inouttime As String

                    ' This check also reads the first row's disktype, so every selected row is
                    ' handled as the same type.
                    If clipTable.Rows(0)("disktype").ToString().ToLower = "ex" Then
                        ' EX clips use their stored mark, start and end timecodes as they are, and
                        ' the duration is end minus start.
                        timeMarkIn = clipTable.Rows(t)("timemarkin")
                        timeMarkOut = clipTable.Rows(t)("timemarkout")
                        timeStart = clipTable.Rows(t)("timestart")
                        timeEnd = clipTable.Rows(t)("end")
                        inouttime = clipTable.Rows(t)("inouttime")
                        duration = substractTimeCodes(clipTable.Rows(t)("end"), clipTable.Rows(t)("timestart"), 25, timeCodeFormat.asTimeCode)
                    Else
                        ' Other types have no marks: the clip starts at timemarkin and ends two
                        ' frames before timemarkout. For example, markin 00:00:05:00 (125 frames)
                        ' and markout 00:00:10:00 (250) give an end of 248 frames, 00:00:09:23,
                        ' and a duration of 123 frames, 00:00:04:23.
                        timeMarkIn = String.Empty
                        timeMarkOut = String.Empty
                        timeStart = clipTable.Rows(t)("timemarkin")
                        timeEnd = substractTimeCodes(clipTable.Rows(t)("timemarkout"), "00:00:00:02", 25, timeCodeFormat.asTimeCode)
                        inouttime = String.Empty
                        duration = substractTimeCodes(timeEnd, clipTable.Rows(t)("timemarkin"), 25, timeCodeFormat.asTimeCode)
                    End If


                    ' Drive wraps the diskname value as (value:). Tape holds stickerdiskname,
                    ' ProavidRef holds that name's GUID from tblDiskName, and the last Title field
                    ' repeats clipName.
                    line = _
                    Path.GetFileNameWithoutExtension(clipTable.Rows(t)("ClipName")) & vbTab & _
                    Path.GetFileName(clipTable.Rows(t)("FileName")) & vbTab & _
                    String.Empty & vbTab & _
                    duration & vbTab & _
                    "(" & clipTable.Rows(t)("diskname") & ":)" & vbTab & _
                    inouttime & vbTab & _
                    timeMarkIn & vbTab & _
                    timeMarkOut & vbTab & _
                    "48000" & vbTab & _
                    ProfileFormat & vbTab & _
                    stereo & vbTab & _
                    timeStart & vbTab & _
                    timeEnd & vbTab & _
                    clipTable.Rows(t)("stickerdiskname") & vbTab & _
                    GetGuid(clipTable.Rows(t)("stickerdiskname")) & vbTab & _
                    clipTable.Rows(t)("clipName")
                    writer.WriteLine(line)
                    ' Runs once per written line, each on a new connection; a database error shows
                    ' a message but writing goes on.
                    SaveALEName(clipTable.Rows(t)("id"), System.IO.Path.GetFileName(fileName))
                End If
            Next
            writer.WriteLine("")
            writer.Close()
        Catch ex As Exception
            ' Any error, such as a DBNull or missing column in clipTable, stops the export and
            ' shows a message box.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the ALE file name, trimmed and lowercased, in the edl column of the tblspotinfo row
    ''' with this id; an id with no row updates nothing.
    ''' </summary>
    Private Sub SaveALEName(ByVal id As Integer, ByVal alename As String)
        Dim sqlUpdate As String = "update tblspotinfo set edl = @edl where id = @id"

        Dim sqlCommand As MySql.Data.MySqlClient.MySqlCommand
        Dim databaseConnection As MySql.Data.MySqlClient.MySqlConnection

        sqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        databaseConnection = New MySql.Data.MySqlClient.MySqlConnection
        sqlCommand.Connection = databaseConnection
        databaseConnection.ConnectionString = DatabaseConnectionString
        sqlCommand.CommandText = sqlUpdate
        sqlCommand.Parameters.AddWithValue("@edl", alename.Trim.ToLower)
        sqlCommand.Parameters.AddWithValue("@id", id)
        Try
            databaseConnection.Open()
            sqlCommand.ExecuteNonQuery()
        Catch myError As MySql.Data.MySqlClient.MySqlException
            MsgBox("There was an error updating the edl field: " & myError.Message)
        Catch exc As System.SystemException
            MessageBox.Show(exc.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            databaseConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Several rows can share a disk name. DISTINCT removes repeats, and the loop keeps the last
    ''' GUID it reads, so only one GUID is returned. No match or an error gives an empty string.
    ''' </summary>
    Private Function GetGuid(ByVal diskName As String) As String
        Dim databaseConnection As New MySql.Data.MySqlClient.MySqlConnection()
        Dim diskGuid As String = String.Empty
        Try
            databaseConnection.ConnectionString = DatabaseConnectionString
            Dim mydataadapter As New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT distinct GUID from tblDiskName where diskname = @diskName" _
                            , databaseConnection)
            mydataadapter.SelectCommand.Parameters.AddWithValue("@diskName", diskName)
            Dim resultTable As New DataTable
            mydataadapter.Fill(resultTable)
            If resultTable.Rows.Count > 0 Then
                For us As Integer = 0 To resultTable.Rows.Count - 1
                    diskGuid = CType(resultTable.Rows(us)("GUID"), String)
                Next
            End If
        Catch exc As System.SystemException
            MessageBox.Show(exc.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            databaseConnection.Close()
        End Try
        Return diskGuid
    End Function


    ''' <summary>
    ''' Returns Object: an Integer frame difference for inFrames, an hh:mm:ss:ff string for
    ''' asTimeCode, and Nothing for any other method value. Both inputs become absolute frame counts
    ''' first; for example, 00:00:10:00 minus 00:00:09:23 at 25 fps is 250 - 248 = 2 frames, or
    ''' 00:00:00:02.
    ''' </summary>
    Public Function substractTimeCodes(ByVal timeCodelast As String, ByVal timeCodefirst As String, ByVal fps As Decimal, ByVal method As OlympicLog.timeCodeFormat)
        Dim framesLast As Integer = timeCodeToFrames(timeCodelast, fps)
        Dim framesFirst As Integer = timeCodeToFrames(timeCodefirst, fps)
        Dim result As Object
        Dim nrOfFramesResult As Integer = framesLast - framesFirst
        If method = timeCodeFormat.inFrames Then
            'return result as number of frames
            result = nrOfFramesResult
        ElseIf method = timeCodeFormat.asTimeCode Then
            'return result as string in the timecode format
            result = framesToTimeCode(nrOfFramesResult, fps)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Accepts only the 11-character hh:mm:ss:ff form; any other length, or zero fps, gives 0. At
    ''' 25 fps, 00:01:02:03 is 1500 + 50 + 3 = 1553 frames.
    ''' </summary>
    Public Function timeCodeToFrames(ByVal timeCode As String, ByVal fps As Decimal) As Integer
        If timeCode.Length <> 11 Then Return 0
        If fps = 0 Then Return 0
        'Compute the total number of frames
        Dim times As String() = timeCode.Split(":"c)
        ' Storing the Double sum in an Integer rounds it, which only matters for fractional frame
        ' rates.
        Dim nrFrame As Integer = CDbl(times(0)) * 3600 * CDbl(fps) + _
                                    CDbl(times(1)) * 60 * CDbl(fps) + _
                                    CDbl(times(2)) * CDbl(fps) + _
                                    CDbl(times(3))
        Return nrFrame
    End Function

    Public Function framesToTimeCode(ByVal nrFrames As Integer, ByVal fps As Decimal) As String
        Dim nrofFramesRemaining As Integer = nrFrames

        'compute nr of frames per hour, per minute, per second
        Dim framesPerHour As Integer = CInt(3600 * fps)
        Dim framesPerMinute As Integer = CInt(60 * fps)
        Dim framesPerSecond As Integer = CInt(1 * fps)

        'Compute the different time code elements
        nrofFramesRemaining = CInt(nrFrames Mod framesPerHour)
        ' Hours are the whole multiples of framesPerHour. For example, 91523 frames at 25 fps
        ' leaves 1523 after one hour (90000), then one minute (1500) leaves 23, giving
        ' 01:01:00:23.
        Dim h As Integer = (nrFrames - nrofFramesRemaining) / framesPerHour
        nrofFramesRemaining = nrFrames - (h * framesPerHour)
        Dim framesInMinute As Integer = nrofFramesRemaining Mod (60 * fps)
        Dim m As Integer = (nrofFramesRemaining - framesInMinute) / framesPerMinute
        nrofFramesRemaining = nrofFramesRemaining - (m * framesPerMinute)
        ' The output is hh:mm:ss:ff; 248 frames at 25 fps give "00:00:09:23".
        Dim f As Integer = nrofFramesRemaining Mod fps
        Dim s As Integer = (nrofFramesRemaining - f) / fps

        ' correctFormat pads each part to two digits; hours above 99 print with more digits.
        Return correctFormat(h.ToString()) + ":" + correctFormat(m.ToString()) + ":" + correctFormat(s.ToString()) + ":" + correctFormat(f.ToString())

    End Function

    ''' <summary>
    ''' Only a one-character string gets a leading zero, so 7 becomes 07 while 12 or 123 pass
    ''' through unchanged.
    ''' </summary>
    Private Function correctFormat(ByVal timeData As String)
        If timeData.Length = 1 Then
            Return "0" + timeData
        End If
        Return timeData
    End Function
End Class
