''' <summary>
''' Holds six text fields (Location, Scene, RecordType, Episode, Day, ClipName) and sixteen Boolean
''' flags, cbx1 to cbx16, as one record of defaults. The constructor and Update assign every field
''' from their parameters in the same order, so Update refills an existing instance in place and any
''' holder of a reference sees the new values, while New creates a separate record. Both take all 22
''' values at once, with no validation, so Nothing strings are stored as given. The flags are passed
''' positionally as c1 to c16 with nothing else to tell them apart, so shifting one argument moves
''' every later flag. All fields are public and can also be written directly.
''' </summary>
Public Class DefaultData
    Public Location As String
    Public Scene As String
    Public RecordType As String
    Public Episode As String
    Public Day As String
    Public ClipName As String
    Public cbx1 As Boolean
    Public cbx2 As Boolean
    Public cbx3 As Boolean
    Public cbx4 As Boolean
    Public cbx5 As Boolean
    Public cbx6 As Boolean
    Public cbx7 As Boolean
    Public cbx8 As Boolean
    Public cbx9 As Boolean
    Public cbx10 As Boolean
    Public cbx11 As Boolean
    Public cbx12 As Boolean
    Public cbx13 As Boolean
    Public cbx14 As Boolean
    Public cbx15 As Boolean
    Public cbx16 As Boolean


    Public Sub New(ByVal _location As String, ByVal _scene As String, ByVal _recordtype As String, ByVal _episode As String, _
    ByVal _day As String, ByVal _clipname As String, ByVal c1 As Boolean, ByVal c2 As Boolean, _
    ByVal c3 As Boolean, ByVal c4 As Boolean, ByVal c5 As Boolean, ByVal c6 As Boolean, ByVal c7 As Boolean, _
    ByVal c8 As Boolean, ByVal c9 As Boolean, ByVal c10 As Boolean, ByVal c11 As Boolean, ByVal c12 As Boolean, _
    ByVal c13 As Boolean, ByVal c14 As Boolean, ByVal c15 As Boolean, ByVal c16 As Boolean)

        Me.Location = _location
        Me.Scene = _scene
        Me.RecordType = _recordtype
        Me.Episode = _episode
        Me.Day = _day
        Me.ClipName = _clipname
        Me.cbx1 = c1
        Me.cbx2 = c2
        Me.cbx3 = c3
        Me.cbx4 = c4
        Me.cbx5 = c5
        Me.cbx6 = c6
        Me.cbx7 = c7
        Me.cbx8 = c8
        Me.cbx9 = c9
        Me.cbx10 = c10
        Me.cbx11 = c11
        Me.cbx12 = c12
        Me.cbx13 = c13
        Me.cbx14 = c14
        Me.cbx15 = c15
        Me.cbx16 = c16
    End Sub

    Public Sub Update(ByVal _location As String, ByVal _scene As String, ByVal _recordtype As String, ByVal _episode As String, _
    ByVal _day As String, ByVal _clipname As String, ByVal c1 As Boolean, ByVal c2 As Boolean, _
    ByVal c3 As Boolean, ByVal c4 As Boolean, ByVal c5 As Boolean, ByVal c6 As Boolean, ByVal c7 As Boolean, _
    ByVal c8 As Boolean, ByVal c9 As Boolean, ByVal c10 As Boolean, ByVal c11 As Boolean, ByVal c12 As Boolean, _
    ByVal c13 As Boolean, ByVal c14 As Boolean, ByVal c15 As Boolean, ByVal c16 As Boolean)

        Me.Location = _location
        Me.Scene = _scene
        Me.RecordType = _recordtype
        Me.Episode = _episode
        Me.Day = _day
        Me.ClipName = _clipname
        Me.cbx1 = c1
        Me.cbx2 = c2
        Me.cbx3 = c3
        Me.cbx4 = c4
        Me.cbx5 = c5
        Me.cbx6 = c6
        Me.cbx7 = c7
        Me.cbx8 = c8
        Me.cbx9 = c9
        Me.cbx10 = c10
        Me.cbx11 = c11
        Me.cbx12 = c12
        Me.cbx13 = c13
        Me.cbx14 = c14
        Me.cbx15 = c15
        Me.cbx16 = c16
    End Sub

End Class
