Partial Class MainForm8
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
        PreviewCanvas = New ChartRenderer(GetImageView03().Width, GetImageView03().Height)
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
                If MatchCount > 0 And MatchCount > IntegerParser.ParseInteger(GetCaptionLabel11().Text) Then
                    GetCaptionLabel11().Text = FormatNumber(MatchCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
                End If
                If _maxGap > IntegerParser.ParseInteger(_maxBox.Text) Then
                    _maxBox.Text = _maxGap.ToString()
                End If
                ' A minimum of 999999 or more is never shown.
                If _minGap < 999999 And _minGap < IntegerParser.ParseInteger(_minBox.Text) Then
                    _minBox.Text = _minGap.ToString()
                End If
                ' Two decimals with a leading zero: 0.5 shows as "0.50".
                GetCaptionLabel12().Text = FormatNumber(_averageRoundTrip.ToString(), 2, TriState.True, TriState.False, TriState.True)
            End If
        Else
            ' While paused there is no positive-count guard, and each label updates on its own.
            If TotalCount > IntegerParser.ParseInteger(_sentBox.Text) Then
                _sentBox.Text = FormatNumber(TotalCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
            End If
            If MatchCount > IntegerParser.ParseInteger(GetCaptionLabel11().Text) Then
                GetCaptionLabel11().Text = FormatNumber(MatchCount.ToString(), 0, TriState.False, TriState.False, TriState.True)
            End If
            If _maxGap > IntegerParser.ParseInteger(_maxBox.Text) Then
                _maxBox.Text = _maxGap.ToString()
            End If
            If _minGap < IntegerParser.ParseInteger(_minBox.Text) Then
                If _minGap < 999999 Then
                    _minBox.Text = _minGap.ToString()
                End If
            End If
            GetCaptionLabel12().Text = FormatNumber(_averageRoundTrip.ToString(), 2, TriState.True, TriState.False, TriState.True)
        End If
    End Sub

    Private Sub HandleFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        ' These buttons are disabled first so no new action can start while the window closes.
        GetToolButton20().Enabled = False
        GetActionButton01().ForeColor = System.Drawing.Color.White
        GetActionButton01().BackColor = System.Drawing.Color.LightGray
        GetActionButton01().Enabled = False
        ' Scans are cancelled only while this button is enabled.
        If GetActionButton03().Enabled Then
            CancelScan(sender, e)
        End If
        If _notifyIcon.Visible Then
            ' A NotifyIcon left visible can stay in the notification area after the process exits.
            _notifyIcon.Visible = False
        End If
    End Sub

End Class
