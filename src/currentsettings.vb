Imports System.Data
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Thrown by GetStringRegistryValue in place of any exception caught there; only a message is
''' passed to the base constructor.
''' </summary>
Friend Class QuaveTiaRegistryException
    Inherits System.ApplicationException
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class RegistryAccess
    Private Const SOFTWARE_KEY As String = "Software"
    Private Const COMPANY_NAME As String = "OlympicLog"
    Private Const APPLICATION_NAME As String = "OlympicLog"

    Public Shared Function GetStringRegistryValue(ByVal key As String, ByVal subkey As String, ByVal defaultValue As String) As String
        Dim returnString As String = defaultValue
        Try
            ' Each ?. stops at the first missing key, so an absent path leaves regKey Nothing and
            ' defaultValue is returned. The path is HKEY_CURRENT_USER\Software, then two nested
            ' application keys, then key.
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, False)?.OpenSubKey("OlympicLog")?.OpenSubKey("OlympicLog", False)?.OpenSubKey(key, False)
            If regKey IsNot Nothing Then
                ' Scans the value names for subkey; if none matches, defaultValue stands.
                For Each name As String In regKey.GetValueNames()
                    If name = subkey Then returnString = CType(regKey.GetValue(name), String)
                Next
            End If
            Return returnString
        Catch ex As Exception
            Dim esex As New QuaveTiaRegistryException("Congratulations! You have found an error in our program! Maybe the key wasn't there?? Please inform Evmeren about this wonderfull news")
            esex.HelpLink = "http://www.logsite.example"
            Throw esex
        End Try
    End Function
    Public Shared Sub SetStringRegistryValue(ByVal key As String, ByVal subkey As String, ByVal stringValue As String)
        ' Opens the same path as GetStringRegistryValue, with write access on the last two levels.
        ' If any key is missing, nothing is created and the value is not written.
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, True)?.OpenSubKey("OlympicLog")?.OpenSubKey("OlympicLog", True)
        If regKey IsNot Nothing Then
            Dim newKey As RegistryKey = regKey.OpenSubKey(key, True)
            If newKey IsNot Nothing Then newKey.SetValue(subkey, stringValue)
        End If
    End Sub

    ''' <summary>
    ''' Hashes the UTF-16 little-endian bytes of the text with MD5 and returns the 16-byte digest as
    ''' a 24-character Base64 string.
    ''' </summary>
    Private Shared Function GenerateHash(ByVal SourceText As String) As String
        Dim Ue As New UnicodeEncoding()
        Dim ByteSourceText As Byte() = Ue.GetBytes(SourceText)
        Dim Md5 As New MD5CryptoServiceProvider()
        Dim ByteHash As Byte() = Md5.ComputeHash(ByteSourceText)
        Dim Hash As String = Convert.ToBase64String(ByteHash)
        Return Hash
    End Function
End Class
