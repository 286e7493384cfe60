<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDescription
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDescription))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.rtbExtendedDescription = New Tarro.Windows.Forms.RichTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkMatchCase = New System.Windows.Forms.CheckBox
        Me.chkMatchWholeWord = New System.Windows.Forms.CheckBox
        Me.btnHighlight = New System.Windows.Forms.Button
        Me.cboFindWhat = New System.Windows.Forms.ComboBox
        Me.lblFindWhat = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 333)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(772, 30)
        Me.Panel1.TabIndex = 50
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.Location = New System.Drawing.Point(0, 0)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(772, 30)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "Close description"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'rtbExtendedDescription
        '
        Me.rtbExtendedDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtbExtendedDescription.HideSelection = False
        Me.rtbExtendedDescription.Location = New System.Drawing.Point(0, 46)
        Me.rtbExtendedDescription.Name = "rtbExtendedDescription"
        Me.rtbExtendedDescription.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.rtbExtendedDescription.Size = New System.Drawing.Size(772, 287)
        Me.rtbExtendedDescription.TabIndex = 56
        Me.rtbExtendedDescription.Text = "<enter Description of scene>"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.rtbExtendedDescription)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(772, 333)
        Me.Panel2.TabIndex = 51
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkMatchCase)
        Me.Panel3.Controls.Add(Me.chkMatchWholeWord)
        Me.Panel3.Controls.Add(Me.btnHighlight)
        Me.Panel3.Controls.Add(Me.cboFindWhat)
        Me.Panel3.Controls.Add(Me.lblFindWhat)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(772, 47)
        Me.Panel3.TabIndex = 57
        '
        'chkMatchCase
        '
        Me.chkMatchCase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMatchCase.Location = New System.Drawing.Point(488, 3)
        Me.chkMatchCase.Name = "chkMatchCase"
        Me.chkMatchCase.Size = New System.Drawing.Size(176, 18)
        Me.chkMatchCase.TabIndex = 60
        Me.chkMatchCase.Text = "Match case"
        Me.chkMatchCase.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'chkMatchWholeWord
        '
        Me.chkMatchWholeWord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMatchWholeWord.Location = New System.Drawing.Point(488, 22)
        Me.chkMatchWholeWord.Name = "chkMatchWholeWord"
        Me.chkMatchWholeWord.Size = New System.Drawing.Size(176, 18)
        Me.chkMatchWholeWord.TabIndex = 59
        Me.chkMatchWholeWord.Text = "Match whole word"
        Me.chkMatchWholeWord.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnHighlight
        '
        Me.btnHighlight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHighlight.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnHighlight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHighlight.Location = New System.Drawing.Point(384, 12)
        Me.btnHighlight.Name = "btnHighlight"
        Me.btnHighlight.Size = New System.Drawing.Size(82, 22)
        Me.btnHighlight.TabIndex = 56
        Me.btnHighlight.Text = "Highlight"
        '
        'cboFindWhat
        '
        Me.cboFindWhat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFindWhat.Location = New System.Drawing.Point(104, 12)
        Me.cboFindWhat.Name = "cboFindWhat"
        Me.cboFindWhat.Size = New System.Drawing.Size(275, 21)
        Me.cboFindWhat.TabIndex = 58
        '
        'lblFindWhat
        '
        Me.lblFindWhat.AutoSize = True
        Me.lblFindWhat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFindWhat.Location = New System.Drawing.Point(22, 15)
        Me.lblFindWhat.Name = "lblFindWhat"
        Me.lblFindWhat.Size = New System.Drawing.Size(56, 13)
        Me.lblFindWhat.TabIndex = 57
        Me.lblFindWhat.Text = "Find what:"
        '
        'FrmDescription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 363)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmDescription"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents rtbExtendedDescription As Tarro.Windows.Forms.RichTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatchWholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents btnHighlight As System.Windows.Forms.Button
    Friend WithEvents cboFindWhat As System.Windows.Forms.ComboBox
    Friend WithEvents lblFindWhat As System.Windows.Forms.Label
End Class
