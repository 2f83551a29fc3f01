''' <summary>
''' Writes the saved reports (HTML, text) to disk.
''' </summary>
Friend Module FileWriter

    ''' <summary>
    ''' Creates or overwrites the file at path with text (UTF-8).
    ''' </summary>
    Friend Sub WriteText(ByVal path As String, ByVal text As String)
        System.IO.File.WriteAllText(path, text)
    End Sub

End Module
