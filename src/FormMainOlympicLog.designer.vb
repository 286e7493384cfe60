Partial Class FormMainOlympicLog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipReload = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipDiskName = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ColumnHeaderMarkIn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderMarkOut = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderExtendedDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderClipName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tlpquicktimedock = New System.Windows.Forms.TableLayoutPanel()
        Me.pnldockquicktime = New System.Windows.Forms.Panel()
        Me.quickTimePlayer = New AxQTOControlLib.AxQTControl()
        Me.vlcControl = New Vlc.DotNet.Forms.VlcControl()
        Me.pnldocktrackbar = New System.Windows.Forms.Panel()
        Me.GroupBoxdocktrackbar = New System.Windows.Forms.GroupBox()
        Me.TrackBar = New System.Windows.Forms.TrackBar()
        Me.pnldockdescription = New System.Windows.Forms.Panel()
        Me.rtbExtendedDescription = New System.Windows.Forms.TextBox()
        Me.GroupBoxButtons = New System.Windows.Forms.GroupBox()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.buttonFastReverse = New System.Windows.Forms.Button()
        Me.buttonRewind = New System.Windows.Forms.Button()
        Me.btnBack5sec = New System.Windows.Forms.Button()
        Me.btnBack1Sec = New System.Windows.Forms.Button()
        Me.buttonPlay = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnForward1Sec = New System.Windows.Forms.Button()
        Me.btnForwardTimes3 = New System.Windows.Forms.Button()
        Me.buttonFastForward = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBoxTime = New System.Windows.Forms.TextBox()
        Me.btnMarkIn = New System.Windows.Forms.Button()
        Me.txtMarkIn = New System.Windows.Forms.TextBox()
        Me.btnSubstractFrameMarkIn = New System.Windows.Forms.Button()
        Me.btnAddFrame = New System.Windows.Forms.Button()
        Me.btnGotoMarkIn = New System.Windows.Forms.Button()
        Me.btnMarkOut = New System.Windows.Forms.Button()
        Me.txtMarkOut = New System.Windows.Forms.TextBox()
        Me.btnSubstractFrameMarkOut = New System.Windows.Forms.Button()
        Me.btnAddFrameMarkOut = New System.Windows.Forms.Button()
        Me.btnGotoMarkOut = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ButtonSaveNext = New System.Windows.Forms.Button()
        Me.ButtonSaveHoldNext = New System.Windows.Forms.Button()
        Me.btnLoadDefaults = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.ListViewSpots = New System.Windows.Forms.ListView()
        Me.btnPreviousRecord = New System.Windows.Forms.Button()
        Me.btnNextRecord = New System.Windows.Forms.Button()
        Me.TextBoxRecordNumber = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbLog = New System.Windows.Forms.RadioButton()
        Me.rbEdit = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtSelectedClip = New System.Windows.Forms.TextBox()
        Me.textBoxLoadedFile = New System.Windows.Forms.TextBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cbxLocation = New System.Windows.Forms.ComboBox()
        Me.cbxScene = New System.Windows.Forms.ComboBox()
        Me.cbxRecordType = New System.Windows.Forms.ComboBox()
        Me.cbxEpisode = New System.Windows.Forms.ComboBox()
        Me.cbxDay = New System.Windows.Forms.ComboBox()
        Me.GroupBoxClipName = New System.Windows.Forms.GroupBox()
        Me.LabelClipName = New System.Windows.Forms.Label()
        Me.TextBoxClipName = New System.Windows.Forms.TextBox()
        Me.btnSaveClipName = New System.Windows.Forms.Button()
        Me.GroupBoxDiskName = New System.Windows.Forms.GroupBox()
        Me.LabelDiskName = New System.Windows.Forms.Label()
        Me.TextBoxDiskName = New System.Windows.Forms.TextBox()
        Me.LabelDiskID = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPageSelectClips = New System.Windows.Forms.TabPage()
        Me.TabPageCandidates = New System.Windows.Forms.TabPage()
        Me.TabPageBasicData = New System.Windows.Forms.TabPage()
        Me.TabPageReport = New System.Windows.Forms.TabPage()
        Me.TabPageFormats = New System.Windows.Forms.TabPage()
        Me.TabPageInfo = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelSelectDrive = New System.Windows.Forms.Label()
        Me.cbxDrives = New System.Windows.Forms.ComboBox()
        Me.btnReadCard = New System.Windows.Forms.Button()
        Me.ListBoxSubDirs = New System.Windows.Forms.ListBox()
        Me.ListBoxFiles = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabelFilesInDirectory = New System.Windows.Forms.Label()
        Me.PanelCandidates = New System.Windows.Forms.Panel()
        Me.cbx1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxC1 = New System.Windows.Forms.TextBox()
        Me.cbx2 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxC2 = New System.Windows.Forms.TextBox()
        Me.cbx3 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxC3 = New System.Windows.Forms.TextBox()
        Me.cbx4 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxC4 = New System.Windows.Forms.TextBox()
        Me.cbx5 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxC5 = New System.Windows.Forms.TextBox()
        Me.cbx6 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxC6 = New System.Windows.Forms.TextBox()
        Me.cbx7 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxC7 = New System.Windows.Forms.TextBox()
        Me.cbx8 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxC8 = New System.Windows.Forms.TextBox()
        Me.cbx9 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxC9 = New System.Windows.Forms.TextBox()
        Me.cbx10 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxC10 = New System.Windows.Forms.TextBox()
        Me.cbx11 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxC11 = New System.Windows.Forms.TextBox()
        Me.cbx12 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxC12 = New System.Windows.Forms.TextBox()
        Me.cbx13 = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxC13 = New System.Windows.Forms.TextBox()
        Me.cbx14 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxC14 = New System.Windows.Forms.TextBox()
        Me.cbx15 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxC15 = New System.Windows.Forms.TextBox()
        Me.cbx16 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxC16 = New System.Windows.Forms.TextBox()
        Me.cbxAllClear = New System.Windows.Forms.CheckBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.buttonSave = New System.Windows.Forms.Button()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbLocation = New System.Windows.Forms.RadioButton()
        Me.rbScene = New System.Windows.Forms.RadioButton()
        Me.rbRecordType = New System.Windows.Forms.RadioButton()
        Me.rbEpisode = New System.Windows.Forms.RadioButton()
        Me.rbDay = New System.Windows.Forms.RadioButton()
        Me.rbLogger = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ListBoxStemTables = New System.Windows.Forms.ListBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.GroupBoxServer = New System.Windows.Forms.GroupBox()
        Me.TextBoxIPDatabase = New System.Windows.Forms.TextBox()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbXDCAM = New System.Windows.Forms.RadioButton()
        Me.rbOtherFormats = New System.Windows.Forms.RadioButton()
        Me.TabControlFormats = New System.Windows.Forms.TabControl()
        Me.TabPageMXF = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPageOtherFormats = New System.Windows.Forms.TabPage()
        Me.clbFormats = New System.Windows.Forms.CheckedListBox()
        Me.LinkLabelFormats = New System.Windows.Forms.LinkLabel()
        Me.GroupboxVersion = New System.Windows.Forms.GroupBox()
        Me.lbldesc = New System.Windows.Forms.Label()
        Me.lblProductname = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lbldescCompany = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblBuildDate = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblRegistered = New System.Windows.Forms.Label()
        Me.Info = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.tlpquicktimedock.SuspendLayout()
        Me.pnldockquicktime.SuspendLayout()
        Me.pnldocktrackbar.SuspendLayout()
        Me.GroupBoxdocktrackbar.SuspendLayout()
        Me.pnldockdescription.SuspendLayout()
        Me.GroupBoxButtons.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBoxClipName.SuspendLayout()
        Me.GroupBoxDiskName.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPageSelectClips.SuspendLayout()
        Me.TabPageCandidates.SuspendLayout()
        Me.TabPageBasicData.SuspendLayout()
        Me.TabPageReport.SuspendLayout()
        Me.TabPageFormats.SuspendLayout()
        Me.TabPageInfo.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelCandidates.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxServer.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControlFormats.SuspendLayout()
        Me.TabPageMXF.SuspendLayout()
        Me.TabPageOtherFormats.SuspendLayout()
        Me.GroupboxVersion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer
        '
        Me.Timer.Interval = 40
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'ColumnHeaderMarkIn
        '
        Me.ColumnHeaderMarkIn.Text = "Mark In"
        Me.ColumnHeaderMarkIn.Width = 90
        '
        'ColumnHeaderMarkOut
        '
        Me.ColumnHeaderMarkOut.Text = "Mark Out"
        Me.ColumnHeaderMarkOut.Width = 90
        '
        'ColumnHeaderExtendedDescription
        '
        Me.ColumnHeaderExtendedDescription.Text = "Description"
        Me.ColumnHeaderExtendedDescription.Width = 220
        '
        'ColumnHeaderFileName
        '
        Me.ColumnHeaderFileName.Text = "File"
        Me.ColumnHeaderFileName.Width = 100
        '
        'ColumnHeaderClipName
        '
        Me.ColumnHeaderClipName.Text = "Clip name"
        Me.ColumnHeaderClipName.Width = 90
        '
        'ColumnHeaderID
        '
        Me.ColumnHeaderID.Text = "ID"
        Me.ColumnHeaderID.Width = 40
        '
        'tlpquicktimedock
        '
        Me.tlpquicktimedock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpquicktimedock.Controls.Add(Me.pnldockquicktime, 0, 0)
        Me.tlpquicktimedock.Controls.Add(Me.pnldocktrackbar, 0, 1)
        Me.tlpquicktimedock.Controls.Add(Me.pnldockdescription, 0, 2)
        Me.tlpquicktimedock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 375.0!))
        Me.tlpquicktimedock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpquicktimedock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpquicktimedock.ColumnCount = 1
        Me.tlpquicktimedock.RowCount = 3
        Me.tlpquicktimedock.Location = New System.Drawing.Point(5, 5)
        Me.tlpquicktimedock.Name = "tlpquicktimedock"
        Me.tlpquicktimedock.Size = New System.Drawing.Size(750, 555)
        Me.tlpquicktimedock.TabIndex = 0
        '
        'pnldockquicktime
        '
        Me.pnldockquicktime.Controls.Add(Me.quickTimePlayer)
        Me.pnldockquicktime.Controls.Add(Me.vlcControl)
        Me.pnldockquicktime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnldockquicktime.Location = New System.Drawing.Point(3, 3)
        Me.pnldockquicktime.Name = "pnldockquicktime"
        Me.pnldockquicktime.Size = New System.Drawing.Size(744, 369)
        Me.pnldockquicktime.TabIndex = 0
        '
        'quickTimePlayer
        '
        Me.quickTimePlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.quickTimePlayer.Location = New System.Drawing.Point(0, 0)
        Me.quickTimePlayer.Name = "quickTimePlayer"
        Me.quickTimePlayer.Size = New System.Drawing.Size(744, 369)
        Me.quickTimePlayer.TabIndex = 0
        '
        'vlcControl
        '
        Me.vlcControl.Visible = False
        Me.vlcControl.Location = New System.Drawing.Point(0, 0)
        Me.vlcControl.Name = "vlcControl"
        Me.vlcControl.Size = New System.Drawing.Size(744, 369)
        Me.vlcControl.TabIndex = 1
        '
        'pnldocktrackbar
        '
        Me.pnldocktrackbar.Controls.Add(Me.GroupBoxdocktrackbar)
        Me.pnldocktrackbar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnldocktrackbar.Location = New System.Drawing.Point(3, 378)
        Me.pnldocktrackbar.Name = "pnldocktrackbar"
        Me.pnldocktrackbar.Size = New System.Drawing.Size(744, 84)
        Me.pnldocktrackbar.TabIndex = 1
        '
        'GroupBoxdocktrackbar
        '
        Me.GroupBoxdocktrackbar.Controls.Add(Me.TrackBar)
        Me.GroupBoxdocktrackbar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxdocktrackbar.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxdocktrackbar.Name = "GroupBoxdocktrackbar"
        Me.GroupBoxdocktrackbar.Size = New System.Drawing.Size(744, 84)
        Me.GroupBoxdocktrackbar.TabIndex = 0
        Me.GroupBoxdocktrackbar.Text = "Clip"
        '
        'TrackBar
        '
        Me.TrackBar.Maximum = 100
        Me.TrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar.Location = New System.Drawing.Point(6, 16)
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(732, 45)
        Me.TrackBar.TabIndex = 0
        '
        'pnldockdescription
        '
        Me.pnldockdescription.Controls.Add(Me.rtbExtendedDescription)
        Me.pnldockdescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnldockdescription.Location = New System.Drawing.Point(3, 468)
        Me.pnldockdescription.Name = "pnldockdescription"
        Me.pnldockdescription.Size = New System.Drawing.Size(744, 84)
        Me.pnldockdescription.TabIndex = 2
        '
        'rtbExtendedDescription
        '
        Me.rtbExtendedDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbExtendedDescription.Multiline = True
        Me.rtbExtendedDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.rtbExtendedDescription.ForeColor = System.Drawing.Color.DarkGray
        Me.rtbExtendedDescription.Location = New System.Drawing.Point(0, 0)
        Me.rtbExtendedDescription.Name = "rtbExtendedDescription"
        Me.rtbExtendedDescription.Size = New System.Drawing.Size(744, 84)
        Me.rtbExtendedDescription.TabIndex = 0
        Me.rtbExtendedDescription.Text = "<enter Description of scene>"
        '
        'GroupBoxButtons
        '
        Me.GroupBoxButtons.Controls.Add(Me.panel1)
        Me.GroupBoxButtons.Location = New System.Drawing.Point(5, 562)
        Me.GroupBoxButtons.Name = "GroupBoxButtons"
        Me.GroupBoxButtons.Size = New System.Drawing.Size(750, 62)
        Me.GroupBoxButtons.TabIndex = 1
        Me.GroupBoxButtons.Text = "Transport"
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.buttonFastReverse)
        Me.panel1.Controls.Add(Me.buttonRewind)
        Me.panel1.Controls.Add(Me.btnBack5sec)
        Me.panel1.Controls.Add(Me.btnBack1Sec)
        Me.panel1.Controls.Add(Me.buttonPlay)
        Me.panel1.Controls.Add(Me.btnStop)
        Me.panel1.Controls.Add(Me.btnForward1Sec)
        Me.panel1.Controls.Add(Me.btnForwardTimes3)
        Me.panel1.Controls.Add(Me.buttonFastForward)
        Me.panel1.Location = New System.Drawing.Point(6, 16)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(738, 40)
        Me.panel1.TabIndex = 0
        '
        'buttonFastReverse
        '
        Me.buttonFastReverse.UseVisualStyleBackColor = True
        Me.buttonFastReverse.Location = New System.Drawing.Point(4, 5)
        Me.buttonFastReverse.Name = "buttonFastReverse"
        Me.buttonFastReverse.Size = New System.Drawing.Size(76, 30)
        Me.buttonFastReverse.TabIndex = 0
        Me.buttonFastReverse.Text = "<<"
        '
        'buttonRewind
        '
        Me.buttonRewind.UseVisualStyleBackColor = True
        Me.buttonRewind.Location = New System.Drawing.Point(85, 5)
        Me.buttonRewind.Name = "buttonRewind"
        Me.buttonRewind.Size = New System.Drawing.Size(76, 30)
        Me.buttonRewind.TabIndex = 1
        Me.buttonRewind.Text = "Rewind"
        '
        'btnBack5sec
        '
        Me.btnBack5sec.UseVisualStyleBackColor = True
        Me.btnBack5sec.Location = New System.Drawing.Point(166, 5)
        Me.btnBack5sec.Name = "btnBack5sec"
        Me.btnBack5sec.Size = New System.Drawing.Size(76, 30)
        Me.btnBack5sec.TabIndex = 2
        Me.btnBack5sec.Text = "-5 sec"
        '
        'btnBack1Sec
        '
        Me.btnBack1Sec.UseVisualStyleBackColor = True
        Me.btnBack1Sec.Location = New System.Drawing.Point(247, 5)
        Me.btnBack1Sec.Name = "btnBack1Sec"
        Me.btnBack1Sec.Size = New System.Drawing.Size(76, 30)
        Me.btnBack1Sec.TabIndex = 3
        Me.btnBack1Sec.Text = "-1 sec"
        '
        'buttonPlay
        '
        Me.buttonPlay.UseVisualStyleBackColor = True
        Me.buttonPlay.Location = New System.Drawing.Point(328, 5)
        Me.buttonPlay.Name = "buttonPlay"
        Me.buttonPlay.Size = New System.Drawing.Size(76, 30)
        Me.buttonPlay.TabIndex = 4
        Me.buttonPlay.Text = "Play"
        '
        'btnStop
        '
        Me.btnStop.UseVisualStyleBackColor = True
        Me.btnStop.Location = New System.Drawing.Point(409, 5)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(76, 30)
        Me.btnStop.TabIndex = 5
        Me.btnStop.Text = "Stop"
        '
        'btnForward1Sec
        '
        Me.btnForward1Sec.UseVisualStyleBackColor = True
        Me.btnForward1Sec.Location = New System.Drawing.Point(490, 5)
        Me.btnForward1Sec.Name = "btnForward1Sec"
        Me.btnForward1Sec.Size = New System.Drawing.Size(76, 30)
        Me.btnForward1Sec.TabIndex = 6
        Me.btnForward1Sec.Text = "+1 sec"
        '
        'btnForwardTimes3
        '
        Me.btnForwardTimes3.UseVisualStyleBackColor = True
        Me.btnForwardTimes3.Location = New System.Drawing.Point(571, 5)
        Me.btnForwardTimes3.Name = "btnForwardTimes3"
        Me.btnForwardTimes3.Size = New System.Drawing.Size(76, 30)
        Me.btnForwardTimes3.TabIndex = 7
        Me.btnForwardTimes3.Text = "3x"
        '
        'buttonFastForward
        '
        Me.buttonFastForward.UseVisualStyleBackColor = True
        Me.buttonFastForward.Location = New System.Drawing.Point(652, 5)
        Me.buttonFastForward.Name = "buttonFastForward"
        Me.buttonFastForward.Size = New System.Drawing.Size(76, 30)
        Me.buttonFastForward.TabIndex = 8
        Me.buttonFastForward.Text = ">>"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.TextBoxTime)
        Me.GroupBox4.Controls.Add(Me.btnMarkIn)
        Me.GroupBox4.Controls.Add(Me.txtMarkIn)
        Me.GroupBox4.Controls.Add(Me.btnSubstractFrameMarkIn)
        Me.GroupBox4.Controls.Add(Me.btnAddFrame)
        Me.GroupBox4.Controls.Add(Me.btnGotoMarkIn)
        Me.GroupBox4.Controls.Add(Me.btnMarkOut)
        Me.GroupBox4.Controls.Add(Me.txtMarkOut)
        Me.GroupBox4.Controls.Add(Me.btnSubstractFrameMarkOut)
        Me.GroupBox4.Controls.Add(Me.btnAddFrameMarkOut)
        Me.GroupBox4.Controls.Add(Me.btnGotoMarkOut)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 626)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(750, 90)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.Text = "Marks"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Time:"
        '
        'TextBoxTime
        '
        Me.TextBoxTime.ReadOnly = True
        Me.TextBoxTime.Location = New System.Drawing.Point(10, 40)
        Me.TextBoxTime.Name = "TextBoxTime"
        Me.TextBoxTime.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxTime.TabIndex = 1
        Me.TextBoxTime.Text = "00:00:00:00"
        '
        'btnMarkIn
        '
        Me.btnMarkIn.UseVisualStyleBackColor = True
        Me.btnMarkIn.Location = New System.Drawing.Point(130, 16)
        Me.btnMarkIn.Name = "btnMarkIn"
        Me.btnMarkIn.Size = New System.Drawing.Size(90, 30)
        Me.btnMarkIn.TabIndex = 2
        Me.btnMarkIn.Text = "Mark In"
        '
        'txtMarkIn
        '
        Me.txtMarkIn.ForeColor = System.Drawing.Color.DarkGray
        Me.txtMarkIn.Location = New System.Drawing.Point(226, 21)
        Me.txtMarkIn.Name = "txtMarkIn"
        Me.txtMarkIn.Size = New System.Drawing.Size(100, 20)
        Me.txtMarkIn.TabIndex = 3
        Me.txtMarkIn.Text = "00:00:00:00"
        '
        'btnSubstractFrameMarkIn
        '
        Me.btnSubstractFrameMarkIn.UseVisualStyleBackColor = True
        Me.btnSubstractFrameMarkIn.Location = New System.Drawing.Point(332, 16)
        Me.btnSubstractFrameMarkIn.Name = "btnSubstractFrameMarkIn"
        Me.btnSubstractFrameMarkIn.Size = New System.Drawing.Size(60, 30)
        Me.btnSubstractFrameMarkIn.TabIndex = 4
        Me.btnSubstractFrameMarkIn.Text = "-1 frame"
        '
        'btnAddFrame
        '
        Me.btnAddFrame.UseVisualStyleBackColor = True
        Me.btnAddFrame.Location = New System.Drawing.Point(398, 16)
        Me.btnAddFrame.Name = "btnAddFrame"
        Me.btnAddFrame.Size = New System.Drawing.Size(60, 30)
        Me.btnAddFrame.TabIndex = 5
        Me.btnAddFrame.Text = "+1 frame"
        '
        'btnGotoMarkIn
        '
        Me.btnGotoMarkIn.UseVisualStyleBackColor = True
        Me.btnGotoMarkIn.Location = New System.Drawing.Point(464, 16)
        Me.btnGotoMarkIn.Name = "btnGotoMarkIn"
        Me.btnGotoMarkIn.Size = New System.Drawing.Size(110, 30)
        Me.btnGotoMarkIn.TabIndex = 6
        Me.btnGotoMarkIn.Text = "Go to Mark In"
        '
        'btnMarkOut
        '
        Me.btnMarkOut.UseVisualStyleBackColor = True
        Me.btnMarkOut.Location = New System.Drawing.Point(130, 52)
        Me.btnMarkOut.Name = "btnMarkOut"
        Me.btnMarkOut.Size = New System.Drawing.Size(90, 30)
        Me.btnMarkOut.TabIndex = 7
        Me.btnMarkOut.Text = "Mark Out"
        '
        'txtMarkOut
        '
        Me.txtMarkOut.ForeColor = System.Drawing.Color.DarkGray
        Me.txtMarkOut.Location = New System.Drawing.Point(226, 57)
        Me.txtMarkOut.Name = "txtMarkOut"
        Me.txtMarkOut.Size = New System.Drawing.Size(100, 20)
        Me.txtMarkOut.TabIndex = 8
        Me.txtMarkOut.Text = "00:00:00:00"
        '
        'btnSubstractFrameMarkOut
        '
        Me.btnSubstractFrameMarkOut.UseVisualStyleBackColor = True
        Me.btnSubstractFrameMarkOut.Location = New System.Drawing.Point(332, 52)
        Me.btnSubstractFrameMarkOut.Name = "btnSubstractFrameMarkOut"
        Me.btnSubstractFrameMarkOut.Size = New System.Drawing.Size(60, 30)
        Me.btnSubstractFrameMarkOut.TabIndex = 9
        Me.btnSubstractFrameMarkOut.Text = "-1 frame"
        '
        'btnAddFrameMarkOut
        '
        Me.btnAddFrameMarkOut.UseVisualStyleBackColor = True
        Me.btnAddFrameMarkOut.Location = New System.Drawing.Point(398, 52)
        Me.btnAddFrameMarkOut.Name = "btnAddFrameMarkOut"
        Me.btnAddFrameMarkOut.Size = New System.Drawing.Size(60, 30)
        Me.btnAddFrameMarkOut.TabIndex = 10
        Me.btnAddFrameMarkOut.Text = "+1 frame"
        '
        'btnGotoMarkOut
        '
        Me.btnGotoMarkOut.UseVisualStyleBackColor = True
        Me.btnGotoMarkOut.Location = New System.Drawing.Point(464, 52)
        Me.btnGotoMarkOut.Name = "btnGotoMarkOut"
        Me.btnGotoMarkOut.Size = New System.Drawing.Size(110, 30)
        Me.btnGotoMarkOut.TabIndex = 11
        Me.btnGotoMarkOut.Text = "Go to Mark Out"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ButtonSaveNext)
        Me.GroupBox5.Controls.Add(Me.ButtonSaveHoldNext)
        Me.GroupBox5.Controls.Add(Me.btnLoadDefaults)
        Me.GroupBox5.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox5.Controls.Add(Me.ButtonDelete)
        Me.GroupBox5.Controls.Add(Me.ButtonClear)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.lblID)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 718)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(750, 58)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.Text = "Segment"
        '
        'ButtonSaveNext
        '
        Me.ButtonSaveNext.UseVisualStyleBackColor = True
        Me.ButtonSaveNext.Location = New System.Drawing.Point(6, 18)
        Me.ButtonSaveNext.Name = "ButtonSaveNext"
        Me.ButtonSaveNext.Size = New System.Drawing.Size(100, 30)
        Me.ButtonSaveNext.TabIndex = 0
        Me.ButtonSaveNext.Text = "Save && Next"
        '
        'ButtonSaveHoldNext
        '
        Me.ButtonSaveHoldNext.UseVisualStyleBackColor = True
        Me.ButtonSaveHoldNext.Location = New System.Drawing.Point(110, 18)
        Me.ButtonSaveHoldNext.Name = "ButtonSaveHoldNext"
        Me.ButtonSaveHoldNext.Size = New System.Drawing.Size(100, 30)
        Me.ButtonSaveHoldNext.TabIndex = 1
        Me.ButtonSaveHoldNext.Text = "Save-Hold-Next"
        '
        'btnLoadDefaults
        '
        Me.btnLoadDefaults.UseVisualStyleBackColor = True
        Me.btnLoadDefaults.Location = New System.Drawing.Point(214, 18)
        Me.btnLoadDefaults.Name = "btnLoadDefaults"
        Me.btnLoadDefaults.Size = New System.Drawing.Size(100, 30)
        Me.btnLoadDefaults.TabIndex = 2
        Me.btnLoadDefaults.Text = "Load defaults"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Location = New System.Drawing.Point(318, 18)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(100, 30)
        Me.ButtonUpdate.TabIndex = 3
        Me.ButtonUpdate.Text = "Update"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.UseVisualStyleBackColor = True
        Me.ButtonDelete.Location = New System.Drawing.Point(422, 18)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(100, 30)
        Me.ButtonDelete.TabIndex = 4
        Me.ButtonDelete.Text = "Delete"
        '
        'ButtonClear
        '
        Me.ButtonClear.UseVisualStyleBackColor = True
        Me.ButtonClear.Location = New System.Drawing.Point(526, 18)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(100, 30)
        Me.ButtonClear.TabIndex = 5
        Me.ButtonClear.Text = "Clear"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(636, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "ID:"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(664, 26)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(60, 13)
        Me.lblID.TabIndex = 7
        Me.lblID.Text = "..."
        '
        'ListViewSpots
        '
        Me.ListViewSpots.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderMarkIn, Me.ColumnHeaderMarkOut, Me.ColumnHeaderExtendedDescription, Me.ColumnHeaderFileName, Me.ColumnHeaderClipName, Me.ColumnHeaderID})
        Me.ListViewSpots.FullRowSelect = True
        Me.ListViewSpots.HideSelection = False
        Me.ListViewSpots.MultiSelect = False
        Me.ListViewSpots.View = System.Windows.Forms.View.Details
        Me.ListViewSpots.Location = New System.Drawing.Point(5, 780)
        Me.ListViewSpots.Name = "ListViewSpots"
        Me.ListViewSpots.Size = New System.Drawing.Size(640, 155)
        Me.ListViewSpots.TabIndex = 4
        '
        'btnPreviousRecord
        '
        Me.btnPreviousRecord.UseVisualStyleBackColor = True
        Me.btnPreviousRecord.Location = New System.Drawing.Point(650, 780)
        Me.btnPreviousRecord.Name = "btnPreviousRecord"
        Me.btnPreviousRecord.Size = New System.Drawing.Size(50, 30)
        Me.btnPreviousRecord.TabIndex = 5
        Me.btnPreviousRecord.Text = "<"
        '
        'btnNextRecord
        '
        Me.btnNextRecord.UseVisualStyleBackColor = True
        Me.btnNextRecord.Location = New System.Drawing.Point(705, 780)
        Me.btnNextRecord.Name = "btnNextRecord"
        Me.btnNextRecord.Size = New System.Drawing.Size(50, 30)
        Me.btnNextRecord.TabIndex = 6
        Me.btnNextRecord.Text = ">"
        '
        'TextBoxRecordNumber
        '
        Me.TextBoxRecordNumber.Location = New System.Drawing.Point(650, 815)
        Me.TextBoxRecordNumber.Name = "TextBoxRecordNumber"
        Me.TextBoxRecordNumber.Size = New System.Drawing.Size(105, 20)
        Me.TextBoxRecordNumber.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbLog)
        Me.GroupBox2.Controls.Add(Me.rbEdit)
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.cbxLocation)
        Me.GroupBox2.Controls.Add(Me.cbxScene)
        Me.GroupBox2.Controls.Add(Me.cbxRecordType)
        Me.GroupBox2.Controls.Add(Me.cbxEpisode)
        Me.GroupBox2.Controls.Add(Me.cbxDay)
        Me.GroupBox2.Controls.Add(Me.GroupBoxClipName)
        Me.GroupBox2.Controls.Add(Me.GroupBoxDiskName)
        Me.GroupBox2.Location = New System.Drawing.Point(765, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 300)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.Text = "Segment data"
        '
        'rbLog
        '
        Me.rbLog.UseVisualStyleBackColor = True
        Me.rbLog.Location = New System.Drawing.Point(10, 18)
        Me.rbLog.Name = "rbLog"
        Me.rbLog.Size = New System.Drawing.Size(60, 20)
        Me.rbLog.TabIndex = 0
        Me.rbLog.Text = "Log"
        '
        'rbEdit
        '
        Me.rbEdit.UseVisualStyleBackColor = True
        Me.rbEdit.Location = New System.Drawing.Point(80, 18)
        Me.rbEdit.Name = "rbEdit"
        Me.rbEdit.Size = New System.Drawing.Size(60, 20)
        Me.rbEdit.TabIndex = 1
        Me.rbEdit.Text = "Edit"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtSelectedClip)
        Me.Panel4.Controls.Add(Me.textBoxLoadedFile)
        Me.Panel4.Controls.Add(Me.btnLoad)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Location = New System.Drawing.Point(150, 14)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(324, 28)
        Me.Panel4.TabIndex = 2
        '
        'txtSelectedClip
        '
        Me.txtSelectedClip.ReadOnly = True
        Me.txtSelectedClip.Location = New System.Drawing.Point(0, 3)
        Me.txtSelectedClip.Name = "txtSelectedClip"
        Me.txtSelectedClip.Size = New System.Drawing.Size(180, 20)
        Me.txtSelectedClip.TabIndex = 0
        '
        'textBoxLoadedFile
        '
        Me.textBoxLoadedFile.Visible = False
        Me.textBoxLoadedFile.Location = New System.Drawing.Point(0, 3)
        Me.textBoxLoadedFile.Name = "textBoxLoadedFile"
        Me.textBoxLoadedFile.Size = New System.Drawing.Size(180, 20)
        Me.textBoxLoadedFile.TabIndex = 1
        '
        'btnLoad
        '
        Me.btnLoad.UseVisualStyleBackColor = True
        Me.btnLoad.Location = New System.Drawing.Point(186, 0)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(70, 27)
        Me.btnLoad.TabIndex = 2
        Me.btnLoad.Text = "Load"
        '
        'Button1
        '
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        Me.Button1.Location = New System.Drawing.Point(260, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 27)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Browse"
        '
        'cbxLocation
        '
        Me.cbxLocation.FormattingEnabled = True
        Me.cbxLocation.Location = New System.Drawing.Point(10, 48)
        Me.cbxLocation.Name = "cbxLocation"
        Me.cbxLocation.Size = New System.Drawing.Size(225, 21)
        Me.cbxLocation.TabIndex = 3
        '
        'cbxScene
        '
        Me.cbxScene.FormattingEnabled = True
        Me.cbxScene.Location = New System.Drawing.Point(245, 48)
        Me.cbxScene.Name = "cbxScene"
        Me.cbxScene.Size = New System.Drawing.Size(225, 21)
        Me.cbxScene.TabIndex = 4
        '
        'cbxRecordType
        '
        Me.cbxRecordType.FormattingEnabled = True
        Me.cbxRecordType.Location = New System.Drawing.Point(10, 76)
        Me.cbxRecordType.Name = "cbxRecordType"
        Me.cbxRecordType.Size = New System.Drawing.Size(225, 21)
        Me.cbxRecordType.TabIndex = 5
        '
        'cbxEpisode
        '
        Me.cbxEpisode.FormattingEnabled = True
        Me.cbxEpisode.Location = New System.Drawing.Point(245, 76)
        Me.cbxEpisode.Name = "cbxEpisode"
        Me.cbxEpisode.Size = New System.Drawing.Size(225, 21)
        Me.cbxEpisode.TabIndex = 6
        '
        'cbxDay
        '
        Me.cbxDay.FormattingEnabled = True
        Me.cbxDay.Location = New System.Drawing.Point(10, 104)
        Me.cbxDay.Name = "cbxDay"
        Me.cbxDay.Size = New System.Drawing.Size(225, 21)
        Me.cbxDay.TabIndex = 7
        '
        'GroupBoxClipName
        '
        Me.GroupBoxClipName.Controls.Add(Me.LabelClipName)
        Me.GroupBoxClipName.Controls.Add(Me.TextBoxClipName)
        Me.GroupBoxClipName.Controls.Add(Me.btnSaveClipName)
        Me.GroupBoxClipName.Location = New System.Drawing.Point(10, 132)
        Me.GroupBoxClipName.Name = "GroupBoxClipName"
        Me.GroupBoxClipName.Size = New System.Drawing.Size(460, 50)
        Me.GroupBoxClipName.TabIndex = 8
        Me.GroupBoxClipName.Text = "Clip name"
        '
        'LabelClipName
        '
        Me.LabelClipName.AutoSize = True
        Me.LabelClipName.Location = New System.Drawing.Point(8, 22)
        Me.LabelClipName.Name = "LabelClipName"
        Me.LabelClipName.Size = New System.Drawing.Size(60, 13)
        Me.LabelClipName.TabIndex = 0
        Me.LabelClipName.Text = "Clip name:"
        '
        'TextBoxClipName
        '
        Me.TextBoxClipName.Location = New System.Drawing.Point(80, 19)
        Me.TextBoxClipName.Name = "TextBoxClipName"
        Me.TextBoxClipName.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxClipName.TabIndex = 1
        Me.TextBoxClipName.Text = "<clipname>"
        '
        'btnSaveClipName
        '
        Me.btnSaveClipName.UseVisualStyleBackColor = True
        Me.btnSaveClipName.Location = New System.Drawing.Point(386, 16)
        Me.btnSaveClipName.Name = "btnSaveClipName"
        Me.btnSaveClipName.Size = New System.Drawing.Size(66, 26)
        Me.btnSaveClipName.TabIndex = 2
        Me.btnSaveClipName.Text = "Save"
        '
        'GroupBoxDiskName
        '
        Me.GroupBoxDiskName.Controls.Add(Me.LabelDiskName)
        Me.GroupBoxDiskName.Controls.Add(Me.TextBoxDiskName)
        Me.GroupBoxDiskName.Controls.Add(Me.LabelDiskID)
        Me.GroupBoxDiskName.Location = New System.Drawing.Point(10, 186)
        Me.GroupBoxDiskName.Name = "GroupBoxDiskName"
        Me.GroupBoxDiskName.Size = New System.Drawing.Size(460, 70)
        Me.GroupBoxDiskName.TabIndex = 9
        Me.GroupBoxDiskName.Text = "Disk"
        '
        'LabelDiskName
        '
        Me.LabelDiskName.AutoSize = True
        Me.LabelDiskName.Location = New System.Drawing.Point(8, 22)
        Me.LabelDiskName.Name = "LabelDiskName"
        Me.LabelDiskName.Size = New System.Drawing.Size(65, 13)
        Me.LabelDiskName.TabIndex = 0
        Me.LabelDiskName.Text = "Disk name:"
        '
        'TextBoxDiskName
        '
        Me.TextBoxDiskName.Location = New System.Drawing.Point(80, 19)
        Me.TextBoxDiskName.Name = "TextBoxDiskName"
        Me.TextBoxDiskName.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxDiskName.TabIndex = 1
        '
        'LabelDiskID
        '
        Me.LabelDiskID.AutoSize = True
        Me.LabelDiskID.Location = New System.Drawing.Point(8, 46)
        Me.LabelDiskID.Name = "LabelDiskID"
        Me.LabelDiskID.Size = New System.Drawing.Size(440, 13)
        Me.LabelDiskID.TabIndex = 2
        Me.LabelDiskID.Text = "..."
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPageSelectClips)
        Me.TabControl.Controls.Add(Me.TabPageCandidates)
        Me.TabControl.Controls.Add(Me.TabPageBasicData)
        Me.TabControl.Controls.Add(Me.TabPageReport)
        Me.TabControl.Controls.Add(Me.TabPageFormats)
        Me.TabControl.Controls.Add(Me.TabPageInfo)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Location = New System.Drawing.Point(765, 310)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(480, 625)
        Me.TabControl.TabIndex = 9
        '
        'TabPageSelectClips
        '
        Me.TabPageSelectClips.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPageSelectClips.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSelectClips.UseVisualStyleBackColor = True
        Me.TabPageSelectClips.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSelectClips.Name = "TabPageSelectClips"
        Me.TabPageSelectClips.Size = New System.Drawing.Size(472, 599)
        Me.TabPageSelectClips.TabIndex = 0
        Me.TabPageSelectClips.Text = "Select clips"
        '
        'TabPageCandidates
        '
        Me.TabPageCandidates.Controls.Add(Me.PanelCandidates)
        Me.TabPageCandidates.Controls.Add(Me.Label2)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC1)
        Me.TabPageCandidates.Controls.Add(Me.Label3)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC2)
        Me.TabPageCandidates.Controls.Add(Me.Label4)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC3)
        Me.TabPageCandidates.Controls.Add(Me.Label5)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC4)
        Me.TabPageCandidates.Controls.Add(Me.Label6)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC5)
        Me.TabPageCandidates.Controls.Add(Me.Label7)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC6)
        Me.TabPageCandidates.Controls.Add(Me.Label8)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC7)
        Me.TabPageCandidates.Controls.Add(Me.Label9)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC8)
        Me.TabPageCandidates.Controls.Add(Me.Label10)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC9)
        Me.TabPageCandidates.Controls.Add(Me.Label11)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC10)
        Me.TabPageCandidates.Controls.Add(Me.Label12)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC11)
        Me.TabPageCandidates.Controls.Add(Me.Label13)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC12)
        Me.TabPageCandidates.Controls.Add(Me.Label14)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC13)
        Me.TabPageCandidates.Controls.Add(Me.Label15)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC14)
        Me.TabPageCandidates.Controls.Add(Me.Label16)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC15)
        Me.TabPageCandidates.Controls.Add(Me.Label17)
        Me.TabPageCandidates.Controls.Add(Me.TextBoxC16)
        Me.TabPageCandidates.Controls.Add(Me.TextBox17)
        Me.TabPageCandidates.Controls.Add(Me.buttonSave)
        Me.TabPageCandidates.Controls.Add(Me.buttonCancel)
        Me.TabPageCandidates.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCandidates.UseVisualStyleBackColor = True
        Me.TabPageCandidates.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCandidates.Name = "TabPageCandidates"
        Me.TabPageCandidates.Size = New System.Drawing.Size(472, 599)
        Me.TabPageCandidates.TabIndex = 1
        Me.TabPageCandidates.Text = "Candidates"
        '
        'TabPageBasicData
        '
        Me.TabPageBasicData.Controls.Add(Me.Panel7)
        Me.TabPageBasicData.Controls.Add(Me.Panel6)
        Me.TabPageBasicData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBasicData.UseVisualStyleBackColor = True
        Me.TabPageBasicData.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBasicData.Name = "TabPageBasicData"
        Me.TabPageBasicData.Size = New System.Drawing.Size(472, 599)
        Me.TabPageBasicData.TabIndex = 2
        Me.TabPageBasicData.Text = "Basic data"
        '
        'TabPageReport
        '
        Me.TabPageReport.Controls.Add(Me.Label18)
        Me.TabPageReport.Controls.Add(Me.TextBoxDescription)
        Me.TabPageReport.Controls.Add(Me.btnReport)
        Me.TabPageReport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageReport.UseVisualStyleBackColor = True
        Me.TabPageReport.Location = New System.Drawing.Point(4, 22)
        Me.TabPageReport.Name = "TabPageReport"
        Me.TabPageReport.Size = New System.Drawing.Size(472, 599)
        Me.TabPageReport.TabIndex = 3
        Me.TabPageReport.Text = "Report"
        '
        'TabPageFormats
        '
        Me.TabPageFormats.Controls.Add(Me.GroupBox7)
        Me.TabPageFormats.Controls.Add(Me.TabControlFormats)
        Me.TabPageFormats.Controls.Add(Me.LinkLabelFormats)
        Me.TabPageFormats.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFormats.UseVisualStyleBackColor = True
        Me.TabPageFormats.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFormats.Name = "TabPageFormats"
        Me.TabPageFormats.Size = New System.Drawing.Size(472, 599)
        Me.TabPageFormats.TabIndex = 4
        Me.TabPageFormats.Text = "Formats"
        '
        'TabPageInfo
        '
        Me.TabPageInfo.Controls.Add(Me.GroupboxVersion)
        Me.TabPageInfo.Controls.Add(Me.GroupBox1)
        Me.TabPageInfo.Controls.Add(Me.LinkLabel1)
        Me.TabPageInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInfo.UseVisualStyleBackColor = True
        Me.TabPageInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInfo.Name = "TabPageInfo"
        Me.TabPageInfo.Size = New System.Drawing.Size(472, 599)
        Me.TabPageInfo.TabIndex = 5
        Me.TabPageInfo.Text = "Info"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ListBoxSubDirs, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ListBoxFiles, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 3)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 186.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(466, 593)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LabelSelectDrive)
        Me.Panel2.Controls.Add(Me.cbxDrives)
        Me.Panel2.Controls.Add(Me.btnReadCard)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 34)
        Me.Panel2.TabIndex = 0
        '
        'LabelSelectDrive
        '
        Me.LabelSelectDrive.AutoSize = True
        Me.LabelSelectDrive.Location = New System.Drawing.Point(3, 9)
        Me.LabelSelectDrive.Name = "LabelSelectDrive"
        Me.LabelSelectDrive.Size = New System.Drawing.Size(70, 13)
        Me.LabelSelectDrive.TabIndex = 0
        Me.LabelSelectDrive.Text = "Drive / card:"
        '
        'cbxDrives
        '
        Me.cbxDrives.FormattingEnabled = True
        Me.cbxDrives.Location = New System.Drawing.Point(80, 6)
        Me.cbxDrives.Name = "cbxDrives"
        Me.cbxDrives.Size = New System.Drawing.Size(290, 21)
        Me.cbxDrives.TabIndex = 1
        '
        'btnReadCard
        '
        Me.btnReadCard.UseVisualStyleBackColor = True
        Me.btnReadCard.Location = New System.Drawing.Point(376, 3)
        Me.btnReadCard.Name = "btnReadCard"
        Me.btnReadCard.Size = New System.Drawing.Size(80, 27)
        Me.btnReadCard.TabIndex = 2
        Me.btnReadCard.Text = "Read card"
        '
        'ListBoxSubDirs
        '
        Me.ListBoxSubDirs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxSubDirs.FormattingEnabled = True
        Me.ListBoxSubDirs.HorizontalScrollbar = True
        Me.ListBoxSubDirs.Location = New System.Drawing.Point(3, 43)
        Me.ListBoxSubDirs.Name = "ListBoxSubDirs"
        Me.ListBoxSubDirs.Size = New System.Drawing.Size(460, 180)
        Me.ListBoxSubDirs.TabIndex = 1
        '
        'ListBoxFiles
        '
        Me.ListBoxFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxFiles.FormattingEnabled = True
        Me.ListBoxFiles.Location = New System.Drawing.Point(3, 229)
        Me.ListBoxFiles.Name = "ListBoxFiles"
        Me.ListBoxFiles.Size = New System.Drawing.Size(460, 330)
        Me.ListBoxFiles.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LabelFilesInDirectory)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 565)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(460, 25)
        Me.Panel3.TabIndex = 3
        '
        'LabelFilesInDirectory
        '
        Me.LabelFilesInDirectory.AutoSize = True
        Me.LabelFilesInDirectory.Location = New System.Drawing.Point(3, 5)
        Me.LabelFilesInDirectory.Name = "LabelFilesInDirectory"
        Me.LabelFilesInDirectory.Size = New System.Drawing.Size(100, 13)
        Me.LabelFilesInDirectory.TabIndex = 0
        Me.LabelFilesInDirectory.Text = "0 files"
        '
        'PanelCandidates
        '
        Me.PanelCandidates.Controls.Add(Me.cbx1)
        Me.PanelCandidates.Controls.Add(Me.cbx2)
        Me.PanelCandidates.Controls.Add(Me.cbx3)
        Me.PanelCandidates.Controls.Add(Me.cbx4)
        Me.PanelCandidates.Controls.Add(Me.cbx5)
        Me.PanelCandidates.Controls.Add(Me.cbx6)
        Me.PanelCandidates.Controls.Add(Me.cbx7)
        Me.PanelCandidates.Controls.Add(Me.cbx8)
        Me.PanelCandidates.Controls.Add(Me.cbx9)
        Me.PanelCandidates.Controls.Add(Me.cbx10)
        Me.PanelCandidates.Controls.Add(Me.cbx11)
        Me.PanelCandidates.Controls.Add(Me.cbx12)
        Me.PanelCandidates.Controls.Add(Me.cbx13)
        Me.PanelCandidates.Controls.Add(Me.cbx14)
        Me.PanelCandidates.Controls.Add(Me.cbx15)
        Me.PanelCandidates.Controls.Add(Me.cbx16)
        Me.PanelCandidates.Controls.Add(Me.cbxAllClear)
        Me.PanelCandidates.Location = New System.Drawing.Point(6, 6)
        Me.PanelCandidates.Name = "PanelCandidates"
        Me.PanelCandidates.Size = New System.Drawing.Size(200, 560)
        Me.PanelCandidates.TabIndex = 0
        '
        'cbx1
        '
        Me.cbx1.UseVisualStyleBackColor = True
        Me.cbx1.Location = New System.Drawing.Point(6, 6)
        Me.cbx1.Name = "cbx1"
        Me.cbx1.Size = New System.Drawing.Size(190, 20)
        Me.cbx1.TabIndex = 0
        Me.cbx1.Text = "Candidate 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(212, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "1:"
        '
        'TextBoxC1
        '
        Me.TextBoxC1.Location = New System.Drawing.Point(245, 12)
        Me.TextBoxC1.Name = "TextBoxC1"
        Me.TextBoxC1.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC1.TabIndex = 2
        '
        'cbx2
        '
        Me.cbx2.UseVisualStyleBackColor = True
        Me.cbx2.Location = New System.Drawing.Point(6, 38)
        Me.cbx2.Name = "cbx2"
        Me.cbx2.Size = New System.Drawing.Size(190, 20)
        Me.cbx2.TabIndex = 1
        Me.cbx2.Text = "Candidate 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(212, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "2:"
        '
        'TextBoxC2
        '
        Me.TextBoxC2.Location = New System.Drawing.Point(245, 44)
        Me.TextBoxC2.Name = "TextBoxC2"
        Me.TextBoxC2.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC2.TabIndex = 4
        '
        'cbx3
        '
        Me.cbx3.UseVisualStyleBackColor = True
        Me.cbx3.Location = New System.Drawing.Point(6, 70)
        Me.cbx3.Name = "cbx3"
        Me.cbx3.Size = New System.Drawing.Size(190, 20)
        Me.cbx3.TabIndex = 2
        Me.cbx3.Text = "Candidate 3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(212, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "3:"
        '
        'TextBoxC3
        '
        Me.TextBoxC3.Location = New System.Drawing.Point(245, 76)
        Me.TextBoxC3.Name = "TextBoxC3"
        Me.TextBoxC3.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC3.TabIndex = 6
        '
        'cbx4
        '
        Me.cbx4.UseVisualStyleBackColor = True
        Me.cbx4.Location = New System.Drawing.Point(6, 102)
        Me.cbx4.Name = "cbx4"
        Me.cbx4.Size = New System.Drawing.Size(190, 20)
        Me.cbx4.TabIndex = 3
        Me.cbx4.Text = "Candidate 4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(212, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "4:"
        '
        'TextBoxC4
        '
        Me.TextBoxC4.Location = New System.Drawing.Point(245, 108)
        Me.TextBoxC4.Name = "TextBoxC4"
        Me.TextBoxC4.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC4.TabIndex = 8
        '
        'cbx5
        '
        Me.cbx5.UseVisualStyleBackColor = True
        Me.cbx5.Location = New System.Drawing.Point(6, 134)
        Me.cbx5.Name = "cbx5"
        Me.cbx5.Size = New System.Drawing.Size(190, 20)
        Me.cbx5.TabIndex = 4
        Me.cbx5.Text = "Candidate 5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(212, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "5:"
        '
        'TextBoxC5
        '
        Me.TextBoxC5.Location = New System.Drawing.Point(245, 140)
        Me.TextBoxC5.Name = "TextBoxC5"
        Me.TextBoxC5.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC5.TabIndex = 10
        '
        'cbx6
        '
        Me.cbx6.UseVisualStyleBackColor = True
        Me.cbx6.Location = New System.Drawing.Point(6, 166)
        Me.cbx6.Name = "cbx6"
        Me.cbx6.Size = New System.Drawing.Size(190, 20)
        Me.cbx6.TabIndex = 5
        Me.cbx6.Text = "Candidate 6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(212, 175)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "6:"
        '
        'TextBoxC6
        '
        Me.TextBoxC6.Location = New System.Drawing.Point(245, 172)
        Me.TextBoxC6.Name = "TextBoxC6"
        Me.TextBoxC6.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC6.TabIndex = 12
        '
        'cbx7
        '
        Me.cbx7.UseVisualStyleBackColor = True
        Me.cbx7.Location = New System.Drawing.Point(6, 198)
        Me.cbx7.Name = "cbx7"
        Me.cbx7.Size = New System.Drawing.Size(190, 20)
        Me.cbx7.TabIndex = 6
        Me.cbx7.Text = "Candidate 7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(212, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "7:"
        '
        'TextBoxC7
        '
        Me.TextBoxC7.Location = New System.Drawing.Point(245, 204)
        Me.TextBoxC7.Name = "TextBoxC7"
        Me.TextBoxC7.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC7.TabIndex = 14
        '
        'cbx8
        '
        Me.cbx8.UseVisualStyleBackColor = True
        Me.cbx8.Location = New System.Drawing.Point(6, 230)
        Me.cbx8.Name = "cbx8"
        Me.cbx8.Size = New System.Drawing.Size(190, 20)
        Me.cbx8.TabIndex = 7
        Me.cbx8.Text = "Candidate 8"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(212, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "8:"
        '
        'TextBoxC8
        '
        Me.TextBoxC8.Location = New System.Drawing.Point(245, 236)
        Me.TextBoxC8.Name = "TextBoxC8"
        Me.TextBoxC8.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC8.TabIndex = 16
        '
        'cbx9
        '
        Me.cbx9.UseVisualStyleBackColor = True
        Me.cbx9.Location = New System.Drawing.Point(6, 262)
        Me.cbx9.Name = "cbx9"
        Me.cbx9.Size = New System.Drawing.Size(190, 20)
        Me.cbx9.TabIndex = 8
        Me.cbx9.Text = "Candidate 9"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(212, 271)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "9:"
        '
        'TextBoxC9
        '
        Me.TextBoxC9.Location = New System.Drawing.Point(245, 268)
        Me.TextBoxC9.Name = "TextBoxC9"
        Me.TextBoxC9.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC9.TabIndex = 18
        '
        'cbx10
        '
        Me.cbx10.UseVisualStyleBackColor = True
        Me.cbx10.Location = New System.Drawing.Point(6, 294)
        Me.cbx10.Name = "cbx10"
        Me.cbx10.Size = New System.Drawing.Size(190, 20)
        Me.cbx10.TabIndex = 9
        Me.cbx10.Text = "Candidate 10"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(212, 303)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "10:"
        '
        'TextBoxC10
        '
        Me.TextBoxC10.Location = New System.Drawing.Point(245, 300)
        Me.TextBoxC10.Name = "TextBoxC10"
        Me.TextBoxC10.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC10.TabIndex = 20
        '
        'cbx11
        '
        Me.cbx11.UseVisualStyleBackColor = True
        Me.cbx11.Location = New System.Drawing.Point(6, 326)
        Me.cbx11.Name = "cbx11"
        Me.cbx11.Size = New System.Drawing.Size(190, 20)
        Me.cbx11.TabIndex = 10
        Me.cbx11.Text = "Candidate 11"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(212, 335)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "11:"
        '
        'TextBoxC11
        '
        Me.TextBoxC11.Location = New System.Drawing.Point(245, 332)
        Me.TextBoxC11.Name = "TextBoxC11"
        Me.TextBoxC11.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC11.TabIndex = 22
        '
        'cbx12
        '
        Me.cbx12.UseVisualStyleBackColor = True
        Me.cbx12.Location = New System.Drawing.Point(6, 358)
        Me.cbx12.Name = "cbx12"
        Me.cbx12.Size = New System.Drawing.Size(190, 20)
        Me.cbx12.TabIndex = 11
        Me.cbx12.Text = "Candidate 12"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(212, 367)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "12:"
        '
        'TextBoxC12
        '
        Me.TextBoxC12.Location = New System.Drawing.Point(245, 364)
        Me.TextBoxC12.Name = "TextBoxC12"
        Me.TextBoxC12.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC12.TabIndex = 24
        '
        'cbx13
        '
        Me.cbx13.UseVisualStyleBackColor = True
        Me.cbx13.Location = New System.Drawing.Point(6, 390)
        Me.cbx13.Name = "cbx13"
        Me.cbx13.Size = New System.Drawing.Size(190, 20)
        Me.cbx13.TabIndex = 12
        Me.cbx13.Text = "Candidate 13"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(212, 399)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "13:"
        '
        'TextBoxC13
        '
        Me.TextBoxC13.Location = New System.Drawing.Point(245, 396)
        Me.TextBoxC13.Name = "TextBoxC13"
        Me.TextBoxC13.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC13.TabIndex = 26
        '
        'cbx14
        '
        Me.cbx14.UseVisualStyleBackColor = True
        Me.cbx14.Location = New System.Drawing.Point(6, 422)
        Me.cbx14.Name = "cbx14"
        Me.cbx14.Size = New System.Drawing.Size(190, 20)
        Me.cbx14.TabIndex = 13
        Me.cbx14.Text = "Candidate 14"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(212, 431)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "14:"
        '
        'TextBoxC14
        '
        Me.TextBoxC14.Location = New System.Drawing.Point(245, 428)
        Me.TextBoxC14.Name = "TextBoxC14"
        Me.TextBoxC14.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC14.TabIndex = 28
        '
        'cbx15
        '
        Me.cbx15.UseVisualStyleBackColor = True
        Me.cbx15.Location = New System.Drawing.Point(6, 454)
        Me.cbx15.Name = "cbx15"
        Me.cbx15.Size = New System.Drawing.Size(190, 20)
        Me.cbx15.TabIndex = 14
        Me.cbx15.Text = "Candidate 15"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(212, 463)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "15:"
        '
        'TextBoxC15
        '
        Me.TextBoxC15.Location = New System.Drawing.Point(245, 460)
        Me.TextBoxC15.Name = "TextBoxC15"
        Me.TextBoxC15.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC15.TabIndex = 30
        '
        'cbx16
        '
        Me.cbx16.UseVisualStyleBackColor = True
        Me.cbx16.Location = New System.Drawing.Point(6, 486)
        Me.cbx16.Name = "cbx16"
        Me.cbx16.Size = New System.Drawing.Size(190, 20)
        Me.cbx16.TabIndex = 15
        Me.cbx16.Text = "Candidate 16"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(212, 495)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "16:"
        '
        'TextBoxC16
        '
        Me.TextBoxC16.Location = New System.Drawing.Point(245, 492)
        Me.TextBoxC16.Name = "TextBoxC16"
        Me.TextBoxC16.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxC16.TabIndex = 32
        '
        'cbxAllClear
        '
        Me.cbxAllClear.UseVisualStyleBackColor = True
        Me.cbxAllClear.Location = New System.Drawing.Point(6, 518)
        Me.cbxAllClear.Name = "cbxAllClear"
        Me.cbxAllClear.Size = New System.Drawing.Size(190, 20)
        Me.cbxAllClear.TabIndex = 16
        Me.cbxAllClear.Text = "Clear all"
        '
        'TextBox17
        '
        Me.TextBox17.Multiline = True
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox17.Location = New System.Drawing.Point(212, 530)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(248, 34)
        Me.TextBox17.TabIndex = 33
        Me.TextBox17.Text = "Type the names and press Save names; the ticks mark who is in a segment."
        '
        'buttonSave
        '
        Me.buttonSave.UseVisualStyleBackColor = True
        Me.buttonSave.Location = New System.Drawing.Point(212, 568)
        Me.buttonSave.Name = "buttonSave"
        Me.buttonSave.Size = New System.Drawing.Size(120, 27)
        Me.buttonSave.TabIndex = 34
        Me.buttonSave.Text = "Save names"
        '
        'buttonCancel
        '
        Me.buttonCancel.UseVisualStyleBackColor = True
        Me.buttonCancel.Location = New System.Drawing.Point(340, 568)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(120, 27)
        Me.buttonCancel.TabIndex = 35
        Me.buttonCancel.Text = "Cancel"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(150, 593)
        Me.Panel6.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbLocation)
        Me.GroupBox3.Controls.Add(Me.rbScene)
        Me.GroupBox3.Controls.Add(Me.rbRecordType)
        Me.GroupBox3.Controls.Add(Me.rbEpisode)
        Me.GroupBox3.Controls.Add(Me.rbDay)
        Me.GroupBox3.Controls.Add(Me.rbLogger)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 200)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.Text = "Table"
        '
        'rbLocation
        '
        Me.rbLocation.UseVisualStyleBackColor = True
        Me.rbLocation.Location = New System.Drawing.Point(10, 20)
        Me.rbLocation.Name = "rbLocation"
        Me.rbLocation.Size = New System.Drawing.Size(120, 20)
        Me.rbLocation.TabIndex = 0
        Me.rbLocation.Text = "Location"
        '
        'rbScene
        '
        Me.rbScene.UseVisualStyleBackColor = True
        Me.rbScene.Location = New System.Drawing.Point(10, 48)
        Me.rbScene.Name = "rbScene"
        Me.rbScene.Size = New System.Drawing.Size(120, 20)
        Me.rbScene.TabIndex = 1
        Me.rbScene.Text = "Scene"
        '
        'rbRecordType
        '
        Me.rbRecordType.UseVisualStyleBackColor = True
        Me.rbRecordType.Location = New System.Drawing.Point(10, 76)
        Me.rbRecordType.Name = "rbRecordType"
        Me.rbRecordType.Size = New System.Drawing.Size(120, 20)
        Me.rbRecordType.TabIndex = 2
        Me.rbRecordType.Text = "Record type"
        '
        'rbEpisode
        '
        Me.rbEpisode.UseVisualStyleBackColor = True
        Me.rbEpisode.Location = New System.Drawing.Point(10, 104)
        Me.rbEpisode.Name = "rbEpisode"
        Me.rbEpisode.Size = New System.Drawing.Size(120, 20)
        Me.rbEpisode.TabIndex = 3
        Me.rbEpisode.Text = "Episode"
        '
        'rbDay
        '
        Me.rbDay.UseVisualStyleBackColor = True
        Me.rbDay.Location = New System.Drawing.Point(10, 132)
        Me.rbDay.Name = "rbDay"
        Me.rbDay.Size = New System.Drawing.Size(120, 20)
        Me.rbDay.TabIndex = 4
        Me.rbDay.Text = "Day"
        '
        'rbLogger
        '
        Me.rbLogger.UseVisualStyleBackColor = True
        Me.rbLogger.Location = New System.Drawing.Point(10, 160)
        Me.rbLogger.Name = "rbLogger"
        Me.rbLogger.Size = New System.Drawing.Size(120, 20)
        Me.rbLogger.TabIndex = 5
        Me.rbLogger.Text = "Logger"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox6)
        Me.Panel7.Controls.Add(Me.GroupBoxServer)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(153, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(316, 593)
        Me.Panel7.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ListBoxStemTables)
        Me.GroupBox6.Controls.Add(Me.btnNew)
        Me.GroupBox6.Controls.Add(Me.btnEdit)
        Me.GroupBox6.Controls.Add(Me.btnDelete)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(310, 480)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.Text = "Records"
        '
        'ListBoxStemTables
        '
        Me.ListBoxStemTables.FormattingEnabled = True
        Me.ListBoxStemTables.Location = New System.Drawing.Point(6, 19)
        Me.ListBoxStemTables.Name = "ListBoxStemTables"
        Me.ListBoxStemTables.Size = New System.Drawing.Size(298, 420)
        Me.ListBoxStemTables.TabIndex = 0
        '
        'btnNew
        '
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnNew.Enabled = False
        Me.btnNew.Location = New System.Drawing.Point(6, 445)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(90, 27)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "New"
        '
        'btnEdit
        '
        Me.btnEdit.UseVisualStyleBackColor = True
        Me.btnEdit.Enabled = False
        Me.btnEdit.Visible = False
        Me.btnEdit.Location = New System.Drawing.Point(110, 445)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 27)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(214, 445)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 27)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        '
        'GroupBoxServer
        '
        Me.GroupBoxServer.Controls.Add(Me.TextBoxIPDatabase)
        Me.GroupBoxServer.Controls.Add(Me.btnChange)
        Me.GroupBoxServer.Location = New System.Drawing.Point(3, 490)
        Me.GroupBoxServer.Name = "GroupBoxServer"
        Me.GroupBoxServer.Size = New System.Drawing.Size(310, 60)
        Me.GroupBoxServer.TabIndex = 1
        Me.GroupBoxServer.Text = "Database server"
        '
        'TextBoxIPDatabase
        '
        Me.TextBoxIPDatabase.ReadOnly = True
        Me.TextBoxIPDatabase.Location = New System.Drawing.Point(6, 24)
        Me.TextBoxIPDatabase.Name = "TextBoxIPDatabase"
        Me.TextBoxIPDatabase.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxIPDatabase.TabIndex = 0
        '
        'btnChange
        '
        Me.btnChange.UseVisualStyleBackColor = True
        Me.btnChange.Visible = False
        Me.btnChange.Location = New System.Drawing.Point(214, 21)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(90, 27)
        Me.btnChange.TabIndex = 1
        Me.btnChange.Text = "Change"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(200, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Report"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.Location = New System.Drawing.Point(10, 35)
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(450, 60)
        Me.TextBoxDescription.TabIndex = 1
        Me.TextBoxDescription.Text = "Filter the logged segments, print them to PDF or text, or export them to CSV, Windows Movie Maker, Avid ALE or Excel."
        '
        'btnReport
        '
        Me.btnReport.UseVisualStyleBackColor = True
        Me.btnReport.Location = New System.Drawing.Point(10, 105)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(150, 30)
        Me.btnReport.TabIndex = 2
        Me.btnReport.Text = "Open report"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbXDCAM)
        Me.GroupBox7.Controls.Add(Me.rbOtherFormats)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(460, 60)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.Text = "Clip format"
        '
        'rbXDCAM
        '
        Me.rbXDCAM.Checked = True
        Me.rbXDCAM.UseVisualStyleBackColor = True
        Me.rbXDCAM.Location = New System.Drawing.Point(10, 25)
        Me.rbXDCAM.Name = "rbXDCAM"
        Me.rbXDCAM.Size = New System.Drawing.Size(150, 20)
        Me.rbXDCAM.TabIndex = 0
        Me.rbXDCAM.Text = "XDCAM (MXF)"
        '
        'rbOtherFormats
        '
        Me.rbOtherFormats.UseVisualStyleBackColor = True
        Me.rbOtherFormats.Location = New System.Drawing.Point(200, 25)
        Me.rbOtherFormats.Name = "rbOtherFormats"
        Me.rbOtherFormats.Size = New System.Drawing.Size(150, 20)
        Me.rbOtherFormats.TabIndex = 1
        Me.rbOtherFormats.Text = "Other formats"
        '
        'TabControlFormats
        '
        Me.TabControlFormats.Controls.Add(Me.TabPageMXF)
        Me.TabControlFormats.Controls.Add(Me.TabPageOtherFormats)
        Me.TabControlFormats.Location = New System.Drawing.Point(6, 72)
        Me.TabControlFormats.Name = "TabControlFormats"
        Me.TabControlFormats.Size = New System.Drawing.Size(460, 440)
        Me.TabControlFormats.TabIndex = 1
        '
        'TabPageMXF
        '
        Me.TabPageMXF.Controls.Add(Me.TextBox1)
        Me.TabPageMXF.UseVisualStyleBackColor = True
        Me.TabPageMXF.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMXF.Name = "TabPageMXF"
        Me.TabPageMXF.Size = New System.Drawing.Size(452, 414)
        Me.TabPageMXF.TabIndex = 0
        Me.TabPageMXF.Text = "XDCAM"
        '
        'TextBox1
        '
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Location = New System.Drawing.Point(6, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(440, 60)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "XDCAM clips are MXF files; their time code comes from the clip's M01.XML file."
        '
        'TabPageOtherFormats
        '
        Me.TabPageOtherFormats.Controls.Add(Me.clbFormats)
        Me.TabPageOtherFormats.UseVisualStyleBackColor = True
        Me.TabPageOtherFormats.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOtherFormats.Name = "TabPageOtherFormats"
        Me.TabPageOtherFormats.Size = New System.Drawing.Size(452, 414)
        Me.TabPageOtherFormats.TabIndex = 1
        Me.TabPageOtherFormats.Text = "Other formats"
        '
        'clbFormats
        '
        Me.clbFormats.Items.AddRange(New Object() {"MXF", "MP4", "MOV", "AVI", "MTS", "M2TS", "MPG", "WMV", "DV", "MKV"})
        Me.clbFormats.CheckOnClick = True
        Me.clbFormats.FormattingEnabled = True
        Me.clbFormats.Location = New System.Drawing.Point(6, 6)
        Me.clbFormats.Name = "clbFormats"
        Me.clbFormats.Size = New System.Drawing.Size(200, 400)
        Me.clbFormats.TabIndex = 0
        '
        'LinkLabelFormats
        '
        Me.LinkLabelFormats.AutoSize = True
        Me.LinkLabelFormats.Location = New System.Drawing.Point(6, 520)
        Me.LinkLabelFormats.Name = "LinkLabelFormats"
        Me.LinkLabelFormats.Size = New System.Drawing.Size(300, 13)
        Me.LinkLabelFormats.TabIndex = 2
        Me.LinkLabelFormats.Text = "Missing a format? Mail us."
        '
        'GroupboxVersion
        '
        Me.GroupboxVersion.Controls.Add(Me.lbldesc)
        Me.GroupboxVersion.Controls.Add(Me.lblProductname)
        Me.GroupboxVersion.Controls.Add(Me.Label29)
        Me.GroupboxVersion.Controls.Add(Me.lblVersion)
        Me.GroupboxVersion.Controls.Add(Me.lbldescCompany)
        Me.GroupboxVersion.Controls.Add(Me.lblCompany)
        Me.GroupboxVersion.Controls.Add(Me.Label27)
        Me.GroupboxVersion.Controls.Add(Me.lblCopyright)
        Me.GroupboxVersion.Controls.Add(Me.Label19)
        Me.GroupboxVersion.Controls.Add(Me.lblBuildDate)
        Me.GroupboxVersion.Controls.Add(Me.Label20)
        Me.GroupboxVersion.Controls.Add(Me.lblRegistered)
        Me.GroupboxVersion.Controls.Add(Me.Info)
        Me.GroupboxVersion.Location = New System.Drawing.Point(6, 6)
        Me.GroupboxVersion.Name = "GroupboxVersion"
        Me.GroupboxVersion.Size = New System.Drawing.Size(460, 230)
        Me.GroupboxVersion.TabIndex = 0
        Me.GroupboxVersion.Text = "Version"
        '
        'lbldesc
        '
        Me.lbldesc.AutoSize = True
        Me.lbldesc.Location = New System.Drawing.Point(10, 50)
        Me.lbldesc.Name = "lbldesc"
        Me.lbldesc.Size = New System.Drawing.Size(90, 13)
        Me.lbldesc.TabIndex = 0
        Me.lbldesc.Text = "Product:"
        '
        'lblProductname
        '
        Me.lblProductname.AutoSize = True
        Me.lblProductname.Location = New System.Drawing.Point(110, 50)
        Me.lblProductname.Name = "lblProductname"
        Me.lblProductname.Size = New System.Drawing.Size(340, 13)
        Me.lblProductname.TabIndex = 1
        Me.lblProductname.Text = "..."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 78)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Version:"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(110, 78)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(340, 13)
        Me.lblVersion.TabIndex = 3
        Me.lblVersion.Text = "..."
        '
        'lbldescCompany
        '
        Me.lbldescCompany.AutoSize = True
        Me.lbldescCompany.Location = New System.Drawing.Point(10, 106)
        Me.lbldescCompany.Name = "lbldescCompany"
        Me.lbldescCompany.Size = New System.Drawing.Size(90, 13)
        Me.lbldescCompany.TabIndex = 4
        Me.lbldescCompany.Text = "Company:"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(110, 106)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(340, 13)
        Me.lblCompany.TabIndex = 5
        Me.lblCompany.Text = "..."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 134)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Copyright:"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(110, 134)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(340, 13)
        Me.lblCopyright.TabIndex = 7
        Me.lblCopyright.Text = "..."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 162)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Build date:"
        '
        'lblBuildDate
        '
        Me.lblBuildDate.AutoSize = True
        Me.lblBuildDate.Location = New System.Drawing.Point(110, 162)
        Me.lblBuildDate.Name = "lblBuildDate"
        Me.lblBuildDate.Size = New System.Drawing.Size(340, 13)
        Me.lblBuildDate.TabIndex = 9
        Me.lblBuildDate.Text = "..."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 190)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 13)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Registration:"
        '
        'lblRegistered
        '
        Me.lblRegistered.AutoSize = True
        Me.lblRegistered.Location = New System.Drawing.Point(110, 190)
        Me.lblRegistered.Name = "lblRegistered"
        Me.lblRegistered.Size = New System.Drawing.Size(340, 13)
        Me.lblRegistered.TabIndex = 11
        Me.lblRegistered.Text = "..."
        '
        'Info
        '
        Me.Info.AutoSize = True
        Me.Info.Location = New System.Drawing.Point(10, 22)
        Me.Info.Name = "Info"
        Me.Info.Size = New System.Drawing.Size(200, 13)
        Me.Info.TabIndex = 12
        Me.Info.Text = "OlympicLog"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRegister)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 242)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(460, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Registration"
        '
        'btnRegister
        '
        Me.btnRegister.UseVisualStyleBackColor = True
        Me.btnRegister.Location = New System.Drawing.Point(10, 20)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(120, 27)
        Me.btnRegister.TabIndex = 0
        Me.btnRegister.Text = "Register"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 310)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(300, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.Text = "support@cliplogger.example"
        '
        'FormMainOlympicLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1250, 940)
        Me.Controls.Add(Me.tlpquicktimedock)
        Me.Controls.Add(Me.GroupBoxButtons)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ListViewSpots)
        Me.Controls.Add(Me.btnPreviousRecord)
        Me.Controls.Add(Me.btnNextRecord)
        Me.Controls.Add(Me.TextBoxRecordNumber)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl)
        Me.Name = "FormMainOlympicLog"
        Me.Location = New System.Drawing.Point(0, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OlympicLog"
        Me.tlpquicktimedock.ResumeLayout(False)
        Me.pnldockquicktime.ResumeLayout(False)
        Me.pnldocktrackbar.ResumeLayout(False)
        Me.GroupBoxdocktrackbar.ResumeLayout(False)
        Me.pnldockdescription.ResumeLayout(False)
        Me.GroupBoxButtons.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBoxClipName.ResumeLayout(False)
        Me.GroupBoxDiskName.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.TabPageSelectClips.ResumeLayout(False)
        Me.TabPageCandidates.ResumeLayout(False)
        Me.TabPageBasicData.ResumeLayout(False)
        Me.TabPageReport.ResumeLayout(False)
        Me.TabPageFormats.ResumeLayout(False)
        Me.TabPageInfo.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelCandidates.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBoxServer.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabControlFormats.ResumeLayout(False)
        Me.TabPageMXF.ResumeLayout(False)
        Me.TabPageOtherFormats.ResumeLayout(False)
        Me.GroupboxVersion.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents quickTimePlayer As AxQTOControlLib.AxQTControl
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSelectClips As System.Windows.Forms.TabPage
    Friend WithEvents LabelSelectDrive As System.Windows.Forms.Label
    Friend WithEvents ListBoxFiles As System.Windows.Forms.ListBox
    Friend WithEvents cbxDrives As System.Windows.Forms.ComboBox
    Friend WithEvents ListBoxSubDirs As System.Windows.Forms.ListBox
    Friend WithEvents TabPageCandidates As System.Windows.Forms.TabPage
    Friend WithEvents PanelCandidates As System.Windows.Forms.Panel
    Friend WithEvents cbxAllClear As System.Windows.Forms.CheckBox
    Friend WithEvents cbx16 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx15 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx14 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx13 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx12 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx10 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx1 As System.Windows.Forms.CheckBox
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    Friend WithEvents buttonSave As System.Windows.Forms.Button
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC14 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC15 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC16 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC13 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC10 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC11 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC12 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC9 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC8 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtSelectedClip As System.Windows.Forms.TextBox
    Private WithEvents textBoxLoadedFile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxButtons As System.Windows.Forms.GroupBox
    Private WithEvents btnForwardTimes3 As System.Windows.Forms.Button
    Private WithEvents buttonFastForward As System.Windows.Forms.Button
End Class
