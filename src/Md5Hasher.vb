' Returns the MD5 digest of a string's ASCII bytes as text, with each digest byte formatted by a
' looked-up format string and appended in order.
Imports System.Security.Cryptography
Imports System.Text

Friend Class Md5Hasher

    Friend Shared Function ComputeMd5Hash(ByVal text As String) As String
        On Error Resume Next
        Dim bytes As Byte()
        Dim md5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
        ' ASCII encoding turns every non-ASCII character into '?', so texts that differ only in
        ' such characters hash alike.
        bytes = Encoding.ASCII.GetBytes(text)
        bytes = md5.ComputeHash(bytes)
        Dim builder As StringBuilder = New StringBuilder
        For Each b As Byte In bytes
            builder.Append(b.ToString(StringLookup.GetString2(-118235412)))
        Next
        Return builder.ToString()
    End Function

End Class
