Imports System.Threading

''' <summary>
''' One host's pinger for the main window. A background thread sends one echo (a PingProbe) per
''' interval until the count is reached (a count of 0 or less keeps going until stopped), and
''' keeps the probes until the window takes them. While Paused no echo is sent.
''' </summary>
Friend Class PingMonitor

    Friend ReadOnly Host As String
    Friend Paused As Boolean
    Private ReadOnly _intervalMs As Integer
    Private ReadOnly _timeoutMs As Integer
    Private ReadOnly _count As Integer
    Private ReadOnly _ttl As Integer
    Private ReadOnly _size As Integer
    Private ReadOnly _replies As New Queue(Of PingProbe)
    Private _thread As Thread
    Private _stopping As Boolean

    Friend Sub New(ByVal hostName As String, ByVal intervalMs As Integer, ByVal timeoutMs As Integer, ByVal count As Integer, ByVal ttl As Integer, ByVal size As Integer)
        Host = hostName
        _intervalMs = intervalMs
        _timeoutMs = timeoutMs
        _count = count
        _ttl = ttl
        _size = size
    End Sub

    Friend Sub Start()
        _thread = New Thread(AddressOf Run)
        _thread.IsBackground = True
        _thread.Start()
    End Sub

    Private Sub Run()
        Dim sent As Integer
        Do Until _stopping
            If Paused Then
                Thread.Sleep(50)
            Else
                Dim started As Long = Environment.TickCount
                Dim probe As New PingProbe(Host, _ttl, _size, _timeoutMs, False, True)
                ' A stop asked for while the echo was out drops its result.
                If _stopping Then Exit Do
                SyncLock _replies
                    _replies.Enqueue(probe)
                End SyncLock
                sent += 1
                ' The rest of the interval is waited in short steps, so a stop is seen quickly. The
                ' last echo's interval is waited too, so rounds of auto ping keep the same pace.
                Do While Not _stopping AndAlso Environment.TickCount - started < _intervalMs
                    Thread.Sleep(20)
                Loop
                If _count > 0 AndAlso sent >= _count Then Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Asks the thread to end after its current echo; with force the thread is aborted at once.
    ''' </summary>
    Friend Sub [Stop](ByVal force As Boolean)
        _stopping = True
        If force AndAlso _thread IsNot Nothing AndAlso _thread.IsAlive Then _thread.Abort()
    End Sub

    Friend Function IsRunning() As Boolean
        Return _thread IsNot Nothing AndAlso _thread.IsAlive
    End Function

    ''' <summary>
    ''' Returns the probes finished since the last call, oldest first.
    ''' </summary>
    Friend Function TakeReplies() As PingProbe()
        SyncLock _replies
            Dim probes As PingProbe() = _replies.ToArray()
            _replies.Clear()
            Return probes
        End SyncLock
    End Function

End Class
