''' <summary>
''' Runs one whois query against one server on its own thread. Call SetQuery (the query) and SetServer (the
''' server) before starting RunQuery, then poll GetResult() until it is not empty.
''' </summary>
Friend NotInheritable Class LookupWorker
    Private _query As String
    Private _server As String
    Private _result As String = String.Empty
#Region "Get"
    ''' <summary>
    ''' Empty until RunQuery has finished; then the server's reply or a failure message, never empty.
    ''' </summary>
    Friend Function GetResult() As String
        Return _result
    End Function
#End Region
#Region "Set"
    Friend Sub SetQuery(ByVal query As String)
        _query = query
    End Sub
    Friend Sub SetServer(ByVal server As String)
        _server = server
    End Sub
#End Region
    ''' <summary>
    ''' Thread entry. QueryServer answers a failure with a message; a server that closes without
    ''' a word gets the no-answer message too, so the caller's poll loop always ends.
    ''' </summary>
    Friend Sub RunQuery()
        Dim reply As String = New WhoisClient().QueryServer(_query, _server)
        If reply = String.Empty Then reply = StringLookup.GetString2(-118418024)
        _result = reply
    End Sub
End Class
