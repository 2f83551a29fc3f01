Imports System.Collections.Specialized
Imports System.Text
Imports System.Threading

Partial Friend NotInheritable Class MainWindow
    Inherits System.Windows.Forms.Form

    Private LastSearch As String
    ''' <summary>
    ''' Index of the next list item FindInList tests. It is reset to 0 on a new term or after
    ''' wrapping.
    ''' </summary>
    Private SearchIndex As Integer

    ''' <summary>
    ''' The Open* handlers pass the first column of the first selected item and skip an empty value.
    ''' The Launch* handlers below pass it even when empty.
    ''' </summary>
    Private Sub OpenSelectedForWhois(ByVal sender As Object, ByVal e As System.EventArgs) Handles _whoisContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), sSelection) : End If

    End Sub

    Private Sub OpenSelectedForPortScan(ByVal sender As Object, ByVal e As System.EventArgs) Handles _portScanContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), sSelection) : End If

    End Sub

    Private Sub OpenSelectedForWmi(ByVal sender As Object, ByVal e As System.EventArgs) Handles _wmiContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), sSelection) : End If

    End Sub

    Private Sub OnToolBarEditTextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarEditTextButton.Click
        On Error Resume Next
        OpenReportInEditor(sender, e)
    End Sub

    Private Sub OnToolBarPrintClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarPrintButton.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub

    Private Sub OpenSelectedForBrowse(ByVal sender As Object, ByVal e As System.EventArgs) Handles _browseContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), sSelection) : End If

    End Sub

    ''' <summary>
    ''' Unlike the Open* handlers, this calls LaunchTool even when the selected text is empty.
    ''' </summary>
    Private Sub LaunchRemoteDesktopForSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles _remoteDesktopContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), sSelection)
    End Sub

    Private Sub LaunchSshForSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles _sshContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), sSelection)
    End Sub

    Private Sub LaunchTelnetForSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles _telnetContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), sSelection)
    End Sub

    Private Sub LaunchRloginForSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles _rloginContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), sSelection)
    End Sub

    Private Sub LaunchRawForSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles _rawContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), sSelection)
    End Sub

    Private Sub OpenSelectedForAlexa(ByVal sender As Object, ByVal e As System.EventArgs) Handles _alexaContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), sSelection) : End If

    End Sub

    Private Sub OpenSelectedForInternetArchive(ByVal sender As Object, ByVal e As System.EventArgs) Handles _internetArchiveContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), sSelection) : End If

    End Sub

    Private Sub OpenSelectedForSearchEngine(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchEngineContextItem.Click
        On Error Resume Next
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub

        Dim sSelection As String = _mainTable.SelectedItems(0).SubItems(0).Text

        If sSelection <> String.Empty Then : ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), sSelection) : End If

    End Sub

    ''' <summary>
    ''' Builds the report as plain text (tab-separated cells, one row per line) or, when useMarkup
    ''' is set, with markup around the table, rows and cells. If any row is selected, only the
    ''' selected rows are listed. Otherwise every row is listed and its first cell is padded. Under
    ''' On Error Resume Next a failing step is skipped and the partly built text is still returned.
    ''' </summary>
    Private Function BuildReport(ByVal useMarkup As Boolean) As String
        On Error Resume Next
        Dim sb As New StringBuilder()
        Dim col, row, cell, itemRow, itemCell As Integer
        With sb
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380446))
            End If
            With _mainTable
                If useMarkup Then
                    sb.Append(StringLookup.GetString2(-118380451))
                End If
                For col = 0 To _mainTable.Columns.Count - 1
                    If useMarkup Then
                        sb.Append(StringLookup.GetString2(-118380489))
                    End If
                    sb.Append(.Columns(col).Text)
                    If useMarkup Then
                        sb.Append(StringLookup.GetString2(-118380512))
                    Else
                        sb.Append(ControlChars.Tab)
                    End If
                Next
                If useMarkup Then
                    sb.Append(StringLookup.GetString2(-118380500))
                Else
                    sb.Append(StringLookup.GetString2(-118243313))
                End If
            End With

            ' Selected rows are found by scanning every item, so the report keeps list order
            ' rather than selection order.
            If _mainTable.SelectedItems.Count > 0 Then
                For row = 0 To _mainTable.Items.Count - 1
                    If _mainTable.Items(row).Selected Then
                        With _mainTable.Items(row)
                            If useMarkup Then
                                sb.Append(StringLookup.GetString2(-118380520))
                            End If
                            For cell = 0 To _mainTable.Columns.Count - 1
                                If useMarkup Then
                                    sb.Append(StringLookup.GetString2(-118380489))
                                End If
                                ' In markup mode an empty cell gets a placeholder string instead
                                ' of nothing.
                                If useMarkup And .SubItems(cell).Text = String.Empty Then
                                    sb.Append(StringLookup.GetString2(-118380539))
                                Else
                                    sb.Append(.SubItems(cell).Text)
                                End If
                                If useMarkup Then
                                    sb.Append(StringLookup.GetString2(-118380512))
                                Else
                                    sb.Append(ControlChars.Tab)
                                End If
                            Next
                            ' Adds an extra tab after the row only when the first list item is
                            ' among the selected rows, and only in plain mode.
                            If Not useMarkup And row = 0 Then
                                sb.Append(ControlChars.Tab)
                            End If
                            If useMarkup Then
                                sb.Append(StringLookup.GetString2(-118380500))
                            Else
                                sb.Append(StringLookup.GetString2(-118243313))
                            End If
                        End With
                    End If
                Next
            Else
                For itemRow = 0 To _mainTable.Items.Count - 1
                    With _mainTable.Items(itemRow)
                        If useMarkup Then
                            sb.Append(StringLookup.GetString2(-118380520))
                        End If
                        For itemCell = 0 To _mainTable.Columns.Count - 1
                            If useMarkup Then
                                sb.Append(StringLookup.GetString2(-118380489))
                            End If
                            If useMarkup And .SubItems(itemCell).Text = String.Empty Then
                                sb.Append(StringLookup.GetString2(-118380539))
                            ElseIf itemCell = 0 Then
                                ' Only the first cell is padded, and only when all rows are
                                ' listed. Selected-row output is not padded.
                                sb.Append(TextPadding.PadText(.SubItems(itemCell).Text, StringLookup.GetString2(-118236826), 30, 2, 0))
                            Else
                                sb.Append(.SubItems(itemCell).Text)
                            End If
                            If useMarkup Then
                                sb.Append(StringLookup.GetString2(-118380512))
                            Else
                                sb.Append(ControlChars.Tab)
                            End If
                        Next
                        If useMarkup Then
                            sb.Append(StringLookup.GetString2(-118380500))
                        Else
                            sb.Append(StringLookup.GetString2(-118243313))
                        End If
                    End With
                Next
            End If

            If useMarkup Then
                .Append(StringLookup.GetString2(-118380304))
            End If
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If

            ' A count of exactly 1 uses text 372. Every other count, including 0, uses text 373.
            If _mainTable.Items.Count = 1 Then
                .Append(ResourceStrings.Texts(372).Replace(StringLookup.GetString2(-118242308), _mainTable.Items.Count.ToString()))
            Else
                .Append(ResourceStrings.Texts(373).Replace(StringLookup.GetString2(-118242308), _mainTable.Items.Count.ToString()))
            End If
            .Append(":"c)
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If

            .Append(ResourceStrings.Texts(374))
            .Append(StringLookup.GetString2(-118228491))
            .Append(ResourceStrings.Texts(295))
            .Append(StringLookup.GetString2(-118380310))
            .Append(_sentBox.Text)
            .Append(StringLookup.GetString2(-118228528))
            .Append(ResourceStrings.Texts(375))
            .Append(StringLookup.GetString2(-118228506))
            ' Example: TotalCount 40 and MatchCount 3 give 37. The arguments mean no decimals, a
            ' leading zero, no parentheses for negatives and digit grouping.
            .Append(FormatNumber((TotalCount - MatchCount).ToString(), 0, TriState.True, TriState.False, TriState.True))
            .Append(StringLookup.GetString2(-118228528))
            .Append(ResourceStrings.Texts(376))
            .Append(StringLookup.GetString2(-118228506))
            .Append(_noReplyBox.Text)
            .Append(StringLookup.GetString2(-118228733))
            ' Guards the division when nothing has been counted, which would otherwise give NaN.
            ' Example: MatchCount 3 of TotalCount 40 gives 7.50. The division is floating point,
            ' so nothing is truncated before scaling.
            If TotalCount > 0 Then
                .Append(FormatNumber(MatchCount / TotalCount * 100, 2, TriState.True, TriState.False, TriState.True))
            Else
                .Append("0"c)
            End If
            .Append(StringLookup.GetString2(-118228564))
            .Append(ResourceStrings.Texts(377))
            .Append(")"c)
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If

            .Append(ResourceStrings.Texts(378))
            .Append(":"c)
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If

            .Append(ResourceStrings.Texts(297))
            .Append(StringLookup.GetString2(-118228506))
            .Append(_minBox.Text)
            .Append(" "c)
            .Append(ResourceStrings.Texts(363))
            .Append(StringLookup.GetString2(-118228528))
            .Append(ResourceStrings.Texts(298))
            .Append(StringLookup.GetString2(-118228506))
            .Append(_maxBox.Text)
            .Append(" "c)
            .Append(ResourceStrings.Texts(363))
            .Append(StringLookup.GetString2(-118228528))
            .Append(ResourceStrings.Texts(379))
            .Append(StringLookup.GetString2(-118228506))
            .Append(_averageBox.Text)
            .Append(" "c)
            .Append(ResourceStrings.Texts(363))
            .Append("."c)
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If

            .Append(ResourceStrings.Texts(380))
            .Append(StringLookup.GetString2(-118228491))
            ' A positive StartTicks means a run is in progress, so the time since StartTicks is
            ' added to the stored total. Ticks are 100 ns, so dividing by 10000 gives milliseconds
            ' and by 1000 gives seconds. Example: 5000 ms stored plus 25,000,000 ticks (2500 ms)
            ' gives 7.50.
            If StartTicks > 0 Then
                .Append(FormatNumber((ElapsedMilliseconds + (Now.Ticks - StartTicks) / 10000) / 1000, 2, TriState.True, TriState.False, TriState.True))
            Else
                .Append(FormatNumber(ElapsedMilliseconds / 1000, 2, TriState.True, TriState.False, TriState.True))
            End If
            .Append(" "c)
            .Append(ResourceStrings.Texts(381))
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If

            .Append(ResourceStrings.Texts(382))
            .Append(StringLookup.GetString2(-118228491))
            ' Only the most recent CPU sample is reported. An empty list shows 0.
            If CpuSamples.Count > 0 Then
                .Append(CpuSamples(CpuSamples.Count - 1).ToString())
            Else
                .Append("0"c)
            End If
            .Append("%"c)
            If useMarkup Then
                .Append(StringLookup.GetString2(-118380319))
            Else
                .Append(StringLookup.GetString2(-118243313))
            End If
        End With
        Return sb.ToString()
    End Function

    Private Sub OnToolBarPingHostClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarPingHostButton.Click
        On Error Resume Next
        OpenSelectedForPing(sender, e)
    End Sub

    Private Sub OnToolBarTraceRouteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarTraceRouteButton.Click
        On Error Resume Next
        OpenSelectedForTraceRoute(sender, e)
    End Sub

    Private Sub OnToolBarResolveDnsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarResolveDnsButton.Click
        On Error Resume Next
        OpenSelectedForResolveDns(sender, e)
    End Sub

    Private Sub OnToolBarWhoisClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarWhoisButton.Click
        On Error Resume Next
        OpenSelectedForWhois(sender, e)
    End Sub

    Private Sub OnToolBarPortScanClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarPortScanButton.Click
        On Error Resume Next
        OpenSelectedForPortScan(sender, e)
    End Sub

    Private Sub OnToolBarWmiQueryClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarWmiQueryButton.Click
        On Error Resume Next
        OpenSelectedForWmi(sender, e)
    End Sub

    Private Sub OnToolBarBrowseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarBrowseButton.Click
        On Error Resume Next
        OpenSelectedForBrowse(sender, e)
    End Sub

    Private Sub OnToolBarRemoteDesktopClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarRemoteDesktopButton.Click
        On Error Resume Next
        LaunchRemoteDesktopForSelected(sender, e)
    End Sub

    Private Sub OnToolBarSshClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarSshButton.Click
        On Error Resume Next
        LaunchSshForSelected(sender, e)
    End Sub

    Private Sub OnToolBarTelnetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarTelnetButton.Click
        On Error Resume Next
        LaunchTelnetForSelected(sender, e)
    End Sub

    Private Sub OnToolBarRloginClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarRloginButton.Click
        On Error Resume Next
        LaunchRloginForSelected(sender, e)
    End Sub

    Private Sub OnToolBarRawClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarRawButton.Click
        On Error Resume Next
        LaunchRawForSelected(sender, e)
    End Sub

    Private Sub OnToolBarAlexaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarAlexaButton.Click
        On Error Resume Next
        OpenSelectedForAlexa(sender, e)
    End Sub

    Private Sub OnToolBarInternetArchiveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarInternetArchiveButton.Click
        On Error Resume Next
        OpenSelectedForInternetArchive(sender, e)
    End Sub

    Private Sub OnToolBarSearchEngineClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarSearchEngineButton.Click
        On Error Resume Next
        OpenSelectedForSearchEngine(sender, e)
    End Sub

    Private Sub OnToolBarSelectAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarSelectAllButton.Click
        On Error Resume Next
        SelectAllItems(sender, e)
    End Sub

    Private Sub OnToolBarCopyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarCopyButton.Click
        On Error Resume Next
        CopySelectedRows(sender, e)
    End Sub

    ''' <summary>
    ''' Searches the first column, ignoring case, starting after the previous match. A different
    ''' search term (case ignored) restarts at the top. An empty entry, or a cancelled input box,
    ''' does nothing.
    ''' </summary>
    Private Sub FindInList(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarFindButton.Click
        On Error Resume Next
        Dim sSearch As String = InputBox(StringLookup.GetString2(-118380329) & ResourceStrings.Texts(383) & StringLookup.GetString2(-118228933), ResourceStrings.Texts(384), String.Empty)
        If sSearch.ToLower() <> LastSearch.ToLower() Then
            SearchIndex = 0
            LastSearch = sSearch
        End If

        Dim blFound As Boolean = False
        If Not sSearch = String.Empty And _mainTable.Items.Count > 0 Then
            For i As Integer = SearchIndex To _mainTable.Items.Count - 1
                If _mainTable.Items(i).SubItems(0).Text.ToLower().Contains(sSearch.ToLower()) Then
                    ' With MultiSelect off, selecting this item replaces the current selection
                    ' instead of adding to it. MultiSelect is then turned back on.
                    _mainTable.MultiSelect = False
                    _mainTable.Items(i).Selected = True
                    _mainTable.Items(i).Focused = True
                    _mainTable.MultiSelect = True
                    blFound = True
                    SearchIndex = i + 1
                    ' A match on the last item wraps the next search back to the first item.
                    If SearchIndex > _mainTable.Items.Count - 1 Then
                        SearchIndex = 0
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next

            If Not blFound Then
                ' Nothing matched between SearchIndex and the end, so the search wraps once to the
                ' top. This is skipped when it already started at 0, to avoid scanning twice.
                If SearchIndex > 0 Then
                    SearchIndex = 0
                    For j As Integer = SearchIndex To _mainTable.Items.Count - 1
                        If _mainTable.Items(j).SubItems(0).Text.ToLower().Contains(sSearch.ToLower()) Then
                            _mainTable.MultiSelect = False
                            _mainTable.Items(j).Selected = True
                            _mainTable.Items(j).Focused = True
                            _mainTable.MultiSelect = True
                            blFound = True
                            SearchIndex = j + 1
                            If SearchIndex > _mainTable.Items.Count - 1 Then
                                SearchIndex = 0
                                Exit For
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If

                If Not blFound Then
                    MsgBox(ResourceStrings.Texts(385).Replace(StringLookup.GetString2(-118242308), sSearch), MsgBoxStyle.Information, StringLookup.GetString2(-118380265))
                End If
            End If

            _mainTable.Focus()
            ' Processes pending messages so the new selection and focus are shown before
            ' returning.
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Puts the charts and the plain report into a rich text box, hands it to a report form and
    ''' opens that form on its own thread. The clipboard is used to move the images in, so its
    ''' current content is saved first and put back afterwards.
    ''' </summary>
    Private Sub OpenReportInEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles _textEditorContextItem.Click
        On Error Resume Next
        Dim frmReport As New EditorWindow()
        Dim tPublish As Thread
        Dim rtbReport As New PrintableRichTextBox()
        Dim oClipboard As Object
        Dim iClipboardType As Integer
        Dim worker As PublishWorker = Nothing

        With rtbReport
            .Font = New Font(StringLookup.GetString2(-118229929), 9.0F, FontStyle.Bold)
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(BuildReport(False))

            ' Only text, image, audio and file-drop content is saved. Any other format is not
            ' kept, and the restore step clears the clipboard instead.
            oClipboard = Nothing
            If Clipboard.ContainsText() Then
                oClipboard = Clipboard.GetText()
                iClipboardType = 1
            ElseIf Clipboard.ContainsImage() Then
                oClipboard = Clipboard.GetImage()
                iClipboardType = 2
            ElseIf Clipboard.ContainsAudio() Then
                oClipboard = Clipboard.GetAudioStream()
                iClipboardType = 3
            ElseIf Clipboard.ContainsFileDropList() Then
                oClipboard = Clipboard.GetFileDropList()
                iClipboardType = 4
            Else
                iClipboardType = 0
            End If

            ' Each paste lands at the caret, which moves past the inserted piece. So the second
            ' chart, the separator text and the resized first chart appear in that order, all
            ' ahead of the report text.
            .SelectionStart = 0
            .SelectionLength = 0
            Clipboard.SetImage(_lineChartBox.Image)
            .Paste()
            ' Lets pending messages run before the clipboard is overwritten by the next piece.
            Application.DoEvents()
            Clipboard.SetText(StringLookup.GetString2(-118236826))
            .Paste()
            Application.DoEvents()
            Dim bmpChart As New Bitmap(_pieChartBox.Image)
            ' The first chart is scaled to its own picture box's width and the second picture
            ' box's height before it is pasted.
            Clipboard.SetImage(CType(ImageHelper.ResizeImage(bmpChart, _pieChartBox.Width, _lineChartBox.Height), Image))
            .Paste()
            Application.DoEvents()

            ' This restore must stay after the last paste, or the user's clipboard content would
            ' be pasted into the report.
            If iClipboardType = 1 Then
                Clipboard.SetText(CStr(oClipboard))
            ElseIf iClipboardType = 2 Then
                Clipboard.SetImage(CType(oClipboard, Image))
            ElseIf iClipboardType = 3 Then
                Clipboard.SetAudio(CType(oClipboard, System.IO.Stream))
            ElseIf iClipboardType = 4 Then
                Clipboard.SetFileDropList(CType(oClipboard, StringCollection))
            Else
                Clipboard.Clear()
            End If
            Application.DoEvents()
        End With

        ' The box is cleared only after CaptureRtf has taken its content.
        frmReport.CaptureRtf(rtbReport)
        With rtbReport
            .FlushPrintCache()
            .Clear()
        End With

        frmReport._fileName = ResourceStrings.Texts(386)
        worker = New PublishWorker(worker)
        worker._dialog = frmReport
        tPublish = New Thread(AddressOf worker.OpenDialog)
        ' The dialog runs on a new thread, which must be single-threaded apartment for Windows
        ' Forms dialogs and clipboard use.
        tPublish.SetApartmentState(ApartmentState.STA)
        tPublish.Start()
    End Sub

    Private Sub OnSaveReportClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveContextItem.Click
        On Error Resume Next
        SaveReport()
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarExitButton.Click, _exitButton.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub OnToolBarHelpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarHelpButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

    ''' <summary>
    ''' Clearing FileName makes SaveImageFile build a fresh default name instead of reusing the last
    ''' one.
    ''' </summary>
    Private Sub OnSaveFirstImageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _savePieChartButton.Click
        On Error Resume Next
        _imageSaveDialog.FileName = String.Empty
        SaveImageFile(_pieChartBox, ResourceStrings.Texts(387), String.Empty)
    End Sub

    Private Sub OnSaveSecondImageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveLineChartButton.Click
        On Error Resume Next
        _imageSaveDialog.FileName = String.Empty
        SaveImageFile(_lineChartBox, ResourceStrings.Texts(388), String.Empty)
    End Sub

    ''' <summary>
    ''' A non-empty sFileName is saved directly without a dialog. An empty one builds a default name
    ''' from text 389, the caption and parts of the current date and time, then asks the user. Any
    ''' failure, including a failed save, ends in the error message.
    ''' </summary>
    Private Sub SaveImageFile(ByVal picture As PictureBox, ByVal sCaption As String, ByVal sFileName As String)
        Dim sbName As StringBuilder
        Try
            With _imageSaveDialog
                If sFileName <> String.Empty Then
                    .FileName = sFileName
                    .InitialDirectory = .FileName
                    picture.Image.Save(.FileName)
                Else
                    sbName = New StringBuilder()
                    sbName.Append(ResourceStrings.Texts(389))
                    sbName.Append("_"c)
                    sbName.Append(sCaption)
                    sbName.Append("_"c)
                    sbName.Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                    sbName.Append("-"c)
                    sbName.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                    sbName.Append("-"c)
                    sbName.Append(DatePart(StringLookup.GetString2(-118228572), Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1).ToString(StringLookup.GetString2(-118228547)))
                    sbName.Append("_"c)
                    sbName.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                    sbName.Append(ResourceStrings.Texts(391))
                    sbName.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                    .FileName = sbName.ToString()
                    .InitialDirectory = .FileName
                    If .ShowDialog() = DialogResult.OK Then
                        ' OK with an empty name shows the dialog again through a recursive call.
                        If .FileName = String.Empty Then
                            SaveImageFile(picture, sCaption, String.Empty)
                        Else
                            picture.Image.Save(.FileName)
                        End If
                    End If
                    ' Resets the name so the next save starts with a fresh default.
                    .FileName = String.Empty
                End If
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(390), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub

End Class
