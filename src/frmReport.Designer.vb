<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReport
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReport))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.btnExportToText = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cbxShowDescription = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.cbxExportType = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cbxDiskType = New System.Windows.Forms.ComboBox()
        Me.CheckBoxDiskType = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cbxDiskName = New System.Windows.Forms.ComboBox()
        Me.CheckBoxDiskName = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnSearchFree = New System.Windows.Forms.Button()
        Me.TextboxSearch = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbxClipName = New System.Windows.Forms.ComboBox()
        Me.checkboxClipName = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MTextBoxUntilTimeCode = New System.Windows.Forms.MaskedTextBox()
        Me.MTextBoxFromTimeCode = New System.Windows.Forms.MaskedTextBox()
        Me.cbxSelectOnTimeCode = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxDay = New System.Windows.Forms.ComboBox()
        Me.cbxDay = New System.Windows.Forms.CheckBox()
        Me.ComboBoxEpisode = New System.Windows.Forms.ComboBox()
        Me.cbxEpisode = New System.Windows.Forms.CheckBox()
        Me.ComboBoxRecordType = New System.Windows.Forms.ComboBox()
        Me.cbxRecordType = New System.Windows.Forms.CheckBox()
        Me.ComboBoxScene = New System.Windows.Forms.ComboBox()
        Me.cbxScene = New System.Windows.Forms.CheckBox()
        Me.ComboBoxLocation = New System.Windows.Forms.ComboBox()
        Me.cbxLocation = New System.Windows.Forms.CheckBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.DataGrid = New System.Windows.Forms.DataGrid()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnPlay)
        Me.Panel1.Controls.Add(Me.btnExportToText)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.cbxShowDescription)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.cbxExportType)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 596)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1246, 57)
        Me.Panel1.TabIndex = 1
        '
        'btnPlay
        '
        Me.btnPlay.BackColor = System.Drawing.Color.White
        Me.btnPlay.Image = My.Resources.Resources.Play
        Me.btnPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlay.Location = New System.Drawing.Point(426, 5)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(144, 40)
        Me.btnPlay.TabIndex = 6
        Me.btnPlay.Text = "Play selection"
        Me.btnPlay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.btnPlay, "Try out the selected logged videos by sending them to VLC player")
        Me.btnPlay.UseVisualStyleBackColor = False
        '
        'btnExportToText
        '
        Me.btnExportToText.BackColor = System.Drawing.Color.White
        Me.btnExportToText.Image = My.Resources.Resources.Microsoft_Word_icon
        Me.btnExportToText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportToText.Location = New System.Drawing.Point(726, 5)
        Me.btnExportToText.Name = "btnExportToText"
        Me.btnExportToText.Size = New System.Drawing.Size(144, 40)
        Me.btnExportToText.TabIndex = 5
        Me.btnExportToText.Text = "Create TXT report"
        Me.btnExportToText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.btnExportToText, "Create a Word report from the selected log records")
        Me.btnExportToText.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.White
        Me.btnPrint.Image = My.Resources.Resources.PDF
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(576, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(144, 40)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Create PDF report"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.btnPrint, "Create a pdf report of the selected logging records")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'cbxShowDescription
        '
        Me.cbxShowDescription.AutoSize = True
        Me.cbxShowDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxShowDescription.ForeColor = System.Drawing.SystemColors.Window
        Me.cbxShowDescription.Location = New System.Drawing.Point(12, 19)
        Me.cbxShowDescription.Name = "cbxShowDescription"
        Me.cbxShowDescription.Size = New System.Drawing.Size(326, 17)
        Me.cbxShowDescription.TabIndex = 3
        Me.cbxShowDescription.Text = "Show description of spotrecord when clicking on row"
        Me.cbxShowDescription.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(894, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Export to file.."
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.BackColor = System.Drawing.Color.White
        Me.btnExport.Image = My.Resources.Resources.export_icon
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(1114, 6)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(111, 40)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "Export..."
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.btnExport, "Export the selected logging records to the designated file format")
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'cbxExportType
        '
        Me.cbxExportType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxExportType.BackColor = System.Drawing.Color.LightGray
        Me.cbxExportType.FormattingEnabled = True
        Me.cbxExportType.Items.AddRange(New Object() {"<select format>", "Windows Movie Maker (*.WSWMM)", "Avid ALE (*.ALE)", "Excel (*.XLS)", "Comma separated (*.CSV)"})
        Me.cbxExportType.Location = New System.Drawing.Point(897, 21)
        Me.cbxExportType.Name = "cbxExportType"
        Me.cbxExportType.Size = New System.Drawing.Size(211, 21)
        Me.cbxExportType.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.cbxExportType, "Select an export file format" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Windows movie maker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AVID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Word" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CSV")
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox7)
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.btnRefresh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1246, 183)
        Me.Panel2.TabIndex = 3
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cbxDiskType)
        Me.GroupBox7.Controls.Add(Me.CheckBoxDiskType)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Location = New System.Drawing.Point(611, 73)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(290, 49)
        Me.GroupBox7.TabIndex = 22
        Me.GroupBox7.TabStop = False
        '
        'cbxDiskType
        '
        Me.cbxDiskType.BackColor = System.Drawing.Color.LightGray
        Me.cbxDiskType.FormattingEnabled = True
        Me.cbxDiskType.Location = New System.Drawing.Point(102, 16)
        Me.cbxDiskType.Name = "cbxDiskType"
        Me.cbxDiskType.Size = New System.Drawing.Size(182, 21)
        Me.cbxDiskType.TabIndex = 18
        '
        'CheckBoxDiskType
        '
        Me.CheckBoxDiskType.AutoSize = True
        Me.CheckBoxDiskType.Location = New System.Drawing.Point(9, 18)
        Me.CheckBoxDiskType.Name = "CheckBoxDiskType"
        Me.CheckBoxDiskType.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxDiskType.TabIndex = 17
        Me.CheckBoxDiskType.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Location = New System.Drawing.Point(30, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Disk type"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cbxDiskName)
        Me.GroupBox6.Controls.Add(Me.CheckBoxDiskName)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Location = New System.Drawing.Point(611, 122)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(290, 52)
        Me.GroupBox6.TabIndex = 20
        Me.GroupBox6.TabStop = False
        '
        'cbxDiskName
        '
        Me.cbxDiskName.BackColor = System.Drawing.Color.LightGray
        Me.cbxDiskName.FormattingEnabled = True
        Me.cbxDiskName.Location = New System.Drawing.Point(102, 16)
        Me.cbxDiskName.Name = "cbxDiskName"
        Me.cbxDiskName.Size = New System.Drawing.Size(182, 21)
        Me.cbxDiskName.TabIndex = 18
        '
        'CheckBoxDiskName
        '
        Me.CheckBoxDiskName.AutoSize = True
        Me.CheckBoxDiskName.Location = New System.Drawing.Point(9, 18)
        Me.CheckBoxDiskName.Name = "CheckBoxDiskName"
        Me.CheckBoxDiskName.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxDiskName.TabIndex = 17
        Me.CheckBoxDiskName.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(30, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Disk name"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Controls.Add(Me.btnSearchFree)
        Me.GroupBox5.Controls.Add(Me.TextboxSearch)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Window
        Me.GroupBox5.Location = New System.Drawing.Point(907, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(318, 98)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Find in descriptions"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.DarkGray
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Location = New System.Drawing.Point(7, 21)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(259, 39)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "(free text search in description field)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(separate with comma to add multiple" & _
    " parameters)"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSearchFree
        '
        Me.btnSearchFree.BackColor = System.Drawing.Color.White
        Me.btnSearchFree.Image = My.Resources.Resources.Windows_Magnifier_icon
        Me.btnSearchFree.Location = New System.Drawing.Point(272, 58)
        Me.btnSearchFree.Name = "btnSearchFree"
        Me.btnSearchFree.Size = New System.Drawing.Size(40, 39)
        Me.btnSearchFree.TabIndex = 2
        Me.btnSearchFree.UseVisualStyleBackColor = False
        '
        'TextboxSearch
        '
        Me.TextboxSearch.BackColor = System.Drawing.Color.LightGray
        Me.TextboxSearch.Location = New System.Drawing.Point(7, 68)
        Me.TextboxSearch.Name = "TextboxSearch"
        Me.TextboxSearch.Size = New System.Drawing.Size(259, 20)
        Me.TextboxSearch.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckedListBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Window
        Me.GroupBox4.Location = New System.Drawing.Point(429, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(176, 159)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Candidates"
        '
        'CheckedListBox
        '
        Me.CheckedListBox.BackColor = System.Drawing.Color.DarkGray
        Me.CheckedListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox.ForeColor = System.Drawing.SystemColors.Window
        Me.CheckedListBox.FormattingEnabled = True
        Me.CheckedListBox.Location = New System.Drawing.Point(6, 22)
        Me.CheckedListBox.Name = "CheckedListBox"
        Me.CheckedListBox.Size = New System.Drawing.Size(159, 124)
        Me.CheckedListBox.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbxClipName)
        Me.GroupBox3.Controls.Add(Me.checkboxClipName)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(611, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(290, 52)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        '
        'cbxClipName
        '
        Me.cbxClipName.BackColor = System.Drawing.Color.LightGray
        Me.cbxClipName.FormattingEnabled = True
        Me.cbxClipName.Location = New System.Drawing.Point(102, 16)
        Me.cbxClipName.Name = "cbxClipName"
        Me.cbxClipName.Size = New System.Drawing.Size(182, 21)
        Me.cbxClipName.TabIndex = 18
        '
        'checkboxClipName
        '
        Me.checkboxClipName.AutoSize = True
        Me.checkboxClipName.Location = New System.Drawing.Point(9, 18)
        Me.checkboxClipName.Name = "checkboxClipName"
        Me.checkboxClipName.Size = New System.Drawing.Size(15, 14)
        Me.checkboxClipName.TabIndex = 17
        Me.checkboxClipName.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(30, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Clip name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.MTextBoxUntilTimeCode)
        Me.GroupBox2.Controls.Add(Me.MTextBoxFromTimeCode)
        Me.GroupBox2.Controls.Add(Me.cbxSelectOnTimeCode)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 159)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'MTextBoxUntilTimeCode
        '
        Me.MTextBoxUntilTimeCode.BackColor = System.Drawing.Color.LightGray
        Me.MTextBoxUntilTimeCode.Location = New System.Drawing.Point(21, 104)
        Me.MTextBoxUntilTimeCode.Mask = "00:00:00:00"
        Me.MTextBoxUntilTimeCode.Name = "MTextBoxUntilTimeCode"
        Me.MTextBoxUntilTimeCode.Size = New System.Drawing.Size(100, 20)
        Me.MTextBoxUntilTimeCode.TabIndex = 18
        Me.MTextBoxUntilTimeCode.Text = "00000000"
        '
        'MTextBoxFromTimeCode
        '
        Me.MTextBoxFromTimeCode.BackColor = System.Drawing.Color.LightGray
        Me.MTextBoxFromTimeCode.Location = New System.Drawing.Point(21, 57)
        Me.MTextBoxFromTimeCode.Mask = "00:00:00:00"
        Me.MTextBoxFromTimeCode.Name = "MTextBoxFromTimeCode"
        Me.MTextBoxFromTimeCode.Size = New System.Drawing.Size(100, 20)
        Me.MTextBoxFromTimeCode.TabIndex = 17
        Me.MTextBoxFromTimeCode.Text = "00000000"
        '
        'cbxSelectOnTimeCode
        '
        Me.cbxSelectOnTimeCode.AutoSize = True
        Me.cbxSelectOnTimeCode.Location = New System.Drawing.Point(6, 22)
        Me.cbxSelectOnTimeCode.Name = "cbxSelectOnTimeCode"
        Me.cbxSelectOnTimeCode.Size = New System.Drawing.Size(15, 14)
        Me.cbxSelectOnTimeCode.TabIndex = 16
        Me.cbxSelectOnTimeCode.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Location = New System.Drawing.Point(18, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Until Time Start"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Location = New System.Drawing.Point(18, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "From Time Start "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxDay)
        Me.GroupBox1.Controls.Add(Me.cbxDay)
        Me.GroupBox1.Controls.Add(Me.ComboBoxEpisode)
        Me.GroupBox1.Controls.Add(Me.cbxEpisode)
        Me.GroupBox1.Controls.Add(Me.ComboBoxRecordType)
        Me.GroupBox1.Controls.Add(Me.cbxRecordType)
        Me.GroupBox1.Controls.Add(Me.ComboBoxScene)
        Me.GroupBox1.Controls.Add(Me.cbxScene)
        Me.GroupBox1.Controls.Add(Me.ComboBoxLocation)
        Me.GroupBox1.Controls.Add(Me.cbxLocation)
        Me.GroupBox1.Location = New System.Drawing.Point(158, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 159)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'ComboBoxDay
        '
        Me.ComboBoxDay.BackColor = System.Drawing.Color.LightGray
        Me.ComboBoxDay.FormattingEnabled = True
        Me.ComboBoxDay.Location = New System.Drawing.Point(112, 128)
        Me.ComboBoxDay.Name = "ComboBoxDay"
        Me.ComboBoxDay.Size = New System.Drawing.Size(143, 21)
        Me.ComboBoxDay.TabIndex = 24
        '
        'cbxDay
        '
        Me.cbxDay.AutoSize = True
        Me.cbxDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDay.ForeColor = System.Drawing.SystemColors.Window
        Me.cbxDay.Location = New System.Drawing.Point(22, 130)
        Me.cbxDay.Name = "cbxDay"
        Me.cbxDay.Size = New System.Drawing.Size(48, 17)
        Me.cbxDay.TabIndex = 23
        Me.cbxDay.Text = "Day"
        Me.cbxDay.UseVisualStyleBackColor = True
        '
        'ComboBoxEpisode
        '
        Me.ComboBoxEpisode.BackColor = System.Drawing.Color.LightGray
        Me.ComboBoxEpisode.FormattingEnabled = True
        Me.ComboBoxEpisode.Location = New System.Drawing.Point(112, 101)
        Me.ComboBoxEpisode.Name = "ComboBoxEpisode"
        Me.ComboBoxEpisode.Size = New System.Drawing.Size(143, 21)
        Me.ComboBoxEpisode.TabIndex = 22
        '
        'cbxEpisode
        '
        Me.cbxEpisode.AutoSize = True
        Me.cbxEpisode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxEpisode.ForeColor = System.Drawing.SystemColors.Window
        Me.cbxEpisode.Location = New System.Drawing.Point(22, 103)
        Me.cbxEpisode.Name = "cbxEpisode"
        Me.cbxEpisode.Size = New System.Drawing.Size(71, 17)
        Me.cbxEpisode.TabIndex = 21
        Me.cbxEpisode.Text = "Episode"
        Me.cbxEpisode.UseVisualStyleBackColor = True
        '
        'ComboBoxRecordType
        '
        Me.ComboBoxRecordType.BackColor = System.Drawing.Color.LightGray
        Me.ComboBoxRecordType.FormattingEnabled = True
        Me.ComboBoxRecordType.Location = New System.Drawing.Point(112, 73)
        Me.ComboBoxRecordType.Name = "ComboBoxRecordType"
        Me.ComboBoxRecordType.Size = New System.Drawing.Size(143, 21)
        Me.ComboBoxRecordType.TabIndex = 20
        '
        'cbxRecordType
        '
        Me.cbxRecordType.AutoSize = True
        Me.cbxRecordType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxRecordType.ForeColor = System.Drawing.SystemColors.Window
        Me.cbxRecordType.Location = New System.Drawing.Point(22, 75)
        Me.cbxRecordType.Name = "cbxRecordType"
        Me.cbxRecordType.Size = New System.Drawing.Size(95, 17)
        Me.cbxRecordType.TabIndex = 19
        Me.cbxRecordType.Text = "Record type"
        Me.cbxRecordType.UseVisualStyleBackColor = True
        '
        'ComboBoxScene
        '
        Me.ComboBoxScene.BackColor = System.Drawing.Color.LightGray
        Me.ComboBoxScene.FormattingEnabled = True
        Me.ComboBoxScene.Location = New System.Drawing.Point(112, 46)
        Me.ComboBoxScene.Name = "ComboBoxScene"
        Me.ComboBoxScene.Size = New System.Drawing.Size(143, 21)
        Me.ComboBoxScene.TabIndex = 18
        '
        'cbxScene
        '
        Me.cbxScene.AutoSize = True
        Me.cbxScene.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxScene.ForeColor = System.Drawing.SystemColors.Window
        Me.cbxScene.Location = New System.Drawing.Point(22, 48)
        Me.cbxScene.Name = "cbxScene"
        Me.cbxScene.Size = New System.Drawing.Size(62, 17)
        Me.cbxScene.TabIndex = 17
        Me.cbxScene.Text = "Scene"
        Me.cbxScene.UseVisualStyleBackColor = True
        '
        'ComboBoxLocation
        '
        Me.ComboBoxLocation.BackColor = System.Drawing.Color.LightGray
        Me.ComboBoxLocation.FormattingEnabled = True
        Me.ComboBoxLocation.Location = New System.Drawing.Point(112, 19)
        Me.ComboBoxLocation.Name = "ComboBoxLocation"
        Me.ComboBoxLocation.Size = New System.Drawing.Size(143, 21)
        Me.ComboBoxLocation.TabIndex = 16
        '
        'cbxLocation
        '
        Me.cbxLocation.AutoSize = True
        Me.cbxLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLocation.ForeColor = System.Drawing.SystemColors.Window
        Me.cbxLocation.Location = New System.Drawing.Point(22, 21)
        Me.cbxLocation.Name = "cbxLocation"
        Me.cbxLocation.Size = New System.Drawing.Size(75, 17)
        Me.cbxLocation.TabIndex = 15
        Me.cbxLocation.Text = "Location"
        Me.cbxLocation.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.DimGray
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.Window
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_icon
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(1115, 134)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(110, 40)
        Me.btnRefresh.TabIndex = 0
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "xls"
        Me.SaveFileDialog.Filter = "Excel files|*.xls|Comma separated|*.csv"
        '
        'DataGrid
        '
        Me.DataGrid.AlternatingBackColor = System.Drawing.Color.Gainsboro
        Me.DataGrid.BackColor = System.Drawing.Color.Silver
        Me.DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataGrid.CaptionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid.CaptionForeColor = System.Drawing.Color.White
        Me.DataGrid.DataMember = ""
        Me.DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid.FlatMode = True
        Me.DataGrid.ForeColor = System.Drawing.Color.Black
        Me.DataGrid.GridLineColor = System.Drawing.Color.White
        Me.DataGrid.HeaderBackColor = System.Drawing.Color.DarkGray
        Me.DataGrid.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid.Location = New System.Drawing.Point(0, 183)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ParentRowsBackColor = System.Drawing.Color.Black
        Me.DataGrid.ParentRowsForeColor = System.Drawing.Color.White
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.SelectionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid.Size = New System.Drawing.Size(1246, 413)
        Me.DataGrid.TabIndex = 4
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 50000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'FrmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(1246, 653)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OlympicLog Reports"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents cbxExportType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxRecordType As System.Windows.Forms.ComboBox
    Friend WithEvents cbxRecordType As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxScene As System.Windows.Forms.ComboBox
    Friend WithEvents cbxScene As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cbxLocation As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxClipName As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSelectOnTimeCode As System.Windows.Forms.CheckBox
    Friend WithEvents DataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearchFree As System.Windows.Forms.Button
    Friend WithEvents TextboxSearch As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxDay As System.Windows.Forms.ComboBox
    Friend WithEvents cbxDay As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxEpisode As System.Windows.Forms.ComboBox
    Friend WithEvents cbxEpisode As System.Windows.Forms.CheckBox
    Friend WithEvents cbxClipName As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxDiskName As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxDiskName As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MTextBoxUntilTimeCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MTextBoxFromTimeCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cbxShowDescription As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxDiskType As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxDiskType As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnExportToText As System.Windows.Forms.Button
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
