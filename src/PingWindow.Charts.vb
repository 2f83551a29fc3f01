Partial Friend NotInheritable Class PingWindow
    Inherits System.Windows.Forms.Form

    Friend Sub SetTitle(ByVal value As String)
        _targetHost = value
    End Sub

    Friend Sub SetGridSpacing(ByVal value As Integer)
        _gridSpacing = value
    End Sub

    Friend Sub SetTimestamp(ByVal value As Long)
        _elapsedTicks = value
    End Sub

    Private Sub LayoutControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' execute these functions when the window is resized
        On Error Resume Next

        ' make sure no resize repaint takes place before the entire form is resized
        Me.SuspendLayout()

        MainToolStrip.Width = Me.Width

        Dim splitLoc As Integer

        With SidePanel
            .SuspendLayout()
            ' The side panel takes the window width minus 402 pixels for the right-hand column and
            ' both resize borders.
            .Width = Me.Width - (402 + SystemInformation.HorizontalResizeBorderThickness * 2)

            ' Four equal buttons share the panel width less 50 pixels. At a width of 450 each
            ' button is 100 wide.
            splitLoc = (.Width - 50) * 0.25
            CloseButton.Width = splitLoc
            OpenButton.Width = splitLoc
            SaveButton.Width = splitLoc
            RefreshButton.Width = splitLoc
            ' The leftover width is split into five gaps, one before each button and one after the
            ' last. At a width of 450 with 100-wide buttons each gap is 10.
            splitLoc = (.Width - CloseButton.Width * 4) * 0.2
            CloseButton.Left = splitLoc
            OpenButton.Left = CloseButton.Right + splitLoc
            SaveButton.Left = OpenButton.Right + splitLoc
            RefreshButton.Left = SaveButton.Right + splitLoc

            .ResumeLayout()
        End With

        With ContentPanel
            .SuspendLayout()
            .Top = SidePanel.Bottom + 10
            .Width = SidePanel.Width

            ' Labels and text boxes are centred vertically on their own heights, with 22 used as
            ' the text box height.
            splitLoc = (.Height - UnitLabel.Height) * 0.5
            UnitLabel.Top = splitLoc
            CaptionLabel.Top = splitLoc
            InfoLabel.Top = splitLoc
            DetailLabel.Top = splitLoc
            NoteLabel.Top = splitLoc

            splitLoc = (.Height - 22) * 0.5
            CommentTextBox.Top = splitLoc
            FilterTextBox.Top = splitLoc
            SearchTextBox.Top = splitLoc
            NameTextBox.Top = splitLoc
            PathTextBox.Top = splitLoc
            ' Each label sits 10 pixels before its box, which accounts for the 50 reserved for
            ' five pairs. The rest is divided by 6 into the gaps between pairs.
            splitLoc = (.Width - (UnitLabel.Width + CaptionLabel.Width + InfoLabel.Width + DetailLabel.Width + NoteLabel.Width + (CommentTextBox.Width + FilterTextBox.Width + SearchTextBox.Width + NameTextBox.Width + PathTextBox.Width)) - 50) / 6
            ' On a narrow window the gaps drop to zero and the pairs are packed together instead
            ' of overlapping backwards.
            If splitLoc < 0 Then splitLoc = 0
            InfoLabel.Left = splitLoc
            SearchTextBox.Left = InfoLabel.Right + 10
            UnitLabel.Left = SearchTextBox.Right + splitLoc
            CommentTextBox.Left = UnitLabel.Right + 10
            CaptionLabel.Left = CommentTextBox.Right + splitLoc
            FilterTextBox.Left = CaptionLabel.Right + 10
            NoteLabel.Left = FilterTextBox.Right + splitLoc
            PathTextBox.Left = NoteLabel.Right + 10
            DetailLabel.Left = PathTextBox.Right + splitLoc
            NameTextBox.Left = DetailLabel.Right + 10

            .ResumeLayout()
        End With

        With ContentRichTextBox
            .SuspendLayout()
            .Left = 10
            .Top = ContentPanel.Bottom + 10
            ' The text box fills whatever height remains after every stacked control, the caption,
            ' and the frame and resize borders.
            .Height = Me.Height - (30 + SystemInformation.FrameBorderSize.Height + SidePanel.Height + ContentPanel.Height + MainToolStrip.Height + TopMenuStrip.Height + SystemInformation.CaptionHeight + SystemInformation.VerticalResizeBorderThickness * 2)
            .Width = SidePanel.Width + 1
            ' Both labels are right-aligned against the wider of the two, clear of the vertical
            ' scroll bar, so they share one left edge.
            If AutoLogCheckBox.Width >= SaveLogsCheckBox.Width Then
                AutoLogCheckBox.Left = (ContentRichTextBox.Right - 5) - AutoLogCheckBox.Width - (SystemInformation.VerticalScrollBarWidth)
            Else
                AutoLogCheckBox.Left = (ContentRichTextBox.Right - 5) - SaveLogsCheckBox.Width - (SystemInformation.VerticalScrollBarWidth)
            End If
            SaveLogsCheckBox.Left = AutoLogCheckBox.Left
            .ResumeLayout()
        End With

        With HeaderPanel
            .SuspendLayout()
            .Top = SidePanel.Top
            .Left = SidePanel.Right + 10
            ' The header panel ends level with the bottom of the rich text box.
            .Height = ContentRichTextBox.Bottom - SidePanel.Top - 1
            .ResumeLayout()
        End With

        ' set picture box that contains the graph
        With LogoPictureBox
            .SuspendLayout()
            ' The graph box has a fixed size, and RenderChart builds its histogram at exactly this
            ' size.
            .Width = 350
            .Height = 230
            .ResumeLayout()
        End With

        LevelLabel.Left = NotesTextBox.Left - LevelLabel.Width
        ModeLabel.Left = DetailsTextBox.Left - ModeLabel.Width
        ' Each caption label sits just left of its box and is centred on the box's height.
        LevelLabel.Top = NotesTextBox.Top + CInt((NotesTextBox.Height - LevelLabel.Height) / 2)
        ModeLabel.Top = DetailsTextBox.Top + CInt((DetailsTextBox.Height - ModeLabel.Height) / 2)

        ' continue form painting
        Me.ResumeLayout()
    End Sub

    Private Sub OnRefreshRequested(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstRadioButton.CheckedChanged
        On Error Resume Next
        If _autoRefresh Then
            ' automatically update the graph
            RenderChart()
        End If
    End Sub

    Private Sub OnRangeChangedRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondRadioButton.CheckedChanged
        On Error Resume Next
        If _autoRefresh Then
            ' automatically update the graph
            RenderChart()
        End If
    End Sub

    Private Sub OnSizeChangedRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThirdRadioButton.CheckedChanged
        On Error Resume Next
        If _autoRefresh Then
            ' automatically update the graph
            RenderChart()
        End If
    End Sub

    Private Sub OnStyleChangedRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FourthRadioButton.CheckedChanged
        On Error Resume Next
        If _autoRefresh Then
            ' automatically update the graph
            RenderChart()
        End If
    End Sub

    Private Function RenderChart() As Boolean
        On Error Resume Next

        ' create graph of the data
        Dim objGraph As HistogramChart = New HistogramChart(LogoPictureBox.Width, LogoPictureBox.Height)
        objGraph.SetValues(Scores.ToArray)
        objGraph.SetLabels(Timestamps.ToArray)
        objGraph.SetLeftMargin(40)
        objGraph.SetRightMargin(20)
        objGraph.SetTopMargin(45)
        objGraph.SetBottomMargin(50)
        objGraph.SetShowPoints(AllCheckBox.Checked)
        objGraph.SetTickMarkCount(7)
        objGraph.SetShowMinorGridLines(False)
        objGraph.SetValueFont(New Font(StringLookup.GetString2(-118235433), 7, FontStyle.Regular))
        objGraph.SetDecimalDigits(7)
        objGraph.SetBandWidth(_bandWidth)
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

        ' When no mode button is checked, FirstRadioButton is checked and mode 4 is used, so the
        ' buttons always match the drawn mode.
        If FourthRadioButton.Checked Then
            objGraph.SetBucketMode(1)
        ElseIf ThirdRadioButton.Checked Then
            objGraph.SetBucketMode(2)
        ElseIf SecondRadioButton.Checked Then
            objGraph.SetBucketMode(3)
        Else
            If Not FirstRadioButton.Checked Then
                FirstRadioButton.Checked = True
            End If
            objGraph.SetBucketMode(4)
        End If

        objGraph.SetShowValueAbove(False)
        objGraph.Draw()

        ' get values of the sorted list
        _selectedSlice = objGraph.GetBucketCount()

        ' set image
        LogoPictureBox.Image = objGraph.GetImage()

        ' The mode buttons are enabled only when Scores holds an entry at index _selectedSlice.
        ' Each button is written only when its state actually differs.
        If Scores.Count - 1 >= _selectedSlice Then
            ' enable buttons if possible
            If FourthRadioButton.Enabled = False Then
                FourthRadioButton.Enabled = True
            End If
            If SecondRadioButton.Enabled = False Then
                SecondRadioButton.Enabled = True
            End If
            If ThirdRadioButton.Enabled = False Then
                ThirdRadioButton.Enabled = True
            End If
            If FirstRadioButton.Enabled = False Then
                FirstRadioButton.Enabled = True
            End If

        Else
            ' no values to sort, disable the buttons
            If Not FourthRadioButton.Enabled = False Then
                FourthRadioButton.Enabled = False
            End If
            If Not SecondRadioButton.Enabled = False Then
                SecondRadioButton.Enabled = False
            End If
            If Not ThirdRadioButton.Enabled = False Then
                ThirdRadioButton.Enabled = False
            End If
            If Not FirstRadioButton.Enabled = False Then
                FirstRadioButton.Enabled = False
            End If
        End If
    End Function

    Private Function RenderSummaryImage() As Boolean
        On Error Resume Next

        Dim g As Graphics = PreviewPictureBox.CreateGraphics
        _canvas = New ChartRenderer(PreviewPictureBox.Width, PreviewPictureBox.Height)
        _canvas.SetAreaWidth(214)
        _canvas.SetAreaHeight(174)
        _canvas.SetRowSpacing(11 * 2)
        _canvas.SetLegendBrush(Brushes.LightCyan)

        _canvas.SetLegendBox(New Rectangle(234, 66, 100, 135))

        _canvas.SetLegendLeft(250)
        _canvas.SetLegendTop(81)
        _canvas.SetTitle(ResourceStrings.Texts(318))
        ' Four legend texts. The first three are built from the thresholds in the same lower, mid,
        ' upper order as PercentBuckets.
        Dim data1(3) As String
        data1(0) = StringLookup.GetString2(-118228585) & LowerBound & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363)
        data1(1) = StringLookup.GetString2(-118228585) & UpperBound & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363)
        data1(2) = StringLookup.GetString2(-118228578) & UpperBound & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363)
        data1(3) = ResourceStrings.Texts(364)

        _canvas.SetLegendTexts(data1)
        _canvas.SetPercents(PercentBuckets)
        _canvas.SetColours(SharedState2.StatusColors)
        _canvas.Draw()
        PreviewPictureBox.Image = _canvas.GetImage()
    End Function

    Private Function RedrawCanvas() As Boolean
        On Error Resume Next
        ' This reuses the canvas from the last RenderSummaryImage call, so the layout set there
        ' stays and only the shares change.
        _canvas.SetPercents(PercentBuckets)
        _canvas.Draw()
        PreviewPictureBox.Image = _canvas.GetImage()
    End Function

    Private Sub FilterKeysForLowerBound(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NotesTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        ' Any key outside the range between the two bounds is dropped by replacing it with
        ' character zero. One further character is also let through.
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub FilterKeysForUpperBound(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DetailsTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub FilterKeysForStartValue(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SearchTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub FilterKeysForEndValue(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CommentTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub FilterKeysForPortNumber(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FilterTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub ValidateStartValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox.Leave
        ' remove decident characters and assume standard sane values
        On Error Resume Next
        If SearchTextBox.Text = String.Empty Then
            SearchTextBox.Text = StringLookup.GetString2(-118228872)
        Else
            ' Negative values are replaced, and an empty field gets a default.
            If CInt(SearchTextBox.Text) < 0 Then
                SearchTextBox.Text = StringLookup.GetString2(-118234831)
            End If
        End If
    End Sub

    Private Sub ValidateEndValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommentTextBox.Leave
        ' remove decident characters and assume standard sane values
        On Error Resume Next
        If CommentTextBox.Text = String.Empty Then
            CommentTextBox.Text = StringLookup.GetString2(-118234831)
        Else
            If CInt(CommentTextBox.Text) < 0 Then
                CommentTextBox.Text = StringLookup.GetString2(-118234831)
            End If
        End If
    End Sub

    Private Sub ValidatePortNumber(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterTextBox.Leave
        ' remove decident characters and assume standard sane values
        On Error Resume Next
        If FilterTextBox.Text = String.Empty Then
            FilterTextBox.Text = StringLookup.GetString2(-118234807)
        Else
            ' The upper limit is applied first, and the lower check then reads the possibly
            ' corrected text. Valid values are 1 to 65535.
            If CInt(FilterTextBox.Text) > 65535 Then
                FilterTextBox.Text = StringLookup.GetString2(-118228891)
            End If
            If CInt(FilterTextBox.Text) < 1 Then
                FilterTextBox.Text = StringLookup.GetString2(-118234807)
            End If
        End If
    End Sub

    Private Sub ValidateColorDepth(ByVal sender As Object, ByVal e As System.EventArgs) Handles PathTextBox.Leave
        ' remove decident characters and assume standard sane values
        On Error Resume Next
        If PathTextBox.Text = String.Empty Then
            PathTextBox.Text = StringLookup.GetString2(-118228911)
        Else
            ' Valid values are 1 to 255. Anything outside is replaced, and an empty field gets a
            ' default.
            If CInt(PathTextBox.Text) < 1 Then
                PathTextBox.Text = StringLookup.GetString2(-118234807)
            End If
            If CInt(PathTextBox.Text) > 255 Then
                PathTextBox.Text = StringLookup.GetString2(-118228901)
            End If
        End If
    End Sub

    Private Sub ValidateSampleSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameTextBox.Leave
        ' remove decident characters and assume standard sane values
        On Error Resume Next
        If NameTextBox.Text = String.Empty Then
            NameTextBox.Text = StringLookup.GetString2(-118228872)
        Else
            ' Valid values are 100 to 10000. Anything outside is replaced, and an empty field gets
            ' a default.
            If CInt(NameTextBox.Text) < 100 Then
                NameTextBox.Text = StringLookup.GetString2(-118228923)
            End If
            If CInt(NameTextBox.Text) > 10000 Then
                NameTextBox.Text = StringLookup.GetString2(-118228913)
            End If
        End If
    End Sub

    Private Sub ReadStartValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If SearchTextBox.Text <> String.Empty Then
            If CInt(SearchTextBox.Text) >= 0 Then
                ' CInt limits the delay to the Int32 range even though DelayMs is a Long.
                DelayMs = CInt(SearchTextBox.Text)
            End If
        End If
    End Sub

    Private Sub ReadEndValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommentTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If CommentTextBox.Text <> String.Empty Then
            If CInt(CommentTextBox.Text) >= 0 Then
                MaxIterations = CInt(CommentTextBox.Text)
            End If
        End If
    End Sub

    Private Sub ReadPortNumber(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If FilterTextBox.Text <> String.Empty Then
            ' Out-of-range text leaves Rounds at its previous value instead of clamping it.
            If CInt(FilterTextBox.Text) >= 1 And CInt(FilterTextBox.Text) <= 65535 Then
                Rounds = CInt(FilterTextBox.Text)
            End If
            If Rounds > 65535 Then
                Rounds = 65535
            End If
        End If
    End Sub

    Private Sub ReadColorDepth(ByVal sender As Object, ByVal e As System.EventArgs) Handles PathTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If PathTextBox.Text <> String.Empty Then
            ' Values below 1 keep the previous Offset, while values above 255 are stored as 255.
            If CInt(PathTextBox.Text) >= 1 Then
                Offset = CInt(PathTextBox.Text)
            End If
            If CInt(PathTextBox.Text) > 255 Then
                Offset = 255
            End If
        End If
    End Sub

    Private Sub ReadSampleSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If NameTextBox.Text <> String.Empty Then
            ' Out-of-range text leaves Seed at its previous value.
            If CInt(NameTextBox.Text) >= 100 And CInt(NameTextBox.Text) <= 10000 Then
                Seed = CInt(NameTextBox.Text)
            End If
        End If
    End Sub

    Private Sub OnRenderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllCheckBox.Click
        ' update graph after checking setting
        On Error Resume Next
        RenderChart()
    End Sub

    Private Sub OnFlushClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadOnlyCheckBox.Click
        On Error Resume Next
        ' Pending threshold changes are first run through the lower-bound check, which may
        ' recalculate the segments before the canvas is redrawn.
        If _chartsEnabled Then
            OnLowerBoundLeave(sender, e)
        End If
        RedrawCanvas()
    End Sub

    Private Sub OnDeferredRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowHiddenCheckBox.CheckedChanged
        On Error Resume Next
        ' The chart is redrawn only when no run is in progress or the run is paused.
        If Not IsRunning Or IsPaused Then
            RenderChart()
        End If
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click, HelpToolButton.Click, Menu1Item9.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub OnSelectAllLowerEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesTextBox.Enter
        ' select the whole text when the field is entered
        On Error Resume Next
        With NotesTextBox
            ' Text is selected only when nothing is already selected and the field is not empty,
            ' so a selection the user made on entry is kept.
            If .SelectedText = String.Empty And Not (.Text = String.Empty) Then
                .SelectionStart = 0
                .SelectionLength = .TextLength
            End If
        End With
    End Sub

    Private Sub OnSelectAllUpperEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsTextBox.Enter
        ' select the whole text when the field is entered
        On Error Resume Next
        With DetailsTextBox
            If .SelectedText = String.Empty And Not (.Text = String.Empty) Then
                .SelectionStart = 0
                .SelectionLength = .TextLength
            End If
        End With
    End Sub

    Private Sub FilterKeysForColorDepth(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PathTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub FilterKeysForSampleSize(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NameTextBox.KeyPress
        ' only allow digits in the input field
        On Error Resume Next
        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub OnLowerBoundLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesTextBox.Leave
        ' remove decimal characters and assume standard values
        On Error Resume Next
        If NotesTextBox.Text = String.Empty Then
            NotesTextBox.Text = Preferences.LowThreshold.ToString
        Else
            ' remove decimal characters and assume standard sane values
            If CInt(NotesTextBox.Text) < 1 Then
                NotesTextBox.Text = StringLookup.GetString2(-118234807)
            End If

            ' starting value can not be higher than last value
            If CInt(NotesTextBox.Text) >= CInt(DetailsTextBox.Text) Then
                NotesTextBox.Text = (CInt(DetailsTextBox.Text) - 1).ToString
            End If
        End If

        ' update the chart if box is checked
        If ReadOnlyCheckBox.Checked Then
            RefreshIfDirty()
        End If
    End Sub

    Private Sub OnUpperBoundLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailsTextBox.Leave
        ' remove decimal characters and assume standard values
        On Error Resume Next
        If DetailsTextBox.Text = String.Empty Then
            DetailsTextBox.Text = Preferences.HighThreshold.ToString
        Else
            ' remove decimal characters and assume standard sane values
            If CInt(DetailsTextBox.Text) < 1 Then
                DetailsTextBox.Text = StringLookup.GetString2(-118234807)
            End If

            ' end value can not be lower than the start value
            If CInt(DetailsTextBox.Text) <= CInt(NotesTextBox.Text) Then
                DetailsTextBox.Text = (CInt(NotesTextBox.Text) + 1).ToString
            End If
        End If

        ' update the chart if box is checked
        If ReadOnlyCheckBox.Checked Then
            RefreshIfDirty()
        End If
    End Sub

    Private Sub OnUpperBoundTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailsTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If DetailsTextBox.Text <> String.Empty Then
            ' The flag is raised only when the parsed value differs from the stored bound and is
            ' not negative. Re-entering the same number does not force a recalculation.
            If CInt(DetailsTextBox.Text) <> UpperBound Then
                If CInt(DetailsTextBox.Text) >= 0 Then
                    UpperBound = CInt(DetailsTextBox.Text)
                    _chartsEnabled = True
                End If
            End If
        End If
    End Sub

    Private Sub OnLowerBoundTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesTextBox.TextChanged
        ' convert input into valid data for the application
        On Error Resume Next
        If NotesTextBox.Text <> String.Empty Then
            If CInt(NotesTextBox.Text) <> LowerBound Then
                If CInt(NotesTextBox.Text) >= 0 Then
                    LowerBound = CInt(NotesTextBox.Text)
                    _chartsEnabled = True
                End If
            End If
        End If
    End Sub

    Private Function RefreshIfDirty() As Boolean
        On Error Resume Next
        If _chartsEnabled Then
            ' The flag is cleared before recalculating, so further leave events do nothing until a
            ' threshold's text changes again.
            _chartsEnabled = False
            RecalculateSegments()
        End If
    End Function

    Private Function RecalculateSegments() As Boolean
        On Error Resume Next
        ' Each score is worth an equal share of 100 percent, for example 40 scores give 2.5 each,
        ' so 10 lower scores make 25. With an empty list the share is infinity and every zero
        ' count turns into NaN.
        Dim share As Double = 100 / Scores.Count
        LowerPercent = 0
        MidPercent = 0
        UpperPercent = 0
        LowerCount = 0
        MidCount = 0
        UpperCount = 0

        ' The branches are tested in order, so a score equal to LowerBound lands in mid and one
        ' equal to UpperBound lands in upper. This relies on LowerBound staying below UpperBound.
        For i As Integer = 0 To Scores.Count - 1
            If Scores(i) < LowerBound Then
                LowerCount += 1
            ElseIf Scores(i) < UpperBound Then
                MidCount += 1
            Else
                UpperCount += 1
            End If
        Next

        ' Lost probes stand in Scores with a time of 0, below any lower bound, so they are taken
        ' back out of the lower count.
        LowerPercent = (LowerCount - FailedCount) * share
        MidPercent = MidCount * share
        UpperPercent = UpperCount * share
        ' FailedCount is not reset or counted here and keeps whatever value it was given
        ' elsewhere.
        FailedPercent = FailedCount * share
        PercentBuckets(0) = LowerPercent
        PercentBuckets(1) = MidPercent
        PercentBuckets(2) = UpperPercent
        PercentBuckets(3) = FailedPercent
        ' RenderSummaryImage must run first because it creates the _canvas that RedrawCanvas draws
        ' on.
        RenderSummaryImage()
        RedrawCanvas()
    End Function

    Private Sub OnRichTextMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContentRichTextBox.MouseUp
        ' obtain needed values
        On Error Resume Next
        Dim cursorPosition As Integer = ContentRichTextBox.SelectionStart
        Dim selTxt As String = ContentRichTextBox.SelectedText
        Dim targetBox As RichTextBox

        ' check for the events issued
        If e.Button = MouseButtons.Left Then

            ' mark text when mouse is clicked
            If Not (selTxt.Contains(StringLookup.GetString2(-118237532)) Or selTxt.Contains(StringLookup.GetString2(-118237532))) Then
                ' highlight the selected area
                targetBox = ContentRichTextBox
                DelimitedRange.SelectEnclosedText(targetBox, StringLookup.GetString2(-118237532), StringLookup.GetString2(-118237532))
            End If
        End If

        With ContentRichTextBox
            ' focus on the selected area
            If .SelectionStart = 0 And cursorPosition <> 0 Then
                If cursorPosition = .TextLength Then
                    .SelectionStart = cursorPosition
                Else
                    .SelectionStart = cursorPosition + 1
                End If
                RichTextHelper.NormalizeSelection(ContentRichTextBox)
            End If
        End With
    End Sub
End Class
