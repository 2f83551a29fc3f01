''' <summary>
''' One search in a report text, as the tool windows use it to find the report line of a table
''' row: the first place at or after start where pattern stands as a whole, that is where the
''' characters just before and just after it are delimiters (or the text's ends), or the pattern
''' itself begins or ends with one. The number argument is not used by this search.
''' </summary>
Friend Class SearchContext

    Friend boolMatched As Boolean
    Friend iFindPosition As Integer
    Friend iFindLength As Integer

    Friend Sub New(ByVal text As String, ByVal pattern As String, ByVal unused As Integer, ByVal delimiters As Char(), ByVal start As Integer, ByVal ignoreCase As Boolean)
        If String.IsNullOrEmpty(text) OrElse String.IsNullOrEmpty(pattern) OrElse start < 0 OrElse start > text.Length Then Return
        Dim comparison As StringComparison = If(ignoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
        Dim position As Integer = text.IndexOf(pattern, start, comparison)
        Do While position >= 0
            Dim after As Integer = position + pattern.Length
            If (position = 0 OrElse Array.IndexOf(delimiters, text(position - 1)) >= 0 OrElse Array.IndexOf(delimiters, pattern(0)) >= 0) AndAlso
               (after = text.Length OrElse Array.IndexOf(delimiters, text(after)) >= 0 OrElse Array.IndexOf(delimiters, pattern(pattern.Length - 1)) >= 0) Then
                boolMatched = True
                iFindPosition = position
                iFindLength = pattern.Length
                Return
            End If
            position = text.IndexOf(pattern, position + 1, comparison)
        Loop
    End Sub

End Class
