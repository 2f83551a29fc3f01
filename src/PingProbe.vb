Imports System.Net.NetworkInformation

''' <summary>
''' One ICMP echo, sent when the object is created; the getters read its reply. The address and
''' TTL are given only for an echo reply (status Success), so a caller can take "address and TTL
''' not empty" as a reply. With echoOnly False (the traceroute's hop probes) the address of a
''' router that answers "TTL expired" is given too, since that hop's address is what is wanted.
''' </summary>
Friend Class PingProbe

    Private _roundTrip As Integer
    Private _replyAddress As String = String.Empty
    Private _replyTtl As String = String.Empty
    Private _status As String = String.Empty

    ''' <summary>
    ''' Sends one echo of size bytes to host (an address or a name) with the given TTL, waiting
    ''' at most timeoutMs. A failure to send (a name that does not resolve, a size out of range)
    ''' leaves no reply, and its message becomes the status.
    ''' </summary>
    Friend Sub New(ByVal host As String, ByVal ttl As Integer, ByVal size As Integer, ByVal timeoutMs As Integer, ByVal dontFragment As Boolean, ByVal echoOnly As Boolean)
        Try
            Using sender As New Ping
                Dim reply As PingReply = sender.Send(host, timeoutMs, New Byte(size - 1) {}, New PingOptions(ttl, dontFragment))
                _status = reply.Status.ToString
                If reply.Status = IPStatus.Success Then
                    _roundTrip = CInt(reply.RoundtripTime)
                    _replyAddress = reply.Address.ToString
                    If reply.Options IsNot Nothing Then _replyTtl = reply.Options.Ttl.ToString
                ElseIf reply.Status = IPStatus.TtlExpired And Not echoOnly And reply.Address IsNot Nothing Then
                    _replyAddress = reply.Address.ToString
                End If
            End Using
        Catch ex As Exception
            ' Ping wraps the cause (for example the socket error of a failed lookup).
            _status = ex.GetBaseException.Message
        End Try
    End Sub

    ''' <summary>
    ''' The round trip in milliseconds; 0 when no echo reply came.
    ''' </summary>
    Friend Function GetRoundTripTime() As Integer
        Return _roundTrip
    End Function

    Friend Function GetReplyAddress() As String
        Return _replyAddress
    End Function

    Friend Function GetReplyTtl() As String
        Return _replyTtl
    End Function

    ''' <summary>
    ''' The reply status (Success, TimedOut, DestinationHostUnreachable...) or the error that
    ''' kept the echo from being sent.
    ''' </summary>
    Friend Function GetStatus() As String
        Return _status
    End Function

End Class
