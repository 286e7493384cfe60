' Writes the spotter log as a fixed-width text file, one block per DataTable row, and opens it for
' viewing. All lines are collected in a list first and then written in one pass to Spotlog.txt in
' the working directory. Word is tried first, and if starting it throws, the file is passed to the
' default program for text files.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms


Public Class ReportTextReport
    Private Const fileNameOut As String = "Spotlog.txt"

    Public Sub GenerateReport(dt As DataTable)
        Dim lines As New List(Of String)
        lines.Add("*******************************************************************************************************************")
        lines.Add("**    OlympicLog Spotter Log                                                ")
        lines.Add("**  :                                                            ")
        lines.Add(String.Format("**    Create date: {0}", DateTime.Now.ToString("d")))
        lines.Add("**    Comments:                                                            ")
        lines.Add("*******************************************************************************************************************")

        For i As Integer = 0 To (dt.Rows.Count - 1)
            ' A positive alignment pads on the left, so "ClipName" (8 characters) gets 22 leading
            ' spaces, and longer values aren't cut off, so they push later columns out of line.
            lines.Add(String.Format("{0, 30}", "ClipName") + String.Format("{0, 40}", "FileName") + String.Format("{0,40}", "StickerDiskname"))
            lines.Add(String.Format("{0, 30}", dt.Rows(i)("ClipName")) + String.Format("{0, 40}", dt.Rows(i)("FileName")) + String.Format("{0,40}", dt.Rows(i)("StickerDiskname")))
            lines.Add("Beschrijving")
            lines.Add(dt.Rows(i)("ExtendedDescription").ToString)

            lines.Add("*******************************************************************************************************************")
            lines.Add("")
        Next i

        Try
            ' write to text file
            Dim writer As New StreamWriter(fileNameOut)
            For j As Integer = 0 To lines.Count - 1
                writer.WriteLine(lines(j))
            Next j

            writer.Close()

            Try
                ' Start the child process
                Dim p As New ProcessStartInfo
                p.FileName = "WINWORD.EXE"
                p.Arguments = fileNameOut
                ' If this throws, for example when the executable can't be found, the inner Catch
                ' falls back to the file association.
                Process.Start(p)
            Catch ex As Exception
                ' submit file to default text file program
                System.Diagnostics.Process.Start(fileNameOut)
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
