<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNameDiskLabel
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
        Me.lblDiskID = New System.Windows.Forms.Label()
        Me.lblDiskIDValue = New System.Windows.Forms.Label()
        Me.lblDiskType = New System.Windows.Forms.Label()
        Me.lblDiskTypeValue = New System.Windows.Forms.Label()
        Me.lblDiskName = New System.Windows.Forms.Label()
        Me.txtDiskName = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDiskID
        '
        Me.lblDiskID.AutoSize = True
        Me.lblDiskID.Location = New System.Drawing.Point(20, 20)
        Me.lblDiskID.Name = "lblDiskID"
        Me.lblDiskID.Size = New System.Drawing.Size(45, 13)
        Me.lblDiskID.TabIndex = 0
        Me.lblDiskID.Text = "Disk ID:"
        '
        'lblDiskIDValue
        '
        Me.lblDiskIDValue.AutoSize = True
        Me.lblDiskIDValue.Location = New System.Drawing.Point(110, 20)
        Me.lblDiskIDValue.Name = "lblDiskIDValue"
        Me.lblDiskIDValue.Size = New System.Drawing.Size(16, 13)
        Me.lblDiskIDValue.TabIndex = 1
        Me.lblDiskIDValue.Text = "..."
        '
        'lblDiskType
        '
        Me.lblDiskType.AutoSize = True
        Me.lblDiskType.Location = New System.Drawing.Point(20, 45)
        Me.lblDiskType.Name = "lblDiskType"
        Me.lblDiskType.Size = New System.Drawing.Size(57, 13)
        Me.lblDiskType.TabIndex = 2
        Me.lblDiskType.Text = "Disk type:"
        '
        'lblDiskTypeValue
        '
        Me.lblDiskTypeValue.AutoSize = True
        Me.lblDiskTypeValue.Location = New System.Drawing.Point(110, 45)
        Me.lblDiskTypeValue.Name = "lblDiskTypeValue"
        Me.lblDiskTypeValue.Size = New System.Drawing.Size(16, 13)
        Me.lblDiskTypeValue.TabIndex = 3
        Me.lblDiskTypeValue.Text = "..."
        '
        'lblDiskName
        '
        Me.lblDiskName.AutoSize = True
        Me.lblDiskName.Location = New System.Drawing.Point(20, 75)
        Me.lblDiskName.Name = "lblDiskName"
        Me.lblDiskName.Size = New System.Drawing.Size(62, 13)
        Me.lblDiskName.TabIndex = 4
        Me.lblDiskName.Text = "Disk name:"
        '
        'txtDiskName
        '
        Me.txtDiskName.Location = New System.Drawing.Point(110, 72)
        Me.txtDiskName.Name = "txtDiskName"
        Me.txtDiskName.Size = New System.Drawing.Size(220, 20)
        Me.txtDiskName.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(174, 110)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 27)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(255, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 27)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FrmNameDiskLabel
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(350, 152)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDiskName)
        Me.Controls.Add(Me.lblDiskName)
        Me.Controls.Add(Me.lblDiskTypeValue)
        Me.Controls.Add(Me.lblDiskType)
        Me.Controls.Add(Me.lblDiskIDValue)
        Me.Controls.Add(Me.lblDiskID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNameDiskLabel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Name this disk"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDiskID As System.Windows.Forms.Label
    Friend WithEvents lblDiskIDValue As System.Windows.Forms.Label
    Friend WithEvents lblDiskType As System.Windows.Forms.Label
    Friend WithEvents lblDiskTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblDiskName As System.Windows.Forms.Label
    Friend WithEvents txtDiskName As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
