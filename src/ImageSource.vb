''' <summary>
''' The logo picture printed on the report pages: the image file whose path is given (the
''' settings' logo file, Preferences.SecondaryHost).
''' </summary>
Friend Class ImageSource

    Private _path As String

    Friend Sub New(ByVal path As String)
        _path = path
    End Sub

    ''' <summary>True when the image file exists.</summary>
    Friend Function HasImage() As Boolean
        Return IO.File.Exists(_path)
    End Function

    ''' <summary>Path of the image file, for New Bitmap(path).</summary>
    Friend Function GetImagePath() As String
        Return _path
    End Function

End Class
