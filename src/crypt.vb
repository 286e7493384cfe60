Imports Microsoft.VisualBasic
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Win32
Public Class Crypt
    Const identstring As String = "essdotnetFuZe_RegisteredVersionfklsjflskdj&*^^%^%$^%^%$JKHKJHGHFDYTRYTXGFDHGFJGHK"

    Public Shared Function DecryptString(ByVal Message As String, ByVal Passphrase As String) As String
        Dim Results() As Byte
        Dim UTF8 As New System.Text.UTF8Encoding

        ' Step 1. We hash the passphrase using MD5
        ' We use the MD5 hash generator as the result is a 128 bit byte array
        ' which is a valid length for the Tripledes encoder we use below

        Dim HashProvider As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
        Dim TDESKey() As Byte = HashProvider.ComputeHash(UTF8.GetBytes(Passphrase))

        ' Step 2. Create a new TripleDESCryptoServiceProvider object
        Dim TDESAlgorithm As New TripleDESCryptoServiceProvider


        ' Step 3. Setup the decoder
        TDESAlgorithm.Key = TDESKey
        TDESAlgorithm.Mode = CipherMode.ECB
        TDESAlgorithm.Padding = PaddingMode.PKCS7

        ' Step 4. Convert the input string to a byte[]
        Dim DataToDecrypt() As Byte = Convert.FromBase64String(Message)


        ' Step 5. Attempt to decrypt the string
        Try
            Dim Decryptor As ICryptoTransform = TDESAlgorithm.CreateDecryptor
            Results = Decryptor.TransformFinalBlock(DataToDecrypt, 0, DataToDecrypt.Length)
        Finally
            ' Clear the TripleDes and Hashprovider services of any sensitive information
            TDESAlgorithm.Clear()
            HashProvider.Clear()
        End Try

        ' Step 6. Return the decrypted string in UTF8 format
        Return UTF8.GetString(Results)
    End Function
    Public Shared Function EncryptString(ByVal Message As String, ByVal Passphrase As String) As String
        Dim Results() As Byte
        Dim UTF8 As New System.Text.UTF8Encoding

        ' Step 1. We hash the passphrase using MD5
        ' We use the MD5 hash generator as the result is a 128 bit byte array
        ' which is a valid length for the TripleDES encoder we use below

        Dim HashProvider As New MD5CryptoServiceProvider
        Dim TDESKey() As Byte = HashProvider.ComputeHash(UTF8.GetBytes(Passphrase))

        ' Step 2. Create a new TripleDESCryptoServiceProvider object
        Dim TDESAlgorithm As New TripleDESCryptoServiceProvider

        ' Step 3. Setup the encoder
        TDESAlgorithm.Key = TDESKey
        TDESAlgorithm.Mode = CipherMode.ECB
        TDESAlgorithm.Padding = PaddingMode.PKCS7

        ' Step 4. Convert the input string to a byte[]
        Dim DataToEncrypt() As Byte = UTF8.GetBytes(Message)

        ' Step 5. Attempt to encrypt the string
        Try
            Dim Encryptor As ICryptoTransform = TDESAlgorithm.CreateEncryptor
            Results = Encryptor.TransformFinalBlock(DataToEncrypt, 0, DataToEncrypt.Length)
        Finally
            ' Clear the TripleDes and Hashprovider services of any sensitive information
            TDESAlgorithm.Clear()
            HashProvider.Clear()
        End Try
        ' Step 6. Return the encrypted string as a base64 encoded string
        Return Convert.ToBase64String(Results)
    End Function
    Public Shared Function RegistrationOK(ByVal filename As String, ByVal regcode As String, ByVal machinecode As String) As Boolean
        Dim retVal As Boolean = False
        Try
            Dim myFileReadText As String = My.Computer.FileSystem.ReadAllText(filename)
            Dim decryptedText As String = Crypt.DecryptString(myFileReadText, regcode.Trim)
            retVal = (decryptedText.Contains(identstring) And decryptedText.Contains(machinecode))
        Catch ex As Exception
            retVal = False
        End Try
        Return retVal
    End Function

End Class
