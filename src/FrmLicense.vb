''' <summary>
''' Registers this installation in one of two ways, shown on separate tab pages. A user without a
''' license sends a license code and email address to a web service, which answers whether the
''' request was accepted. A user with a license file picks it, and Crypt checks it against the
''' registration code and this computer's name. On success the file is copied into the startup
''' folder as license.license and the code is saved through the shared singleton. On each load, that
''' file's presence decides which tab page is kept.
''' </summary>
Public Class FrmLicense
    ''' <summary>
    ''' btnCheck sets Key on this shared instance, then calls SetIniValues and ReloadIniValues.
    ''' </summary>
    Dim essSingleton As MXFSingleton = MXFSingleton.Instance

#Region " Form Events "

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub btnSendMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
        Try
            ' The empty Catch means a failed browser launch shows no message.
            Process.Start("https://secure.avangate.com/order/checkout.php?PRODS=YOUR_PRODUCT_ID&QTY=1&CART=1")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        ' Trim makes a code of only spaces count as empty, so no file dialog opens.
        If Me.txtRegcode.Text.Trim.Length = 0 Then
            MessageBox.Show("Please enter a registration code first", "No regcode provided!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        OpenFileDialog.CheckFileExists = True
        OpenFileDialog.Multiselect = False
        OpenFileDialog.FileName = String.Empty
        ' Cancelling the dialog leaves the form unchanged.
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim sMachineName As String = Environment.MachineName
                If Crypt.RegistrationOK(OpenFileDialog.FileName, Me.txtRegcode.Text.Trim, sMachineName) Then
                    ' This overload of File.Copy does not overwrite, so an existing
                    ' license.license throws and control goes to the Catch below.
                    IO.File.Copy(OpenFileDialog.FileName, IO.Path.Combine(Application.StartupPath, "license.license"))
                    ' Key must be set before SetIniValues so that the code is written out.
                    essSingleton.Key = Me.txtRegcode.Text.Trim
                    essSingleton.SetIniValues()

                    essSingleton.ReloadIniValues()
                    MessageBox.Show("Registration succeeded!!" & Environment.NewLine & _
                                    "Please restart dotNET Fuze. ", "Registration successfull!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                Else
                    MessageBox.Show("Registration failed: " & _
                  "regcode and license file do not match!!!", "Registration failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' After a mismatch both inputs are cleared, so the user starts again.
                    Me.txtRegcode.Text = String.Empty
                    OpenFileDialog.FileName = String.Empty
                End If
            Catch ex As Exception
                MessageBox.Show("Registration failed!!! Please try this again.", "Registration failed!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' After any exception the license file is deleted, so the next load shows the
                ' unregistered page.
                If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "license.license")) Then
                    IO.File.Delete(IO.Path.Combine(Application.StartupPath, "license.license"))
                End If
            End Try
        End If
    End Sub

    Private Sub FrmLicense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pages are removed by index, so the designer must place the unregistered page at 0 and
        ' the registered page at 1.
        If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "license.license")) Then
            TabControl.SelectedTab = TabPageRegistered
            TabPageUnregistered.Visible = False
            TabControl.Controls.Remove(TabControl.TabPages(0))
        Else
            TabControl.SelectedTab = TabPageUnregistered
            TabPageRegistered.Visible = False
            TabControl.Controls.Remove(TabControl.TabPages(1))

        End If
    End Sub
#End Region

    Function IsValidEmail(ByVal Email As String) As Boolean
        Dim str As String = ("^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,4}|" + "[0-9]{1,3})(\]?)$")
        Dim re As New Text.RegularExpressions.Regex(str)
        If (re.IsMatch(Email)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ButtonSendCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSendCode.Click
        ' The checks run in order (code, email present, email format), and the first failure
        ' returns.
        If TextBoxLicenseCode.Text.Trim.Length = 0 Then
            MessageBox.Show("Please enter a registration code first", "No regcode provided!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If TextBoxEmail.Text.Trim.Length = 0 Then
            MessageBox.Show("Please enter an emailaddress first", "No email provided!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If IsValidEmail(TextBoxEmail.Text.Trim) = False Then
            MessageBox.Show("Please enter a valid email address!", "Email address not valid!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Try
            Cursor = Cursors.WaitCursor
            ' Waits a fixed 1.5 seconds under the wait cursor before calling the service.
            System.Threading.Thread.Sleep(1500)
            Dim _WebserviceCaller As New WebserviceCaller
            ' The email is sent lower-cased, and both values are sent without the Trim used in the
            ' checks.
            If _WebserviceCaller.SendRegistration(TextBoxEmail.Text.ToLower, TextBoxLicenseCode.Text) Then

                MessageBox.Show("Registration is successfully sent!" & Environment.NewLine & _
                                "You will be sent a license file to the emailaddress you provided." & Environment.NewLine & _
                                "Use this licensefile to complete the registraion process.", "Registration sent!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("The licensecode you provided is wrong or has already been used!" & Environment.NewLine & _
                                "If you think this is wrong, please contact support@licensing.example", "Registration failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception

        Finally
            ' The Finally block restores the cursor even when the empty Catch has absorbed an
            ' exception.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
