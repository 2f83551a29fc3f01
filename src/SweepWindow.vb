Partial Friend NotInheritable Class SweepWindow
    Inherits System.Windows.Forms.Form
#Region "Original vars"
    Private ProgressMinimum As Integer
    Private ProgressMaximum As Integer
    Private StopRequested As Boolean
    Private SourceAlias As String
#End Region
#Region "Ping vars"
    Friend ItemStates() As ProbeWorker.ItemStatus
    Friend ItemValues() As Integer
    Friend DocumentName As String
#End Region
#Region "Counters"
    Private PercentPassed As Double
    Private PercentSkipped As Double
    Private PercentFailed As Double
    Private BytesDone As Long
    Private BytesTotal As Long
    Private ItemsProcessed As Integer
    Private FailedCount As Integer
    Private PassedCount As Integer
    Private SkippedCount As Integer
    Private MinResult As Integer
    Private MaxResult As Integer
    Private CancelRequested As Boolean
    Private _isPaused As Boolean
    Private ItemScores As New List(Of Double)
    Private ItemKeys As New List(Of String)
    Private ChartValues(2) As Double
    Private _pieChart As ChartRenderer
#End Region

    ''' <summary>
    ''' Walks the addresses from ProgressMinimum to ProgressMaximum, waiting for each worker result,
    ''' filling the list and the report, and keeping the counters.
    ''' </summary>
    Private Sub RunScan()
        ' Any runtime error is skipped and execution resumes at the next statement, so a failing
        ' step loses its output while the scan keeps running.
        On Error Resume Next

        ' Per-run counters are reset here; BytesDone and BytesTotal are not.
        ItemList.Items.Clear()
        ItemScores.Clear()
        ItemKeys.Clear()
        ItemsProcessed = 0
        FailedCount = 0
        PassedCount = 0
        SkippedCount = 0
        ' These start values lie outside any real reply time. UpdateCounters shows Min only below
        ' 999999 and Max only above -1, so both labels keep their old text until an OK reply is
        ' recorded.
        MinResult = 99999999
        MaxResult = -99999999

        Dim MACLine_L() As String

        Dim DumpListViewItem As System.Windows.Forms.ListViewItem
        Dim Counter As Integer
        Dim Counter2 As Integer
        Dim Dump As System.Text.StringBuilder
        Dim FirstTick, LastTick As Long
        ' Dodaj naglowek
        Dim NEHText As New System.Text.StringBuilder("")
        NEHText.Append(DocumentName)
        NEHText.Append(" "c)
        NEHText.Append(ResourceStrings.Texts(555))
        NEHText.Append(" "c)
        NEHText.Append(HostNameTextBox.Text)
        NEHText.Append(" "c)
        NEHText.Append(ResourceStrings.Texts(556))
        NEHText.Append(" "c)
        NEHText.Append(HostStatusTextBox.Text)
        NEHText.Append(vbCrLf)
        NEHText.Append(vbCrLf)

        ' An empty document name fills the &(IP) placeholder with a fixed word instead.
        If DocumentName = String.Empty Then NEHText.Append(ResourceStrings.Texts(557).Replace("&(IP)", "sieci"))
        If DocumentName <> String.Empty Then NEHText.Append(ResourceStrings.Texts(557).Replace("&(IP)", DocumentName))

        ' With no source alias, only the header and a notice are written, the charts get
        ' placeholder data, and the scan does not run.
        If SourceAlias = String.Empty Then
            NEHText.Append(vbCrLf)
            NEHText.Append(vbCrLf)
            If DocumentName = String.Empty Then NEHText.Append(ResourceStrings.Texts(558).Replace("&(IP)", "sieci"))
            If DocumentName <> String.Empty Then NEHText.Append(ResourceStrings.Texts(558).Replace("&(IP)", DocumentName))
            NEHText.Append(CChar("."))
            NEHText.Append(vbCrLf)
            NEHText.Append(ResourceStrings.Texts(559))
            NEHText.Append(CChar("."))
            NEHText.Append(vbCrLf)
            NEHText.Append(vbCrLf)
            NEHText.Append(StringLookup.GetString2(-118228699))
            RichTextBoxResultados.Text = NEHText.ToString
            RichTextBoxResultados.SelectionStart = RichTextBoxResultados.TextLength
            RichTextBoxResultados.SelectionLength = 0

            ' Adds ten empty keys with zero scores before the charts are redrawn; the loop runs
            ' Counter from 1 to 10.
            Counter = 1

            Do
                ItemKeys.Add(String.Empty)
                ItemScores.Add(0R)
                Counter += 1
            Loop Until Counter > 10
            UpdateHistogramChart()
            ChartPicture.Size = New Size(350, 252)
            UpdatePieChart()

            Exit Sub

        End If

        ' The alias is shown in parentheses only when it differs from the document name.
        If SourceAlias <> DocumentName Then NEHText.Append(" "c).Append("("c).Append(SourceAlias).Append(")"c)

        NEHText.Append(":").Append(Environment.NewLine).Append(Environment.NewLine)
        NEHText.Append(StringLookup.GetString2(-118258825)).Append(ResourceStrings.Texts(560)).Append(" | ").Append(" "c).Append(ResourceStrings.Texts(561)).Append(" | ").Append(" | ").Append(ResourceStrings.Texts(562)).Append(" | ").Append(ResourceStrings.Texts(563)).Append(Environment.NewLine)

        RichTextBoxResultados.Text = NEHText.ToString
        NEHText = Nothing

        ' Rozpocznij skanowanie/odświeżanie
        LoadProgress.Minimum = ProgressMinimum
        LoadProgress.Maximum = ProgressMaximum
        LoadProgress.Value = ProgressMinimum
        LoadProgress.Visible = True

        FirstTick = Now.Ticks

        Dim co As Integer

        For co = ProgressMinimum To ProgressMaximum
            LoadProgress.Value = co
            ItemsProcessed += 1

            Application.DoEvents()

            StatusLabel.Text = co.ToString(StringLookup.GetString2(-118258837))

            ' Blocks until the worker moves this address out of Awaiting. Each pass pumps messages
            ' and sleeps 1 ms so the form stays responsive. ItemStates and ItemValues must cover
            ' every index from ProgressMinimum to ProgressMaximum. Cancel leaves the sub at once:
            ' no summary is written, the progress bar stays visible and the counters are not
            ' refreshed.
            Do Until ItemStates(co) <> ProbeWorker.ItemStatus.Awaiting

                If CancelRequested Then Exit Sub
                Application.DoEvents()
                Threading.Thread.Sleep(1)

            Loop


            ' Add the items in listbox as listviewitem.

            If ItemStates(co) = ProbeWorker.ItemStatus.OK Then
                PassedCount += 1

                ' Zbierz informację o Min i Max RTT
                If ItemValues(co) < MinResult Then
                    ' A negative reply value sets the minimum to 0 but is kept unchanged for the
                    ' maximum. This report layout prints a fixed text instead of the negative
                    ' number.
                    If ItemValues(co) >= 0 Then
                        MinResult = ItemValues(co)
                    Else
                        MinResult = 0
                    End If
                End If
                If ItemValues(co) > MaxResult Then MaxResult = ItemValues(co)
                ' Sprawdź czy słownik zawiera informację o Hoście
                If SharedState.Entries.ContainsKey(co) Then
                    ' Slownik zawiera dane o pingowanym Unicie
                    MACLine_L = Split(SharedState.Entries(co).MACSplited()(1), Environment.NewLine)

                    ItemList.SuspendLayout()
                    If MACLine_L.Count > 0 Then
                        ' Parts 2 and 3 are read with the same Counter2 as part 1, so each must
                        ' hold at least as many lines as part 1.
                        Dim RTSHs As String() = Split(SharedState.Entries(co).MACSplited()(2), Environment.NewLine)
                        Dim RTTTs As String() = Split(SharedState.Entries(co).MACSplited()(3), Environment.NewLine)
                        For Counter2 = 0 To MACLine_L.Length - 1
                            DumpListViewItem = New ListViewItem(co.ToString, 0)
                            With DumpListViewItem
                                .SubItems.Add(MACLine_L(Counter2))
                                .SubItems.Add(RTSHs(Counter2))
                                ' Fixed status phrases are swapped for resource texts in the list
                                ' only. The report line below uses the unreplaced text.
                                .SubItems.Add(RTTTs(Counter2).Replace("(obniżona jakość usługi)", ResourceStrings.Texts(564)).Replace("(przekroczony czas oczekiwania)", ResourceStrings.Texts(565)))

                                ItemList.Items.Add(DumpListViewItem)
                                Dim NetAddressesListView As ListView = ItemList

                                ' Assumes about 20 px per row plus two rows for the header. Once
                                ' the rows overflow the height a vertical scrollbar appears, so
                                ' column 1 takes the remaining width minus 4 px and the scrollbar
                                ' width. With a height of 300 px the 14th row triggers it, because
                                ' (14 + 2) * 20 = 320.
                                If (NetAddressesListView.Items.Count + 2) * 20 > NetAddressesListView.Height Then
                                    NetAddressesListView.Columns.Item(1).Width = ItemList.Width - 4 - (NetAddressesListView.Columns.Item(0).Width + NetAddressesListView.Columns.Item(2).Width + NetAddressesListView.Columns.Item(3).Width) - SystemInformation.VerticalScrollBarWidth

                                End If
                                ' Dodanie do raportu
                                Dim MACLineTT As New System.Text.StringBuilder("")
                                ' Each report cell takes the length of its header text as its
                                ' width, so changing those header resources changes the report
                                ' columns.
                                MACLineTT.Append(TextPadding.PadText(co.ToString, CChar(" "), ResourceStrings.Texts(560).Length, 1, 0))
                                MACLineTT.Append(" | ")
                                MACLineTT.Append(StringLookup.GetString2(-118258912))
                                MACLineTT.Append(TextPadding.PadText(ResourceStrings.Texts(566), CChar(" "), ResourceStrings.Texts(561).Length, 1, 0))
                                MACLineTT.Append(" | ")
                                If ItemValues(co) < 0 Then
                                    MACLineTT.Append(TextPadding.PadText(StringLookup.GetString2(-118234831), CChar(" "), ResourceStrings.Texts(562).Length, 1, 0))
                                Else
                                    MACLineTT.Append(TextPadding.PadText(ItemValues(co).ToString, CChar(" "), ResourceStrings.Texts(562).Length, 1, 0))
                                End If
                                MACLineTT.Append(ResourceStrings.Texts(363))
                                MACLineTT.Append(" | ")
                                ' Characters left for the description column in an 84-character
                                ' report line. For example, header widths 7, 6 and 8 leave 63.
                                ' Longer text is wrapped onto continuation lines.
                                Dim FirstText As Int32 = 84 - (ResourceStrings.Texts(560).Length + ResourceStrings.Texts(561).Length + ResourceStrings.Texts(562).Length)
                                Dim Dump4sh As New System.Text.StringBuilder("")
                                With Dump4sh
                                    .Append(MACLine_L(Counter2))
                                    ' Parentheses appear only when either extra field has text,
                                    ' giving "x (a, b)", "x (a)" or "x (b)".
                                    If RTSHs(Counter2) <> String.Empty Or RTTTs(Counter2) <> String.Empty Then
                                        .Append(" (")
                                    End If
                                    If RTSHs(Counter2) <> String.Empty Then
                                        .Append(RTSHs(Counter2))
                                        If RTTTs(Counter2) <> String.Empty Then .Append(", ")
                                    End If
                                    If RTTTs(Counter2) <> String.Empty Then .Append(RTTTs(Counter2))
                                    If RTSHs(Counter2) <> String.Empty Or RTTTs(Counter2) <> String.Empty Then
                                        .Append(")")
                                    End If
                                End With
                                Dim NextTexts As New List(Of String)
                                NextTexts = TextWrapper.Cwrapline(Dump4sh.ToString, FirstText)
                                ' The first piece goes on the row itself, so the split must return
                                ' at least one piece.
                                MACLineTT.Append(NextTexts.Item(0))
                                ' Continuation lines are indented by 13 plus the three header
                                ' widths, so widths 7, 6 and 8 give 34 spaces.
                                Dim CousToExpand As Int32 = 13 + ResourceStrings.Texts(560).Length + ResourceStrings.Texts(561).Length + ResourceStrings.Texts(562).Length
                                For Counter4 As Integer = 1 To NextTexts.Count - 1
                                    MACLineTT.Append(Environment.NewLine)
                                    MACLineTT.Append(StrDup(CousToExpand, ChrW(32)))
                                    MACLineTT.Append(NextTexts.Item(Counter4))
                                Next
                                MACLineTT.Append(Environment.NewLine)
                                RichTextBoxResultados.AppendText(MACLineTT.ToString)
                                MACLineTT = Nothing

                            End With


                        Next
                        ' Adds one score and one key per host, after all of that host's lines.
                        ItemScores.Add(ItemValues(co))
                        ItemKeys.Add(co.ToString)

                    Else
                        ' Ponieważ jest pusta, to należy ją zaktualizować, aby odzwierciedlała aktualny stan Hosta
                        DumpListViewItem = New ListViewItem(co.ToString, 0)
                        With DumpListViewItem
                            .SubItems.Add(SharedState.Entries(co).MACSplited()(1))
                            .SubItems.Add(SharedState.Entries(co).MACSplited()(2))
                            .SubItems.Add(SharedState.Entries(co).MACSplited()(3))
                            ItemList.Items.Add(DumpListViewItem)
                            ' Dodanie do raportu
                            Dim MACLineTT As New System.Text.StringBuilder("")
                            MACLineTT.Append(TextPadding.PadText(co.ToString, CChar(" "), ResourceStrings.Texts(560).Length, 1, 0))
                            MACLineTT.Append(" | ")
                            MACLineTT.Append(" | ")
                            MACLineTT.Append(TextPadding.PadText(ResourceStrings.Texts(566), CChar(" "), ResourceStrings.Texts(561).Length, 1, 0))
                            MACLineTT.Append(" | ")
                            MACLineTT.Append(TextPadding.PadText(ItemValues(co).ToString, CChar(" "), ResourceStrings.Texts(562).Length, 1, 0))
                            MACLineTT.Append(ResourceStrings.Texts(363))
                            MACLineTT.Append(" | ")
                            MACLineTT.Append(SharedState.Entries(co).MACSplited()(1))
                            If SharedState.Entries(co).MACSplited()(2) <> String.Empty Or SharedState.Entries(co).MACSplited()(3) <> String.Empty Then MACLineTT.Append(" (")
                            If SharedState.Entries(co).MACSplited()(2) <> String.Empty Then
                                MACLineTT.Append(SharedState.Entries(co).MACSplited()(2))
                                If SharedState.Entries(co).MACSplited()(3) <> String.Empty Then MACLineTT.Append(", ")
                            End If
                            If SharedState.Entries(co).MACSplited()(3) <> String.Empty Then MACLineTT.Append(SharedState.Entries(co).MACSplited()(3))
                            If SharedState.Entries(co).MACSplited()(2) <> String.Empty Or SharedState.Entries(co).MACSplited()(3) <> String.Empty Then MACLineTT.Append(")")
                            MACLineTT.Append(Environment.NewLine)
                            RichTextBoxResultados.AppendText(MACLineTT.ToString)
                            MACLineTT = Nothing
                        End With

                    End If
                    ListViewHelper.UpdateColumnWidths(ItemList)
                    ItemList.ResumeLayout()

                    If SignalQualityOption.Checked Then UpdateHistogramChart()
                    If HostCountOption.Checked Then RenderPieSlices()

                    Application.DoEvents()

                Else
                    ' A passed address with no entry in SharedState.Entries gets a placeholder row
                    ' and a report line.
                    ItemList.SuspendLayout()
                    DumpListViewItem = New ListViewItem(co.ToString(), 0)
                    With DumpListViewItem
                        .SubItems.Add(ResourceStrings.Texts(567))
                        .SubItems.Add(ResourceStrings.Texts(568))
                        .SubItems.Add(ResourceStrings.Texts(568))
                        ItemList.Items.Add(DumpListViewItem)
                    End With
                    ' Dodanie do raportu
                    Dump = New System.Text.StringBuilder("")
                    With Dump
                        .Append(TextPadding.PadText(co.ToString, CChar(" "), ResourceStrings.Texts(560).Length, 1, 0))
                        .Append(" | ")
                        .Append(" | ")
                        .Append(TextPadding.PadText(ResourceStrings.Texts(566), CChar(" "), ResourceStrings.Texts(561).Length, 1, 0))
                        .Append(" | ")
                        .Append(TextPadding.PadText(ItemValues(co).ToString, CChar(" "), ResourceStrings.Texts(562).Length, 1, 0))
                        .Append(ResourceStrings.Texts(363))
                        .Append(" | ")
                        .Append(ResourceStrings.Texts(567))
                        .Append(Environment.NewLine)
                        RichTextBoxResultados.AppendText(Dump.ToString)
                    End With
                    ListViewHelper.UpdateColumnWidths(ItemList)
                    ItemList.ResumeLayout()

                    If SignalQualityOption.Checked = True Then UpdateHistogramChart()
                    If HostCountOption.Checked = True Then RenderPieSlices()
                    Application.DoEvents()

                End If

                ' Keeps the newest report line in view after each passed address.
                With RichTextBoxResultados
                    .SelectionStart = .TextLength
                    .ScrollToCaret()
                    .Focus()
                End With

            ElseIf ItemStates(co) = ProbeWorker.ItemStatus.Timeout Then
                ' Timeouts and unreachable addresses are only counted; they add no row and no
                ' report line.
                FailedCount += 1

            ElseIf ItemStates(co) = ProbeWorker.ItemStatus.Unreachable Then
                SkippedCount += 1
            End If

            If CountersOption.Checked Then UpdateCounters()
            If HostCountOption.Checked Then UpdateChart()
            Application.DoEvents()

            If _isPaused Then

                ' Stop breaks out of the pause, so the Exit For below still runs and the summary
                ' is still written. Cancel exits without writing it.
                Do Until _isPaused = False
                    If CancelRequested Then Exit Sub
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                    If StopRequested Then Exit Do
                Loop

            End If

            If StopRequested Then
                Exit For
            End If
            ' Rozmiar listview
            Dim NetAddressesListView1 As ListView = ItemList

            If (ItemList.Items.Count + 2) * 20 > NetAddressesListView1.Height Then
                NetAddressesListView1.Columns.Item(1).Width = NetAddressesListView1.Width - 4 - (NetAddressesListView1.Columns.Item(0).Width + NetAddressesListView1.Columns.Item(2).Width + NetAddressesListView1.Columns.Item(3).Width) - SystemInformation.VerticalScrollBarWidth

            End If

        Next

        LastTick = Now.Ticks

        ' Ticks are 100 ns units, so *0.0001 gives milliseconds and *0.001 gives seconds, rounded
        ' to two places. For example, 25,000,000 ticks give 2.5.
        Dim LastSecond As Double = Math.Round(((LastTick - FirstTick) * 0.0001 * 0.001), 2)

        Dump = New System.Text.StringBuilder("")
        With Dump
            .Append(Environment.NewLine)
            .Append(ResourceStrings.Texts(569)).Append(":"c)
            .Append(Environment.NewLine)
            .Append(ItemsProcessed).Append(" "c)
            ' ItemsProcessed counts every address visited, not only replies, and selects the
            ' singular or plural text.
            If ItemsProcessed <> 1 Then
                ' After a full loop co is ProgressMaximum + 1, after Stop it is the last address
                ' scanned, so the lesser of co and ProgressMaximum is the last address scanned.
                .Append(ResourceStrings.Texts(570).Replace("&(_i0)", ProgressMinimum.ToString).Replace("&(_i)", Math.Min(co, ProgressMaximum).ToString).Replace("&(s)", LastSecond.ToString))
            Else
                .Append(ResourceStrings.Texts(571).Replace("&(IP)", ProgressMinimum.ToString).Replace("&(s)", LastSecond.ToString))
            End If
            .Append(Environment.NewLine)
            .Append(Environment.NewLine)
            .Append(PassedCount.ToString)
            .Append(" "c)
            If PassedCount <> 1 Then .Append(ResourceStrings.Texts(572)) Else .Append(ResourceStrings.Texts(573))
            .Append("."c)
            .Append(Environment.NewLine).Append(Environment.NewLine)
            .Append(StringLookup.GetString2(-118228699))
            RichTextBoxResultados.AppendText(Dump.ToString)

        End With

        Dim RichTextBox2 As RichTextBox = RichTextBoxResultados
        'Przywróć kursor na dół
        RichTextBox2.SelectionStart = RichTextBoxResultados.TextLength
        RichTextBox2.SelectionLength = 0

        RichTextBox2.ScrollToCaret()
        RichTextBox2.Focus()
        Dim ProgressBar2 As ProgressBar = LoadProgress
        ProgressBar2.Visible = False
        ProgressBar2 = Nothing

        UpdateCounters()
        UpdateChart()
        UpdateHistogramChart()

    End Sub

    ''' <summary>
    ''' Recomputes the three pie percentages from the counters and redraws the pie.
    ''' </summary>
    Private Sub UpdateChart()
        On Error Resume Next

        'Funkcja  sterująca otworzeniem, aktualizacją i generowaniem wykresu i jego współrzędnych

        Dim Elem1, Elem2 As Double

        If ItemsProcessed > 1 Then

            ' Each counted item weighs 100 / ItemsProcessed percent. With 4 processed, 3 passed and
            ' 1 failed, that gives 75 and 25. With one item or none, each counted item counts as
            ' 100.
            Elem1 = (100 / ItemsProcessed)
            Elem2 = (CDbl(BytesDone) / CDbl(BytesTotal)) * 100

        Else
            Elem1 = 100
            Elem2 = 100

        End If

        PercentPassed = PassedCount * Elem1
        PercentSkipped = SkippedCount * Elem1
        PercentFailed = FailedCount * Elem1

        ' The slot order is passed, failed, skipped, so ChartValues needs at least three elements.
        ChartValues(0) = PercentPassed
        ChartValues(1) = PercentFailed
        ChartValues(2) = PercentSkipped

        RenderPieSlices()

    End Sub

    ''' <summary>
    ''' Copies the counters to their labels.
    ''' </summary>
    Private Sub UpdateCounters()
        On Error Resume Next

        ProcessedCountLabel.Text = ItemsProcessed.ToString
        PassedCountLabel.Text = PassedCount.ToString
        SkippedCountLabel.Text = SkippedCount.ToString
        FailedCountLabel.Text = FailedCount.ToString

        If MinResult < 999999 Then MinResultLabel.Text = MinResult.ToString
        If MaxResult > -1 Then MaxResultLabel.Text = MaxResult.ToString

    End Sub

    ''' <summary>
    ''' Starts a sweep of the addresses from HostNameTextBox (an address or a host name) to
    ''' HostStatusTextBox (an empty or lower end sweeps the first address alone): one HostProbe per
    ''' address, started by a background thread with at most SharedState.MaxItems probes at once,
    ''' while RunScan takes their results in address order. Index 1 is the first address. A first
    ''' address that cannot be read leaves SourceAlias empty, so RunScan only writes its notice.
    ''' Afterwards SharedState.SelectedIds holds the answering indices, for RunSearch to list again.
    ''' </summary>
    Private Sub StartSampling(ByVal sender As Object, ByVal e As EventArgs) Handles btnStart.Click
        If _isArmed Or _isLocked Then Exit Sub

        Dim first As Long = AddressValue(HostNameTextBox.Text)
        Dim last As Long = AddressValue(HostStatusTextBox.Text)
        If last < first Or first < 0 Then last = first
        ' A session range holds at most 65535 addresses.
        ProgressMinimum = 1
        ProgressMaximum = CInt(Math.Min(last - first + 1, 65535))
        SourceAlias = String.Empty
        If first >= 0 Then SourceAlias = ToAddress(first).ToString
        ReDim ItemStates(ProgressMaximum)
        ReDim ItemValues(ProgressMaximum)
        SyncLock SharedState.Entries
            SharedState.Entries.Clear()
        End SyncLock

        StopRequested = False
        CancelRequested = False
        _isPaused = False
        _isArmed = True
        btnStart.Enabled = False
        btnStart.BackColor = Color.LightGray
        HelpToolButton.Enabled = False
        SettingsMenuItem.Enabled = False
        btnReset.Enabled = False
        btnReset.BackColor = Color.LightGray
        btnConfig.Enabled = False
        CopyMenuItem.Enabled = False
        HelpMenuItem.Enabled = False
        btnStop.BackColor = Color.Cyan
        btnStop.Enabled = True
        ToolStripButtonParar.Enabled = True
        PasteMenuItem.Enabled = True
        btnSave.BackColor = Color.OrangeRed
        btnSave.Enabled = True
        ToolStripButtonAbrir.Enabled = True
        DeleteMenuItem.Enabled = True

        If SourceAlias <> String.Empty Then
            Dim statuses As ProbeWorker.ItemStatus() = ItemStates
            Dim times As Integer() = ItemValues
            Dim launcher As New Threading.Thread(Sub() LaunchProbes(first, statuses, times))
            launcher.IsBackground = True
            launcher.Start()
        End If

        RunScan()

        SyncLock SharedState.Entries
            Dim answered As New List(Of Integer)(SharedState.Entries.Keys)
            ' Probes still running after a Stop may answer for addresses the sweep did not reach.
            answered.RemoveAll(Function(index) index >= ProgressMinimum + ItemsProcessed)
            answered.Sort()
            SharedState.SelectedIds = answered.ToArray
        End SyncLock

        btnStart.Enabled = True
        btnStart.BackColor = Color.GreenYellow
        HelpToolButton.Enabled = True
        SettingsMenuItem.Enabled = True
        btnReset.Enabled = True
        btnReset.BackColor = Color.GreenYellow
        btnConfig.Enabled = True
        CopyMenuItem.Enabled = True
        HelpMenuItem.Enabled = True
        ToolStripButtonParar.Enabled = False
        ToolStripButtonAbrir.Enabled = False
        DeleteMenuItem.Enabled = False
        PasteMenuItem.Enabled = False
        btnStop.Enabled = False
        btnSave.Enabled = False
        _isArmed = False
    End Sub

    ''' <summary>
    ''' Runs on its own thread: starts one HostProbe thread per index, the first address at
    ''' ProgressMinimum, waiting while SharedState.MaxItems probes are active. Stop and Cancel end
    ''' the launching.
    ''' </summary>
    Private Sub LaunchProbes(ByVal first As Long, ByVal statuses As ProbeWorker.ItemStatus(), ByVal times As Integer())
        For index As Integer = ProgressMinimum To ProgressMaximum
            Do While SharedState.ActiveIndex >= SharedState.MaxItems
                Threading.Thread.Sleep(1)
            Loop
            If StopRequested Or CancelRequested Then Exit Sub
            Dim probe As New HostProbe(statuses, times, ToAddress(first + index - ProgressMinimum), index)
            Threading.Interlocked.Increment(SharedState.ActiveIndex)
            Dim probeThread As New Threading.Thread(AddressOf probe.Run)
            probeThread.IsBackground = True
            probeThread.Start()
        Next
    End Sub

    ''' <summary>
    ''' The IPv4 address that text gives (an address, or a host name resolved to its first IPv4
    ''' address) as a number, or -1 when it gives none.
    ''' </summary>
    Private Function AddressValue(ByVal text As String) As Long
        Try
            If text.Trim = String.Empty Then Return -1
            Dim address As Net.IPAddress = Nothing
            If Not Net.IPAddress.TryParse(text.Trim, address) Then
                address = Array.Find(Net.Dns.GetHostAddresses(text.Trim), Function(a) a.AddressFamily = Net.Sockets.AddressFamily.InterNetwork)
            End If
            Dim b() As Byte = address.GetAddressBytes()
            If b.Length <> 4 Then Return -1
            Return (CLng(b(0)) << 24) Or (CLng(b(1)) << 16) Or (CLng(b(2)) << 8) Or CLng(b(3))
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Function ToAddress(ByVal value As Long) As Net.IPAddress
        Return New Net.IPAddress(New Byte() {CByte((value >> 24) And 255), CByte((value >> 16) And 255), CByte((value >> 8) And 255), CByte(value And 255)})
    End Function

    ''' <summary>
    ''' Pauses the running sweep or re-list, or resumes it; their loops wait while _isPaused is set.
    ''' </summary>
    Private Sub TogglePause(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click, DeleteMenuItem.Click
        On Error Resume Next
        _isPaused = Not _isPaused
    End Sub

    ''' <summary>
    ''' Ends the running sweep or re-list after the current address; its summary is still written.
    ''' A paused run is released, so the next one does not start paused.
    ''' </summary>
    Private Sub StopSampling(ByVal sender As Object, ByVal e As EventArgs) Handles btnStop.Click, PasteMenuItem.Click
        On Error Resume Next
        StopRequested = True
        _isPaused = False
    End Sub

    ''' <summary>
    ''' Draws the reply times of the answering addresses (ItemScores, labelled by ItemKeys) in
    ''' HistogramPicture, with the band width of TrackBarMaxResults (_chartStyle) and the mode of the
    ''' four mode buttons (maximum, minimum, average or last value per bucket).
    ''' </summary>
    Private Sub UpdateHistogramChart()
        On Error Resume Next

        Dim objGraph As HistogramChart = New HistogramChart(HistogramPicture.Width, HistogramPicture.Height)
        objGraph.SetValues(ItemScores.ToArray)
        objGraph.SetLabels(ItemKeys.ToArray)
        objGraph.SetLeftMargin(40)
        objGraph.SetRightMargin(20)
        objGraph.SetTopMargin(45)
        objGraph.SetBottomMargin(50)
        objGraph.SetShowPoints(True)
        objGraph.SetTickMarkCount(7)
        objGraph.SetShowMinorGridLines(False)
        objGraph.SetValueFont(New Font(StringLookup.GetString2(-118235433), 7, FontStyle.Regular))
        objGraph.SetDecimalDigits(7)
        objGraph.SetBandWidth(_chartStyle)
        objGraph.SetAxisLabelText(ResourceStrings.Texts(357))
        objGraph.SetTitleFont(New Font(StringLookup.GetString2(-118235433), 10, FontStyle.Bold))
        objGraph.SetAxisLineWidth(1)
        objGraph.SetSpaceBeforeAbscissa(3)
        objGraph.SetDrawingPen(New Pen(Color.Black, 1))
        objGraph.SetPlottingAreaBrush(System.Drawing.Brushes.White)
        objGraph.SetSpaceAfterOrdinate(3)
        objGraph.SetSpaceAfterAbscissa(2)
        objGraph.SetSpaceBeforeOrdinate(2)
        objGraph.SetMajorGridLinesPen(New Pen(Color.Gray, 1))
        objGraph.SetCaption(ResourceStrings.Texts(358))
        objGraph.SetSubCaption(ResourceStrings.Texts(359))
        objGraph.SetFirstLegendText(ResourceStrings.Texts(360))
        objGraph.SetSecondLegendText(ResourceStrings.Texts(361))
        objGraph.SetLabelFont(New Font(StringLookup.GetString2(-118235433), 7, FontStyle.Regular))
        If Item321.Checked Then
            objGraph.SetBucketMode(1)
        ElseIf Item322.Checked Then
            objGraph.SetBucketMode(2)
        ElseIf Item323.Checked Then
            objGraph.SetBucketMode(3)
        Else
            objGraph.SetBucketMode(4)
        End If
        objGraph.SetShowValueAbove(False)
        objGraph.Draw()

        HistogramPicture.Image = objGraph.GetImage()
    End Sub

    ''' <summary>
    ''' Lays out the pie of passed, failed and skipped addresses (ChartValues, in percent) with its
    ''' legend in ChartPicture and draws it; RenderPieSlices redraws it with new shares.
    ''' </summary>
    Private Sub UpdatePieChart()
        On Error Resume Next

        _pieChart = New ChartRenderer(ChartPicture.Width, ChartPicture.Height)
        _pieChart.SetAreaWidth(214)
        _pieChart.SetAreaHeight(174)
        _pieChart.SetRowSpacing(11 * 2)
        _pieChart.SetLegendBrush(Brushes.LightCyan)
        _pieChart.SetLegendBox(New Rectangle(234, 66, 100, 135))
        _pieChart.SetLegendLeft(250)
        _pieChart.SetLegendTop(81)
        _pieChart.SetTitle(ResourceStrings.Texts(318))
        _pieChart.SetLegendTexts(New String() {ResourceStrings.Texts(598), ResourceStrings.Texts(599), ResourceStrings.Texts(429)})
        _pieChart.SetColours(New Color() {Color.LimeGreen, Color.Red, Color.Gray})
        RenderPieSlices()
    End Sub

    Private Sub RenderPieSlices()
        On Error Resume Next
        _pieChart.SetPercents(ChartValues)
        _pieChart.Draw()
        ChartPicture.Image = _pieChart.GetImage()
    End Sub

End Class
