Imports System.IO

Public Class StartTests
    <Fact>
    Public Sub ProgramStartOpensTheMainWindowOnTheDatabase()
        Db.Reset()
        ' The program is expected to sit beside the assembly that holds MXFSingleton. It is
        ' started under mono, with the path quoted so that spaces survive.
        Dim program As String = Path.Combine(Path.GetDirectoryName(GetType(OlympicLog.MXFSingleton).Assembly.Location), "OlympicLog.exe")
        Dim start As New ProcessStartInfo("mono", """" & program & """") With {.UseShellExecute = False, .RedirectStandardError = True}
        Using process As Process = Process.Start(start)
            Try
                ' xwininfo prints each window name in double quotes, so searching for the quoted
                ' title matches a whole name. The check is retried for up to 30 seconds.
                Dim shown As Boolean = Ui.WaitFor(Function() WindowTitles().Contains("""OlympicLog"""), 30)
                Assert.True(shown, "no OlympicLog window")
                ' The program must still be running after its window appears.
                Assert.False(process.HasExited)
            Finally
                ' Killing the program keeps it from outliving the test.
                If Not process.HasExited Then process.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RegistrySettingsGiveTheDefaultOnAFirstRunThenTheStoredValue()
        ' Passing False means a missing key raises no error, so the first run sees the default.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\OlympicLog", False)
        Assert.Equal("none", OlympicLog.RegistryAccess.GetStringRegistryValue("Paths", "Card", "none"))
        ' The nested Paths key is created before the value is set.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\OlympicLog\OlympicLog\Paths").Close()
        OlympicLog.RegistryAccess.SetStringRegistryValue("Paths", "Card", "/media/card")
        Assert.Equal("/media/card", OlympicLog.RegistryAccess.GetStringRegistryValue("Paths", "Card", "none"))
    End Sub

    Private Shared Function WindowTitles() As String
        Dim list As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using process As Process = Process.Start(list)
            ' All output is read before WaitForExit, so a full pipe cannot block xwininfo.
            Dim text As String = process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return text
        End Using
    End Function
End Class
