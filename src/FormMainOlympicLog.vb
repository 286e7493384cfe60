' Declares the designer-managed controls and the private state of a form that hosts a VLC player
' control, a track bar, mark-in and mark-out buttons with their time boxes, and combo boxes for
' location, scene, record type, episode and day. Data access goes through a MySQL data adapter and
' DataTable pair, with the connection string and user name held as fields. Timecode positions are
' kept both as text and as an integer frame count, at a fixed rate of 25 frames per second.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMainOlympicLog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers with a Handles clause attach when the
    ''' designer assigns the field, and detach if the field is reassigned.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSaveHoldNext As System.Windows.Forms.Button
    Friend WithEvents ButtonSaveNext As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGotoMarkOut As System.Windows.Forms.Button
    Friend WithEvents btnGotoMarkIn As System.Windows.Forms.Button
    Friend WithEvents btnMarkOut As System.Windows.Forms.Button
    Friend WithEvents btnMarkIn As System.Windows.Forms.Button
    Friend WithEvents txtMarkOut As System.Windows.Forms.TextBox
    Friend WithEvents txtMarkIn As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTime As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LabelFilesInDirectory As System.Windows.Forms.Label
    Friend WithEvents TabPageBasicData As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxdocktrackbar As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRecordType As System.Windows.Forms.RadioButton
    Friend WithEvents rbScene As System.Windows.Forms.RadioButton
    Friend WithEvents rbLocation As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents ListBoxStemTables As System.Windows.Forms.ListBox
    Friend WithEvents GroupBoxServer As System.Windows.Forms.GroupBox
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents rbLogger As System.Windows.Forms.RadioButton
    Friend WithEvents rbDay As System.Windows.Forms.RadioButton
    Friend WithEvents rbEpisode As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxDay As System.Windows.Forms.ComboBox
    Friend WithEvents cbxEpisode As System.Windows.Forms.ComboBox
    Friend WithEvents cbxRecordType As System.Windows.Forms.ComboBox
    Friend WithEvents cbxScene As System.Windows.Forms.ComboBox
    Friend WithEvents cbxLocation As System.Windows.Forms.ComboBox
    Friend WithEvents tlpquicktimedock As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnldockquicktime As System.Windows.Forms.Panel
    Friend WithEvents pnldocktrackbar As System.Windows.Forms.Panel
    Friend WithEvents pnldockdescription As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxClipName As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveClipName As System.Windows.Forms.Button
    Friend WithEvents TextBoxClipName As System.Windows.Forms.TextBox
    Friend WithEvents TabPageInfo As System.Windows.Forms.TabPage
    Friend WithEvents GroupboxVersion As System.Windows.Forms.GroupBox
    Friend WithEvents rbOtherFormats As System.Windows.Forms.RadioButton
    Friend WithEvents rbXDCAM As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The player surface comes from the Vlc.DotNet.Forms library rather than from Windows Forms
    ''' itself.
    ''' </summary>
    Friend WithEvents vlcControl As Vlc.DotNet.Forms.VlcControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A BackgroundWorker raises ProgressChanged and RunWorkerCompleted on the thread that started
    ''' it, so those handlers may touch controls when it is started from the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker

    Private MouseIsDown As Boolean
    Private SelectedFile As [String]
    Private trd As Thread
    ''' <summary>
    ''' The adapter fills and updates dataTableSpotInfo, so the two must stay paired to the same
    ''' query.
    ''' </summary>
    Private dataAdapterSpotInfo As MySqlDataAdapter
    Private dataTableSpotInfo As DataTable

    ''' <summary>
    ''' At 25 fps, a timecode of 00:00:01:05 is 1*25+5 = 30 frames, and one hour is 90000 frames,
    ''' well within Integer range.
    ''' </summary>
    Private Const FramesPerSecond As Integer = 25

    Private DatabaseConnectionString As String
    Private UserName As String
    ''' <summary>
    ''' Each placeholder is wrapped in angle brackets, which keeps it distinct from ordinary typed
    ''' values.
    ''' </summary>
    Private Const DefaultDescriptionText As String = "<enter Description of scene>"
    Private Const DefaultClipNameText As String = "<clipname>"
    Private Const DefaultLocation As String = "<location>"
    Private Const DefaultScene As String = "<scene>"
    Private Const DefaultRecordType As String = "<recordtype>"
    Private Const DefaultEpisode As String = "<episode>"
    Private Const DefaultDay As String = "<day>"
    ''' <summary>
    ''' This is a zero timecode in four two-digit fields, hours:minutes:seconds:frames, where the
    ''' frame field runs from 00 to 24 at this rate.
    ''' </summary>
    Private Const DefaultMarkTime As String = "00:00:00:00"

    Private timeCodeInstance As TimeCode

    Private TimeCodeNumber As String
    ''' <summary>
    ''' This holds the same position as the timecode text, counted in frames at FramesPerSecond.
    ''' </summary>
    Private TimeCodeInFrames As Integer
    Private TimeStart As String
    Private TimeEnd As String

    Private defaultData As DefaultData

    Private mxfSingleton As MXFSingleton


    Private Mode As EditMode

    ''' <summary>
    ''' Unlike the other state, Duration is Public, so code outside the form can read or set it.
    ''' </summary>
    Public Duration As String
End Class
