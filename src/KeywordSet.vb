''' <summary>
''' What is known of one address of the sweep (SharedState.Entries): a String() whose fields 1 to 3
''' hold newline-joined lines (host names, ports, ping times) matched by position.
''' </summary>
Friend Class KeywordSet

    Private ReadOnly _fields() As String

    Friend Sub New(ByVal fields() As String)
        _fields = fields
    End Sub

    Friend Function MACSplited() As String()
        Return _fields
    End Function

    ''' <summary>The same fields as MACSplited, under the name the sweep window uses.</summary>
    Friend Function Fields() As String()
        Return MACSplited()
    End Function

End Class
