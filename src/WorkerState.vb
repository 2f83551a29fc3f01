''' <summary>
''' One ping session of the main window, kept in SharedState2._itemsById under the window's slot:
''' its threads and queues, whether it runs or is paused, and the statistics of each host it
''' pings, by host. PingWindow replays a host's results from GetTargets.
''' </summary>
Friend Class WorkerState
    Friend Workers As System.Threading.Thread()
    Friend Active As Boolean
    Friend Paused As Boolean
    Friend TasksByKey As New Dictionary(Of String, RunStatistics)
    Friend Queues As ArrayList()

    ''' <summary>
    ''' The per-host statistics, keyed by host; this is TasksByKey itself, not a copy.
    ''' </summary>
    Friend Function GetTargets() As Dictionary(Of String, RunStatistics)
        Return TasksByKey
    End Function
End Class
