Imports System.IO
Imports System.Threading
Imports OlympicLog

''' <summary>The licence window, against the licence service stand-in; no key is made anywhere.</summary>
Public Class LicenceTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance owns one licence service at its default address, and Dispose closes it
    ''' again.
    ''' </summary>
    Private ReadOnly service As New LicenceServiceStandIn(LicenceServiceStandIn.DefaultAddress)
    Private window As FrmLicense

    Public Sub New()
        ' Serve runs on a background thread so the constructor can go on to build the window, and
        ' a background thread cannot keep the test process alive.
        Dim serving As New Thread(AddressOf service.Serve) With {.IsBackground = True}
        serving.Start()
        Ui.Run(Sub()
                   ' The check and send tests both work on this one FrmLicense, created and shown
                   ' before their bodies run.
                   window = New FrmLicense
                   window.Show()
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The service is closed before the windows, the reverse of the order in which the
        ' constructor opened them.
        service.Close()
        Ui.Run(Sub() Ui.CloseAll())
    End Sub

    <Fact>
    Public Sub RegisterOnTheInfoTabOpensTheLicenceWindow()
        Db.Reset()
        Ui.Run(Sub()
                   Dim main As New FormMainOlympicLog
                   main.Show()
                   ' The Register button sits on the Info tab, so that tab is selected before the
                   ' click.
                   Ui.Find(Of TabControl)(main, "TabControl").SelectedTab = Ui.Find(Of TabPage)(main, "TabPageInfo")
                   ' The handler requires that the window opened by the click is a FrmLicense,
                   ' then closes it so the test can go on.
                   Ui.Expect(Sub(dialog)
                                 Assert.IsType(Of FrmLicense)(dialog)
                                 dialog.Close()
                             End Sub)
                   Ui.Click(main, "btnRegister")
                   ' Exactly one dialog means the register click opens the licence window and
                   ' nothing else.
                   Assert.Equal(1, Ui.Dialogs.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckingRefusesAnEmptyCodeAndALicenceFileThatDoesNotMatch()
        ' A Guid in the file name keeps separate runs from reading each other's licence file.
        Dim licenceFile As String = Path.Combine(Path.GetTempPath(), "olympiclog-" & Guid.NewGuid().ToString("N") & ".license")
        ' Eight arbitrary bytes written as Base64 give readable file text that is no licence for
        ' the code typed below.
        File.WriteAllText(licenceFile, Convert.ToBase64String(New Byte() {1, 2, 3, 4, 5, 6, 7, 8}))
        Ui.Run(Sub()
                   Ui.Expect(Ui.Press("OK"))
                   ' With the code box empty, the check stops at its first message, before any
                   ' file is asked for.
                   Ui.Click(window, "btnCheck")
                   Assert.Equal({"No regcode provided!"}, Ui.Dialogs)

                   Ui.Find(Of TextBox)(window, "txtRegcode").Text = "ABCD-1234"
                   ' The two responses go in order: the file chooser takes the temporary file,
                   ' then OK closes the failure message.
                   Ui.Expect(Ui.ChooseFile(licenceFile), Ui.Press("OK"))
                   Ui.Click(window, "btnCheck")
                   Assert.Equal({"Select the licensefile", "Registration failed!"}, Ui.Dialogs)
                   ' A failed check clears the code box and writes no license.license beside the
                   ' program.
                   Assert.Equal("", Ui.Find(Of TextBox)(window, "txtRegcode").Text)
                   Assert.False(File.Exists(Path.Combine(Application.StartupPath, "license.license")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SendingARegistrationChecksItsFieldsAndShowsTheServicesRefusal()
        Ui.Run(Sub()
                   Ui.Expect(Ui.Press("OK"))
                   ' The send checks code, then email presence, then email form, and reports only
                   ' the first failure, so each step below fills in one more field.
                   Ui.Click(window, "ButtonSendCode")
                   Assert.Equal({"No regcode provided!"}, Ui.Dialogs)

                   Ui.Find(Of TextBox)(window, "TextBoxLicenseCode").Text = "ABCD-1234"
                   Ui.Expect(Ui.Press("OK"))
                   Ui.Click(window, "ButtonSendCode")
                   Assert.Equal({"No email provided!"}, Ui.Dialogs)

                   ' An address with an @ but the host "invalid" is refused; the example.com
                   ' address below passes the check.
                   Ui.Find(Of TextBox)(window, "TextBoxEmail").Text = "logger@invalid"
                   Ui.Expect(Ui.Press("OK"))
                   Ui.Click(window, "ButtonSendCode")
                   Assert.Equal({"Email address not valid!"}, Ui.Dialogs)

                   Ui.Find(Of TextBox)(window, "TextBoxEmail").Text = "logger@example.com"
                   Ui.Expect(Ui.Press("OK"))
                   Ui.Click(window, "ButtonSendCode")
                   ' With every field valid, the request reaches the service, and its refusal
                   ' shows as the same failure text.
                   Assert.Equal({"Registration failed!"}, Ui.Dialogs)

                   ' No browser can be opened here: the online registration leaves the window open.
                   Ui.Click(window, "btnSendMail")
                   Assert.True(window.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub UsageReportIsSkippedWhenThePublicAddressCannotBeHad()
        Dim caller As New WebserviceCaller
        ' Without the machine's public address no usage report is sent, so the service's usage log
        ' stays empty.
        caller.ReportOlympicLogUse()
        Assert.Empty(service.UsageLog)
    End Sub
End Class
