' Stand-in for the VLC player control (Vlc.DotNet.Forms.VlcControl and the namespace
' Vlc.DotNet.Core): a plain control that plays nothing.
Namespace Vlc.DotNet.Core
    ''' <summary>Gives the imported namespace a member; the program uses nothing of it.</summary>
    Public Class VlcMediaPlayer
    End Class
End Namespace

Namespace Vlc.DotNet.Forms
    Public Class VlcControl
        Inherits Control
    End Class
End Namespace
