Imports System.Threading

Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form

#Region " -  Declarations  - "

#End Region

#Region " -  Functions  - "

    Private Sub StartTrace(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdButton.Click
        On Error Resume Next

        ' DoEvents in the wait loop below can deliver another start click while a run is in
        ' progress; IsBusy turns that second call away until the run ends.
        If IsBusy Then
            Exit Sub
        End If

        ThirdButton.Enabled = False
        ThirdButton.BackColor = Color.LightGray
        EighthToolStripButton.Enabled = False
        btnPlayStartHideTraceroute.Enabled = False
        btnHideTraceroutePlayStart.Enabled = False
        IsBusy = True
        IsRunning = True
        IsPaused = False

        ' Sorting is switched off so new results appear in arrival order.
        _listSorter.Column = 0
        _listSorter.Order = SortOrder.None

        ' This stops a later save from defaulting to the previous run's file.
        SaveDialog.FileName = String.Empty

        SumFirst = 0
        SumSecond = 0
        SumThird = 0
        SumFourth = 0
        ProcessedCount = 0
        SkippedCount = 0
        RetryCount = 0
        ErrorCount = 0
        _totalCount = 0

        ' Threshold edits made while idle take effect before the new run starts counting.
        ApplyPendingChanges()
        RefreshChartImage()

        Labels.Clear()
        Values.Clear()

        MainRichTextBox.Clear()
        Entries.Clear()

        ResultsView.Items.Clear()

        Me.Focus()

        SecondButton.Text = ResourceStrings.Texts(317)
        SecondButton.Enabled = True
        SecondButton.BackColor = Color.Cyan
        SecondButtonMenuItem.Enabled = True
        SecondButtonToolStripItem.Enabled = True
        SecondButtonToolStripItem.Text = ResourceStrings.Texts(431)
        FirstButton.Enabled = True
        FirstButton.BackColor = Color.OrangeRed
        FirstButtonMenuItem.Enabled = True
        FirstButtonToolStripItem.Enabled = True

        IsPaused = False

        ' Ten empty labels with zero values are drawn once so the histogram shows an empty frame,
        ' then cleared so the new run starts with no data.
        For i = 1 To 10
            Labels.Add(String.Empty)
            Values.Add(0)
        Next
        RenderChart()
        Labels.Clear()
        Values.Clear()

        ' The second chart starts each run with the first entry at 100 and the other three at 0.
        Weights(0) = 100
        Weights(1) = 0
        Weights(2) = 0
        Weights(3) = 0

        RefreshChartImage()

        FourteenthLabel.Text = String.Empty
        TwelfthLabel.Text = String.Empty
        ThirdLabel.Text = String.Empty
        FifthLabel.Text = String.Empty
        FourthLabel.Text = String.Empty
        SixthLabel.Text = String.Empty

        CheckForIllegalCrossThreadCalls = False
        Dim Worker As New System.Threading.Thread(AddressOf StartScan)
        ' StartScan runs on this (the window's) thread: Mono's controls must not be touched from
        ' another thread. It pumps messages itself, so the form keeps repainting and the stop and
        ' pause buttons stay clickable; the never-started Worker leaves the wait below at once.
        StartScan()
        While Worker.IsAlive
            Thread.Sleep(1)
            Application.DoEvents()
        End While

        ' The log is scrolled to its last line once the run ends.
        MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
        MainRichTextBox.ScrollToCaret()
        MainRichTextBox.Focus()

        IsBusy = False

        ThirdButton.Enabled = True
        ThirdButton.BackColor = Color.GreenYellow
        EighthToolStripButton.Enabled = True
        btnPlayStartHideTraceroute.Enabled = True
        btnHideTraceroutePlayStart.Enabled = True
        ThirdButton.Text = ResourceStrings.Texts(453)
        btnPlayStartHideTraceroute.Text = ResourceStrings.Texts(454)
        btnHideTraceroutePlayStart.Text = ResourceStrings.Texts(454)
        EighthToolStripButton.Text = ResourceStrings.Texts(454)
        FirstButton.Enabled = False
        FirstButton.BackColor = Color.LightGray
        SecondButton.Enabled = False
        SecondButton.BackColor = Color.LightGray

        FirstButtonToolStripItem.Enabled = False
        SecondButtonToolStripItem.Enabled = False
        SecondButtonMenuItem.Enabled = False
        FirstButtonMenuItem.Enabled = False

        ' IsRunning is cleared only after the buttons are restored; RenderIfReady relies on this
        ' flag.
        IsRunning = False

        MetodoEstatistica()

    End Sub

    Private Sub ResizeLayout(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        On Error Resume Next

        Me.SuspendLayout()

        MainToolStrip.Width = Me.Width

        Dim _width As Integer
        With ThirdPanel
            .SuspendLayout()
            ' The form keeps 402 pixels plus both resize borders for the right-hand panel, which
            ' sits at ThirdPanel.Right + 10.
            .Width = Me.Width - (402 + SystemInformation.HorizontalResizeBorderThickness * 2)
            ' Each of the four buttons gets a quarter of the width left after 50 pixels. With a
            ' panel width of 800 that is CInt(187.5) = 188 per button.
            _width = CInt((.Width - 50) * 0.25)
            ThirdButton.Width = _width
            FirstButton.Width = _width
            SecondButton.Width = _width
            FourthButton.Width = _width

            ' The leftover width is split into five gaps, four before the buttons and one after.
            ' With 800 - 4 * 188 = 48, each gap is CInt(9.6) = 10.
            _width = CInt((.Width - (ThirdButton.Width * 4)) * 0.2)
            ThirdButton.Left = _width
            FirstButton.Left = ThirdButton.Right + _width
            SecondButton.Left = FirstButton.Right + _width
            FourthButton.Left = SecondButton.Right + _width

            .ResumeLayout()
        End With

        With FifthPanel

            .SuspendLayout()
            .Top = ThirdPanel.Bottom + 10
            .Width = ThirdPanel.Width

            ' The 40 covers the four 10-pixel label-to-box gaps. The rest is split into six parts,
            ' of which five are used as spacing before each label and before OptionsLastControl.
            _width = CInt((.Width - (TenthLabel.Width + NinthLabel.Width + SeventhLabel.Width + EighthLabel.Width + (FourthTextBox.Width + ThirdTextBox.Width + FirstTextBox.Width + SecondTextBox.Width + OptionsLastControl.Width)) - 40) / 6)

            ' A negative gap on a narrow form would stack controls to the left of the panel edge,
            ' so it is floored at 0.
            If _width < 0 Then _width = 0

            EighthLabel.Left = _width
            SecondTextBox.Left = EighthLabel.Right + 10
            TenthLabel.Left = SecondTextBox.Right + _width
            FourthTextBox.Left = TenthLabel.Right + 10
            NinthLabel.Left = FourthTextBox.Right + _width
            ThirdTextBox.Left = NinthLabel.Right + 10
            SeventhLabel.Left = ThirdTextBox.Right + _width
            FirstTextBox.Left = SeventhLabel.Right + 10
            OptionsLastControl.Left = FirstTextBox.Right + _width

            .ResumeLayout()
        End With

        With ResultsView

            .SuspendLayout()
            ' The list view takes half the height left after the fixed panels, toolbar, status
            ' strip, caption and borders, minus 5. The log below is given the same height.
            .Height = CInt((Me.Height - (30 + SystemInformation.FrameBorderSize.Height _
                              + ThirdPanel.Height + FifthPanel.Height + MainToolStrip.Height _
                              + pnlApplicationMenuContainer.Height + SystemInformation.CaptionHeight _
                              + SystemInformation.VerticalResizeBorderThickness * 2)) _
                              * 0.5) - 5
            .Width = ThirdPanel.Width

            If .Columns.Count >= 5 Then
                ' The last column absorbs the remaining width, less 4 pixels and room for the
                ' vertical scroll bar.
                .Columns(5).Width = ResultsView.Width _
                                    - 4 _
                                    - (.Columns(0).Width + .Columns(1).Width + .Columns(2).Width + .Columns(3).Width + .Columns(4).Width) _
                                    - SystemInformation.VerticalScrollBarWidth
            End If

            .ResumeLayout()
        End With

        With MainRichTextBox
            .SuspendLayout()
            .Top = ResultsView.Bottom + 10
            .Height = ResultsView.Height
            .Width = ThirdPanel.Width + 1
            .ResumeLayout()
        End With

        With FirstPanel
            .SuspendLayout()
            .Top = ThirdPanel.Top
            .Left = ThirdPanel.Right + 10
            .Height = MainRichTextBox.Bottom - ThirdPanel.Top - 1
            .ResumeLayout()
        End With

        With FirstPictureBox
            .SuspendLayout()
            .Width = 350
            .Height = 230
            .ResumeLayout()

        End With

        EighteenthLabel.Left = SixthTextBox.Left - EighteenthLabel.Width
        SeventeenthLabel.Left = FifthTextBox.Left - SeventeenthLabel.Width
        ' This centres the label vertically on its text box. With a box 20 high and a label 13
        ' high, the offset is CInt(3.5) = 4.
        EighteenthLabel.Top = SixthTextBox.Top + CInt((SixthTextBox.Height - EighteenthLabel.Height) / 2)
        SeventeenthLabel.Top = FifthTextBox.Top + CInt((FifthTextBox.Height - SeventeenthLabel.Height) / 2)

        Me.ResumeLayout()

    End Sub

    Private Sub OnWeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthRadioButton.CheckedChanged

        On Error Resume Next

        ' Change events raised before the chart is set up must not render. The three handlers
        ' below are guarded the same way.
        If Not IsChartReady Then Exit Sub

        RenderChart()

    End Sub

    Private Sub OnCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdRadioButton.CheckedChanged

        On Error Resume Next

        If Not IsChartReady Then Exit Sub

        RenderChart()

    End Sub

    Private Sub OnRangeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondRadioButton.CheckedChanged

        On Error Resume Next

        If Not IsChartReady Then Exit Sub

        RenderChart()

    End Sub

    Private Sub OnStepChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstRadioButton.CheckedChanged

        On Error Resume Next

        If Not IsChartReady Then Exit Sub

        RenderChart()

    End Sub

    Private Function RenderChart() As Boolean

        On Error Resume Next

        With New HistogramChart(FirstPictureBox.Width, FirstPictureBox.Height)

            .SetValues(Values.ToArray)
            .SetLabels(Labels.ToArray)
            .SetLeftMargin(40)
            .SetRightMargin(20)
            .SetTopMargin(45)
            .SetBottomMargin(50)
            .SetShowPoints(FourthCheckBox.Checked)
            .SetTickMarkCount(7)
            .SetShowMinorGridLines(False)
            .SetValueFont(New Font(StringLookup.GetString2(-118235433), 7, FontStyle.Regular))
            .SetDecimalDigits(7)
            .SetBandWidth(BandWidth)
            .SetAxisLabelText(ResourceStrings.Texts(357))
            .SetTitleFont(New Font(StringLookup.GetString2(-118235433), 10, FontStyle.Bold))
            .SetAxisLineWidth(1)
            .SetSpaceBeforeAbscissa(3)
            .SetDrawingPen(New Pen(Color.Black, 1))
            .SetPlottingAreaBrush(Brushes.White)
            .SetSpaceAfterOrdinate(3)
            .SetSpaceAfterAbscissa(2)
            .SetSpaceBeforeOrdinate(2)
            .SetMajorGridLinesPen(New Pen(Color.Gray, 1))
            .SetCaption(ResourceStrings.Texts(358))
            .SetSubCaption(ResourceStrings.Texts(359))
            .SetFirstLegendText(ResourceStrings.Texts(360))
            .SetSecondLegendText(ResourceStrings.Texts(361))
            .SetLabelFont(New Font(StringLookup.GetString2(-118235433), 7, FontStyle.Regular))
            ' Exactly one line count is always chosen. If none of the other three buttons is
            ' checked, FirstRadioButton is forced on and 4 lines are drawn.
            If FourthRadioButton.Checked Then
                .SetBucketMode(1)
            ElseIf ThirdRadioButton.Checked Then
                .SetBucketMode(2)
            ElseIf SecondRadioButton.Checked Then
                .SetBucketMode(3)
            Else
                If Not (FirstRadioButton.Checked) Then FirstRadioButton.Checked = True
                .SetBucketMode(4)
            End If
            .SetShowValueAbove(False)
            .Draw()
            PeakIndex = .GetBucketCount()

            FirstPictureBox.Image = .GetImage()

            ' When Values is empty, Count - 1 is -1, so the line-count buttons stay enabled only
            ' if the peak index is below zero.
            If Values.Count - 1 >= PeakIndex Then
                If Not FourthRadioButton.Enabled Then FourthRadioButton.Enabled = True
                If Not SecondRadioButton.Enabled Then SecondRadioButton.Enabled = True
                If Not ThirdRadioButton.Enabled Then ThirdRadioButton.Enabled = True
                If Not FirstRadioButton.Enabled Then FirstRadioButton.Enabled = True
            Else
                If FourthRadioButton.Enabled Then FourthRadioButton.Enabled = False
                If SecondRadioButton.Enabled Then SecondRadioButton.Enabled = False
                If ThirdRadioButton.Enabled Then ThirdRadioButton.Enabled = False
                If FirstRadioButton.Enabled Then FirstRadioButton.Enabled = False
            End If

        End With

    End Function

    ''' <summary>
    ''' This creates the renderer that RefreshChartImage reuses. Until it has run, _chartRenderer is
    ''' Nothing and refreshes do nothing, because errors are skipped.
    ''' </summary>
    Private Function BuildChartImage() As Boolean

        On Error Resume Next

        Dim gr As Graphics = SecondPictureBox.CreateGraphics

        _chartRenderer = New ChartRenderer(SecondPictureBox.Width, SecondPictureBox.Height)

        With _chartRenderer

            .SetAreaWidth(214)
            .SetAreaHeight(174)
            .SetRowSpacing(22)
            .SetLegendBrush(Brushes.LightCyan)

            .SetLegendBox(New Rectangle(234, 66, 100, 135))

            .SetLegendLeft(250)

            .SetLegendTop(81)

            .SetTitle(ResourceStrings.Texts(318))

            ' The captions take LowLimit and EndIndex as they are at this moment.
            ' RefreshChartImage does not rebuild them.
            Dim back() As String = New String() {StringLookup.GetString2(-118228585) & LowLimit & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363), StringLookup.GetString2(-118228585) & EndIndex & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363), StringLookup.GetString2(-118228578) & EndIndex & StringLookup.GetString2(-118236826) & ResourceStrings.Texts(363), ResourceStrings.Texts(364)}

            .SetLegendTexts(back)

            .SetPercents(Weights)

            .SetColours(SharedState2.StatusColors)

            .Draw()

        End With

        SecondPictureBox.Image = _chartRenderer.GetImage()

    End Function

    ''' <summary>
    ''' This reuses the existing renderer with the current Weights and keeps its captions.
    ''' </summary>
    Private Function RefreshChartImage() As Boolean

        On Error Resume Next

        _chartRenderer.SetPercents(Weights)

        _chartRenderer.Draw()

        SecondPictureBox.Image = _chartRenderer.GetImage()

    End Function

#Region " - Accept Only Positive Numbers - "

    ''' <summary>
    ''' A key outside the allowed range, other than the one exempt character, is replaced by ChrW(0)
    ''' so nothing is typed. Pasted text and text set by code bypass this, so the Clamp and Read
    ''' handlers still check ranges.
    ''' </summary>
    Private Sub FilterDigitKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FourthTextBox.KeyPress

        On Error Resume Next

        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then

            e.KeyChar = ChrW(0)

        End If

    End Sub

    Private Sub FilterDigitKeysForRange(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SecondTextBox.KeyPress

        On Error Resume Next

        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then

            e.KeyChar = ChrW(0)

        End If

    End Sub

    Private Sub FilterDigitKeysForCount(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FirstTextBox.KeyPress

        On Error Resume Next

        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then

            e.KeyChar = ChrW(0)

        End If

    End Sub

    Private Sub FilterDigitKeysForStart(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ThirdTextBox.KeyPress

        On Error Resume Next

        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then

            e.KeyChar = ChrW(0)

        End If

    End Sub

#End Region

    ''' <summary>
    ''' FourthTextBox is held between 1 and 255. Empty text is replaced with a default and the range
    ''' checks are skipped.
    ''' </summary>
    Private Sub ClampFirstLimitText(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthTextBox.Leave

        On Error Resume Next

        If FourthTextBox.Text = String.Empty Then
            FourthTextBox.Text = StringLookup.GetString2(-118300470)
            Exit Sub
        End If
        If CInt(FourthTextBox.Text) < 1 Then
            FourthTextBox.Text = StringLookup.GetString2(-118234807)
        End If

        If CInt(FourthTextBox.Text) > 255 Then
            FourthTextBox.Text = StringLookup.GetString2(-118228901)
        End If

    End Sub

    ''' <summary>
    ''' ThirdTextBox is held between 1 and 65535.
    ''' </summary>
    Private Sub ClampMaxValueText(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdTextBox.Leave

        On Error Resume Next

        If ThirdTextBox.Text = String.Empty Then
            ThirdTextBox.Text = StringLookup.GetString2(-118234807)
            Exit Sub
        End If

        If CInt(ThirdTextBox.Text) > 65535 Then
            ThirdTextBox.Text = StringLookup.GetString2(-118228891)
        End If

        If CInt(ThirdTextBox.Text) < 1 Then
            ThirdTextBox.Text = StringLookup.GetString2(-118234807)
        End If

    End Sub

    Private Sub ClampSecondLimitText(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondTextBox.Leave

        On Error Resume Next

        If SecondTextBox.Text = String.Empty Then
            SecondTextBox.Text = StringLookup.GetString2(-118228911)
            Exit Sub
        End If

        If CInt(SecondTextBox.Text) < 1 Then
            SecondTextBox.Text = StringLookup.GetString2(-118234807)
        End If

        If CInt(SecondTextBox.Text) > 255 Then
            SecondTextBox.Text = StringLookup.GetString2(-118228901)
        End If

    End Sub

    ''' <summary>
    ''' FirstTextBox is held between 100 and 10000.
    ''' </summary>
    Private Sub ClampRangeCountText(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstTextBox.Leave

        On Error Resume Next

        If FirstTextBox.Text = String.Empty Then
            FirstTextBox.Text = StringLookup.GetString2(-118228872)
            Exit Sub
        End If

        If CInt(FirstTextBox.Text) < 100 Then
            FirstTextBox.Text = StringLookup.GetString2(-118228923)
        End If

        If CInt(FirstTextBox.Text) > 10000 Then
            FirstTextBox.Text = StringLookup.GetString2(-118228913)
        End If

    End Sub

    ''' <summary>
    ''' The field is updated only for 1 to 255. Out-of-range text leaves the previous FirstCounter
    ''' in place.
    ''' </summary>
    Private Sub ReadFirstLimit(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthTextBox.TextChanged

        On Error Resume Next

        If FourthTextBox.Text = String.Empty Then Exit Sub

        If CInt(FourthTextBox.Text) > 0 And CInt(FourthTextBox.Text) < 256 Then
            FirstCounter = CInt(FourthTextBox.Text)
        End If

    End Sub

    Private Sub ReadMaxValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdTextBox.TextChanged

        On Error Resume Next

        If ThirdTextBox.Text = String.Empty Then Exit Sub

        ' Unlike the other Read handlers, any positive value is accepted here and then capped. For
        ' example, 70000 becomes 65535 instead of being ignored.
        If CInt(ThirdTextBox.Text) > 0 Then
            FourthCounter = CInt(ThirdTextBox.Text)
        End If

        If FourthCounter > 65535 Then FourthCounter = 65535

    End Sub

    Private Sub ReadSecondLimit(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondTextBox.TextChanged

        On Error Resume Next

        If SecondTextBox.Text = String.Empty Then Exit Sub

        If CInt(SecondTextBox.Text) > 0 And CInt(SecondTextBox.Text) < 256 Then
            RangeEnd = CInt(SecondTextBox.Text)
        End If

    End Sub

    Private Sub ReadRangeCount(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstTextBox.TextChanged

        On Error Resume Next

        If FirstTextBox.Text = String.Empty Then Exit Sub

        ' Values outside 100 to 10000 inclusive leave RangeCount unchanged.
        If CInt(FirstTextBox.Text) >= 100 And CInt(FirstTextBox.Text) <= 10000 Then
            RangeCount = CInt(FirstTextBox.Text)
        End If

    End Sub

    Private Sub ResetAndRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondCheckBox.CheckedChanged

        On Error Resume Next

        MetodoEstatistica()
        RenderChart()

    End Sub
    Private Sub ResetOnCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdCheckBox.CheckedChanged

        On Error Resume Next

        MetodoEstatistica()

        ' Start is re-normalised against end only when a threshold actually changed; StepStartDown
        ' then also applies the change if auto-apply is checked.
        If IsDirty Then
            StepStartDown(sender, e)
        End If

        RefreshChartImage()

    End Sub

    Private Sub RenderIfReady(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthCheckBox.CheckedChanged

        On Error Resume Next

        ' Not binds tighter than Or, so this reads (Not IsRunning) Or IsPaused: the chart is
        ' redrawn only when idle or paused, never during an active run.
        If Not IsRunning Or IsPaused Then
            If IsChartReady Then RenderChart()
        End If

    End Sub

    Private Sub OnFormClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthButton.Click

        On Error Resume Next

        ' In Visual Basic, a Nothing string compares equal to String.Empty, so an unset name or
        ' target also skips the reset.
        If DocumentName <> String.Empty And ResolvedTarget <> String.Empty Then OnResetClick(sender, e)

        Me.Close()

    End Sub

    Private Sub SelectAllStartText(ByVal sender As Object, ByVal e As System.EventArgs) Handles SixthTextBox.Click

        On Error Resume Next

        With SixthTextBox
            ' Select-all happens only when nothing is selected, so a partial selection made by the
            ' user is kept.
            If .SelectedText = String.Empty And .Text <> String.Empty Then
                .SelectionStart = 0
                .SelectionLength = .TextLength
            End If
        End With

    End Sub

    Private Sub SelectAllEndText(ByVal sender As Object, ByVal e As System.EventArgs) Handles FifthTextBox.Click

        On Error Resume Next

        With FifthTextBox
            If .SelectedText = String.Empty And .Text <> String.Empty Then
                .SelectionStart = 0
                .SelectionLength = .TextLength
            End If
        End With

    End Sub

    Private Sub FilterDigitKeysForEnd(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SixthTextBox.KeyPress

        On Error Resume Next

        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then

            e.KeyChar = ChrW(0)

        End If

    End Sub

    Private Sub FilterDigitKeysForStep(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FifthTextBox.KeyPress

        On Error Resume Next

        If (e.KeyChar < StringLookup.GetString2(-118234831) Or e.KeyChar > StringLookup.GetString2(-118228600)) And e.KeyChar <> StringLookup.GetString2(-118228880) Then

            e.KeyChar = ChrW(0)

        End If

    End Sub

    Private Sub StepStartDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles SixthTextBox.Leave

        On Error Resume Next

        If SixthTextBox.Text = String.Empty Then

            SixthTextBox.Text = Preferences.LowThreshold.ToString

        Else

            If CInt(SixthTextBox.Text) < 1 Then
                SixthTextBox.Text = StringLookup.GetString2(-118234807)
            End If

            ' Start is kept strictly below end. With start 50 and end 50, start becomes 49.
            If CInt(SixthTextBox.Text) >= CInt(FifthTextBox.Text) Then
                SixthTextBox.Text = (CInt(FifthTextBox.Text) - 1).ToString
            End If

        End If

        ' Changes are applied at once only when ThirdCheckBox is checked. Otherwise they wait for
        ' ApplyPendingChanges at the next run.
        If ThirdCheckBox.Checked Then ApplyPendingChanges()

    End Sub

    Private Sub StepStartUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles FifthTextBox.Leave

        On Error Resume Next

        If FifthTextBox.Text = String.Empty Then

            FifthTextBox.Text = Preferences.HighThreshold.ToString

        Else

            If CInt(FifthTextBox.Text) < 1 Then
                FifthTextBox.Text = StringLookup.GetString2(-118234807)
            End If

            ' End is kept strictly above start. With start 80 and end 70, end becomes 81.
            If CInt(FifthTextBox.Text) <= CInt(SixthTextBox.Text) Then
                FifthTextBox.Text = (CInt(SixthTextBox.Text) + 1).ToString
            End If
        End If

        If ThirdCheckBox.Checked Then ApplyPendingChanges()

    End Sub


    Private Sub ApplyEndIndex(ByVal sender As Object, ByVal e As System.EventArgs) Handles FifthTextBox.TextChanged

        On Error Resume Next

        If FifthTextBox.Text = String.Empty Then Exit Sub

        ' IsDirty is set only on a real change, so ApplyPendingChanges resets the chart only when
        ' a threshold moved. Negative values are ignored.
        If CInt(FifthTextBox.Text) <> EndIndex Then
            If CInt(FifthTextBox.Text) >= 0 Then
                EndIndex = CInt(FifthTextBox.Text)
                IsDirty = True
            End If
        End If

    End Sub

    Private Sub ApplyStartIndex(ByVal sender As Object, ByVal e As System.EventArgs) Handles SixthTextBox.TextChanged

        On Error Resume Next

        If SixthTextBox.Text = String.Empty Then Exit Sub

        If CInt(SixthTextBox.Text) <> LowLimit Then
            If CInt(SixthTextBox.Text) >= 0 Then
                LowLimit = CInt(SixthTextBox.Text)
                IsDirty = True
            End If
        End If

    End Sub

    Private Function ApplyPendingChanges() As Boolean

        On Error Resume Next

        ' The flag is cleared first, so each batch of threshold changes triggers one reset.
        If IsDirty Then
            IsDirty = False
            MetodoEstatistica()
        End If

    End Function


#End Region ' Functions

End Class
