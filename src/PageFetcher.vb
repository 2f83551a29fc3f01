''' <summary>
''' The traceroute engine: each ProbeNext probes the next hop (TTL = Iteration) with up to three
''' echoes of size bytes, each waiting at most timeoutMs. GetTimes gives the three round trips in
''' milliseconds (-1 for no reply), GetReplies which of them came back and ReplyAddress the hop's
''' address (empty when it stayed silent). Finished is set when the target itself answered, when
''' failLimit hops in a row stayed silent, or when maxHops was probed. The second and third echo
''' go out only when the first came back: a silent hop is retried by the caller.
''' </summary>
Friend Class PageFetcher

    Friend Finished As Boolean
    Friend Iteration As Integer
    Friend ReplyAddress As String = String.Empty

    Private _target As String
    Private _failLimit As Integer
    Private _maxHops As Integer
    Private _timeout As Integer
    Private _size As Integer
    Private _sequence As Integer = 1
    Private _silentHops As Integer
    Private _times(2) As Integer
    Private _replies(2) As Boolean

    Friend Sub New(ByVal target As String, ByVal failLimit As Integer, ByVal maxHops As Integer, ByVal timeoutMs As Integer, ByVal size As Integer)
        _target = target
        _failLimit = failLimit
        _maxHops = maxHops
        _timeout = timeoutMs
        _size = size
    End Sub

    Friend Sub ProbeNext()
        Iteration += _sequence
        ReplyAddress = String.Empty
        Dim reached As Boolean = False
        For k As Integer = 0 To 2
            _times(k) = -1
            _replies(k) = False
            If k = 0 Or _replies(0) Then
                Dim started As Date = Now
                Dim probe As New PingProbe(_target, Iteration, _size, _timeout, False, False)
                If probe.GetReplyAddress() <> String.Empty Then
                    _replies(k) = True
                    ' Mono reports no round trip for a hop's "TTL expired" answer, so the time is
                    ' measured around the send; an echo reply brings its own.
                    _times(k) = CInt((Now - started).TotalMilliseconds)
                    If probe.GetStatus() = "Success" Then
                        _times(k) = probe.GetRoundTripTime()
                        reached = True
                    End If
                    If ReplyAddress = String.Empty Then ReplyAddress = probe.GetReplyAddress()
                End If
            End If
        Next
        If _replies(0) Then _silentHops = 0 Else _silentHops += 1
        If reached Or _silentHops >= _failLimit Or Iteration >= _maxHops Then Finished = True
    End Sub

    Friend Function GetTimes() As Integer()
        Return _times
    End Function

    Friend Function GetReplies() As Boolean()
        Return _replies
    End Function

    Friend Sub SetIteration(ByVal value As Integer)
        Iteration = value
    End Sub

    ''' <summary>
    ''' The step from one probed hop to the next (1 unless set).
    ''' </summary>
    Friend Sub SetSequence(ByVal value As Integer)
        _sequence = value
    End Sub

End Class
