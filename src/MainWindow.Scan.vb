Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error Resume Next lets every later step run even when an earlier one throws, so a partly
    ''' built session still gets its counters and lists reset.
    ''' </summary>
    Private Sub ResetSession()
        On Error Resume Next
        If SharedState2._itemsById.ContainsKey(SlotIndex) Then
            Dim state As WorkerState = SharedState2._itemsById(SlotIndex)
            ' These fields are cleared on the old object before the slot is replaced, so anything
            ' still holding that reference sees it stopped, unpaused and emptied.
            state.Workers = Nothing
            state.Active = False
            state.Paused = False
            state.Active = False
            state.TasksByKey = New Dictionary(Of String, RunStatistics)
            state.Queues = Nothing
            state = Nothing
            ' An upper bound of -1 makes a zero-length array rather than Nothing, so code that
            ' loops over it sees no items instead of failing.
            SharedState2._itemsById(SlotIndex).Workers = New System.Threading.Thread(-1) {}
            SharedState2._itemsById(SlotIndex).Queues = New ArrayList(-1) {}
            ' The slot keeps its key but now holds a fresh WorkerState, so the next session starts
            ' from defaults.
            SharedState2._itemsById(SlotIndex) = New WorkerState()
        End If
        _accessGate.GetEntries().Clear()
        Workers = New PingMonitor(-1) {}
        UnnamedKeys = New String(-1) {}
        SortedNames = New String(-1) {}
        _hostNames = New List(Of String)
        _hostStatsByName = New Dictionary(Of String, SizedComponent)
        UnnamedGroups = New Dictionary(Of String, NamedRows)
        ' The canvas is rebuilt at the image view's current size, so a resized window gets a
        ' matching chart surface.
        PreviewCanvas = New ChartRenderer(_pieChartBox.Width, _pieChartBox.Height)
        ' The four bands add up to 100, with all of it in band 0, before the empty chart is drawn.
        _bandPercents(0) = 100.0
        _bandPercents(1) = 0.0
        _bandPercents(2) = 0.0
        _bandPercents(3) = 0.0
        DrawChartCanvas()
        GroupNames = New List(Of String)
        UnnamedGroupKeys = New List(Of String)
        NameCount = 0
        UnnamedCounter = 0
        ThreadCount = 0
        TotalCount = 0
        MatchCount = 0
        _maxGap = 0
        _minGap = 0
        _averageRoundTrip = 0
        ' Labels move only up (sent, replies, max) or down (min), so the zeroed counters above
        ' leave sent, replies and max showing their old text.
        RefreshStatistics()
        GroupKeysA.Clear()
        GroupSizes.Clear()
        GroupKeysB.Clear()
        CpuSamples.Clear()
    End Sub

    ''' <summary>
    ''' This chooses which SharedState2 entry ResetSession clears.
    ''' </summary>
    Friend Sub SetSlotIndex(index As Integer)
        SlotIndex = index
    End Sub

    Private Sub RefreshStatistics()
        On Error Resume Next
        ' Pending window messages, including repaints, run here before the labels are read and
        ' rewritten.
        Application.DoEvents()
        If Not PausedFlag Then
            ' VB's And does not short-circuit, so the label text is parsed even when TotalCount is
            ' 0. Replies, max, min and average refresh only when the sent count grows.
            If TotalCount > 0 And TotalCount > IntegerParser.ParseInteger(_sentBox.Text) Then
                ' Zero decimals with digit grouping: 1234 shows as "1,234" in an en-US culture.
                _sentBox.Text = FormatNumber(TotalCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
                If MatchCount > 0 And MatchCount > IntegerParser.ParseInteger(_noReplyBox.Text) Then
                    _noReplyBox.Text = FormatNumber(MatchCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
                End If
                If _maxGap > IntegerParser.ParseInteger(_maxBox.Text) Then
                    _maxBox.Text = _maxGap.ToString()
                End If
                ' A minimum of 999999 or more is never shown.
                If _minGap < 999999 And _minGap < IntegerParser.ParseInteger(_minBox.Text) Then
                    _minBox.Text = _minGap.ToString()
                End If
                ' Two decimals with a leading zero: 0.5 shows as "0.50".
                _averageBox.Text = FormatNumber(_averageRoundTrip.ToString(), 2, TriState.True, TriState.False, TriState.True)
            End If
        Else
            ' While paused there is no positive-count guard, and each label updates on its own.
            If TotalCount > IntegerParser.ParseInteger(_sentBox.Text) Then
                _sentBox.Text = FormatNumber(TotalCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
            End If
            If MatchCount > IntegerParser.ParseInteger(_noReplyBox.Text) Then
                _noReplyBox.Text = FormatNumber(MatchCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
            End If
            If _maxGap > IntegerParser.ParseInteger(_maxBox.Text) Then
                _maxBox.Text = _maxGap.ToString()
            End If
            If _minGap < IntegerParser.ParseInteger(_minBox.Text) Then
                If _minGap < 999999 Then
                    _minBox.Text = _minGap.ToString()
                End If
            End If
            _averageBox.Text = FormatNumber(_averageRoundTrip.ToString(), 2, TriState.True, TriState.False, TriState.True)
        End If
    End Sub

    Private Sub HandleFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' These buttons are disabled first so no new action can start while the window closes.
        _toolBarExitButton.Enabled = False
        _exitButton.ForeColor = System.Drawing.Color.White
        _exitButton.BackColor = System.Drawing.Color.LightGray
        _exitButton.Enabled = False
        ' Scans are cancelled only while this button is enabled.
        If _stopButton.Enabled Then
            CancelScan(sender, e)
        End If
        If _notifyIcon.Visible Then
            ' A NotifyIcon left visible can stay in the notification area after the process exits.
            _notifyIcon.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Collects the workers' echoes on the window's thread while a scan runs.
    ''' </summary>
    Private WithEvents _scanTimer As New System.Windows.Forms.Timer With {.Interval = 250}

    ''' <summary>
    ''' Pings every host of the host list (host names typed in the filter box, separated by spaces,
    ''' commas or semicolons, are added to the list first), one PingMonitor per host, with the
    ''' interval, timeout, count, TTL and size from the parameter boxes.
    ''' </summary>
    Private Sub StartScan(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        If Scanning Then Exit Sub
        For Each typed As String In _searchTextBox.Text.Split(New Char() {" "c, ","c, ";"c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If Not _wordListBox.Items.Contains(typed) Then _wordListBox.Items.Add(typed)
        Next
        _searchTextBox.Clear()
        If _wordListBox.Items.Count = 0 Then Exit Sub

        If Not SharedState2._itemsById.ContainsKey(SlotIndex) Then SharedState2._itemsById.Add(SlotIndex, New WorkerState())
        ResetSession()
        SharedState2._itemsById(SlotIndex).TasksByKey = New Dictionary(Of String, RunStatistics)
        _allValues.Clear()
        _sumRoundTrip = 0
        _minGap = 999999
        ' RefreshStatistics only moves the labels one way, so the last run's figures are cleared here.
        _sentBox.Text = "0"
        _noReplyBox.Text = "0"
        _maxBox.Text = "0"
        _minBox.Text = String.Empty
        _averageBox.Text = "0"

        With _mainTable
            .BeginUpdate()
            .Clear()
            AddColumnsTo(_mainTable)
            _offlineTable.Clear()
            AddColumnsTo(_offlineTable)
            For Each item As Object In _wordListBox.Items
                Dim host As String = item.ToString.Trim
                If host <> String.Empty And Not UnnamedGroups.ContainsKey(host) Then
                    Dim row As New ListViewItem(host)
                    For column As Integer = 1 To .Columns.Count - 1
                        row.SubItems.Add(String.Empty)
                    Next
                    .Items.Add(row)
                    UnnamedGroups.Add(host, New NamedRows(host, row))
                    _hostNames.Add(host)
                    _accessGate.GetEntries().Add(host)
                    SharedState2._itemsById(SlotIndex).TasksByKey.Add(host, New RunStatistics())
                End If
            Next
            .EndUpdate()
        End With
        RebuildFilteredItems()

        ThreadCount = _hostNames.Count
        StartWorkers()
        ElapsedMilliseconds = 0
        StartTicks = Now.Ticks
        Scanning = True
        PausedFlag = False
        ScanFinished = False
        SetScanButtons(True)
        _scanTimer.Start()
    End Sub

    ''' <summary>
    ''' One PingMonitor per host, reading the parameter boxes as they stand now.
    ''' </summary>
    Private Sub StartWorkers()
        Workers = New PingMonitor(_hostNames.Count - 1) {}
        For index As Integer = 0 To _hostNames.Count - 1
            Workers(index) = New PingMonitor(_hostNames(index), IntegerParser.ParseInteger(_pingTimeBox.Text), IntegerParser.ParseInteger(_pingTimeoutBox.Text),
                IntegerParser.ParseInteger(_pingCountBox.Text), IntegerParser.ParseInteger(_pingTtlBox.Text), IntegerParser.ParseInteger(_pingSizeBox.Text))
            Workers(index).Start()
        Next
    End Sub

    ''' <summary>
    ''' Holds or resumes every worker; while held no echo is sent.
    ''' </summary>
    Private Sub TogglePause(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        If Not Scanning Then Exit Sub
        PausedFlag = Not PausedFlag
        If PausedFlag Then StoreElapsedTime() Else StartTicks = Now.Ticks
        For Each worker As PingMonitor In Workers
            worker.Paused = PausedFlag
        Next
    End Sub

    ''' <summary>
    ''' Stops the scan. Each worker ends after its pending echo, or at once when force stop is
    ''' checked; echoes already taken stay in the tables and statistics.
    ''' </summary>
    Private Sub CancelScan(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        If Not Scanning Then Exit Sub
        For Each worker As PingMonitor In Workers
            worker.Stop(_forceStopCheck.Checked)
        Next
        FinishScan()
    End Sub

    Private Sub FinishScan()
        On Error Resume Next
        _scanTimer.Stop()
        CollectReplies()
        StoreElapsedTime()
        Scanning = False
        PausedFlag = False
        ScanFinished = True
        SetScanButtons(False)
        If _minBox.Text = String.Empty And _minGap < 999999 Then _minBox.Text = _minGap.ToString()
        RefreshStatistics()
        RenderChart()
        RecalculatePercentages()
    End Sub

    ''' <summary>
    ''' Adds the time since StartTicks to ElapsedMilliseconds and clears StartTicks, as BuildReport
    ''' reads them: a run that is paused or ended counts no further time.
    ''' </summary>
    Private Sub StoreElapsedTime()
        If StartTicks > 0 Then ElapsedMilliseconds += CLng((Now.Ticks - StartTicks) / 10000)
        StartTicks = 0
    End Sub

    Private Sub SetScanButtons(ByVal running As Boolean)
        _pingButton.Enabled = Not running
        _startPingButton.Enabled = Not running
        _startPingMenuItem.Enabled = Not running
        _stopButton.Enabled = running
        _stopPingButton.Enabled = running
        _stopPingsMenuItem.Enabled = running
        _pauseButton.Enabled = running
        _pausePingButton.Enabled = running
        _pausePingsMenuItem.Enabled = running
    End Sub

    ''' <summary>
    ''' Takes the workers' echoes into the tables and statistics. When every worker has sent its
    ''' count, auto ping starts a new round of the same hosts, otherwise the scan ends.
    ''' </summary>
    Private Sub OnScanTick(ByVal sender As Object, ByVal e As EventArgs) Handles _scanTimer.Tick
        On Error Resume Next
        CollectReplies()
        If Workers.All(Function(worker) Not worker.IsRunning()) Then
            If _autoPingCheck.Checked Then
                StartWorkers()
            Else
                FinishScan()
            End If
        End If
    End Sub

    Private Sub CollectReplies()
        On Error Resume Next
        Dim answers As Integer
        Dim echoes As Integer
        Dim roundTrips As Long
        For Each worker As PingMonitor In Workers
            For Each probe As PingProbe In worker.TakeReplies()
                echoes += 1
                If probe.GetReplyAddress() <> String.Empty Then
                    answers += 1
                    roundTrips += probe.GetRoundTripTime()
                End If
                UpdateHostRow(worker.Host, probe)
            Next
        Next
        If echoes = 0 Then Exit Sub

        ' One point per collection for each line chart source: the mean reply time of this
        ' collection, and the share of all echoes so far that got no reply.
        Dim stamp As String = Now.ToString("HH:mm:ss")
        If answers > 0 Then
            GroupSizes.Add(Math.Round(roundTrips / answers, 2))
            GroupKeysA.Add(stamp)
        End If
        CpuSamples.Add(Math.Round(MatchCount / TotalCount * 100, 2))
        GroupKeysB.Add(stamp)

        ColorAllRows(_mainTable)
        ColorAllRows(_offlineTable)
        RebuildFilteredItems()
        If _autoUpdateStatsCheck.Checked Then
            If _minBox.Text = String.Empty And _minGap < 999999 Then _minBox.Text = _minGap.ToString()
            RefreshStatistics()
        End If
        If _autoUpdateLineChartCheck.Checked Then RenderChart()
        If _autoUpdatePieChartCheck.Checked Then RecalculatePercentages()
    End Sub

    ''' <summary>
    ''' Adds one echo to its host's figures and row, and moves the host into or out of the offline
    ''' table. Columns: 0 host, 1 reply address, 2 status, 3 reply time, 4 TTL, 5 sent, 6 received,
    ''' 7 lost percent, 8 lost, 9 minimum, 10 maximum, 11 average, 12 last reply, 13 last echo.
    ''' </summary>
    Private Sub UpdateHostRow(ByVal host As String, ByVal probe As PingProbe)
        On Error Resume Next
        Dim stats As RunStatistics = SharedState2._itemsById(SlotIndex).TasksByKey(host)
        Dim rows As NamedRows = UnnamedGroups(host)
        Dim replied As Boolean = probe.GetReplyAddress() <> String.Empty
        Dim time As Integer = probe.GetRoundTripTime()
        Dim stamp As String = Now.ToString("HH:mm:ss")

        TotalCount += 1
        stats.SetTotalSize(stats.GetTotalSize() + 1)
        stats.Messages.Add(stamp)
        stats.ErrorCodes.Add(time)
        stats.Errors.Add(probe.GetReplyAddress())
        stats.Warnings.Add(probe.GetReplyTtl())
        stats.Paths.Add(probe.GetStatus())
        If replied Then
            stats.SetSuccessCount(stats.GetSuccessCount() + 1)
            stats.SetTotalValue(stats.GetTotalValue() + time)
            stats.SetReference(probe.GetReplyAddress())
            If time < stats.GetMinimumValue() Then stats.SetMinimumValue(time)
            If time > stats.GetMaximumValue() Then stats.SetMaximumValue(time)
            stats.SetAveragePerItem(Math.Round(stats.GetTotalValue() / stats.GetSuccessCount(), 2))
            _allValues.Add(time)
            _sumRoundTrip += time
            If time < _minGap Then _minGap = time
            If time > _maxGap Then _maxGap = time
        Else
            stats.SetFailureCount(stats.GetFailureCount() + 1)
            _allValues.Add(-1)
            MatchCount += 1
        End If
        If TotalCount > MatchCount Then _averageRoundTrip = _sumRoundTrip / (TotalCount - MatchCount)
        stats.SetFailurePercent(Math.Round(stats.GetFailureCount() * 100 / stats.GetTotalSize(), 2))
        stats.SetSuccessPercent(100 - stats.GetFailurePercent())
        stats.SetRowCount(CInt(stats.GetFailurePercent()))

        With rows.MainRow
            .SubItems(1).Text = probe.GetReplyAddress()
            .SubItems(2).Text = probe.GetStatus()
            If replied Then
                .SubItems(3).Text = time.ToString()
                .SubItems(4).Text = probe.GetReplyTtl()
                .SubItems(12).Text = stamp
            Else
                .SubItems(3).Text = String.Empty
                .SubItems(4).Text = String.Empty
            End If
            .SubItems(5).Text = stats.GetTotalSize().ToString()
            .SubItems(6).Text = stats.GetSuccessCount().ToString()
            .SubItems(7).Text = stats.GetFailurePercent().ToString() & StringLookup.GetString2(-118380129)
            .SubItems(8).Text = stats.GetFailureCount().ToString()
            If stats.GetSuccessCount() > 0 Then
                .SubItems(9).Text = stats.GetMinimumValue().ToString()
                .SubItems(10).Text = stats.GetMaximumValue().ToString()
                .SubItems(11).Text = stats.GetAveragePerItem().ToString()
            End If
            .SubItems(13).Text = stamp
        End With

        ' The offline table holds a copy of the row of each host whose last echo got no reply.
        If replied And rows.OfflineRow IsNot Nothing Then
            _offlineTable.Items.Remove(rows.OfflineRow)
            rows.OfflineRow = Nothing
        ElseIf Not replied Then
            If rows.OfflineRow Is Nothing Then
                rows.OfflineRow = New ListViewItem((From cell As ListViewItem.ListViewSubItem In rows.MainRow.SubItems Select cell.Text).ToArray())
                _offlineTable.Items.Add(rows.OfflineRow)
            Else
                For column As Integer = 1 To rows.MainRow.SubItems.Count - 1
                    rows.OfflineRow.SubItems(column).Text = rows.MainRow.SubItems(column).Text
                Next
            End If
        End If
    End Sub

End Class
