''' <summary>
''' The block label of a media sequence; sortQTLabelsInTimeLine orders blocks by xPos.
''' </summary>
Public Class QTLabel
    Inherits Label
    Public xPos As Double
End Class
