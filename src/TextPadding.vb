''' <summary>
''' Fixed-width text for the plain-text and HTML reports.
''' </summary>
Friend Module TextPadding

    ''' <summary>
    ''' Pads text with fill to width characters: mode 1 puts the fill before the text (right
    ''' aligned), mode 2 after it (left aligned). The last extra of the width characters are fill
    ''' after the text, so ("FAILED", "#", 9, 1, 3) gives "FAILED###", lined up with a 6-wide
    ''' number followed by 3 more characters. Text longer than the width is kept whole.
    ''' </summary>
    Friend Function PadText(ByVal text As String, ByVal fill As String, ByVal width As Integer, ByVal mode As Integer, ByVal extra As Integer) As String
        Dim result As String = text
        While result.Length < width - extra
            If mode = 2 Then result = result & fill Else result = fill & result
        End While
        For i As Integer = 1 To extra
            result = result & fill
        Next
        Return result
    End Function

End Module
