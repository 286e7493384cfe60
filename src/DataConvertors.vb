Imports System.Text
Imports System.Data
Imports System.IO

Public Class Functions
    ''' <summary>
    ''' Peels off whole hours, minutes and seconds by flooring and subtracting their frames, leaving
    ''' the frame remainder, then pads each field to two digits. At 25 fps, 93784 frames gives 1
    ''' hour (90000 frames), 2 minutes (3000), 31 seconds (775) and 9 frames: "01:02:31:09".
    ''' </summary>
    Public Shared Function createTimeCode(ByVal nFrames As Int32, ByVal frameRate As Single) As String
        Dim tc As String = ""
        Try
            Dim nHour As Int64 = 0
            Dim nMin As Int64 = 0
            Dim nSec As Int64 = 0
            Dim nFram As Int64 = 0

            nHour = Math.Floor(CDbl(nFrames / frameRate / 3600))
            ' Int64 times Single is a Single, so with a fractional rate such as 29.97 each
            ' remainder is rounded when it is stored back into the Int32 nFrames.
            nFrames = nFrames - (nHour * frameRate * 3600)
            nMin = Math.Floor(CDbl(nFrames / frameRate / 60))
            nFrames = nFrames - (nMin * frameRate * 60)
            nSec = Math.Floor(CDbl(nFrames / frameRate))
            nFrames = nFrames - (nSec * frameRate)
            tc = String.Format("{0}:{1}:{2}:{3}", addPrefix(nHour.ToString, "00"), addPrefix(nMin.ToString, "00"), _
            addPrefix(nSec.ToString, "00"), addPrefix(nFrames.ToString, "00"))

        Catch ex As Exception
            ' A zero frame rate gives an infinite or NaN quotient whose conversion to Int64
            ' overflows; that, like any other failure in the Try block, returns an empty string.
            tc = String.Empty
        End Try
        Return tc
    End Function
    ''' <summary>
    ''' Left-pads value with leading characters of prefix up to prefix's length: "7" with "00" gives
    ''' "07"; a value as long or longer, such as "123", is returned unchanged.
    ''' </summary>
    Public Shared Function addPrefix(ByVal value As String, ByVal prefix As String) As String
        If Len(value) < Len(prefix) Then
            Return Mid(prefix, 1, Len(prefix) - Len(value)) & value
        Else
            Return value
        End If
    End Function
End Class
'************************************************************
'************************************************************
Public Class CSVConvertor
    ''' <summary>
    ''' Writes one header line of column names, then one line per row of ToString values, all
    ''' comma-joined. File.CreateText replaces any existing file, and DBNull becomes an empty field.
    ''' The returned string is always empty.
    ''' </summary>
    Public Function Convert(ByVal oDataTable As DataTable, ByVal fileNameAndPath As String) As String

        Dim strError As String = ""
        Dim path = fileNameAndPath

        Dim sw As StreamWriter
        sw = File.CreateText(path)

        Dim sb As New StringBuilder

        'make up the header
        Dim oColumn As DataColumn
        For Each oColumn In oDataTable.Columns
            sb.Append(oColumn.ColumnName & ",")
        Next
        ' Trims the trailing comma that the loop leaves before the line is written.
        sw.WriteLine(sb.ToString.Substring(0, (sb.ToString.Length - 1)))
        sb.Length = 0 'Clear sb

        'insert the data
        Dim oRow As DataRow
        For Each oRow In oDataTable.Rows
            For Each oColumn In oDataTable.Columns
                sb.Append(oRow(oColumn.ColumnName).ToString & ",")
            Next
            sw.WriteLine(sb.ToString.Substring(0, (sb.ToString.Length - 1)))
            sb.Length = 0 'Clear sb
        Next

        sw.Close()
        Return strError

    End Function
End Class
'************************************************************
'************************************************************

Public Class WSWMMConvertor
    ''' <summary>
    ''' Produces output identical to CSVConvertor.Convert: a comma-joined header, then one
    ''' comma-joined line of ToString values per row, each with its trailing comma trimmed.
    ''' </summary>
    Public Function Convert(ByVal oDataTable As DataTable, ByVal fileNameAndPath As String) As String

        Dim strError As String = ""
        Dim path = fileNameAndPath

        Dim sw As StreamWriter
        sw = File.CreateText(path)

        Dim sb As New StringBuilder

        'make up the header
        Dim oColumn As DataColumn
        For Each oColumn In oDataTable.Columns
            sb.Append(oColumn.ColumnName & ",")
        Next
        sw.WriteLine(sb.ToString.Substring(0, (sb.ToString.Length - 1)))
        sb.Length = 0 'Clear sb

        'insert the data
        Dim oRow As DataRow
        For Each oRow In oDataTable.Rows
            For Each oColumn In oDataTable.Columns
                sb.Append(oRow(oColumn.ColumnName).ToString & ",")
            Next
            sw.WriteLine(sb.ToString.Substring(0, (sb.ToString.Length - 1)))
            sb.Length = 0 'Clear sb
        Next

        sw.Close()
        Return strError

    End Function

End Class
'************************************************************
'************************************************************

''' <summary>
''' Writes the table as an HTML table in an .xls file, which Excel opens as a sheet.
''' </summary>
Public Class ExcelConvertor
    ''' <summary>
    ''' When True, Convert writes the table tag with border="1"; it is read on each call, so it can
    ''' change between conversions.
    ''' </summary>
    Public ShowExcelTableBorder As Boolean = False

    ''' <summary>
    ''' Builds the whole document in memory, HTML-encoding the title, headers and cells so
    ''' characters such as &lt; or &amp; stay text, then writes it to fullPath; fileName only
    ''' supplies the title.
    ''' </summary>
    Public Function Convert(ByVal oDataTable As DataTable, ByVal fullPath As String, ByVal fileName As String) As String

        Dim strError As String = ""
        Dim sb As New StringBuilder

        sb.AppendLine("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""><title>" & System.Net.WebUtility.HtmlEncode(fileName) & "</title></head><body>")
        sb.AppendLine(If(ShowExcelTableBorder, "<table border=""1"">", "<table>"))

        'make up the header
        Dim oColumn As DataColumn
        sb.Append("<tr>")
        For Each oColumn In oDataTable.Columns
            sb.Append("<th>" & System.Net.WebUtility.HtmlEncode(oColumn.ColumnName) & "</th>")
        Next
        sb.AppendLine("</tr>")

        'insert the data
        Dim oRow As DataRow
        For Each oRow In oDataTable.Rows
            sb.Append("<tr>")
            For Each oColumn In oDataTable.Columns
                sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(oRow(oColumn.ColumnName).ToString) & "</td>")
            Next
            sb.AppendLine("</tr>")
        Next
        sb.AppendLine("</table></body></html>")

        ' Encoding.UTF8 writes a byte-order mark, in line with the utf-8 charset in the meta tag;
        ' an existing file is overwritten.
        File.WriteAllText(fullPath, sb.ToString, Encoding.UTF8)
        Return strError

    End Function
End Class
