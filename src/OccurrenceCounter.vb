Friend NotInheritable Class OccurrenceCounter
    ''' <summary>
    ''' Counts the places where part stands in text, without overlaps; an empty part counts none.
    ''' </summary>
    Friend Shared Function CountOccurrences(ByVal text As String, ByVal part As String) As Integer
        If String.IsNullOrEmpty(text) OrElse String.IsNullOrEmpty(part) Then Return 0
        Return (text.Length - text.Replace(part, String.Empty).Length) \ part.Length
    End Function
End Class
