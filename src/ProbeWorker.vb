Imports System.Net
Imports System.Net.NetworkInformation

''' <summary>
''' Pings one address of a sweep on its own thread (SendPing), started and timed by HostProbe, which
''' polls GetStatus() until the status leaves Awaiting. An answer stores what is known of the address in
''' SharedState.Entries under the sweep index: the address, its host name (empty until the reverse
''' lookup gives one) and the reply's TTL, each field one line.
''' </summary>
Friend NotInheritable Class ProbeWorker

    ''' <summary>
    ''' Awaiting is 0, so a new status array starts with every address awaiting its answer.
    ''' </summary>
    Friend Enum ItemStatus
        Awaiting
        OK
        Timeout
        Unreachable
    End Enum

    Private address As IPAddress
    Private itemIndex As Integer
    Private status As ItemStatus

    Friend Sub New(ByVal targetAddress As IPAddress, ByVal index As Integer)
        address = targetAddress
        itemIndex = index
    End Sub

    ''' <summary>
    ''' Thread entry: one echo request with the sweep's time limit (SharedState.MaxFileSize ticks).
    ''' An error in sending (an address that cannot be pinged) counts as unreachable.
    ''' </summary>
    Friend Sub SendPing()
        Try
            Dim reply As PingReply = New Ping().Send(address, CInt(SharedState.MaxFileSize \ 10000))
            If reply.Status = IPStatus.Success Then
                Dim ttl As String = String.Empty
                If reply.Options IsNot Nothing Then ttl = "TTL " & reply.Options.Ttl.ToString
                Dim fields As String() = {itemIndex.ToString, address.ToString, String.Empty, ttl}
                ' The host name is filled in when its lookup ends, so a slow lookup neither holds
                ' the answer past the sweep's time limit nor adds to its time. The lookup gets its
                ' own thread, started before the status is set, because HostProbe ends this thread
                ' once it reads the status (and a sweep's lookups would crowd the thread pool).
                Dim lookup As New Threading.Thread(Sub()
                                                       Try
                                                           Dim hostName As String = Dns.GetHostEntry(address).HostName
                                                           If hostName <> address.ToString Then fields(2) = hostName
                                                       Catch ex As Exception
                                                       End Try
                                                   End Sub)
                lookup.IsBackground = True
                lookup.Start()
                SyncLock SharedState.Entries
                    SharedState.Entries(itemIndex) = New KeywordSet(fields)
                End SyncLock
                status = ItemStatus.OK
            ElseIf reply.Status = IPStatus.TimedOut Then
                status = ItemStatus.Timeout
            Else
                status = ItemStatus.Unreachable
            End If
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            status = ItemStatus.Unreachable
        End Try
    End Sub

    ''' <summary>The status so far: Awaiting until the answer (or its absence) is known.</summary>
    Friend Function GetStatus() As ItemStatus
        Return status
    End Function

End Class
