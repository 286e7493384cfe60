' Stand-in for the QuickTime player ActiveX control (AxQTOControlLib.AxQTControl and
' QTOControlLib.IQTControl). It decodes nothing: it keeps the loaded file (URL) and a real movie
' clock, and paints the file's name and its time.
Imports System.Diagnostics

Namespace QTOControlLib
    Public Interface IQTControl
        Property URL As String
        ReadOnly Property Movie As QTMovie
    End Interface

    ''' <summary>The movie clock: Time runs at rate × elapsed time in TimeScale units a second.</summary>
    Public Class QTMovie
        ''' <summary>
        ''' This is fixed at 600 here, whereas a QuickTime movie carries its own time scale, so Time
        ''' ÷ TimeScale gives seconds only as this stub counts them.
        ''' </summary>
        Public ReadOnly Property TimeScale As Integer = 600
        Private baseTime As Double
        Private rate As Single
        Private ReadOnly clock As New Stopwatch

        Public Property Time As Integer
            Get
                ' There is no movie length here, so Time keeps rising while playing, whereas
                ' QuickTime stops at the end of the movie.
                Dim t As Double = baseTime + rate * clock.Elapsed.TotalSeconds * TimeScale
                Return CInt(Math.Max(0, t))
            End Get
            Set(value As Integer)
                baseTime = Math.Max(0, value)
                If clock.IsRunning Then clock.Restart() Else clock.Reset()
            End Set
        End Property

        Public Sub Play(Optional ByVal playRate As Single = 1)
            baseTime = Time
            rate = playRate
            clock.Restart()
        End Sub

        Public Sub Pause()
            baseTime = Time
            clock.Reset()
        End Sub

        Public Sub [Stop]()
            Pause()
        End Sub

        Public ReadOnly Property IsPlaying As Boolean
            Get
                Return clock.IsRunning
            End Get
        End Property
    End Class
End Namespace

Namespace AxQTOControlLib
    Public Class AxQTControl
        Inherits Control
        Implements QTOControlLib.IQTControl

        Private m_URL As String = String.Empty
        Private ReadOnly m_Movie As New QTOControlLib.QTMovie
        Private WithEvents repaintTimer As New Timer With {.Interval = 200, .Enabled = True}

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Property URL As String Implements QTOControlLib.IQTControl.URL
            Get
                Return m_URL
            End Get
            Set(value As String)
                m_URL = value
                m_Movie.Time = 0
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Movie As QTOControlLib.QTMovie Implements QTOControlLib.IQTControl.Movie
            Get
                Return m_Movie
            End Get
        End Property

        Private Sub repaintTimer_Tick(sender As Object, e As EventArgs) Handles repaintTimer.Tick
            If m_Movie.IsPlaying Then Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim seconds As Double = m_Movie.Time / m_Movie.TimeScale
            Dim text As String = IO.Path.GetFileName(m_URL) & Environment.NewLine & seconds.ToString("0.00") & " s"
            TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then repaintTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
