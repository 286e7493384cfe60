Imports System.ComponentModel
Imports QTOControlLib
Public Class MediaSequence
    Implements IDisposable
    Public Enum mediaTypes
        unknown = 0
        video = 1
        picture = 2
        audio = 3
    End Enum

    Public Enum videoTypes
        unknown = 0
        PAL = 1
        NTSC = 2
        SECAM = 3
    End Enum

    ''' <summary>
    ''' Describes one clip: its source addresses, in and out times with their timecode strings,
    ''' frame rate, and a timeScale that time_duration is divided by to get the duration shown in
    ''' addToLstViewEDL.
    ''' </summary>
    Public Structure videoPart
        Dim media_URL As String
        Dim media_highRes_URL As String
        Dim time_duration As Double
        Dim time_In As Double
        Dim time_Out As Double
        Dim tc_In As String
        Dim tc_Out As String
        Dim mediaType As MediaSequence.mediaTypes
        Dim frameRate As Double
        Dim videoType As MediaSequence.videoTypes
        Dim uniqueID As Integer
        Dim description As String
        Dim timeScale As Double
    End Structure
    Public Delegate Sub QTLabelEventHandler(ByVal sender As Object, ByVal ee As QTLabelEventArgs)
    Public Event QTLabelEvent As QTLabelEventHandler
    Private m_lblBlockProperties As QTLabelProperties = Nothing
    Private m_lblBlock As QTLabel = Nothing
    Private m_totalDuration As Double = 0
    Private m_lastPosInTimeLine As Double = 0

    Private m_Blocks As System.Collections.Generic.List(Of QTLabel)
    Private m_cv As System.Windows.Forms.Control
    Private m_cv_width As Double
    Private m_ViewBox As System.Windows.Forms.ListBox
    Private m_ViewBox_width As Double

    Private m_QTCtrl1 As QTOControlLib.IQTControl
    Private m_QTCtrl2 As QTOControlLib.IQTControl
    ''' <summary>
    ''' This and the other set methods only store the reference; ByRef would let them reassign the
    ''' caller's variable, but they never do. Dispose does not release the two QT controls.
    ''' </summary>
    Sub setQT_Ctrl1(ByRef ctr As QTOControlLib.IQTControl)

        Me.m_QTCtrl1 = ctr

    End Sub
    Sub setQT_Ctrl2(ByRef ctr As QTOControlLib.IQTControl)

        Me.m_QTCtrl2 = ctr

    End Sub

    Sub setCV(ByRef cv As System.Windows.Forms.Control)
        Me.m_cv = cv

    End Sub
    Sub setViewBox(ByRef vb As System.Windows.Forms.ListBox)
        Me.m_ViewBox = vb
    End Sub

    ''' <summary>
    ''' A value stored for callers; it is not read from the control passed to setCV.
    ''' </summary>
    Public Property cv_Width() As Double
        Get
            Return Me.m_cv_width
        End Get
        Set(ByVal value As Double)
            Me.m_cv_width = value
        End Set
    End Property
    'Standard constructor 
    Sub New()
        ' The block list must exist before remove or Dispose runs, since both use it without a
        ' null check.
        Me.m_Blocks = New System.Collections.Generic.List(Of QTLabel)

    End Sub
    Private Sub addToLstViewEDL(ByVal vp As videoPart)
        Dim dt As New DataTable

        dt.Columns.Add("Clip name")
        dt.Columns.Add("Description")
        dt.Columns.Add("Mark In")
        dt.Columns.Add("Mark Out")
        dt.Columns.Add("Duration")

        ' Duration is time_duration divided by timeScale, times 10, rounded to two decimals: 1200
        ' over 600 gives "20". Because the division is on Doubles, a zero timeScale gives Infinity
        ' or NaN text rather than an exception.
        dt.Rows.Add(New Object() {vp.media_URL, vp.description, vp.tc_In, vp.tc_Out, (Math.Round(((vp.time_duration / vp.timeScale) * 10), 2)).ToString})
        dt.Dispose()

    End Sub
    Public Sub remove(ByVal pos As Integer)

        ' pos indexes the current list order; outside 0 to Count-1, List.RemoveAt throws
        ' ArgumentOutOfRangeException, and after a removal the later blocks shift down by one.
        Me.m_Blocks.RemoveAt(pos)

    End Sub
    Public ReadOnly Property totalDuration() As Double
        Get
            Return Me.m_totalDuration


        End Get
    End Property

    Public ReadOnly Property lastPos_In_TimeLine() As Double
        Get
            Return Me.m_lastPosInTimeLine

        End Get
    End Property


    Private disposedValue As Boolean = False        ' To detect redundant calls


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag makes repeated calls do nothing, and references are cleared only when disposing
        ' is True, as it is when called from Dispose().
        If Not Me.disposedValue Then
            If disposing Then
                Me.m_Blocks.Clear()
                Me.m_cv = Nothing
                Me.m_ViewBox = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' listsort
    Private Shared Function sortQTLabelsInTimeLine(ByVal x As QTLabel, ByVal y As QTLabel) As Integer
        ' Comparison for List.Sort that orders labels by ascending xPos; equal positions compare
        ' as 0, and List.Sort does not keep their original order.
        Return x.xPos.CompareTo(y.xPos)

    End Function
#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
