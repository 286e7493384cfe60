' Declares some of the main form's controls, namely playback buttons, a panel and a text box, each
' as a WithEvents field so that Handles clauses anywhere in the partial class can bind to their
' events.
Imports System.Windows.Forms
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports Vlc.DotNet.Forms

Partial Public Class FormMainOlympicLog
    Inherits System.Windows.Forms.Form


    Private WithEvents buttonFastReverse As System.Windows.Forms.Button
    Private WithEvents buttonRewind As System.Windows.Forms.Button
    Private WithEvents buttonPlay As System.Windows.Forms.Button
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnStop As System.Windows.Forms.Button
    Private WithEvents btnBack5sec As System.Windows.Forms.Button
    Private WithEvents TextBoxIPDatabase As System.Windows.Forms.TextBox
End Class
