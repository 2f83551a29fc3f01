Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encryption of the settings file: Triple DES over the UTF-8 text, written as Base64.
''' </summary>
Friend Class TripleDesCipher

    Private _provider As New TripleDESCryptoServiceProvider

    ''' <summary>
    ''' The key and the vector are derived from one fixed phrase, so every run of the program
    ''' reads what an earlier run wrote.
    ''' </summary>
    Friend Sub New()
        Dim hash() As Byte = New SHA256Managed().ComputeHash(Encoding.UTF8.GetBytes("MainForm9.SettingsFile"))
        _provider.Key = hash.Take(24).ToArray()
        _provider.IV = hash.Skip(24).Take(8).ToArray()
    End Sub

    Friend Function Encrypt(ByVal plainText As String) As String
        Dim data() As Byte = Encoding.UTF8.GetBytes(plainText)
        Return Convert.ToBase64String(_provider.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
    End Function

    Friend Function Decrypt(ByVal encryptedText As String) As String
        Dim data() As Byte = Convert.FromBase64String(encryptedText)
        Return Encoding.UTF8.GetString(_provider.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
    End Function

End Class
