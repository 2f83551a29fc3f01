Partial Friend NotInheritable Class TraceRouteWindow
    Inherits Form

    Friend Sub StartScan()

        ' Any runtime error below moves on to the next statement, so the scan keeps going past a
        ' failed step instead of ending.
        On Error Resume Next

        MainRichTextBox.Text = StringLookup.GetString2(-118300001) & DocumentName & StringLookup.GetString2(-118299265)

        Dim ProbeTime As Integer
        Dim DuplicatesFound As Boolean
        Dim Decoder As TextDecoder
        Dim DecoderThread As Threading.Thread
        Dim DuplicateResponseStartIteration As Integer
        Dim Probe As PingProbe
        Dim ProbeStart As Double

        ' And evaluates both operands, so MatchesIpAddress also runs on an empty name. An address
        ' is used as the target directly. ConfirmarIdentidade runs on its own thread and is not
        ' waited for.
        If TextPatterns.MatchesIpAddress(DocumentName) = True And DocumentName <> String.Empty Then

            OriginalTarget = DocumentName
            Dim WorkerThread As New Threading.Thread(AddressOf ConfirmarIdentidade)
            WorkerThread.Start()

            ResolvedTarget = DocumentName

        Else

            OriginalTarget = DocumentName
            ' A host name is resolved synchronously here. An empty result leads to the message
            ' below.
            ResolvedTarget = NetworkHelper.ResolveIpAddress(DocumentName)

        End If

        ' With no address or no input, a message is written and the method returns before the form
        ' is shown or any probe is sent.
        If ResolvedTarget = String.Empty Or DocumentName = String.Empty Then
            Dim UnresolvedHostNameBuilder As New System.Text.StringBuilder
            With UnresolvedHostNameBuilder
                .Append(StringLookup.GetString2(-118300001))
                .Append(DocumentName)
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118243313))
                .Append(ResourceStrings.Texts(416))
                .Append(" "c)
                ' Empty input shows a fixed text in place of the name.
                If DocumentName = String.Empty Then
                    .Append(StringLookup.GetString2(-118228678))
                Else
                    .Append(DocumentName)
                End If
                .Append("."c)
                .Append(StringLookup.GetString2(-118243313))
                .Append(ResourceStrings.Texts(417))
                .Append("."c)
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118228699))
            End With
            MainRichTextBox.Text = UnresolvedHostNameBuilder.ToString
            Exit Sub
        End If

        ' The fetcher receives the name as entered. The retry probes below use ResolvedTarget.
        Dim JobTrace As New PageFetcher(DocumentName, FirstCounter, RangeEnd, RangeCount, FourthCounter)

        Me.Show()
        Me.Visible = True
        ShowInTaskbar = True

        ' IsComplete stays False until every path reaches the end of this method. The unresolved
        ' case above never gets there.
        IsComplete = False
        PausedTicks = 0
        LastTickMark = Now.Ticks

        ' First pass: one ProbeNext per hop until the fetcher reports Finished, or until a stop
        ' after a full hop.
        Do Until JobTrace.Finished = True
            JobTrace.ProbeNext()
            ' Entries is keyed by hop number, so a repeated iteration adds neither an entry nor a
            ' row.
            If Entries.ContainsKey(JobTrace.Iteration) = False Then
                Entries.Add(JobTrace.Iteration, New ProfileData(JobTrace.Iteration))
                With Entries(JobTrace.Iteration)
                    ' Slot 0 is always copied. Slots 1 and 2 are copied only when the first reply
                    ' succeeded. Otherwise they are left for the retry pass.
                    .GetCounts()(0) = JobTrace.GetTimes()(0)
                    .SetLabel(JobTrace.ReplyAddress)
                    .GetMarks()(0) = JobTrace.GetReplies()(0)
                    .GetFlags()(0) = True
                    If .GetMarks()(0) = True Then
                        .GetCounts()(1) = JobTrace.GetTimes()(1)
                        .GetMarks()(1) = JobTrace.GetReplies()(1)
                        .GetFlags()(1) = True
                        .GetCounts()(2) = JobTrace.GetTimes()(2)
                        .GetMarks()(2) = JobTrace.GetReplies()(2)
                        .GetFlags()(2) = True
                    End If
                    ResultsView.SuspendLayout()
                    ' Columns: 0 hop, 1 to 3 the three times, 4 address, 5 description. Column 5
                    ' stays empty until the description pass. A silent hop gets a placeholder in
                    ' column 4, which the retry pass checks for.
                    If .GetLabel() <> String.Empty Then
                        Dim RObj As Integer = .GetId()
                        Dim ResultsItem As New ListViewItem(RObj.ToString, 0)
                        ResultsItem.SubItems.Add(.GetCounts()(0).ToString.Replace(StringLookup.GetString2(-118299288), StringLookup.GetString2(-118300009)))
                        ResultsItem.SubItems.Add(.GetCounts()(1).ToString.Replace(StringLookup.GetString2(-118299288), StringLookup.GetString2(-118300009)))
                        ResultsItem.SubItems.Add(.GetCounts()(2).ToString.Replace(StringLookup.GetString2(-118299288), StringLookup.GetString2(-118300009)))
                        ResultsItem.SubItems.Add(.GetLabel())
                        ResultsItem.SubItems.Add(String.Empty)
                        ResultsView.Items.Add(ResultsItem)
                    Else
                        Dim RObj As Integer = .GetId()
                        Dim ResultsItem As New ListViewItem(RObj.ToString, 0)
                        ' Columns 2 and 3 stay blank so the retry probes can fill them.
                        ResultsItem.SubItems.Add(StringLookup.GetString2(-118300009))
                        ResultsItem.SubItems.Add(String.Empty)
                        ResultsItem.SubItems.Add(String.Empty)
                        ResultsItem.SubItems.Add(StringLookup.GetString2(-118261706))
                        ResultsItem.SubItems.Add(String.Empty)
                        ResultsView.Items.Add(ResultsItem)
                    End If
                    With ResultsView
                        ' About 20 pixels per row are assumed. With Height 200, adding the tenth
                        ' row gives (10 + 1) * 20 = 220 > 200. From then on a vertical scrollbar
                        ' is expected, so column 5 is narrowed by the border, the other columns
                        ' and the scrollbar width.
                        If (.Items.Count + 1) * 20 > .Height Then
                            .Columns.Item(5).Width = ResultsView.Width - 4 - (.Columns.Item(0).Width + .Columns.Item(1).Width + .Columns.Item(2).Width + .Columns.Item(3).Width + .Columns.Item(4).Width) - SystemInformation.VerticalScrollBarWidth
                        End If
                    End With
                    Application.DoEvents()
                    ' Later passes address rows as Items(hop - 1), which relies on this sort
                    ' keeping rows in hop order.
                    ListViewHelper.SortListView(ResultsView)
                    ResultsView.ResumeLayout()
                End With
            End If
            Application.DoEvents()
            MetodoEstatistica()
            BuildReport()
            Application.DoEvents()
            MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
            MainRichTextBox.ScrollToCaret()
            MainRichTextBox.Focus()
            Application.DoEvents()
            ' Add the running span before waiting and reset the mark after it. Skipping either
            ' step puts paused time into the elapsed total or double-counts a span. The same steps
            ' repeat at every pause point below.
            If IsPaused = True Then
                PausedTicks += Now.Ticks - LastTickMark
                MetodoEstatistica()
                BuildReport()
                ' Stopping also ends the wait, so a stop works while paused. Sleep(1) with
                ' DoEvents keeps the UI thread handling messages, so flag changes made from the UI
                ' can take effect here.
                Do While IsPaused = True And IsRunning = True
                    Threading.Thread.Sleep(1)
                    Application.DoEvents()
                Loop
                LastTickMark = Now.Ticks
            End If
            If IsRunning = False Then Exit Do
        Loop

        ' Second pass: hops with no address are probed twice more. The loop runs to Entries.Count,
        ' and ContainsKey skips numbers with no entry.
        If IsRunning = True Then
            For CurrentIteration As Integer = 1 To Entries.Count
                If Entries.ContainsKey(CurrentIteration) Then
                    With Entries(CurrentIteration)
                        If .GetLabel() = String.Empty Then
                            ' ProbeTime is in milliseconds, from ticks / 10000: 1,250,000 ticks
                            ' give 125 ms. It is read after DoEvents, so UI handling time is
                            ' included.
                            ProbeStart = Now.Ticks
                            Probe = New PingProbe(ResolvedTarget, CurrentIteration, 1, RangeCount, False, False)
                            Application.DoEvents()
                            ProbeTime = CInt((Now.Ticks - ProbeStart) / 10000)
                            ' The slot is marked as tried whether or not a reply came. A lost
                            ' reply stores -1 as its time.
                            .GetFlags()(1) = True
                            If Probe.GetReplyAddress() <> String.Empty Then
                                .GetCounts()(1) = ProbeTime
                                ResultsView.Items(CurrentIteration - 1).SubItems(2).Text = ProbeTime.ToString
                                ' The label is still empty here, because it is set only after this
                                ' block. The address reaches column 4 through the check below.
                                If ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706) Then
                                    If .GetLabel() <> String.Empty Then
                                        ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = .GetLabel()
                                    Else
                                        ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706)
                                    End If
                                End If
                                .GetMarks()(1) = True
                                .SetLabel(Probe.GetReplyAddress())
                            Else
                                .GetCounts()(1) = -1
                                ResultsView.Items(CurrentIteration - 1).SubItems(2).Text = StringLookup.GetString2(-118300009)
                                If ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706) Then
                                    If .GetLabel() <> String.Empty Then
                                        ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = .GetLabel()
                                    Else
                                        ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706)
                                    End If
                                End If
                                .GetMarks()(1) = False
                            End If
                            Application.DoEvents()
                            If .GetLabel() <> String.Empty Then
                                If ResultsView.Items(CurrentIteration - 1).SubItems(4).Text <> .GetLabel() Then ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = .GetLabel()
                            End If
                            Application.DoEvents()
                            BuildReport()
                            Application.DoEvents()
                            If IsPaused = True Then
                                PausedTicks += Now.Ticks - LastTickMark
                                MetodoEstatistica()
                                BuildReport()
                                Do While IsPaused = True And IsRunning = True
                                    Threading.Thread.Sleep(1)
                                    Application.DoEvents()
                                Loop
                                LastTickMark = Now.Ticks
                            End If
                            ' A hop whose new address matches an earlier hop ends the trace there.
                            ' If hop k matches, rows from hop k+1 on are removed. With 10 rows and
                            ' k = 3, the start is 4 and seven rows, hops 4 to 10, go.
                            If CurrentIteration > 1 Then
                                If TextPatterns.MatchesIpAddress(Entries(CurrentIteration).GetLabel()) = True Then
                                    DuplicatesFound = False
                                    For DuplicateResponseSearch As Integer = CurrentIteration - 1 To 1 Step -1
                                        If TextPatterns.MatchesIpAddress(Entries(DuplicateResponseSearch).GetLabel()) Then
                                            If Entries(CurrentIteration).GetLabel() = Entries(DuplicateResponseSearch).GetLabel() Then
                                                DuplicatesFound = True
                                                DuplicateResponseStartIteration = DuplicateResponseSearch + 1
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    ' If nothing earlier matches, later rows are searched instead.
                                    ' A match at hop j keeps the current hop and removes from j
                                    ' on. With current hop 5 and a match at 8, hops 8 to 10 are
                                    ' removed.
                                    If DuplicatesFound = False Then
                                        If CurrentIteration < ResultsView.Items.Count Then
                                            For DuplicateResponseSearch As Integer = CurrentIteration + 1 To ResultsView.Items.Count
                                                If TextPatterns.MatchesIpAddress(Entries(DuplicateResponseSearch).GetLabel()) Then
                                                    If Entries(CurrentIteration).GetLabel() = Entries(DuplicateResponseSearch).GetLabel() Then
                                                        DuplicatesFound = True
                                                        DuplicateResponseStartIteration = DuplicateResponseSearch
                                                        Exit For
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                    If DuplicatesFound = True Then
                                        Application.DoEvents()
                                        MetodoEstatistica()
                                        Application.DoEvents()
                                        BuildReport()
                                        Application.DoEvents()
                                        MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                                        MainRichTextBox.ScrollToCaret()
                                        MainRichTextBox.Focus()
                                        ' Later rows shift up after each Remove, so the same index
                                        ' is removed every time. Only list rows go: Entries keeps
                                        ' every hop, so Entries.Count can exceed
                                        ' ResultsView.Items.Count afterwards.
                                        For DuplicateResponseRemoval As Integer = ResultsView.Items.Count - 1 To DuplicateResponseStartIteration - 1 Step -1
                                            ResultsView.Items(DuplicateResponseStartIteration - 1).Remove()
                                        Next
                                        ' This leaves the whole retry pass, so the second probe
                                        ' for this hop and the later hops are skipped.
                                        Exit For
                                    End If
                                End If
                            End If
                            ' The third probe fills slot 2 and column 3, the same way slot 1 was
                            ' filled. It is skipped once a stop was requested.
                            If IsRunning = True Then
                                ProbeStart = Now.Ticks
                                Application.DoEvents()
                                Probe = New PingProbe(ResolvedTarget, CurrentIteration, 1, RangeCount, False, False)
                                Application.DoEvents()
                                .GetFlags()(2) = True
                                ProbeTime = CInt((Now.Ticks - ProbeStart) / 10000)
                                If Probe.GetReplyAddress() <> String.Empty Then
                                    .GetCounts()(2) = ProbeTime
                                    ResultsView.Items(CurrentIteration - 1).SubItems(3).Text = ProbeTime.ToString
                                    If ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706) Then
                                        If .GetLabel() <> String.Empty Then
                                            ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = .GetLabel()
                                        Else
                                            ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706)
                                        End If
                                    End If
                                    .GetMarks()(2) = True
                                    .SetLabel(Probe.GetReplyAddress())
                                Else
                                    .GetCounts()(2) = -1
                                    ResultsView.Items(CurrentIteration - 1).SubItems(3).Text = StringLookup.GetString2(-118300009)
                                    If ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706) Then
                                        If .GetLabel() <> String.Empty Then
                                            ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = .GetLabel()
                                        Else
                                            ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = StringLookup.GetString2(-118261706)
                                        End If
                                    End If
                                    .GetMarks()(2) = False
                                End If
                                Application.DoEvents()
                                If .GetLabel() <> String.Empty Then
                                    If ResultsView.Items(CurrentIteration - 1).SubItems(4).Text <> .GetLabel() Then ResultsView.Items(CurrentIteration - 1).SubItems(4).Text = .GetLabel()
                                End If
                                Application.DoEvents()
                                BuildReport()
                                Application.DoEvents()
                                If IsPaused = True Then
                                    PausedTicks += Now.Ticks - LastTickMark
                                    MetodoEstatistica()
                                    BuildReport()
                                    Do While IsPaused = True And IsRunning = True
                                        Threading.Thread.Sleep(1)
                                        Application.DoEvents()
                                    Loop
                                    LastTickMark = Now.Ticks
                                End If
                            End If
                            Application.DoEvents()
                            ' The second probe may have changed the label, so the duplicate search
                            ' runs again on the new address.
                            If CurrentIteration > 1 Then
                                If TextPatterns.MatchesIpAddress(Entries(CurrentIteration).GetLabel()) = True Then
                                    DuplicatesFound = False
                                    For DuplicateResponseSearch As Integer = CurrentIteration - 1 To 1 Step -1
                                        If TextPatterns.MatchesIpAddress(Entries(DuplicateResponseSearch).GetLabel()) Then
                                            If Entries(CurrentIteration).GetLabel() = Entries(DuplicateResponseSearch).GetLabel() Then
                                                DuplicatesFound = True
                                                DuplicateResponseStartIteration = DuplicateResponseSearch + 1
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    If DuplicatesFound = False Then
                                        If CurrentIteration < ResultsView.Items.Count Then
                                            For DuplicateResponseSearch As Integer = CurrentIteration + 1 To ResultsView.Items.Count
                                                If TextPatterns.MatchesIpAddress(Entries(DuplicateResponseSearch).GetLabel()) Then
                                                    If Entries(CurrentIteration).GetLabel() = Entries(DuplicateResponseSearch).GetLabel() Then
                                                        DuplicatesFound = True
                                                        DuplicateResponseStartIteration = DuplicateResponseSearch
                                                        Exit For
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                    If DuplicatesFound = True Then
                                        Application.DoEvents()
                                        MetodoEstatistica()
                                        Application.DoEvents()
                                        BuildReport()
                                        Application.DoEvents()
                                        MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                                        MainRichTextBox.ScrollToCaret()
                                        MainRichTextBox.Focus()
                                        For DuplicateResponseRemoval As Integer = ResultsView.Items.Count - 1 To DuplicateResponseStartIteration - 1 Step -1
                                            ResultsView.Items(DuplicateResponseStartIteration - 1).Remove()
                                        Next
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    End With
                End If
                ' Progress and report refresh after every hop, including hops that needed no
                ' retry.
                Application.DoEvents()
                MetodoEstatistica()
                Application.DoEvents()
                BuildReport()
                Application.DoEvents()
                MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                MainRichTextBox.ScrollToCaret()
                MainRichTextBox.Focus()
                If IsPaused = True Then
                    PausedTicks += Now.Ticks - LastTickMark
                    MetodoEstatistica()
                    BuildReport()
                    Do While IsPaused = True And IsRunning = True
                        Threading.Thread.Sleep(1)
                        Application.DoEvents()
                    Loop
                    LastTickMark = Now.Ticks
                End If
                If IsRunning = False Then Exit For
            Next
        End If

        ' The run may be paused between the passes, so it is checked once more here.
        If IsPaused = True Then
            PausedTicks += Now.Ticks - LastTickMark
            MetodoEstatistica()
            BuildReport()
            Do While IsPaused = True And IsRunning = True
                Threading.Thread.Sleep(1)
                Application.DoEvents()
            Loop
            LastTickMark = Now.Ticks
        End If

        If IsRunning = True Then
            ' The description pass runs only while OptionsLastControl is checked. It goes from the
            ' last row back to the first, for entries with an address.
            If OptionsLastControl.Checked = True Then
                For DescriptionIteration As Integer = ResultsView.Items.Count To 1 Step -1
                    If Entries.ContainsKey(DescriptionIteration) Then
                        With Entries(DescriptionIteration)
                            If .GetLabel() <> String.Empty Then
                                Decoder = New TextDecoder
                                Decoder.SetEncodedText(.GetLabel())
                                DecoderThread = New Threading.Thread(AddressOf Decoder.Decode)
                                DecoderThread.Start()
                                ' Decode runs on its own thread while the UI thread polls every
                                ' millisecond. Stopping ends the wait without waiting for Decode
                                ' to finish.
                                Do While Decoder.IsDecoded() = False And IsRunning = True
                                    Threading.Thread.Sleep(1)
                                    Application.DoEvents()
                                Loop
                                If IsPaused = True Then
                                    PausedTicks += Now.Ticks - LastTickMark
                                    MetodoEstatistica()
                                    BuildReport()
                                    Do While IsPaused = True And IsRunning = True
                                        Threading.Thread.Sleep(1)
                                        Application.DoEvents()
                                    Loop
                                    LastTickMark = Now.Ticks
                                End If
                                .SetNote(Decoder.GetDecodedText())
                                Application.DoEvents()
                                ' Column 5 is written only while empty, so existing text is kept
                                ' and an empty note leaves the cell blank.
                                If ResultsView.Items(DescriptionIteration - 1).SubItems(5).Text = String.Empty Then
                                    If .GetNote() <> String.Empty Then
                                        ResultsView.Items(DescriptionIteration - 1).SubItems(5).Text = .GetNote()
                                    End If
                                End If
                                Application.DoEvents()
                            End If
                        End With
                    End If
                    Application.DoEvents()
                    MetodoEstatistica()
                    Application.DoEvents()
                    BuildReport()
                    Application.DoEvents()
                    MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                    MainRichTextBox.ScrollToCaret()
                    MainRichTextBox.Focus()
                    If IsPaused = True Then
                        PausedTicks += Now.Ticks - LastTickMark
                        MetodoEstatistica()
                        BuildReport()
                        Do While IsPaused = True And IsRunning = True
                            Threading.Thread.Sleep(1)
                            Application.DoEvents()
                        Loop
                        LastTickMark = Now.Ticks
                    End If
                    If IsRunning = False Then Exit For
                Next
            End If

            ' The extension phase runs only when the fetcher reports unfinished and its last hop
            ' is below RangeEnd.
            If IsRunning = True Then
                If JobTrace.Finished = False Then
                    If JobTrace.Iteration < RangeEnd Then
                        ' Numbering restarts at 0 with BatchSize as the sequence. LastIteration
                        ' limits the retry and description passes to hops beyond it, and existing
                        ' keys are skipped by ContainsKey.
                        Dim LastIteration As Integer = JobTrace.Iteration
                        JobTrace.Finished = False
                        JobTrace.SetIteration(0)
                        JobTrace.SetSequence(BatchSize)
                        Do While JobTrace.Finished = False
                            Application.DoEvents()
                            JobTrace.ProbeNext()
                            Application.DoEvents()
                            ' Hops found in this phase go into Entries only. No list rows are
                            ' added.
                            If Entries.ContainsKey(JobTrace.Iteration) = False Then
                                Entries.Add(JobTrace.Iteration, New ProfileData(JobTrace.Iteration))
                                With Entries(JobTrace.Iteration)
                                    .GetCounts()(0) = JobTrace.GetTimes()(0)
                                    .SetLabel(JobTrace.ReplyAddress)
                                    .GetMarks()(0) = JobTrace.GetReplies()(0)
                                    .GetFlags()(0) = True
                                    If .GetMarks()(0) = True Then
                                        .GetCounts()(1) = JobTrace.GetTimes()(1)
                                        .GetMarks()(1) = JobTrace.GetReplies()(1)
                                        .GetFlags()(1) = True
                                        .GetCounts()(2) = JobTrace.GetTimes()(2)
                                        .GetMarks()(2) = JobTrace.GetReplies()(2)
                                        .GetFlags()(2) = True
                                    End If
                                End With
                            End If
                            Application.DoEvents()
                            MetodoEstatistica()
                            Application.DoEvents()
                            BuildReport()
                            Application.DoEvents()
                            MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                            MainRichTextBox.ScrollToCaret()
                            MainRichTextBox.Focus()
                            If IsPaused = True Then
                                PausedTicks += Now.Ticks - LastTickMark
                                MetodoEstatistica()
                                BuildReport()
                                Do While IsPaused = True And IsRunning = True
                                    Threading.Thread.Sleep(1)
                                    Application.DoEvents()
                                Loop
                                LastTickMark = Now.Ticks
                            End If
                            If IsRunning = False Then Exit Do
                        Loop

                        If IsRunning = True Then
                            ' This retry covers only the new hops. It does no duplicate trimming
                            ' and no list updates. The first time here is taken without a DoEvents
                            ' in between.
                            For RetryIteration As Integer = LastIteration + 1 To Entries.Count
                                Application.DoEvents()
                                If Entries.ContainsKey(RetryIteration) Then
                                    With Entries(RetryIteration)
                                        If .GetLabel() = String.Empty Then
                                            ProbeStart = Now.Ticks
                                            Probe = New PingProbe(ResolvedTarget, RetryIteration, 1, RangeCount, False, False)
                                            ProbeTime = CInt((Now.Ticks - ProbeStart) / 10000)
                                            .GetFlags()(1) = True
                                            If Probe.GetReplyAddress() <> String.Empty Then
                                                .GetCounts()(1) = ProbeTime
                                                .GetMarks()(1) = True
                                                .SetLabel(Probe.GetReplyAddress())
                                            Else
                                                .GetCounts()(1) = -1
                                                .GetMarks()(1) = False
                                            End If
                                            Application.DoEvents()
                                            BuildReport()
                                            If IsPaused = True Then
                                                PausedTicks += Now.Ticks - LastTickMark
                                                MetodoEstatistica()
                                                BuildReport()
                                                Do While IsPaused = True And IsRunning = True
                                                    Threading.Thread.Sleep(1)
                                                    Application.DoEvents()
                                                Loop
                                                LastTickMark = Now.Ticks
                                            End If
                                            Application.DoEvents()
                                            If IsRunning = True Then
                                                ProbeStart = Now.Ticks
                                                Application.DoEvents()
                                                Probe = New PingProbe(ResolvedTarget, RetryIteration, 1, RangeCount, False, False)
                                                Application.DoEvents()
                                                ProbeTime = CInt((Now.Ticks - ProbeStart) / 10000)
                                                .GetFlags()(2) = True
                                                If Probe.GetReplyAddress() <> String.Empty Then
                                                    .GetCounts()(2) = ProbeTime
                                                    .GetMarks()(2) = True
                                                    .SetLabel(Probe.GetReplyAddress())
                                                Else
                                                    .GetCounts()(2) = -1
                                                    .GetMarks()(2) = False
                                                End If
                                                If IsPaused = True Then
                                                    PausedTicks += Now.Ticks - LastTickMark
                                                    MetodoEstatistica()
                                                    BuildReport()
                                                    Do While IsPaused = True And IsRunning = True
                                                        Threading.Thread.Sleep(1)
                                                        Application.DoEvents()
                                                    Loop
                                                    LastTickMark = Now.Ticks
                                                End If
                                                Application.DoEvents()
                                            End If
                                        End If
                                    End With
                                End If
                                Application.DoEvents()
                                MetodoEstatistica()
                                Application.DoEvents()
                                BuildReport()
                                Application.DoEvents()
                                MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                                MainRichTextBox.ScrollToCaret()
                                MainRichTextBox.Focus()
                                If IsPaused = True Then
                                    PausedTicks += Now.Ticks - LastTickMark
                                    MetodoEstatistica()
                                    BuildReport()
                                    Do While IsPaused = True And IsRunning = True
                                        Threading.Thread.Sleep(1)
                                        Application.DoEvents()
                                    Loop
                                    LastTickMark = Now.Ticks
                                End If
                                If IsRunning = False Then Exit For
                            Next

                            If IsRunning = True Then
                                If OptionsLastControl.Checked = True Then
                                    ' Descriptions for the new hops are stored in Entries only,
                                    ' from the last hop back to LastIteration + 1.
                                    For DescriptionIteration As Integer = Entries.Count To LastIteration + 1 Step -1
                                        Application.DoEvents()
                                        If Entries.ContainsKey(DescriptionIteration) Then
                                            With Entries(DescriptionIteration)
                                                If .GetLabel() <> String.Empty Then
                                                    Decoder = New TextDecoder
                                                    Decoder.SetEncodedText(.GetLabel())
                                                    DecoderThread = New Threading.Thread(AddressOf Decoder.Decode)
                                                    DecoderThread.Start()
                                                    Do While Decoder.IsDecoded() = False
                                                        Threading.Thread.Sleep(1)
                                                        Application.DoEvents()
                                                        ' The stop check sits inside the wait, so stopping
                                                        ' ends the wait here too.
                                                        If IsRunning = False Then Exit Do
                                                    Loop
                                                    If IsPaused = True Then
                                                        PausedTicks += Now.Ticks - LastTickMark
                                                        MetodoEstatistica()
                                                        BuildReport()
                                                        Do While IsPaused = True And IsRunning = True
                                                            Threading.Thread.Sleep(1)
                                                            Application.DoEvents()
                                                        Loop
                                                        LastTickMark = Now.Ticks
                                                    End If
                                                    .SetNote(Decoder.GetDecodedText())
                                                    Application.DoEvents()
                                                End If
                                            End With
                                        End If
                                        Application.DoEvents()
                                        MetodoEstatistica()
                                        Application.DoEvents()
                                        BuildReport()
                                        Application.DoEvents()
                                        MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
                                        MainRichTextBox.ScrollToCaret()
                                        MainRichTextBox.Focus()
                                        If IsPaused = True Then
                                            PausedTicks += Now.Ticks - LastTickMark
                                            MetodoEstatistica()
                                            BuildReport()
                                            Do While IsPaused = True And IsRunning = True
                                                Threading.Thread.Sleep(1)
                                                Application.DoEvents()
                                            Loop
                                            LastTickMark = Now.Ticks
                                        End If
                                        If IsRunning = False Then Exit For
                                    Next
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Every path that got past resolution ends here, stopped or not. The last running span is
        ' added, EntryKeys takes a snapshot of the keys, and IsComplete is set before the final
        ' report.
        PausedTicks += Now.Ticks - LastTickMark
        IsComplete = True
        EntryKeys = Entries.Keys.ToList()
        MetodoEstatistica()
        BuildReport()

    End Sub

End Class
