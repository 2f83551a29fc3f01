''' <summary>
''' Reads file facts by path: line count, size, last write time, and whether the path is a file.
''' Errors resume at the next line instead of being raised.
''' </summary>
Friend NotInheritable Class FileHelper
    Friend Shared Function CountLines(ByVal str1 As String) As Integer
        On Error Resume Next
        On Error Resume Next
        Dim count As Integer
        ' Opened read-only with read sharing, so a file another reader holds open can still be
        ' counted.
        Dim fstr As New System.IO.FileStream(str1, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
        Dim sr As New System.IO.StreamReader(fstr)
        Dim tmp As String
        While True
            tmp = sr.ReadLine()
            If tmp Is Nothing Then Exit While
            count += 1
        End While
        fstr.Close()
        Return count
    End Function

    ''' <summary>
    ''' FileInfo.Length is a Long, so it is narrowed to Integer on return.
    ''' </summary>
    Friend Shared Function GetFileSize(ByVal str1 As String) As Integer
        On Error Resume Next
        Dim inf As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(str1)
        Return inf.Length
    End Function

    Friend Shared Function GetLastWriteTime(ByVal str1 As String) As Date
        On Error Resume Next
        Dim inf As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(str1)
        Return inf.LastWriteTime
    End Function

    Friend Shared Function IsFile(ByVal s As String) As Boolean
        On Error Resume Next
        ' Starts as Directory, so if GetAttr fails the value stays a directory and the result is
        ' False.
        Dim attr As FileAttribute = FileAttribute.Directory
        attr = GetAttr(s)
        If (attr And FileAttribute.Directory) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
