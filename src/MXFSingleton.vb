Imports System.IO

''' <summary>
''' The program's settings, read from OlympicLog.ini beside the program. One shared instance serves
''' every form; SetIniValues writes the values back and ReloadIniValues reads them again.
''' </summary>
Public Class MXFSingleton
    ''' <summary>
    ''' Built by the first read of Instance and then handed to every caller for the rest of the
    ''' program's run.
    ''' </summary>
    Private Shared m_Instance As MXFSingleton
    ''' <summary>
    ''' The path comes from the assembly's own folder rather than the working directory, so the same
    ''' file is found whatever folder the program starts in.
    ''' </summary>
    Private ReadOnly iniFile As String = Path.Combine(Path.GetDirectoryName(GetType(MXFSingleton).Assembly.Location), "OlympicLog.ini")

    Public DatabaseServer As String = String.Empty
    Public DatabaseName As String = String.Empty
    Public DatabaseUser As String = String.Empty
    Public DatabasePassword As String = String.Empty
    Public UserName As String = String.Empty
    Public Key As String = String.Empty

    Private Sub New()
        ReloadIniValues()
    End Sub

    Public Shared ReadOnly Property Instance() As MXFSingleton
        Get
            If m_Instance Is Nothing Then m_Instance = New MXFSingleton
            Return m_Instance
        End Get
    End Property

    Public ReadOnly Property DatabaseConnectionString() As String
        Get
            Return String.Format("server={0};database={1};user id={2};password={3};SslMode=None", DatabaseServer, DatabaseName, DatabaseUser, DatabasePassword)
        End Get
    End Property

    ''' <summary>
    ''' A writable folder for temporary files such as the video thumbnail.
    ''' </summary>
    Public ReadOnly Property TempDir() As String
        Get
            ' CreateDirectory returns the folder when it already exists, so each read makes sure
            ' it is there and gives the same path.
            Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "OlympicLog")).FullName
        End Get
    End Property

    Public Sub ReloadIniValues()
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If File.Exists(iniFile) Then
            For Each line As String In File.ReadAllLines(iniFile)
                Dim separator As Integer = line.IndexOf("="c)
                ' The key is split off at the first '=', so "Password = a=b" stores Password as
                ' "a=b". Section headers have no '=' and drop out, keys from every section share
                ' one dictionary, and a repeated key keeps its last value.
                If separator > 0 AndAlso Not line.TrimStart.StartsWith(";") Then values(line.Substring(0, separator).Trim) = line.Substring(separator + 1).Trim
            Next
        End If
        ' For a key missing from the file, TryGetValue sets the field to Nothing rather than
        ' empty, and String.Format in DatabaseConnectionString turns that into an empty piece.
        values.TryGetValue("Server", DatabaseServer)
        values.TryGetValue("Database", DatabaseName)
        values.TryGetValue("User", DatabaseUser)
        values.TryGetValue("Password", DatabasePassword)
        values.TryGetValue("UserName", UserName)
        values.TryGetValue("Key", Key)
    End Sub

    Public Sub SetIniValues()
        ' Rewrites the whole file with these nine lines, so any comments or other keys in it are
        ' lost.
        File.WriteAllLines(iniFile, New String() {
            "[Database]",
            "Server=" & DatabaseServer,
            "Database=" & DatabaseName,
            "User=" & DatabaseUser,
            "Password=" & DatabasePassword,
            "[Logger]",
            "UserName=" & UserName,
            "[Registration]",
            "Key=" & Key})
    End Sub
End Class
