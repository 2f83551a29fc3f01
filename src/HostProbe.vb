' Runs one probe against an address on a low-priority background thread and polls every
' millisecond until the worker leaves the Awaiting status or a deadline passes. The constructor
' keeps the caller's status and time arrays and a slot index. Run writes the elapsed time and
' final status into that slot, and a worker still Awaiting is recorded as Timeout. Afterwards it
' aborts the worker thread and decrements SharedState.ActiveIndex.
Imports System.Net.NetworkInformation
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Class for pinging
''' </summary>
Friend NotInheritable Class HostProbe

    Private address As System.Net.IPAddress
    Private itemIndex As Integer
    Private statuses As ProbeWorker.ItemStatus()
    Private times() As Integer

    ''' <summary>
    ''' Arrays are reference types, so Run's writes land in the caller's own arrays at index.
    ''' </summary>
    Friend Sub New(ByRef resultStatuses As ProbeWorker.ItemStatus(), ByRef resultTimes As Integer(), ByVal targetAddress As System.Net.IPAddress, ByVal index As Integer)
        On Error Resume Next
        statuses = resultStatuses
        times = resultTimes
        address = targetAddress
        itemIndex = index
    End Sub

    Friend Sub Run()
        On Error Resume Next

        Dim startTicks As Long, deadline As Long

        Dim worker As New ProbeWorker(address, itemIndex)

        Dim workerThread As New Threading.Thread(AddressOf worker.SendPing)

        With workerThread
            .IsBackground = True
            .Priority = Threading.ThreadPriority.Lowest
        End With

        startTicks = Now.Ticks

        workerThread.Start()

        ' The deadline is counted in ticks from just after the thread starts, so
        ' SharedState.MaxFileSize serves here as a tick count.
        deadline = Now.Ticks + SharedState.MaxFileSize

        Do While Now.Ticks < deadline

            If worker.GetStatus() <> ProbeWorker.ItemStatus.Awaiting Then

                Exit Do

            End If

            System.Threading.Thread.Sleep(1)

        Loop

        ' Ticks times 0.0001 gives milliseconds: 25,000,000 ticks is 2500 ms, stored as 2499.
        ' The time is stored before the status, which the reader waits for.
        times(itemIndex) = CInt((Now.Ticks - startTicks) * 0.0001) - 1

        ' The status is read again after the loop, so a worker that finishes just after the
        ' deadline still reports its own result.
        If worker.GetStatus() = ProbeWorker.ItemStatus.Awaiting Then

            statuses(itemIndex) = ProbeWorker.ItemStatus.Timeout

        Else

            statuses(itemIndex) = worker.GetStatus()

        End If

        workerThread.Abort()
        workerThread = Nothing

        ' Decremented once per probe, whatever the outcome.
        Threading.Interlocked.Decrement(SharedState.ActiveIndex)

    End Sub

End Class
