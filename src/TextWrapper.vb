''' <summary>
''' Word wrapping for the plain-text reports.
''' </summary>
Friend Module TextWrapper

    ''' <summary>
    ''' Splits text into lines of at most width characters, breaking at spaces; a word longer than
    ''' width is cut. Always gives at least one line (an empty one for empty text).
    ''' </summary>
    Friend Function Cwrapline(ByVal text As String, ByVal width As Integer) As List(Of String)
        Dim lines As New List(Of String)
        Dim line As New System.Text.StringBuilder
        For Each word As String In If(text, String.Empty).Split(" "c)
            Do While word.Length > width
                If line.Length > 0 Then lines.Add(line.ToString) : line.Clear()
                lines.Add(word.Substring(0, width))
                word = word.Substring(width)
            Loop
            If line.Length > 0 AndAlso line.Length + 1 + word.Length > width Then
                lines.Add(line.ToString)
                line.Clear()
            End If
            If line.Length > 0 Then line.Append(" "c)
            line.Append(word)
        Next
        If line.Length > 0 OrElse lines.Count = 0 Then lines.Add(line.ToString)
        Return lines
    End Function

End Module
