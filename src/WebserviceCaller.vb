' Sends license registrations and usage reports through the ServiceQuaveTia proxy. Each is tagged
' with the machine name and entry-assembly version captured when the instance is built, and the
' usage report looks up the public IP address first.
Imports OlympicLog.Obrino


Imports System.IO
Imports System.Net
Public Class WebserviceCaller

    Private MachineCode As String = Environment.MachineName
    Private EmailAddress As String = System.String.Empty
    Private Version As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString()

    

    Public Function SendRegistration(ByVal emailaddress As String, ByVal licensecode As String) As Boolean
        Dim cfserService As New ServiceQuaveTia()
        ' There is no Try block here, so service or network failures propagate to the caller.
        Dim strReturn As Boolean = cfserService.RegisterFuze(emailaddress, licensecode, MachineCode, "OlympicLog")

        Return strReturn
    End Function

    Public Sub ReportOlympicLogUse()
        ' Any exception, including one from the IP lookup, is swallowed so that reporting never
        ' disturbs the caller.
        Try
            Dim cfserService As New ServiceQuaveTia()

            Dim ipaddress As String = GetPublicIP()

            cfserService.ReportOlympicLogUse(MachineCode, Version, MachineCode, ipaddress, EmailAddress)
        Catch ex As Exception
            'normally do nothing
        End Try
    End Sub

    Private Function GetPublicIP() As String
        Dim ipadress As String = ""
        
        Dim request As WebRequest = WebRequest.Create("http://checkip.dyndns.org/")
        Using response As WebResponse = request.GetResponse()
            Using stream As New StreamReader(response.GetResponseStream())
                ipadress = stream.ReadToEnd()
            End Using
        End Using

        ' The +9 skips the nine characters of "Address: ". If that text starts at index 60, first
        ' is 69, and with "</body>" at index 80 the substring is the 11 characters from index 69.
        Dim first As Integer = ipadress.IndexOf("Address: ") + 9
        Dim last As Integer = ipadress.LastIndexOf("</body>")
        ipadress = ipadress.Substring(first, last - first)

        Return ipadress
    End Function

End Class


Public Enum EditMode
    Edit
    Scroll
End Enum
Public Enum timeCodeFormat
    asTimeCode = 1
    inFrames = 2
End Enum
Public Enum StemTable
    Scene
    User
    RecordType
    Episode
    ShootingDay
    Location
End Enum
Public Enum MarkerColor
    MarkIn
    MarkOut
End Enum
