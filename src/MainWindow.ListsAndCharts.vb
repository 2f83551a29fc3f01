Imports System.Threading

Partial Friend NotInheritable Class MainWindow
    Inherits System.Windows.Forms.Form

#Region " UI Window Handlers "

    ''' <summary>
    ''' Adds the 14 base headers in order, then each extra header trimmed and upper-cased. The
    ''' columns must match the sub-item order of the rows, since the filter code copies sub-items by
    ''' index.
    ''' </summary>
    Private Function AddColumnsTo(ByVal e As ListView) As Boolean
        On Error Resume Next
        With e
            .Columns.Add(_baseColumnNames(0), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(1), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(2), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(3), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(4), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(5), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(6), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(7), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(8), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(9), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(10), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(11), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(12), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(13), 100, HorizontalAlignment.Center)
            If _extraColumns.Count > 0 Then
                Dim saHead As String
                For Each saHead In _extraColumns
                    .Columns.Add(UCase(Trim(saHead.ToString)), 100, HorizontalAlignment.Center)
                Next saHead
            End If
        End With
    End Function

    ''' <summary>
    ''' Copies _mainTable rows whose column 7 value falls in a checked band. The bands use
    ''' ModeOneMin and ModeOneMax: low is below Min, middle is Min up to but not including Max, high
    ''' is Max and above. With Min 50 and Max 200, 49.9 is low, 50 is middle and 200 is high.
    ''' </summary>
    Private Function RebuildFilteredItems() As Boolean
        On Error Resume Next
        ' Guard against reentry while the list is being rebuilt. The flag is cleared at the end;
        ' On Error Resume Next lets execution reach that line after a failing step.
        If _isFiltering Then Exit Function
        _isFiltering = True
        Dim mnItemIdx As Integer
        Dim mnFrzCount As Integer
        Dim mdThresholdValue As Double
        Dim moItem As ListViewItem
        Dim mlIdx As Integer
        With _filterTable
            .BeginUpdate()
            ' Clear removes the columns as well as the items, so the full header set is added
            ' again below.
            .Clear()
            .Columns.Add(_baseColumnNames(0), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(1), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(2), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(3), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(4), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(5), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(6), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(7), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(8), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(9), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(10), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(11), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(12), 100, HorizontalAlignment.Center)
            .Columns.Add(_baseColumnNames(13), 100, HorizontalAlignment.Center)
            If _extraColumns.Count > 0 Then
                Dim saHead As Object
                For Each saHead In _extraColumns
                    .Columns.Add(UCase(Trim(saHead.ToString)), 100, HorizontalAlignment.Center)
                Next
            End If
            For mlIdx = 0 To _mainTable.Items.Count - 1
                ' A suffix text is stripped from the cell before CDbl parses it.
                mdThresholdValue = CDbl(_mainTable.Items(mlIdx).SubItems(7).Text.Replace(StringLookup.GetString2(-118380129), String.Empty))
                ' The three bands do not overlap, so a row is copied at most once even when
                ' several options are checked.
                If _filteredWhiteCheck.Checked And mdThresholdValue < ModeOneMin Then
                    moItem = New ListViewItem(_mainTable.Items(mlIdx).SubItems(0).Text, 0)
                    For mnFrzCount = 1 To _mainTable.Items(mlIdx).SubItems.Count - 1
                        moItem.SubItems.Add(_mainTable.Items(mlIdx).SubItems(mnFrzCount).Text)
                    Next mnFrzCount
                    .Items.Add(moItem)
                    ' mnItemIdx counts the rows added so far, so it is the index of the item just
                    ' added. An image key is copied only when the source row has one.
                    If _mainTable.Items(mlIdx).ImageKey <> String.Empty Then
                        .Items.Item(mnItemIdx).ImageKey = _mainTable.Items(mlIdx).ImageKey
                    End If
                    mnItemIdx += 1
                End If
                If _filteredYellowCheck.Checked And (mdThresholdValue >= ModeOneMin And mdThresholdValue < ModeOneMax) Then
                    moItem = New ListViewItem(_mainTable.Items(mlIdx).SubItems(0).Text, 0)
                    For mnFrzCount = 1 To _mainTable.Items(mlIdx).SubItems.Count - 1
                        moItem.SubItems.Add(_mainTable.Items(mlIdx).SubItems(mnFrzCount).Text)
                    Next mnFrzCount
                    .Items.Add(moItem)
                    If _mainTable.Items(mlIdx).ImageKey <> String.Empty Then
                        .Items.Item(mnItemIdx).ImageKey = _mainTable.Items(mlIdx).ImageKey
                    End If
                    mnItemIdx += 1
                End If
                If _filteredRedCheck.Checked And mdThresholdValue >= ModeOneMax Then
                    moItem = New ListViewItem(_mainTable.Items(mlIdx).SubItems(0).Text, 0)
                    For mnFrzCount = 1 To _mainTable.Items(mlIdx).SubItems.Count - 1
                        moItem.SubItems.Add(_mainTable.Items(mlIdx).SubItems(mnFrzCount).Text)
                    Next mnFrzCount
                    .Items.Add(moItem)
                    If _mainTable.Items(mlIdx).ImageKey <> String.Empty Then
                        .Items.Item(mnItemIdx).ImageKey = _mainTable.Items(mlIdx).ImageKey
                    End If
                    mnItemIdx += 1
                End If
            Next mlIdx
            ' Row colors are reapplied to the new contents before drawing resumes.
            ColorAllRows((_filterTable))
            .EndUpdate()
        End With
        _isFiltering = False
    End Function

    Private Sub SortByColumn _
       (ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles _mainTable.ColumnClick
        On Error Resume Next
        ' _htmlVisible guards the sort handlers against reentry.
        If _htmlVisible = True Then Exit Sub
        _htmlVisible = True
        With _mainTable
            .BeginUpdate()
            ' Both lists share one sorter, so its column and order carry over between them.
            ' Clicking the sorted column toggles the order; a new column starts ascending.
            If e.Column = _columnSorter.GetSortColumn Then

                If _columnSorter.GetSortOrder = SortOrder.Ascending Then

                    _columnSorter.SetSortOrder(SortOrder.Descending)
                Else

                    _columnSorter.SetSortOrder(SortOrder.Ascending)
                End If
            Else

                _columnSorter.SetSortColumn(e.Column)
                _columnSorter.SetSortOrder(SortOrder.Ascending)
            End If
            .Sort()

            ' The rows have a new order, so their colors are applied again.
            ColorAllRows((_mainTable))

            .EndUpdate()
        End With

        _htmlVisible = False
    End Sub

    ''' <summary>
    ''' Same logic as SortByColumn, but for _filterTable and with the shared sorter state.
    ''' </summary>
    Private Sub SortOtherListByColumn _
       (ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles _filterTable.ColumnClick
        On Error Resume Next
        If _htmlVisible = True Then Exit Sub
        _htmlVisible = True
        With _filterTable
            .BeginUpdate()
            If e.Column = _columnSorter.GetSortColumn Then

                If _columnSorter.GetSortOrder = SortOrder.Ascending Then

                    _columnSorter.SetSortOrder(SortOrder.Descending)
                Else

                    _columnSorter.SetSortOrder(SortOrder.Ascending)
                End If
            Else

                _columnSorter.SetSortColumn(e.Column)
                _columnSorter.SetSortOrder(SortOrder.Ascending)
            End If
            .Sort()

            ColorAllRows((_filterTable))

            .EndUpdate()
        End With

        _htmlVisible = False
    End Sub

    ''' <summary>
    ''' The dialog runs modally on its own STA thread, so the main window stays responsive while it
    ''' is open. Windows Forms needs STA.
    ''' </summary>
    Private Sub OpenSelectedRecord(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mainTable.DoubleClick
        On Error Resume Next
        Dim strip As String
        Dim traceform As New PingWindow
        strip = _mainTable.SelectedItems.Item(0).SubItems(0).Text.ToString
        traceform.SetTimestamp(ElapsedMilliseconds)
        traceform.SetGridSpacing(SlotIndex)
        traceform.SetTitle(strip)
        traceform.DocumentTitle = _mainTable.Items(_mainTable.SelectedItems.Item(0).Index).SubItems(0).Text
        Dim traceThread As System.Threading.Thread
        With Me
            traceThread = New System.Threading.Thread(AddressOf traceform.ShowDialog)
            traceThread.SetApartmentState(System.Threading.ApartmentState.STA)
            traceThread.Start()
        End With
    End Sub

    ''' <summary>
    ''' Shown modeless on the current thread, unlike OpenSelectedRecord.
    ''' </summary>
    Private Sub ShowSelectedDetail(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _filterTable.DoubleClick
        On Error Resume Next
        Dim groupform As New PingWindow
        groupform.DocumentTitle = _filterTable.Items(_filterTable.SelectedItems.Item(0).Index).SubItems(0).Text
        groupform.Visible = True
        groupform.Show()
    End Sub

    Private Sub RefreshListOnDateChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _filteredWhiteCheck.CheckedChanged
        On Error Resume Next
        ' Rebuilds only when _mainTable has rows to filter.
        If _mainTable.Items.Count > 0 Then RebuildFilteredItems()
    End Sub

    Private Sub RefreshListOnTypeChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _filteredYellowCheck.CheckedChanged
        On Error Resume Next
        If _mainTable.Items.Count > 0 Then RebuildFilteredItems()
    End Sub

    Private Sub RefreshListOnRangeChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _filteredRedCheck.CheckedChanged
        On Error Resume Next
        If _mainTable.Items.Count > 0 Then RebuildFilteredItems()
    End Sub

    ''' <summary>
    ''' Opens a frozen copy of the current page. The document text is copied, navigation is off and
    ''' the listed controls are disabled, so the preview cannot leave the snapshot.
    ''' </summary>
    Private Sub OpenPreviewBrowser(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _showHtmlButton.Click
        On Error Resume Next
        Dim mForm As New BrowserForm
        With mForm
            .SetNavigationEnabled(False)
            .Browser.AllowNavigation = False
            .Browser.DocumentText = _browser.DocumentText
            .Text = ResourceStrings.Texts(209) & StringLookup.GetString2(-118243281) & Me.Text
            .BackButton.Enabled = False
            .ForwardButton.Enabled = False
            .StopButton.Enabled = False
            .RefreshButton.Enabled = False
            .GoButton.Enabled = False
            .AddressBox.Visible = False
            Dim ThreadPOP As New System.Threading.Thread _
                                       (AddressOf mForm.ShowModal)
            ' The apartment state must be set before Start; the form window needs an STA thread.
            ThreadPOP.ApartmentState = ApartmentState.STA
            ThreadPOP.Start()
        End With
    End Sub

    ''' <summary>
    ''' Opens the current URL instead of a copy, with navigation allowed.
    ''' </summary>
    Private Sub OpenLinkedBrowser(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _openInBrowserButton.Click
        On Error Resume Next
        Dim mForm As New BrowserForm
        With mForm
            .SetNavigationEnabled(True)
            .Browser.AllowNavigation = True
            .Address = _browser.Url.ToString
            .Text = ResourceStrings.Texts(209) & StringLookup.GetString2(-118243281) & Me.Text
            Dim ThreadPOP As New System.Threading.Thread _
                                       (AddressOf mForm.ShowModal)
            ThreadPOP.ApartmentState = ApartmentState.STA
            ThreadPOP.Start()
        End With
    End Sub

    Private Sub RedrawChartOnFirstChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _maxValueRadio.CheckedChanged
        On Error Resume Next
        ' _chartEnabled is set only by RenderChart. These handlers redraw only after the chart has
        ' been drawn once.
        If _chartEnabled = False Then Exit Sub
        RenderChart()
    End Sub

    Private Sub RedrawChartOnSecondChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _minValueRadio.CheckedChanged
        On Error Resume Next
        If _chartEnabled = False Then Exit Sub
        RenderChart()
    End Sub

    Private Sub RedrawChartOnThirdChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _averageValueRadio.CheckedChanged
        On Error Resume Next
        If _chartEnabled = False Then Exit Sub
        RenderChart()
    End Sub

    Private Sub RedrawChartOnFourthChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lastValueRadio.CheckedChanged
        On Error Resume Next
        If _chartEnabled = False Then Exit Sub
        RenderChart()
    End Sub

    Private Sub RedrawChartIfOptionA(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lineOnlinePercentRadio.CheckedChanged
        On Error Resume Next
        ' Reacts only when this option becomes checked, so one source switch causes one redraw,
        ' not one for each button.
        If _lineOnlinePercentRadio.Checked = False Then Exit Sub
        If _chartEnabled = True Then RenderChart()
    End Sub

    Private Sub RedrawChartIfOptionB(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lineTimesRadio.CheckedChanged
        On Error Resume Next
        If _lineTimesRadio.Checked = False Then Exit Sub
        If _chartEnabled = True Then RenderChart()
    End Sub

    Private Sub RedrawChartIfEnabledAndOption(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _autoUpdateLineChartCheck.CheckedChanged
        On Error Resume Next
        If _chartEnabled = True And _autoUpdateLineChartCheck.Checked = True Then RenderChart()
    End Sub

    Private Sub RedrawChartIfEnabled(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _linePointsCheck.CheckedChanged
        On Error Resume Next
        If _chartEnabled = True Then RenderChart()
    End Sub

    ''' <summary>
    ''' Builds a new histogram the size of _lineChartBox from the CPU samples or the group sizes.
    ''' Which source is used depends on _lineOnlinePercentRadio.
    ''' </summary>
    Private Function RenderChart() As Boolean
        On Error Resume Next
        Dim logx As New _
        HistogramChart(_lineChartBox.Width, _lineChartBox.Height)
        ' Marks the chart as drawn so the change handlers redraw from now on.
        _chartEnabled = True
        If _lineOnlinePercentRadio.Checked = True Then
            logx.SetValues(CpuSamples.ToArray)
            logx.SetLabels(GroupKeysB.ToArray)
        Else
            logx.SetValues(GroupSizes.ToArray)
            logx.SetLabels(GroupKeysA.ToArray)
        End If
        logx.SetLeftMargin(40)
        logx.SetRightMargin(20)
        logx.SetTopMargin(45)
        logx.SetBottomMargin(50)
        logx.SetShowPoints(_linePointsCheck.Checked)
        logx.SetTickMarkCount(7)
        logx.SetShowMinorGridLines(False)
        logx.SetValueFont(New Font(StringLookup.GetString2(-118235433), 7, FontStyle.Regular))
        logx.SetDecimalDigits(7)
        logx.SetBandWidth(_chartSpacing)
        If _lineOnlinePercentRadio.Checked = True Then
            logx.SetAxisLabelText(ResourceStrings.Texts(352))
            logx.SetCaption(ResourceStrings.Texts(353))
            logx.SetSubCaption(ResourceStrings.Texts(354))
            logx.SetFirstLegendText(ResourceStrings.Texts(355))
            logx.SetSecondLegendText(ResourceStrings.Texts(356))
        Else
            logx.SetAxisLabelText(ResourceStrings.Texts(357))
            logx.SetCaption(ResourceStrings.Texts(358))
            logx.SetSubCaption(ResourceStrings.Texts(359))
            logx.SetFirstLegendText(ResourceStrings.Texts(360))
            logx.SetSecondLegendText(ResourceStrings.Texts(361))
        End If
        logx.SetTitleFont(New Font(StringLookup.GetString2(-118235433), 10, FontStyle.Bold))
        logx.SetAxisLineWidth(1)
        logx.SetSpaceBeforeAbscissa(3)
        logx.SetDrawingPen(New Pen(Color.Black, 1))
        logx.SetPlottingAreaBrush(Brushes.White)
        logx.SetSpaceAfterOrdinate(3)
        logx.SetSpaceAfterAbscissa(2)
        logx.SetSpaceBeforeOrdinate(2)
        logx.SetMajorGridLinesPen(New Pen(Color.Gray, 1))
        logx.SetLabelFont(New System.Drawing.Font(StringLookup.GetString2(-118235433), 7, System.Drawing.FontStyle.Regular))
        ' The four choice buttons map to the values 1 to 4. If none is checked, _lastValueRadio is
        ' checked so the UI matches the value 4 used.
        If _maxValueRadio.Checked = True Then
            logx.SetBucketMode(1)
        ElseIf _minValueRadio.Checked = True Then
            logx.SetBucketMode(2)
        ElseIf _averageValueRadio.Checked = True Then
            logx.SetBucketMode(3)
        Else
            If _lastValueRadio.Checked = False Then _lastValueRadio.Checked = True
            logx.SetBucketMode(4)
        End If
        logx.SetShowValueAbove(False)
        logx.Draw()
        ' Bucket count and image are read after Draw().
        _bucketCount = logx.GetBucketCount
        _lineChartBox.Image = logx.GetImage
        ' And binds tighter than Or, so this reads as (CPU source and CPU count check) or (group
        ' source and group count check). The buttons are enabled only when the source has more
        ' values than buckets. With 12 values and 10 buckets they are enabled; with 10 and 10 they
        ' are disabled.
        If _lineOnlinePercentRadio.Checked = True And CpuSamples.Count - 1 >= _bucketCount _
            Or _lineOnlinePercentRadio.Checked = False And GroupSizes.Count - 1 >= _bucketCount Then
            If _maxValueRadio.Enabled = False Then _maxValueRadio.Enabled = True
            If _averageValueRadio.Enabled = False Then _averageValueRadio.Enabled = True
            If _minValueRadio.Enabled = False Then _minValueRadio.Enabled = True
            If _lastValueRadio.Enabled = False Then _lastValueRadio.Enabled = True
            Return False
        End If
        If _maxValueRadio.Enabled = True Then _maxValueRadio.Enabled = False
        If _averageValueRadio.Enabled = True Then _averageValueRadio.Enabled = False
        If _minValueRadio.Enabled = True Then _minValueRadio.Enabled = False
        If _lastValueRadio.Enabled = True Then _lastValueRadio.Enabled = False
    End Function

    ''' <summary>
    ''' Stores the scroll value for RenderChart. The render runs even when _chartEnabled is False,
    ''' which then sets it.
    ''' </summary>
    Private Sub OnBandWidthChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _trackBar.Scroll
        On Error Resume Next
        _chartSpacing = _trackBar.Value
        RenderChart()
    End Sub

    ''' <summary>
    ''' Builds four labels: three band labels from the current mode's min and max, plus a fourth
    ''' text. They are passed on only while ResetOnChange is set.
    ''' </summary>
    Private Sub BuildChartLabels()
        On Error Resume Next
        Dim saProps(3) As String
        If _pieOnlinePercentRadio.Checked Then
            saProps(0) = StringLookup.GetString2(-118228585) & CStr(ModeOneMin) & StringLookup.GetString2(-118380129)
            saProps(1) = StringLookup.GetString2(-118228585) & CStr(ModeOneMax) & StringLookup.GetString2(-118380129)
            saProps(2) = StringLookup.GetString2(-118228578) & CStr(ModeOneMax) & StringLookup.GetString2(-118380129)
            saProps(3) = ResourceStrings.Texts(362)
        Else
            saProps(0) = StringLookup.GetString2(-118228585) & CStr(ModeTwoMin) & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363)
            saProps(1) = StringLookup.GetString2(-118228585) & CStr(ModeTwoMax) & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363)
            saProps(2) = StringLookup.GetString2(-118228578) & CStr(ModeTwoMax) & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363)
            saProps(3) = ResourceStrings.Texts(364)
        End If
        If ResetOnChange = True Then PreviewCanvas.SetLegendTexts(saProps)
    End Sub

    ''' <summary>
    ''' Creates a new renderer each call. ResetOnChange is set before the label calls so the mode
    ''' title and band labels are applied.
    ''' </summary>
    Private Function DrawChartCanvas() As Boolean
        On Error Resume Next
        Dim pg As Graphics
        pg = _pieChartBox.CreateGraphics
        PreviewCanvas = New ChartRenderer(_pieChartBox.Width, _pieChartBox.Height)
        ResetOnChange = True
        PreviewCanvas.SetAreaWidth(214)
        PreviewCanvas.SetAreaHeight(174)
        PreviewCanvas.SetRowSpacing(22)
        PreviewCanvas.SetLegendBrush(Brushes.LightCyan)
        PreviewCanvas.SetLegendBox(New Rectangle(234, 66, 100, 135))
        PreviewCanvas.SetLegendLeft(250)
        PreviewCanvas.SetLegendTop(81)
        If _pieOnlinePercentRadio.Checked Then
            If ResetOnChange = True Then PreviewCanvas.SetTitle(ResourceStrings.Texts(320))
        Else
            If _pieTimesRadio.Checked = True Then
                If ResetOnChange = True Then PreviewCanvas.SetTitle(ResourceStrings.Texts(318))
            End If
        End If
        BuildChartLabels()
        ' Percents are computed before they are handed to the renderer.
        ComputeBandPercents()
        PreviewCanvas.SetPercents(_bandPercents)
        PreviewCanvas.SetColours(SharedState2.StatusColors)
        PreviewCanvas.Draw()
        _pieChartBox.Image = PreviewCanvas.GetImage
    End Function

    ''' <summary>
    ''' Only updates in mode two with values; otherwise _bandPercents keeps its earlier values. Each value adds
    ''' 100 / count percent to its band. With 10 values, 3 below ModeTwoMin gives 30.
    ''' </summary>
    Private Sub ComputeBandPercents()
        On Error Resume Next
        If _pieTimesRadio.Checked = False Or _allValues.Count = 0 Then Exit Sub
        Dim tf As Int64
        Dim nt As Int64
        Dim use As Int64
        Dim ip As Int64
        Dim angran As Double
        Dim ion As Double
        angran = 100 / _allValues.Count
        For Each ion In _allValues
            ' Negative values are tested first, so they are counted apart and not in the low band.
            If ion < 0 Then
                use += 1
            ElseIf ion < ModeTwoMin Then
                nt += 1
            ElseIf ion < ModeTwoMax Then
                tf += 1
            Else
                ip += 1
            End If
        Next
        ' Index order is below Min, Min to Max, Max and above, then negative; the four shares sum
        ' to 100.
        _bandPercents(0) = nt * angran
        _bandPercents(1) = tf * angran
        _bandPercents(2) = ip * angran
        _bandPercents(3) = use * angran
    End Sub

    Private Sub SelectAllFirstBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _orangeLimitBox.Enter
        On Error Resume Next
        ' Selects all text only if nothing is selected yet, so a partial selection the user made
        ' is kept.
        If _orangeLimitBox.SelectedText = String.Empty And _orangeLimitBox.Text <> String.Empty Then
            _orangeLimitBox.SelectionStart = 0
            _orangeLimitBox.SelectionLength = _orangeLimitBox.TextLength
        End If
    End Sub

    Private Sub SelectAllSecondBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _redLimitBox.Enter
        On Error Resume Next
        If _redLimitBox.SelectedText = String.Empty And _redLimitBox.Text <> String.Empty Then
            _redLimitBox.SelectionStart = 0
            _redLimitBox.SelectionLength = _redLimitBox.TextLength
        End If
    End Sub

    Private Sub RestrictTextBoxKey(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _orangeLimitBox.KeyDown
        On Error Resume Next
        If _pieOnlinePercentRadio.Checked Then
            ' The lower bound box is capped at one below the current max so it stays under the
            ' upper bound.
            KeyInputFilter.FilterKeyPress(_orangeLimitBox, e, _orangeLimitBox.MaxLength, ModeOneMax - 1)
        ElseIf _pieTimesRadio.Checked Then
            KeyInputFilter.FilterKeyPress(_orangeLimitBox, e, _orangeLimitBox.MaxLength, ModeTwoMax - 1)
        End If
    End Sub

    Private Sub RestrictSecondTextBoxKey(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _redLimitBox.KeyDown
        On Error Resume Next
        If _pieOnlinePercentRadio.Checked Then
            ' Upper bound box: up to 3 digits and 100 in mode one, up to 4 digits and 9999 in mode
            ' two.
            KeyInputFilter.FilterKeyPress(_redLimitBox, e, 3, 100)
        ElseIf _pieTimesRadio.Checked Then
            KeyInputFilter.FilterKeyPress(_redLimitBox, e, 4, 9999)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the lower bound at least 1 and below the upper bound. An empty box gets the current
    ''' mode's min back.
    ''' </summary>
    Private Sub StepLowerBound(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _orangeLimitBox.Leave
        On Error Resume Next
        If _orangeLimitBox.Text = String.Empty Then
            If _pieOnlinePercentRadio.Checked Then
                _orangeLimitBox.Text = ModeOneMin.ToString
            ElseIf _pieTimesRadio.Checked Then
                _orangeLimitBox.Text = ModeTwoMin.ToString
            End If
        Else
            If _pieOnlinePercentRadio.Checked Then
                If IntegerParser.ParseInteger(_orangeLimitBox.Text) < 1 Then
                    _orangeLimitBox.Text = StringLookup.GetString2(-118234807)
                End If
                If IntegerParser.ParseInteger(_orangeLimitBox.Text) >= IntegerParser.ParseInteger(_redLimitBox.Text) Then
                    ' Lower is moved to upper - 1, so upper 40 with lower 45 gives 39. If upper is
                    ' below 2 there is no room, so both boxes are reset.
                    If IntegerParser.ParseInteger(_redLimitBox.Text) >= 2 Then
                        _orangeLimitBox.Text = (IntegerParser.ParseInteger(_redLimitBox.Text) - 1).ToString
                    Else
                        _orangeLimitBox.Text = StringLookup.GetString2(-118234807)
                        _redLimitBox.Text = StringLookup.GetString2(-118258813)
                    End If
                End If
            ElseIf _pieTimesRadio.Checked Then
                If IntegerParser.ParseInteger(_orangeLimitBox.Text) < 1 Then
                    _orangeLimitBox.Text = StringLookup.GetString2(-118234807)
                End If
                If IntegerParser.ParseInteger(_orangeLimitBox.Text) >= IntegerParser.ParseInteger(_redLimitBox.Text) Then
                    If IntegerParser.ParseInteger(_redLimitBox.Text) >= 2 Then
                        _orangeLimitBox.Text = (IntegerParser.ParseInteger(_redLimitBox.Text) - 1).ToString
                    Else
                        _orangeLimitBox.Text = StringLookup.GetString2(-118234807)
                        _redLimitBox.Text = StringLookup.GetString2(-118258813)
                    End If
                End If
            End If
        End If
        ' Percentages are recomputed only when _autoUpdatePieChartCheck is checked.
        If _autoUpdatePieChartCheck.Checked = True Then RecalculatePercentages()
    End Sub

    ''' <summary>
    ''' Keeps the upper bound at least 1 and above the lower bound. An empty box gets the current
    ''' mode's max back.
    ''' </summary>
    Private Sub StepUpperBound(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _redLimitBox.Leave
        On Error Resume Next
        If _redLimitBox.Text = String.Empty Then
            If _pieOnlinePercentRadio.Checked Then
                _redLimitBox.Text = ModeOneMax.ToString
            ElseIf _pieTimesRadio.Checked Then
                _redLimitBox.Text = ModeTwoMax.ToString
            End If
        Else
            If _pieOnlinePercentRadio.Checked Then
                If IntegerParser.ParseInteger(_redLimitBox.Text) < 1 Then
                    _redLimitBox.Text = StringLookup.GetString2(-118234807)
                End If

                If IntegerParser.ParseInteger(_orangeLimitBox.Text) >= IntegerParser.ParseInteger(_redLimitBox.Text) Then
                    ' The limit of 99 keeps lower + 1 within the mode one cap of 100; lower 99
                    ' gives upper 100. Above it, both boxes are reset.
                    If IntegerParser.ParseInteger(_orangeLimitBox.Text) <= 99 Then
                        _redLimitBox.Text = (IntegerParser.ParseInteger(_orangeLimitBox.Text) + 1).ToString
                    Else
                        _orangeLimitBox.Text = StringLookup.GetString2(-118255768)
                        _redLimitBox.Text = StringLookup.GetString2(-118228923)
                    End If
                End If
            ElseIf _pieTimesRadio.Checked Then
                If IntegerParser.ParseInteger(_redLimitBox.Text) < 1 Then
                    _redLimitBox.Text = StringLookup.GetString2(-118234807)
                End If

                If IntegerParser.ParseInteger(_orangeLimitBox.Text) >= IntegerParser.ParseInteger(_redLimitBox.Text) Then
                    ' The limit of 9998 keeps lower + 1 within the mode two cap of 9999.
                    If IntegerParser.ParseInteger(_orangeLimitBox.Text) <= 9998 Then
                        _redLimitBox.Text = (IntegerParser.ParseInteger(_orangeLimitBox.Text) + 1).ToString
                    Else
                        _orangeLimitBox.Text = StringLookup.GetString2(-118380423)
                        _redLimitBox.Text = StringLookup.GetString2(-118278594)
                    End If
                End If
            End If
        End If
        If _autoUpdatePieChartCheck.Checked = True Then RecalculatePercentages()
    End Sub

    ''' <summary>
    ''' Band of a table row, the index into SharedState2.StatusColors: 3 while the host's last echo
    ''' got no reply; otherwise, by the pie mode, its lost percent (column 7) against ModeOneMin and
    ''' ModeOneMax or its reply time (column 3) against ModeTwoMin and ModeTwoMax: 0 below the
    ''' lower limit, 1 from the lower limit up to the upper one, 2 from the upper limit on.
    ''' </summary>
    Private Function BandOf(ByVal row As ListViewItem) As Integer
        If row.SubItems(3).Text = String.Empty Then Return 3
        Dim value As Double
        If _pieOnlinePercentRadio.Checked Then
            value = Val(row.SubItems(7).Text)
            If value < ModeOneMin Then Return 0
            If value < ModeOneMax Then Return 1
        Else
            value = Val(row.SubItems(3).Text)
            If value < ModeTwoMin Then Return 0
            If value < ModeTwoMax Then Return 1
        End If
        Return 2
    End Function

    ''' <summary>
    ''' Paints each row that has been pinged in its band's colour; black rows get white text.
    ''' </summary>
    Private Sub ColorAllRows(ByVal table As ListView)
        On Error Resume Next
        For Each row As ListViewItem In table.Items
            If row.SubItems(13).Text <> String.Empty Then
                Dim band As Integer = BandOf(row)
                row.BackColor = SharedState2.StatusColors(band)
                row.ForeColor = If(band = 3, Color.White, Color.Black)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes the limit boxes into the current pie mode's limits, recolours the tables and redraws
    ''' the pie. In percent mode the pie shares are the hosts per band; in time mode
    ''' ComputeBandPercents shares out every echo.
    ''' </summary>
    Private Sub RecalculatePercentages()
        On Error Resume Next
        If _pieOnlinePercentRadio.Checked Then
            ModeOneMin = IntegerParser.ParseInteger(_orangeLimitBox.Text)
            ModeOneMax = IntegerParser.ParseInteger(_redLimitBox.Text)
            Dim counts(3) As Integer
            Dim pinged As Integer
            For Each row As ListViewItem In _mainTable.Items
                If row.SubItems(13).Text <> String.Empty Then
                    counts(BandOf(row)) += 1
                    pinged += 1
                End If
            Next
            If pinged > 0 Then
                For band As Integer = 0 To 3
                    _bandPercents(band) = counts(band) * 100 / pinged
                Next
            End If
        Else
            ModeTwoMin = IntegerParser.ParseInteger(_orangeLimitBox.Text)
            ModeTwoMax = IntegerParser.ParseInteger(_redLimitBox.Text)
        End If
        ColorAllRows(_mainTable)
        ColorAllRows(_offlineTable)
        RebuildFilteredItems()
        DrawChartCanvas()
    End Sub

    ''' <summary>
    ''' A pie mode switch puts that mode's limits in the boxes, with the lengths InitializeLayout
    ''' gives them (2 and 3 digits) in percent mode and 4 digits in time mode.
    ''' </summary>
    Private Sub OnPieModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _pieOnlinePercentRadio.CheckedChanged
        On Error Resume Next
        If _pieOnlinePercentRadio.Checked Then
            _orangeLimitBox.MaxLength = 2
            _redLimitBox.MaxLength = 3
            _orangeLimitBox.Text = ModeOneMin.ToString
            _redLimitBox.Text = ModeOneMax.ToString
        Else
            _orangeLimitBox.MaxLength = 4
            _redLimitBox.MaxLength = 4
            _orangeLimitBox.Text = ModeTwoMin.ToString
            _redLimitBox.Text = ModeTwoMax.ToString
        End If
        RecalculatePercentages()
    End Sub

#End Region

#Region " UI Window Variables "

#End Region

End Class
