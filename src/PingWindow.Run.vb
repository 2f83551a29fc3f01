Imports System.Text
Imports System.Threading

Partial Friend NotInheritable Class PingWindow
    Inherits Form

    Friend Sub RunSimulation()
        ' Any statement that raises an error is skipped, and execution continues with the next
        ' one.
        On Error Resume Next
        BeginInvoke(New Func(Of Boolean)(AddressOf Focus))

        Dim average As Double
        Dim successCount As Long
        Dim lossPercent As Double
        Dim elapsedTicks As Long
        Dim timeText As StringBuilder
        Dim timePart As Integer
        Dim bucketSize As Double
        Dim targetAddress As String
        Dim previousAddress As String
        Dim output As StringBuilder
        Dim probe As PingProbe
        Dim statusText As StringBuilder

        ' Sentinels so the first reply sets both min and max. They are shown only once
        ' successCount > 0.
        Dim minTime As Integer = 999999999
        Dim maxTime As Integer = -999999999
        IsRunning = True

        targetAddress = String.Empty
        previousAddress = String.Empty

        output = New StringBuilder

        BeginInvoke(New MethodInvoker(AddressOf ContentRichTextBox.Clear))
        AppendLog(StringLookup.GetString2(-118228672))
        AppendLog(DocumentTitle)
        AppendLog(StringLookup.GetString2(-118243313))

        Dim resolved As String
        ' A literal IP is used as given; any other text goes through name resolution, and an empty
        ' title leaves the target empty.
        If NetworkHelper.IsIpAddress(DocumentTitle) And DocumentTitle <> String.Empty Then
            targetAddress = DocumentTitle
        Else
            resolved = NetworkHelper.ResolveIpAddress(DocumentTitle)
            If resolved <> String.Empty And DocumentTitle <> String.Empty Then
                targetAddress = resolved
                If previousAddress = targetAddress Then
                    previousAddress = String.Empty
                End If
            Else
                targetAddress = String.Empty
            End If
        End If

        If String.CompareOrdinal(targetAddress.Replace(StringLookup.GetString2(-118236826), String.Empty), String.Empty) = 0 Then
            With output
                .Append(StringLookup.GetString2(-118243313))
                If DocumentTitle = String.Empty Then
                    .Append(ResourceStrings.Texts(529).Replace(StringLookup.GetString2(-118242308), StringLookup.GetString2(-118228678)))
                Else
                    .Append(ResourceStrings.Texts(529).Replace(StringLookup.GetString2(-118242308), DocumentTitle))
                End If
                .Append("."c)
                .Append(StringLookup.GetString2(-118243313))
                .Append(ResourceStrings.Texts(530))
                .Append("."c)
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118243313))
                .Append(StringLookup.GetString2(-118228699))
            End With
            AppendLog(output.ToString(), True)
            Exit Sub
        End If

        With output
            .Append(StringLookup.GetString2(-118243313))
            .Append(ResourceStrings.Texts(531).Replace(StringLookup.GetString2(-118242308), DocumentTitle))
            ' The resolved address is shown in brackets only when it differs from what the user
            ' typed.
            If targetAddress <> DocumentTitle Then
                .Append(StringLookup.GetString2(-118228712))
                .Append(targetAddress)
                .Append("]"c)
            End If
            .Append(" "c)
            ' Chooses between the two texts depending on whether Rounds is 1.
            If Rounds <> 1 Then
                .Append(ResourceStrings.Texts(532).Replace(StringLookup.GetString2(-118242308), Rounds.ToString()))
            Else
                .Append(ResourceStrings.Texts(533).Replace(StringLookup.GetString2(-118242308), Rounds.ToString()))
            End If
            .Append(":"c)
            .Append(StringLookup.GetString2(-118243313))
        End With
        AppendLog(output.ToString())

        Dim iteration As Integer = 0
        PendingOutput = New StringBuilder
        Dim lastTicks As Long = Now.Ticks
        Dim startTicks As Long

        ' A MaxIterations of 0 means no limit; the run then ends only when IsRunning is cleared.
        While (iteration < MaxIterations Or MaxIterations = 0) And IsRunning

            If IsPaused Then
                ' Time up to the pause is banked here, and lastTicks is reset after the pause. The
                ' final elapsed time therefore leaves out time spent paused.
                elapsedTicks = elapsedTicks + (Now.Ticks - lastTicks)
                If PendingOutput.Length > 0 Then
                    AppendLog(PendingOutput.ToString())
                    PendingOutput = New StringBuilder
                End If
                If SaveLogsCheckBox.Checked Then AppendLog(String.Empty, True)
                ShowLabelText(OutputLabel, successCount.ToString())
                ShowLabelText(WarningLabel, TotalCount.ToString())

                statusText = New StringBuilder
                With statusText
                    .Append(FailedCount.ToString())
                    .Append(StringLookup.GetString2(-118228733))
                    .Append(ResourceStrings.Texts(534).Replace(StringLookup.GetString2(-118242308), FormatNumber(lossPercent, 2)))
                    .Append(")"c)
                End With

                ShowLabelText(StatusLabel, statusText.ToString())

                ' Skipped until a reply arrives, so the sentinel min and max never reach the
                ' labels.
                If successCount > 0 Then
                    ShowLabelText(NameLabel, maxTime.ToString())
                    ShowLabelText(HintLabel, minTime.ToString())
                    ShowLabelText(ValueLabel, FormatNumber(average.ToString(), 2).ToString())
                End If

                While IsPaused And IsRunning
                    ' Exits without writing the summary when the form is closing.
                    If IsClosing Then Exit Sub
                    Thread.Sleep(1)
                End While
                lastTicks = Now.Ticks
                If Not IsRunning Then Exit While
            End If

            startTicks = Now.Ticks

            probe = New PingProbe(targetAddress, Offset, Rounds, Seed, False, True)
            ' Scores and Timestamps each get exactly one entry per probe, failed ones included, so
            ' their indices stay aligned.
            Scores.Add(CDbl(probe.GetRoundTripTime()))

            timeText = New StringBuilder
            With timeText
                timePart = Hour(Now)
                If timePart < 10 Then
                    .Append("0"c)
                End If
                .Append(timePart.ToString())
                .Append(":"c)
                timePart = Minute(Now)
                If timePart < 10 Then
                    .Append("0"c)
                End If
                .Append(timePart.ToString())
                .Append(":"c)
                timePart = Second(Now)
                If timePart < 10 Then
                    .Append("0"c)
                End If
                .Append(timePart.ToString())
            End With

            Timestamps.Add(timeText.ToString())

            If TotalCount > 0 Then
                ' TotalCount is not yet incremented here, so TotalCount + 1 includes the current
                ' probe. After 3 earlier probes, bucketSize = 100 / 4 = 25, so each count times 25
                ' gives its share of 4 probes in percent. The first probe gets 100.
                bucketSize = 100.0# / (TotalCount + 1)
            Else
                bucketSize = 100.0#
                If probe.GetReplyAddress() <> String.Empty Then
                    lossPercent = 0
                Else
                    lossPercent = 100.0#
                End If
            End If

            LowerPercent = 0
            MidPercent = 0
            UpperPercent = 0

            ' A probe counts as a reply only if both the reply address and the TTL are non-empty;
            ' anything else is a loss. Bounds are exclusive on the upper side. With LowerBound 50
            ' and UpperBound 150, a time of 50 goes to the middle range and 150 to the upper
            ' range.
            If probe.GetReplyAddress() <> String.Empty And probe.GetReplyTtl() <> String.Empty Then
                If probe.GetRoundTripTime() < LowerBound Then
                    LowerCount += 1
                ElseIf probe.GetRoundTripTime() < UpperBound Then
                    MidCount += 1
                Else
                    UpperCount += 1
                End If
            Else
                FailedCount += 1
            End If

            LowerPercent = LowerCount * bucketSize
            MidPercent = MidCount * bucketSize
            UpperPercent = UpperCount * bucketSize
            FailedPercent = FailedCount * bucketSize
            ' The loss counts the current probe, so it is taken once FailedCount includes it.
            If TotalCount > 0 Then lossPercent = FailedPercent

            ' Slot order is lower, middle, upper, failed; StartRun seeds the same layout.
            PercentBuckets(0) = LowerPercent
            PercentBuckets(1) = MidPercent
            PercentBuckets(2) = UpperPercent
            PercentBuckets(3) = FailedPercent

            ' This must stay after the percentages above. Incrementing earlier would make the
            ' divisor count the current probe twice, for example 100 / 5 instead of 100 / 4.
            TotalCount += 1
            output = New StringBuilder
            With output
                .Append("["c)
                .Append(timeText)
                .Append(StringLookup.GetString2(-118228726))

                If probe.GetReplyAddress() <> String.Empty And probe.GetReplyTtl() <> String.Empty Then
                    successCount += 1

                    If probe.GetRoundTripTime() < minTime Then
                        minTime = probe.GetRoundTripTime()
                    End If
                    If probe.GetRoundTripTime() > maxTime Then
                        maxTime = probe.GetRoundTripTime()
                    End If

                    ' Running mean without storing every time. With a mean of 20 over 2 replies
                    ' and a new time of 30: (20 * 2 + 30) / 3 = 23.33.
                    average = ((average * (successCount - 1)) + probe.GetRoundTripTime()) / successCount

                    .Append(ResourceStrings.Texts(535))
                    .Append(" "c)
                    .Append(probe.GetReplyAddress())
                    .Append(StringLookup.GetString2(-118228491))
                    If Rounds <> 1 Then
                        .Append(ResourceStrings.Texts(536))
                    Else
                        .Append(ResourceStrings.Texts(544))
                    End If
                    .Append("="c)
                    .Append(Rounds.ToString())
                    .Append(" "c)
                    .Append(ResourceStrings.Texts(537))
                    .Append("="c)
                    .Append(probe.GetRoundTripTime().ToString())
                    .Append(ResourceStrings.Texts(363))
                    .Append(" "c)
                    .Append(StringLookup.GetString2(-118228484))
                    .Append("="c)
                    .Append(probe.GetReplyTtl().ToString())
                Else
                    .Append(probe.GetStatus())
                End If

                .Append(StringLookup.GetString2(-118243313))
            End With

            iteration += 1

            PendingOutput.Append(output.ToString())
            ' Log lines collect in PendingOutput and reach the text box at most once per
            ' RefreshInterval ticks. If live output is unchecked, they wait until a pause or the
            ' end of the run.
            If Now.Ticks > NextRefreshTicks Then
                NextRefreshTicks = Now.Ticks + RefreshInterval
                If AutoLogCheckBox.Checked Then
                    AppendLog(PendingOutput.ToString())
                    PendingOutput = New StringBuilder
                    If SaveLogsCheckBox.Checked Then AppendLog(String.Empty, True)
                End If

                If EnableCheckBox.Checked Then
                    ShowLabelText(OutputLabel, successCount.ToString())
                    ShowLabelText(WarningLabel, TotalCount.ToString())
                    statusText = New StringBuilder
                    With statusText
                        .Append(FailedCount.ToString())
                        .Append(StringLookup.GetString2(-118228733))
                        .Append(ResourceStrings.Texts(534).Replace(StringLookup.GetString2(-118242308), FormatNumber(lossPercent, 2)))
                        .Append(")"c)
                    End With

                    ShowLabelText(StatusLabel, statusText.ToString())

                    If successCount > 0 Then
                        ShowLabelText(NameLabel, maxTime.ToString())
                        ShowLabelText(HintLabel, minTime.ToString())
                        ShowLabelText(ValueLabel, FormatNumber(average.ToString(), 2).ToString())
                    End If
                End If

                If ShowHiddenCheckBox.Checked Then
                    Invoke(New Func(Of Boolean)(AddressOf RenderChart))
                End If

                If ReadOnlyCheckBox.Checked Then
                    Invoke(New Func(Of Boolean)(AddressOf RedrawCanvas))
                End If

            End If

            If IsRunning Then
                ' DelayMs is in milliseconds and ticks are 100 ns, so 500 ms gives 5,000,000
                ' ticks. The wait is measured from startTicks, so the probe's own time counts
                ' toward the interval.
                If Now.Ticks < startTicks + DelayMs * 10000 Then
                    While Now.Ticks < startTicks + DelayMs * 10000
                        If IsClosing Then Exit Sub
                        ' Leaving the wait on pause lets the loop top enter the pause block right
                        ' away instead of finishing the delay.
                        If Not IsRunning Or IsPaused Then Exit While
                        Thread.Sleep(1)
                    End While
                End If
            End If


        End While

        ' This converts ticks to milliseconds by dividing by 10,000. The summary later multiplies
        ' by 0.001 for seconds, so 25,000,000 ticks gives 2500 ms and shows as 2.50.
        elapsedTicks = CInt((Now.Ticks - lastTicks + elapsedTicks) * 0.0001)

        If PendingOutput.Length > 0 Then
            AppendLog(PendingOutput.ToString())
            PendingOutput = New StringBuilder
        End If

        ShowLabelText(OutputLabel, successCount.ToString())
        ShowLabelText(WarningLabel, TotalCount.ToString())

        statusText = New StringBuilder

        With statusText
            .Append(FailedCount.ToString())
            .Append(StringLookup.GetString2(-118228733))
            .Append(ResourceStrings.Texts(534).Replace(StringLookup.GetString2(-118242308), FormatNumber(lossPercent, 2)))
            .Append(")"c)
        End With

        ShowLabelText(StatusLabel, statusText.ToString())

        If successCount > 0 Then
            ShowLabelText(NameLabel, maxTime.ToString())
            ShowLabelText(HintLabel, minTime.ToString())
            ShowLabelText(ValueLabel, FormatNumber(average.ToString(), 2).ToString())
        End If

        Invoke(New Func(Of Boolean)(AddressOf RenderChart))
        Invoke(New Func(Of Boolean)(AddressOf RedrawCanvas))
        output = New StringBuilder

        With output
            .Append(StringLookup.GetString2(-118243313))
            .Append(ResourceStrings.Texts(539).Replace(StringLookup.GetString2(-118242308), targetAddress))
            .Append(":"c)
            .Append(StringLookup.GetString2(-118243313))
            .Append(ResourceStrings.Texts(374))
            .Append(StringLookup.GetString2(-118228491))
            .Append(ResourceStrings.Texts(295))
            .Append(StringLookup.GetString2(-118228506))
            .Append(FormatNumber(TotalCount, 0, TriState.True, TriState.False, TriState.True))
            .Append(StringLookup.GetString2(-118228528))
            .Append(ResourceStrings.Texts(375))
            .Append(StringLookup.GetString2(-118228506))
            .Append(FormatNumber(successCount, 0, TriState.True, TriState.False, TriState.True))
            .Append(StringLookup.GetString2(-118228528))
            .Append(ResourceStrings.Texts(376))
            .Append(StringLookup.GetString2(-118228506))
            .Append(FormatNumber(FailedCount, 0, TriState.True, TriState.False, TriState.True))
            .Append(StringLookup.GetString2(-118228733))
            .Append(ResourceStrings.Texts(538).Replace(StringLookup.GetString2(-118242308), FormatNumber(lossPercent, 2, TriState.True, TriState.False, TriState.True)))
            .Append(")"c)

            ' The timing lines are left out when no reply arrived, since min, max and the mean
            ' would be meaningless.
            If successCount > 0 Then
                .Append(StringLookup.GetString2(-118243313))
                .Append(ResourceStrings.Texts(378))
                .Append(":"c)
                .Append(StringLookup.GetString2(-118243313))
                .Append(ResourceStrings.Texts(297))
                .Append(StringLookup.GetString2(-118228506))
                .Append(FormatNumber(minTime, 0, TriState.True, TriState.False, TriState.True))
                .Append(" "c)
                .Append(ResourceStrings.Texts(363))
                .Append(StringLookup.GetString2(-118228528))
                .Append(ResourceStrings.Texts(298))
                .Append(StringLookup.GetString2(-118228506))
                .Append(FormatNumber(maxTime, 0, TriState.True, TriState.False, TriState.True))
                .Append(" "c)
                .Append(ResourceStrings.Texts(363))
                .Append(StringLookup.GetString2(-118228528))
                .Append(ResourceStrings.Texts(379))
                .Append(StringLookup.GetString2(-118228506))
                .Append(FormatNumber(average, 2, TriState.True, TriState.False, TriState.True))
                .Append(" "c)
                .Append(ResourceStrings.Texts(363))
                .Append("."c)
                .Append(StringLookup.GetString2(-118243313))
                .Append(ResourceStrings.Texts(380))
                .Append(StringLookup.GetString2(-118228491))
                .Append(FormatNumber(elapsedTicks * 0.001, 2, TriState.True, TriState.False, TriState.True))
                .Append(" "c)
                .Append(ResourceStrings.Texts(540))
                .Append("."c)
            End If

            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118228699))

        End With

        AppendLog(output.ToString(), True)

        IsRunning = False

    End Sub

    ''' <summary>
    ''' Appends text to the log on the window's own thread, and with toEnd puts the caret at its
    ''' end and scrolls there. The worker posts it: under Mono a scroll of the box from the worker
    ''' waits on the X connection that the window's thread reads, and the program stops.
    ''' </summary>
    Private Sub AppendLog(ByVal text As String, Optional ByVal toEnd As Boolean = False)
        If InvokeRequired Then
            BeginInvoke(New Action(Of String, Boolean)(AddressOf AppendLog), text, toEnd)
            Exit Sub
        End If
        ContentRichTextBox.AppendText(text)
        If toEnd Then
            ContentRichTextBox.SelectionStart = ContentRichTextBox.TextLength
            ContentRichTextBox.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Sets a label's text on the window's own thread; the worker posts it, as it posts AppendLog.
    ''' </summary>
    Private Sub ShowLabelText(ByVal target As Label, ByVal text As String)
        If InvokeRequired Then
            BeginInvoke(New Action(Of Label, String)(AddressOf ShowLabelText), target, text)
            Exit Sub
        End If
        target.Text = text
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' for cases when windows is being shutdown or forced exit by user
        On Error Resume Next

        ' request thread termination if it is running
        IsClosing = True

        ' OpenButton is enabled only between StartRun and StopRun, so it doubles as the "run
        ' active" flag here.
        If OpenButton.Enabled Then
            StopRun(sender, e)
        End If

        If TrayNotifyIcon.Visible Then
            TrayNotifyIcon.Visible = False
        End If

    End Sub

    Private Sub StopRun(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OpenButton.Enabled = False
        OpenButton.BackColor = Color.LightGray
        Menu2Item3.Enabled = False
        CopyToolButton.Enabled = False
        SaveButton.Enabled = False
        SaveButton.BackColor = Color.LightGray
        PasteToolButton.Enabled = False
        Menu2Item2.Enabled = False
        SaveButton.Text = ResourceStrings.Texts(317)
        PasteToolButton.Text = ResourceStrings.Texts(541)
        Menu2Item2.Text = ResourceStrings.Texts(541)

        ' The worker checks this flag at the loop top and inside both wait loops, so it stops
        ' within about a millisecond of a wait or after the current probe.
        IsRunning = False
        RefreshIfDirty()
        RenderChart()
        RedrawCanvas()
    End Sub

    Private Sub TogglePause(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Pausing has no meaning without an active run.
        If Not IsRunning Then Exit Sub
        If IsPaused Then
            IsPaused = False
            SaveButton.Text = ResourceStrings.Texts(317)
            PasteToolButton.Text = ResourceStrings.Texts(541)
            Menu2Item2.Text = ResourceStrings.Texts(541)
        Else
            IsPaused = True
            SaveButton.Text = ResourceStrings.Texts(368)
            PasteToolButton.Text = ResourceStrings.Texts(542)
            Menu2Item2.Text = ResourceStrings.Texts(542)
        End If

        RefreshIfDirty()

        If IsPaused Then
            ' when pausing, update display
            RenderChart()
            RedrawCanvas()
        End If

    End Sub

    Private Sub StartRun(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' The wait loop below pumps messages, so a second start request can arrive while a run is
        ' active. This flag drops it.
        If IsStarting Then Exit Sub
        CloseButton.Enabled = False
        CloseButton.BackColor = Color.LightGray
        CutToolButton.Enabled = False
        Menu2Item1.Enabled = False
        CutToolButton.Enabled = False
        IsStarting = True

        SaveDialog.FileName = String.Empty
        ' reset
        LowerPercent = 0
        MidPercent = 0
        UpperPercent = 0
        FailedPercent = 0

        LowerCount = 0
        MidCount = 0
        UpperCount = 0
        FailedCount = 0
        TotalCount = 0

        RefreshIfDirty()
        RedrawCanvas()

        ' reset throughput parameters
        Timestamps.Clear()
        Scores.Clear()

        SaveButton.Text = ResourceStrings.Texts(317)
        SaveButton.Enabled = True
        SaveButton.BackColor = Color.Cyan
        PasteToolButton.Enabled = True
        Menu2Item2.Enabled = True
        Menu2Item2.Text = ResourceStrings.Texts(541)
        OpenButton.Enabled = True
        OpenButton.BackColor = Color.OrangeRed
        Menu2Item3.Enabled = True
        CopyToolButton.Enabled = True
        IsPaused = False

        Dim worker As Thread

        ' RenderChart sees ten empty entries before any data arrives. The lists are cleared again
        ' right after, so the run's data starts at index 0.
        For index As Integer = 1 To 10
            Timestamps.Add(String.Empty)
            Scores.Add(0)
        Next index

        RenderChart()

        Timestamps.Clear()
        Scores.Clear()

        ' With no probes yet, the first slot holds the whole 100 percent.
        PercentBuckets(0) = 100
        PercentBuckets(1) = 0
        PercentBuckets(2) = 0
        PercentBuckets(3) = 0

        RedrawCanvas()

        OutputLabel.Text = String.Empty
        WarningLabel.Text = String.Empty
        StatusLabel.Text = String.Empty
        NameLabel.Text = String.Empty
        HintLabel.Text = String.Empty
        ValueLabel.Text = String.Empty

        ' The worker reads the option boxes from its own thread; what it shows, it posts to this one.
        CheckForIllegalCrossThreadCalls = False

        worker = New Thread(New ThreadStart(AddressOf RunSimulation))
        worker.Start()

        ' StartRun stays here for the whole run, keeping the form responsive. The start controls
        ' are re-enabled only after the worker has finished.
        While worker.IsAlive
            ' keep object responsive
            Thread.Sleep(1)
            Application.DoEvents()
        End While

        ContentRichTextBox.SelectionStart = ContentRichTextBox.TextLength
        ContentRichTextBox.ScrollToCaret()
        ContentRichTextBox.Focus()

        IsStarting = False
        CloseButton.Enabled = True
        CloseButton.BackColor = Color.GreenYellow
        CutToolButton.Enabled = True
        Menu2Item1.Enabled = True
        CutToolButton.Enabled = True
        CloseButton.Text = ResourceStrings.Texts(453)
        Menu2Item1.Text = ResourceStrings.Texts(543)
        CutToolButton.Text = ResourceStrings.Texts(543)
        CutToolButton.Text = ResourceStrings.Texts(543)
    End Sub

End Class
