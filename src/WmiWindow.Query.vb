Imports System.Text
Imports System.Threading

Partial Friend NotInheritable Class WmiWindow
    Inherits Form

    Private _showDescriptions As Boolean
    Private _isBusy As Boolean
    Private _lastMenuKey As String
    Private _lastHost As String

    Private Sub RunSearch(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Captured once per run; OnResultMouseDown rebuilds search patterns from it, so it must
        ' match the layout the report was written with. The checkbox is disabled next, so the
        ' Checked reads inside the loop cannot change mid-run.
        If _describeCheckBox.Checked = True Then
            _showDescriptions = True
        Else
            _showDescriptions = False
        End If

        _describeCheckBox.Enabled = False

        _stopRequested = False

        ' Stops a second run from starting while DoEvents pumps messages inside the loop below.
        If _running = True Or _isActive = True Then
            Exit Sub
        End If

        _makeQueriesButton.Enabled = False
        _makeQueriesButton.BackColor = Color.LightGray
        _portScanToolButton.Enabled = False
        _startQueriesMenuItem.Enabled = False
        _listButton.Enabled = False
        _listButton.BackColor = Color.LightGray
        _listPortsMenuItem.Enabled = False
        _listPortsToolButton.Enabled = False
        _newMenuItem.Enabled = False
        _pauseButton.BackColor = Color.Cyan
        _pauseButton.Enabled = True
        _pauseMenuItem.Enabled = True
        _pauseToolButton.Enabled = True
        _stopButton.BackColor = Color.OrangeRed
        _stopButton.Enabled = True
        _stopQueriesMenuItem.Enabled = True
        _stopToolButton.Enabled = True
        _running = True

        _resultTable.SuspendLayout()
        _resultTable.Items.Clear()


        'Report time and prepare variables for display
        Dim IPsegmentTitleCharacterCount As Integer
        Dim TempIP As String
        Dim TempPingTime As Double
        Dim tempListViewItem_Host As ListViewItem
        Dim templines As List(Of String)
        Dim tempListViewItem_Hosts As List(Of ListViewItem)
        Dim tempsegtsp As New StringBuilder(StringLookup.GetString2(-118228699))
        tempsegtsp.Append(ResourceStrings.Texts(484))
        Dim ticks As Long
        Dim delta_ticks As Long
        Dim p As Integer
        Dim llines As Integer
        Dim k As Integer
        Dim kk As Integer
        Dim tempsPingRunTime As String

        With tempsegtsp
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118243313))
            _textEditorBox.Text = .ToString
            ' From here the report text is only buffered; it reaches _textEditorBox at a pause and
            ' at the end.
            tempsegtsp = New StringBuilder
        End With

        ticks = Now.Ticks

        _matchCount = 0

        IPsegmentTitleCharacterCount = 58

        tempListViewItem_Hosts = New List(Of ListViewItem)

        'Process each group and each of its items
        For p = 1 To ItemCount

            ' Abort returns at once: no footer, no control reset and no ResumeLayout, unlike Stop.
            If _abortRequested = True Then
                Exit Sub
            End If

            With tempsegtsp

                ' DoEvents lets Pause, Stop and close clicks run during the loop; the flags they
                ' set are checked here and after each host.
                System.Windows.Forms.Application.DoEvents()

                ' Group rows have one subitem and a LightCyan back color; OnResultMouseDown tells
                ' them from host rows by these traits.
                tempListViewItem_Hosts.Add(New ListViewItem(GroupNames(p), StringLookup.GetString2(-118297710)))
                tempListViewItem_Hosts(tempListViewItem_Hosts.Count - 1).BackColor = Color.LightCyan
                .Append(TextPadding.PadText(p.ToString, StringLookup.GetString2(-118236826), 2, 1, 0))
                .Append("."c)
                .Append(StringLookup.GetString2(-118258848))
                .Append(GroupNames(p))
                .Append(":"c)
                .Append(StringLookup.GetString2(-118243313))

                'Group description, wrapped, if that option is checked
                If _describeCheckBox.Checked = True Then
                    templines = New List(Of String)
                    ' templines(0) is read without a check, so Cwrapline must return at least one
                    ' line, even for an empty description.
                    templines = TextWrapper.Cwrapline(GroupDetails(p), IPsegmentTitleCharacterCount)

                    .Append(StringLookup.GetString2(-118299546))
                    .Append(templines(0))

                    For llines = 1 To templines.Count - 1
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118299546))
                        .Append(templines(llines))
                    Next

                    .Append(StringLookup.GetString2(-118243313))
                    .Append(StringLookup.GetString2(-118243313))
                Else
                    .Append(StringLookup.GetString2(-118243313))
                End If

                For k = 0 To GroupItems(p).Count - 1

                    If _abortRequested = True Then
                        Exit Sub
                    End If

                    ' Counted before the stop check, so the host being listed when Stop is pressed
                    ' is included.
                    _matchCount += 1
                    TempIP = GroupItems(p)(k)

                    System.Windows.Forms.Application.DoEvents()

                    .Append(StringLookup.GetString2(-118299546))
                    .Append("["c)
                    .Append(TempIP)
                    .Append("]"c)
                    .Append(StringLookup.GetString2(-118243313))

                    If _describeCheckBox.Checked = True Then
                        templines = New List(Of String)
                        ' Details is keyed by the lowercased address; index 1 of GetTerms() is the
                        ' text shown as the host's description.
                        templines = TextWrapper.Cwrapline(Details(LCase(TempIP)).GetTerms()(1), IPsegmentTitleCharacterCount)

                        .Append(StringLookup.GetString2(-118299546))
                        .Append(templines(0))

                        For kk = 1 To templines.Count - 1
                            .Append(StringLookup.GetString2(-118243313))
                            .Append(StringLookup.GetString2(-118299546))
                            .Append(templines(kk))
                        Next

                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118243313))
                    ElseIf k = GroupItems(p).Count - 1 Then
                        .Append(StringLookup.GetString2(-118243313))
                    End If

                    ' Host rows have an empty first column, then address and description;
                    ' OnResultMouseDown builds its "[address]" patterns from subitems 1 and 2.
                    tempListViewItem_Host = New ListViewItem(String.Empty, 0)
                    With tempListViewItem_Host
                        .SubItems.Add(TempIP)
                        .SubItems.Add(Details(LCase(TempIP)).GetTerms()(1))
                        .ImageKey = String.Empty
                        tempListViewItem_Hosts.Add(tempListViewItem_Host)
                    End With

                    ' While paused, flushes the pending report text and rows so everything listed
                    ' so far is visible, then waits in a DoEvents loop that Stop can also end.
                    If _paused = True Then
                        delta_ticks = Now.Ticks - ticks
                        With _resultTable
                            ' Assumes 17 px per pending row plus 27 px for header and borders;
                            ' when the rows would not fit, the last column is narrowed by the
                            ' scroll bar width. E.g. 10 rows need 197 px, so a 190 px tall view
                            ' loses the scroll bar width.
                            If _resultTable.Height <= tempListViewItem_Hosts.Count * 17 + 27 Then
                                .Columns(2).Width = _resultTable.Width - 4 - (.Columns(0).Width + .Columns(1).Width) - SystemInformation.VerticalScrollBarWidth
                            Else
                                .Columns(2).Width = _resultTable.Width - 4 - (.Columns(0).Width + .Columns(1).Width)
                            End If
                        End With

                        _textEditorBox.AppendText(tempsegtsp.ToString)
                        _resultTable.Items.AddRange(tempListViewItem_Hosts.ToArray)
                        tempsegtsp.Clear()
                        tempListViewItem_Hosts.Clear()

                        ' Stop leaves the wait; the stop checks below then end both loops, and the
                        ' footer is still written with the count so far.
                        Do While _paused = True
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(1)

                            If _stopRequested = True Then
                                Exit Do
                            End If
                        Loop

                        ' Shifts the start mark forward by the paused time so the reported elapsed
                        ' time leaves the pause out. E.g. 3 s listed before pausing and a resume
                        ' at time R sets ticks to R minus 3 s, so 2 s later the report shows 5 s.
                        ticks = Now.Ticks - delta_ticks
                    End If

                    If _stopRequested = True Then
                        Exit For
                    End If
                Next k

            End With

            If _stopRequested = True Then
                Exit For
            End If
        Next p

        ' Ticks are 100 ns units: times 0.0001 gives milliseconds, times 0.001 gives seconds. E.g.
        ' 25,000,000 ticks give 2.5, rounded to two decimals.
        TempPingTime = Math.Round((Now.Ticks - ticks) * 0.0001 * 0.001, 2)

        With _resultTable
            If _resultTable.Height <= tempListViewItem_Hosts.Count * 17 + 27 Then
                .Columns(2).Width = _resultTable.Width - 4 - (.Columns(0).Width + .Columns(1).Width) - SystemInformation.VerticalScrollBarWidth
            Else
                .Columns(2).Width = _resultTable.Width - 4 - (.Columns(0).Width + .Columns(1).Width)
            End If
        End With

        With tempsegtsp
            .Append(ResourceStrings.Texts(485))
            .Append("."c)
            .Append(StringLookup.GetString2(-118243313))
            .Append(_matchCount)

            ' The second wording is used only when the time is exactly 1.
            If TempPingTime <> 1 Then
                tempsPingRunTime = ResourceStrings.Texts(472)
            Else
                tempsPingRunTime = ResourceStrings.Texts(473)
            End If

            ' Same choice for the host count.
            If _matchCount <> 1 Then
                .Append(" "c)
                .Append(ResourceStrings.Texts(486).Replace(StringLookup.GetString2(-118242308), TempPingTime.ToString).Replace(StringLookup.GetString2(-118258736), tempsPingRunTime))
            Else
                .Append(" "c)
                .Append(ResourceStrings.Texts(487).Replace(StringLookup.GetString2(-118242308), TempPingTime.ToString).Replace(StringLookup.GetString2(-118258736), tempsPingRunTime))
            End If
            .Append("."c)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118243313))
            .Append(ResourceStrings.Texts(474))
            .Append(":"c)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118298087))
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118228699))

            _textEditorBox.AppendText(tempsegtsp.ToString)

            _resultTable.Items.AddRange(tempListViewItem_Hosts.ToArray)
            tempListViewItem_Hosts.Clear()

            _resultTable.ResumeLayout()

            With _textEditorBox
                .SelectionStart = _textEditorBox.TextLength
                .SelectionLength = 0
                .Focus()
            End With

            _makeQueriesButton.Enabled = True
            _makeQueriesButton.BackColor = Color.GreenYellow
            _portScanToolButton.Enabled = True
            _startQueriesMenuItem.Enabled = True
            _listButton.Enabled = True
            _listButton.BackColor = Color.GreenYellow
            _listPortsMenuItem.Enabled = True
            _listPortsToolButton.Enabled = True
            _newMenuItem.Enabled = True
            _pauseMenuItem.Enabled = False
            _stopQueriesMenuItem.Enabled = False
            _stopButton.BackColor = Color.LightGray
            _pauseButton.BackColor = Color.LightGray
            _stopToolButton.Enabled = False
            _pauseToolButton.Enabled = False
            _pauseButton.Enabled = False
            _stopButton.Enabled = False
            _running = False
        End With

        UpdateInputState(sender, e)

        ' A close requested during the run is carried out only here, after the controls are reset.
        If _closeRequested = True Then
            Me.Close()
        End If

        _describeCheckBox.Enabled = True

    End Sub

    Private Sub OnRunClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listButton.Click, _listPortsToolButton.Click
        On Error Resume Next
        RunSearch(sender, e)
    End Sub

    Private Sub OnRunMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listPortsMenuItem.Click, _newMenuItem.Click
        On Error Resume Next
        RunSearch(sender, e)
    End Sub

    'Highlight the text of the clicked list entry in the report
    Private Sub OnResultMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _resultTable.MouseUp
        On Error Resume Next
        Dim iFrom As Integer
        Dim tBgColor As Color
        Dim iPos As Integer
        Dim tS2 As SearchContext
        Dim tSPattern As String
        Dim p As Integer
        Dim tS1 As String = _textEditorBox.Text
        Dim tSbSeg As New StringBuilder
        Dim Delims As Char() = {ControlChars.Quote, ControlChars.Lf, ControlChars.Cr, " "c, "="c, ControlChars.Quote}

        ' A single subitem marks a group row; the pattern matches the group header RunSearch
        ' wrote, ending in its colon.
        If _resultTable.SelectedItems(0).SubItems.Count = 1 Then
            tSbSeg = New StringBuilder

            With tSbSeg
                If _resultTable.SelectedItems(0).SubItems(0).Text <> String.Empty Then
                    .Append(StringLookup.GetString2(-118298043))
                    .Append(_resultTable.SelectedItems(0).SubItems(0).Text)
                    .Append(":"c)
                End If
            End With

            tSPattern = tSbSeg.ToString

            tS2 = New SearchContext(tS1, tSPattern, 10, Delims, 0, True)

            If tS2.boolMatched = True Then

                With tS2
                    ' Widens the match backwards over characters IsBlockedWord accepts, stopping
                    ' at the first it rejects.
                    For iBack As Integer = .iFindPosition To 0 Step -1
                        If RichTextHelper.IsBlockedWord(tS1.Substring(iBack, 1)) = True Then
                            .iFindPosition = iBack
                        Else
                            Exit For
                        End If
                    Next

                    p = 0
                    If _showDescriptions = True Then
                        If (_resultTable.SelectedItems(0).BackColor = Color.Cyan) Or ((_resultTable.SelectedItems(0).SubItems.Count = 1) And (_resultTable.SelectedItems(0).BackColor = Color.LightCyan)) Then
                            ' With descriptions shown, counts characters after the group header up
                            ' to the first place where that lookup string occurs twice in a row,
                            ' so the selection also covers the wrapped description. The count is
                            ' then reduced by one, so 40 counted characters give a selection of
                            ' header length plus 40.
                            For iScan As Integer = .iFindPosition + .iFindLength To _textEditorBox.Text.Length - 1
                                If iScan + 1 <= _textEditorBox.TextLength - 1 Then
                                    If String.CompareOrdinal(_textEditorBox.Text.Substring(iScan, 1), StringLookup.GetString2(-118237532)) = 0 And String.CompareOrdinal(_textEditorBox.Text.Substring(iScan + 1, 1), StringLookup.GetString2(-118237532)) = 0 Then
                                        Exit For
                                    End If
                                    p += 1
                                End If
                            Next
                        End If
                    End If
                    If p > 0 Then
                        p -= 1
                    End If

                    SelectRange(.iFindPosition, .iFindLength + 1 + p, tSPattern)

                End With

                Exit Sub
            End If
        End If

        tSbSeg = New StringBuilder
        With tSbSeg
            If _resultTable.SelectedItems(0).SubItems(1).Text <> String.Empty Then
                .Append("["c)
                .Append(_resultTable.SelectedItems(0).SubItems(1).Text)
                .Append("]"c)
                If _showDescriptions = True Then
                    .Append(StringLookup.GetString2(-118243313))
                    .Append(_resultTable.SelectedItems(0).SubItems(2).Text)
                End If
            End If
        End With

        tSPattern = tSbSeg.ToString
        ' A host row without a description ends here, before any search.
        If _resultTable.SelectedItems(0).SubItems(2).Text = String.Empty Then
            Exit Sub
        End If

        tS2 = New SearchContext(tS1, tSPattern, 10, Delims, 0, True)

        If tS2.boolMatched = True Then
            With tS2
                SelectRange(.iFindPosition, .iFindLength, tSPattern)
            End With
            Exit Sub
        End If

        iPos = _resultTable.SelectedIndices(0)
        tBgColor = _resultTable.SelectedItems(0).BackColor

        ' For LightCyan rows, steps up to the first row of the contiguous LightCyan run and builds
        ' the pattern from it plus, with descriptions, the descriptions of the following rows in
        ' that run.
        If tBgColor = Color.LightCyan Then

            If iPos < _resultTable.Items.Count Then
                'Find the first entry of the group
                If iPos > 0 Then
                    For m As Integer = iPos To 0 Step -1
                        If _resultTable.Items(m).BackColor = tBgColor Then
                            iPos = m
                        Else
                            Exit For
                        End If
                    Next m
                End If

                tSPattern = String.Empty

                tSbSeg = New StringBuilder
                With tSbSeg
                    If _resultTable.Items(iPos).SubItems(0).Text <> String.Empty Then
                        .Append("["c)
                        .Append(_resultTable.Items(iPos).SubItems(0).Text)
                        .Append("]"c)
                        If _showDescriptions = True Then
                            .Append(StringLookup.GetString2(-118243313))
                        End If
                    End If
                End With

                If _showDescriptions = True Then
                    For m As Integer = iPos To _resultTable.Items.Count - 1
                        If _resultTable.Items(m).BackColor = tBgColor Then
                            If _resultTable.Items(m).SubItems(0).Text <> String.Empty And _resultTable.Items(m).SubItems(1).Text <> String.Empty Then
                                Exit For
                            End If
                            tSbSeg.Append(" "c)
                            tSbSeg.Append(_resultTable.Items(m).SubItems(2).Text)
                        Else
                            Exit For
                        End If
                    Next m
                End If
            End If

            tSPattern = tSbSeg.ToString
            tS2 = New SearchContext(tS1, tSPattern, 10, Delims, 0, True)

            With tS2
                SelectRange(.iFindPosition, .iFindLength, tSPattern)
            End With
            Exit Sub
        End If

        tSPattern = String.Empty

        ' Finds the nearest LightCyan row above that has text, and searches from its header so the
        ' match lands inside that group; without one the search starts at 0.
        If _resultTable.SelectedItems(0).Index = 0 Then
            tSPattern = _resultTable.SelectedItems(0).Text
        ElseIf _resultTable.Items.Count > 1 Then
            For n As Integer = _resultTable.SelectedItems(0).Index To 0 Step -1
                If _resultTable.Items(n).BackColor = Color.LightCyan And _resultTable.Items(n).SubItems(0).Text <> String.Empty Then
                    tSPattern = _resultTable.Items(n).SubItems(0).Text
                    Exit For
                End If
            Next n
        End If

        If tSPattern <> String.Empty Then
            tSbSeg = New StringBuilder
            With tSbSeg
                If tSPattern <> String.Empty Then
                    .Append(StringLookup.GetString2(-118298043))
                    .Append(tSPattern)
                    .Append(":"c)
                    tSPattern = tSbSeg.ToString
                End If
            End With

            tS2 = New SearchContext(tS1, tSPattern, 10, Delims, 0, True)
            If tS2.boolMatched = True Then
                iFrom = tS2.iFindPosition
            End If
        Else
            iFrom = 0
        End If

        tSbSeg = New StringBuilder
        With tSbSeg
            If _resultTable.SelectedItems(0).SubItems(1).Text <> String.Empty And _resultTable.SelectedItems(0).SubItems(2).Text <> String.Empty Then
                .Append(_resultTable.SelectedItems(0).SubItems(1).Text)
                .Append(StringLookup.GetString2(-118371484))
                .Append(_resultTable.SelectedItems(0).SubItems(2).Text)
                .Append(""""c)
            End If
        End With
        tSPattern = tSbSeg.ToString

        ' First tries the form joined by a lookup separator and closed by a quote, then the
        ' "address=description" form; if neither matches, a message shows the pattern.
        tS2 = New SearchContext(tS1, tSPattern, 10, Delims, iFrom, True)
        If tS2.boolMatched = False Then
            tSbSeg = New StringBuilder
            With tSbSeg
                If _resultTable.SelectedItems(0).SubItems(1).Text <> String.Empty And _resultTable.SelectedItems(0).SubItems(2).Text <> String.Empty Then
                    .Append(_resultTable.SelectedItems(0).SubItems(1).Text)
                    .Append("="c)
                    .Append(_resultTable.SelectedItems(0).SubItems(2).Text)
                End If
            End With
            tSPattern = tSbSeg.ToString
        End If

        tS2 = New SearchContext(tS1, tSPattern, 10, Delims, iFrom, True)

        If tS2.boolMatched = True Then
            With tS2
                SelectRange(.iFindPosition, .iFindLength, tSPattern)
            End With
        Else
            MsgBox(ResourceStrings.Texts(405).Replace(StringLookup.GetString2(-118242308), tSPattern), MsgBoxStyle.Information, ResourceStrings.Texts(488))
        End If

    End Sub

    ''' <summary>
    ''' Moves the caret to the end and then to the start of the range, scrolling each time, so the
    ''' range is brought into view with its start shown last.
    ''' </summary>
    Private Function SelectRange(ByVal LocStart As Integer, ByVal Length As Integer, ByVal FullLine As String) As Boolean
        On Error Resume Next

        _textEditorBox.SelectionStart = LocStart + Length
        _textEditorBox.ScrollToCaret()
        _textEditorBox.SelectionStart = LocStart
        _textEditorBox.ScrollToCaret()
        _textEditorBox.SelectionLength = Length
        _textEditorBox.Focus()
        System.Windows.Forms.Application.DoEvents()

    End Function

    Private Sub OnTrayIconClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _notifyIcon.MouseClick
        On Error Resume Next
        _notifyIcon.Visible = False
        _isClosing = False
        Me.Show()
    End Sub

    Private Sub HideToTray(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _systemTrayMenuItem.Click
        On Error Resume Next
        _isClosing = True
        _notifyIcon.Text = Me.Text
        _notifyIcon.Visible = True
        Me.Hide()
        ' This call does not return while hidden: the loop pumps messages until OnTrayIconClick
        ' clears _isClosing, so the caller waits until the window is restored.
        Do While _isClosing = True
            Thread.Sleep(1)
            Application.DoEvents()
        Loop

    End Sub

    Private Sub OnMinimizeRequested(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _systemTrayButton.Click
        On Error Resume Next
        HideToTray(sender, e)
    End Sub

    ''' <summary>
    ''' Runs on every editor paint and every menu opening; _isBusy marks the menus as built, and
    ''' they are rebuilt only when SharedState2._currentKey changes or the saved item count differs
    ''' from the menu count.
    ''' </summary>
    Private Sub RebuildMenus()
        Dim i As Integer, rtv As Integer
        On Error Resume Next

        ' Clearing the key forces a rebuild when the selection is empty or no longer equals
        ' _lastHost.
        If _textEditorBox.SelectionLength = 0 Or _textEditorBox.SelectedText <> _lastHost Then
            _lastMenuKey = String.Empty
        End If

        If _isBusy = True Then
            If (_lastMenuKey <> SharedState2._currentKey) Or (SharedState2._itemsByName.Count <> _customMenu.DropDownItems.Count) Then
                _isBusy = False
                _customMenu.DropDownItems.Clear()
                _customItem.DropDownItems.Clear()

                _lastMenuKey = SharedState2._currentKey
            End If
        Else
            _lastMenuKey = SharedState2._currentKey
        End If

        If _isBusy = False Then
            _isBusy = True

            Dim addrule As Boolean
            Dim InputStr As String = String.Empty
            Dim SearchCategory As Integer
            Dim tFnsh As Integer
            Dim tLoc As Integer
            Dim s1 As CurrentWordInfo
            Dim tLen As Integer
            Dim sKey As String

            'Classify the selected word: address, host name or other text
            If _textEditorBox.SelectedText.Length > 0 Then
                s1 = New CurrentWordInfo(_textEditorBox)
                tLoc = s1.GetWordStart()
                tFnsh = s1.GetWordStart() + s1.GetWordLength()
                tLen = s1.GetWordLength()

                InputStr = s1.GetWord()
                ' The whole word at the caret is used unless it contains the selection, ignoring
                ' case, in which case the selection itself is used.
                If LCase(InputStr).Contains(LCase(_textEditorBox.SelectedText)) Then
                    InputStr = _textEditorBox.SelectedText
                End If

                With _editorContextMenu.Items
                    ' Category 1 is an address or one fixed lookup word, 2 a host name, 3 other
                    ' text, 0 no selection.
                    If TextPatterns.IpAddressPattern.IsMatch(InputStr) = True Or LCase(InputStr) = StringLookup.GetString2(-118236842) Then
                        SearchCategory = 1
                    ElseIf TextPatterns.HostNamePattern.IsMatch(InputStr) = True Then
                        SearchCategory = 2
                    Else
                        SearchCategory = 3
                    End If
                End With
            Else
                SearchCategory = 0
            End If

            For Each sKey In SharedState2._itemsByName.Keys
                Dim ifloop As SavedItem = SharedState2._itemsByName(sKey)

                addrule = False

                ' Both menus get the same entries in the same order, named by position i; the
                ' menus must start empty so DropDownItems(i) below is the entry just added. The
                ' placeholder is replaced by the word ignoring case, then two lookup strings are
                ' removed.
                _customMenu.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(ifloop.Arguments, StringLookup.GetString2(-118242994), InputStr).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf OnContextMenuItemClick, i.ToString))
                _customItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(ifloop.Arguments, StringLookup.GetString2(-118242994), InputStr).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf OnContextMenuItemClick, i.ToString))

                ' Always and Never ignore the selection; AnyText needs any selected word; Address
                ' fits categories 1 and 2, IpAddress only 1, HostName only 2; category 3 enables
                ' nothing else.
                If ifloop.Kind = SavedItem.ItemKind.Always Then
                    addrule = True
                ElseIf ifloop.Kind = SavedItem.ItemKind.Disabled Then
                    addrule = False
                ElseIf InputStr <> String.Empty Then
                    If ifloop.Kind = SavedItem.ItemKind.AnyText Then
                        addrule = True
                    Else
                        Select Case SearchCategory
                            Case 1
                                If ifloop.Kind = SavedItem.ItemKind.IpOrHost Or ifloop.Kind = SavedItem.ItemKind.IpAddress Then
                                    addrule = True
                                End If
                            Case 2
                                If ifloop.Kind = SavedItem.ItemKind.IpOrHost Or ifloop.Kind = SavedItem.ItemKind.HostName Then
                                    addrule = True
                                End If
                        End Select
                    End If
                End If

                _customMenu.DropDownItems(i).Enabled = addrule
                _customItem.DropDownItems(i).Enabled = addrule

                If addrule = True Then
                    rtv += 1
                End If
                i += 1
                ifloop = Nothing
            Next

            ' Both parent menus are disabled when no entry is enabled.
            If rtv > 0 Then
                _customMenu.Enabled = True
                _customItem.Enabled = True
            Else
                _customMenu.Enabled = False
                _customItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub OnMenuOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles _editorContextMenu.Opening, _toolsMenuItem.DropDownOpening
        On Error Resume Next
        RebuildMenus()
    End Sub

    Private Sub OnEditorPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles _textEditorBox.Paint
        On Error Resume Next
        RebuildMenus()
    End Sub

End Class
