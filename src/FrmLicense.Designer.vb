<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicense
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicense))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPageUnregistered = New System.Windows.Forms.TabPage()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.ButtonSendCode = New System.Windows.Forms.Button()
        Me.TextBoxLicenseCode = New System.Windows.Forms.TextBox()
        Me.lblLicenseCode = New System.Windows.Forms.Label()
        Me.groupBoxRegChoice = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRegcode = New System.Windows.Forms.TextBox()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.rbRegisterWithOrganisation = New System.Windows.Forms.RadioButton()
        Me.btnSendMail = New System.Windows.Forms.Button()
        Me.textBox2 = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TabPageRegistered = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl.SuspendLayout()
        Me.TabPageUnregistered.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.groupBoxRegChoice.SuspendLayout()
        Me.TabPageRegistered.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPageUnregistered)
        Me.TabControl.Controls.Add(Me.TabPageRegistered)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(458, 535)
        Me.TabControl.TabIndex = 10
        '
        'TabPageUnregistered
        '
        Me.TabPageUnregistered.Controls.Add(Me.textBox1)
        Me.TabPageUnregistered.Controls.Add(Me.groupBox1)
        Me.TabPageUnregistered.Controls.Add(Me.btnClose)
        Me.TabPageUnregistered.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUnregistered.Name = "TabPageUnregistered"
        Me.TabPageUnregistered.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageUnregistered.Size = New System.Drawing.Size(450, 509)
        Me.TabPageUnregistered.TabIndex = 0
        Me.TabPageUnregistered.Text = "Unregistered"
        Me.TabPageUnregistered.UseVisualStyleBackColor = True
        '
        'textBox1
        '
        Me.textBox1.BackColor = System.Drawing.Color.White
        Me.textBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textBox1.Enabled = False
        Me.textBox1.Location = New System.Drawing.Point(20, 22)
        Me.textBox1.Multiline = True
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(418, 54)
        Me.textBox1.TabIndex = 10
        Me.textBox1.Text = resources.GetString("textBox1.Text")
        Me.textBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.GroupBox3)
        Me.groupBox1.Controls.Add(Me.groupBoxRegChoice)
        Me.groupBox1.Controls.Add(Me.btnSendMail)
        Me.groupBox1.Controls.Add(Me.textBox2)
        Me.groupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.groupBox1.Location = New System.Drawing.Point(20, 82)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(418, 390)
        Me.groupBox1.TabIndex = 11
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Registration info"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxEmail)
        Me.GroupBox3.Controls.Add(Me.lblEmail)
        Me.GroupBox3.Controls.Add(Me.ButtonSendCode)
        Me.GroupBox3.Controls.Add(Me.TextBoxLicenseCode)
        Me.GroupBox3.Controls.Add(Me.lblLicenseCode)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 98)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(384, 143)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Request license file"
        '
        'TextBoxEmail
        '
        Me.TextBoxEmail.Location = New System.Drawing.Point(15, 88)
        Me.TextBoxEmail.Name = "TextBoxEmail"
        Me.TextBoxEmail.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxEmail.TabIndex = 4
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(13, 65)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(72, 13)
        Me.lblEmail.TabIndex = 3
        Me.lblEmail.Text = "Email address"
        '
        'ButtonSendCode
        '
        Me.ButtonSendCode.Location = New System.Drawing.Point(15, 114)
        Me.ButtonSendCode.Name = "ButtonSendCode"
        Me.ButtonSendCode.Size = New System.Drawing.Size(362, 23)
        Me.ButtonSendCode.TabIndex = 2
        Me.ButtonSendCode.Text = "Send and request license file"
        Me.ButtonSendCode.UseVisualStyleBackColor = True
        '
        'TextBoxLicenseCode
        '
        Me.TextBoxLicenseCode.Location = New System.Drawing.Point(16, 42)
        Me.TextBoxLicenseCode.Name = "TextBoxLicenseCode"
        Me.TextBoxLicenseCode.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxLicenseCode.TabIndex = 1
        '
        'lblLicenseCode
        '
        Me.lblLicenseCode.AutoSize = True
        Me.lblLicenseCode.Location = New System.Drawing.Point(13, 26)
        Me.lblLicenseCode.Name = "lblLicenseCode"
        Me.lblLicenseCode.Size = New System.Drawing.Size(87, 13)
        Me.lblLicenseCode.TabIndex = 0
        Me.lblLicenseCode.Text = "Registrationcode"
        '
        'groupBoxRegChoice
        '
        Me.groupBoxRegChoice.Controls.Add(Me.Label1)
        Me.groupBoxRegChoice.Controls.Add(Me.txtRegcode)
        Me.groupBoxRegChoice.Controls.Add(Me.btnCheck)
        Me.groupBoxRegChoice.Controls.Add(Me.rbRegisterWithOrganisation)
        Me.groupBoxRegChoice.Location = New System.Drawing.Point(17, 256)
        Me.groupBoxRegChoice.Name = "groupBoxRegChoice"
        Me.groupBoxRegChoice.Size = New System.Drawing.Size(385, 128)
        Me.groupBoxRegChoice.TabIndex = 10
        Me.groupBoxRegChoice.TabStop = False
        Me.groupBoxRegChoice.Text = "Finish registration on this computer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(70, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Registration code"
        '
        'txtRegcode
        '
        Me.txtRegcode.Location = New System.Drawing.Point(62, 64)
        Me.txtRegcode.Name = "txtRegcode"
        Me.txtRegcode.Size = New System.Drawing.Size(278, 20)
        Me.txtRegcode.TabIndex = 11
        '
        'btnCheck
        '
        Me.btnCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCheck.Location = New System.Drawing.Point(62, 90)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(278, 23)
        Me.btnCheck.TabIndex = 10
        Me.btnCheck.Text = "Add registration (you will be prompted for the licensefile)"
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'rbRegisterWithOrganisation
        '
        Me.rbRegisterWithOrganisation.AutoSize = True
        Me.rbRegisterWithOrganisation.Checked = True
        Me.rbRegisterWithOrganisation.Location = New System.Drawing.Point(16, 28)
        Me.rbRegisterWithOrganisation.Name = "rbRegisterWithOrganisation"
        Me.rbRegisterWithOrganisation.Size = New System.Drawing.Size(146, 17)
        Me.rbRegisterWithOrganisation.TabIndex = 9
        Me.rbRegisterWithOrganisation.TabStop = True
        Me.rbRegisterWithOrganisation.Text = "Register with organisation"
        Me.rbRegisterWithOrganisation.UseVisualStyleBackColor = True
        '
        'btnSendMail
        '
        Me.btnSendMail.Location = New System.Drawing.Point(18, 58)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(384, 23)
        Me.btnSendMail.TabIndex = 2
        Me.btnSendMail.Text = "Get registration online"
        Me.btnSendMail.UseVisualStyleBackColor = True
        '
        'textBox2
        '
        Me.textBox2.BackColor = System.Drawing.Color.White
        Me.textBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textBox2.Enabled = False
        Me.textBox2.Location = New System.Drawing.Point(17, 19)
        Me.textBox2.Multiline = True
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(385, 44)
        Me.textBox2.TabIndex = 2
        Me.textBox2.Text = resources.GetString("textBox2.Text")
        Me.textBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(363, 478)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'TabPageRegistered
        '
        Me.TabPageRegistered.Controls.Add(Me.GroupBox2)
        Me.TabPageRegistered.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRegistered.Name = "TabPageRegistered"
        Me.TabPageRegistered.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRegistered.Size = New System.Drawing.Size(450, 509)
        Me.TabPageRegistered.TabIndex = 1
        Me.TabPageRegistered.Text = "Registered"
        Me.TabPageRegistered.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(418, 310)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Registration info"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(17, 19)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(385, 110)
        Me.TextBox5.TabIndex = 2
        Me.TextBox5.Text = "This application is REGISTERED" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "license"
        Me.OpenFileDialog.FileName = "license.license"
        Me.OpenFileDialog.Filter = "license files|*.license"
        Me.OpenFileDialog.Title = "Select the licensefile"
        '
        'FrmLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 535)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License information"
        Me.TabControl.ResumeLayout(False)
        Me.TabPageUnregistered.ResumeLayout(False)
        Me.TabPageUnregistered.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.groupBoxRegChoice.ResumeLayout(False)
        Me.groupBoxRegChoice.PerformLayout()
        Me.TabPageRegistered.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPageUnregistered As System.Windows.Forms.TabPage
    Friend WithEvents TabPageRegistered As System.Windows.Forms.TabPage
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents groupBoxRegChoice As System.Windows.Forms.GroupBox
    Private WithEvents rbRegisterWithOrganisation As System.Windows.Forms.RadioButton
    Private WithEvents btnSendMail As System.Windows.Forms.Button
    Private WithEvents textBox2 As System.Windows.Forms.TextBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRegcode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents ButtonSendCode As System.Windows.Forms.Button
    Friend WithEvents TextBoxLicenseCode As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseCode As System.Windows.Forms.Label
End Class
