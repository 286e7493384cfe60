''' <summary>
''' Declares the ThumbCreator class; this declaration adds no members.
''' </summary>
Public Class ThumbCreator

End Class
