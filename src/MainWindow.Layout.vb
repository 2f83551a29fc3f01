Option Explicit On

Partial Friend NotInheritable Class MainWindow
    Inherits Form

    ''' <summary>
    ''' Sizes and places every control of the main window from fixed pixel metrics. Each block reads
    ''' positions set by earlier blocks, so the order of the blocks matters.
    ''' </summary>
    Private Sub InitializeLayout() '// Perform Layout Options
        ' With this in force, a statement that raises an error is skipped and the layout carries
        ' on, using whatever values the earlier steps left.
        On Error Resume Next
        ' Paired with the ResumeLayout at the end, so the form lays itself out once instead of
        ' after every change.
        SuspendLayout()

        _toolBar.Height = 32
        Dim iAtFooter As Integer = 700

        ' The starting height is also the minimum, so the window can only grow from 1200 by 700.
        MinimumSize = New Size(1200, iAtFooter)
        Width = 1200
        Height = iAtFooter

        _toolBar.Stretch = True

        _toolBar.Top = _menuStrip.Bottom


        With _mainButtonsPanel
            .SuspendLayout()

            .Left = 10
            .Top = _toolBar.Bottom + 10
            .Height = 33
            ' The 402 pixels are the 10 left margin, the 10 gap, the 372-wide summary panel and a
            ' 10 right margin. With Width 1200 and a 4-pixel border this gives 790.
            .Width = Width - 402 - SystemInformation.HorizontalResizeBorderThickness * 2

            ' Each of the four buttons gets a quarter of the width less 50. For example, (790 -
            ' 50) * 0.25 = 185.
            Dim iExtraSpacing As Integer = CType((.Width - 50) * 0.25, Integer)
            Dim iExtra As Integer

            _pingButton.Width = iExtraSpacing
            _stopButton.Width = iExtraSpacing
            _pauseButton.Width = iExtraSpacing
            _exitButton.Width = iExtraSpacing
            _pingButton.Height = 27
            _stopButton.Height = 27
            _pauseButton.Height = 27
            _exitButton.Height = 27

            iExtra = CType((.Height - _pingButton.Height) * 0.5, Integer)
            _pingButton.Top = 2
            _stopButton.Top = _pingButton.Top
            _pauseButton.Top = _pingButton.Top
            _exitButton.Top = _pingButton.Top
            ' The leftover width is split into the three gaps between four buttons: (790 - 740) /
            ' 3 rounds to 17. Rounding can push the last button a pixel past the panel's edge.
            iExtraSpacing = CType((.Width - _pingButton.Width * 4) * 0.3333333, Integer)

            _pingButton.Left = 0
            _stopButton.Left = _pingButton.Right + iExtraSpacing
            _pauseButton.Left = _stopButton.Right + iExtraSpacing
            _exitButton.Left = _pauseButton.Right + iExtraSpacing

            .ResumeLayout()
        End With

        With _statisticsPanel
            .SuspendLayout()
            .Left = 10
            .Top = _mainButtonsPanel.Bottom + 10
            .Height = 34
            .Width = _mainButtonsPanel.Width

            With _sentLabel
                .AutoSize = True
            End With

            With _noReplyLabel
                .AutoSize = True
            End With

            With _maxLabel
                .AutoSize = True
            End With

            With _minLabel
                .AutoSize = True
            End With
            With _averageLabel
                .AutoSize = True
            End With
            With _autoUpdateStatsCheck
                .AutoSize = True
            End With

            ' The AutoSize settings above must come first, because these widths are read back
            ' right after.
            Dim iTotalLabelsAndCheckbox As Integer = _autoUpdateStatsCheck.Width + _sentLabel.Width + _noReplyLabel.Width + _maxLabel.Width + _minLabel.Width + _averageLabel.Width
            Dim iTempSpace As Integer = .Width - iTotalLabelsAndCheckbox
            ' Five value labels share the space. Each is clamped to 40 to 70 pixels, so long
            ' captions can push the row past the panel.
            Dim iValueWidth As Integer = CType(Math.Floor((iTempSpace - _autoUpdateStatsCheck.Width - 15 - 60) / 5), Integer)
            If iValueWidth < 40 Then iValueWidth = 40
            If iValueWidth > 70 Then iValueWidth = 70

            Dim iValueSpacing As Integer

            iTempSpace = iTempSpace - iValueWidth * 5 - _autoUpdateStatsCheck.Width

            iValueSpacing = CType((iTempSpace - 15) / 7, Integer)
            If iValueSpacing < 6 Then iValueSpacing = 7

            ' The wider gap goes before each caption. The space left after seven of these gaps
            ' sets the smaller gap between a caption and its value, clamped to 3 to 5.
            Dim iLabelSpacing As Integer = iValueSpacing
            iTempSpace -= iValueSpacing * 7
            iValueSpacing = CType(iTempSpace / 6, Integer)
            If iValueSpacing < 3 Then iValueSpacing = 3
            If iValueSpacing > 5 Then iValueSpacing = 5

            With _sentLabel
                .Top = 6
                .Left = iLabelSpacing
            End With

            ' The other value labels copy this Top, so they stay on one line with it.
            With _sentBox
                .Width = iValueWidth
                .Left = _sentLabel.Right + iValueSpacing
                .Top = 6
                .Height = 20
            End With

            With _noReplyLabel
                .Top = 6
                .Left = _sentBox.Right + iLabelSpacing
            End With
            With _noReplyBox
                .Width = iValueWidth
                .Left = _noReplyLabel.Right + iValueSpacing
                .Top = _sentBox.Top
                .Height = 20
            End With

            With _maxLabel
                .Top = 6
                .Left = _noReplyBox.Right + iLabelSpacing
            End With
            With _maxBox
                .Width = iValueWidth
                .Left = _maxLabel.Right + iValueSpacing
                .Top = _sentBox.Top
                .Height = 20
            End With

            With _minLabel
                .Top = 6
                .Left = _maxBox.Right + iLabelSpacing
            End With
            With _minBox
                .Width = iValueWidth
                .Left = _minLabel.Right + iValueSpacing
                .Top = _sentBox.Top
                .Height = 20
            End With

            With _averageLabel
                .Top = 6
                .Left = _minBox.Right + iLabelSpacing
            End With
            With _averageBox
                .Width = iValueWidth
                .Left = _averageLabel.Right + iValueSpacing
                .Top = _sentBox.Top
                .Height = 20
            End With

            With _autoUpdateStatsCheck
                .Left = _averageBox.Right + iLabelSpacing
                .Top = _sentBox.Top
            End With
            .ResumeLayout()
        End With

        With _automationPanel
            .SuspendLayout()
            .Left = 10
            .Top = _statisticsPanel.Bottom + 10
            ' This uses _statusBar.Height as it stands here. The status bar is resized only near
            ' the end, so a change in its initial height changes this panel.
            .Height = (Height - _statisticsPanel.Bottom - 20 - _statusBar.Height - _toolBar.Height - 4)
            .Width = 200

            With _filterLabel
                .AutoSize = True
                .Top = 10
                .Left = 10
            End With

            With _searchTextBox
                .Top = 10
                .Height = 20
                ' The search box fills the width left after _filterLabel and is right-aligned with a
                ' 12-pixel margin.
                .Width = (_automationPanel.Width - _filterLabel.Width - 30)
                .Left = _automationPanel.Width - 10 - 2 - .Width
            End With

            With _wordListBox
                .Top = _searchTextBox.Bottom + 10
                .Left = 10
                .Width = _automationPanel.Width - 20 - 2
                ' The 190 pixels below the list hold the button, the centred checkbox and the
                ' 68-pixel button panel, with their gaps.
                .Height = _automationPanel.Height - 190 - 3
            End With

            With _pingSelectedButton
                .Top = _wordListBox.Bottom + 10
                .Left = 10
                .Width = _wordListBox.Width
                .Height = 20
            End With

            With _autoPingCheck
                .AutoSize = True
                .Top = _pingSelectedButton.Bottom + 10 + 1
                ' The division yields a Double that is converted on assignment, which centres the
                ' checkbox to the nearest pixel.
                .Left = (_automationPanel.Width - .Width - 2) / 2
            End With

            With _showHtmlPanel
                .Top = _autoPingCheck.Bottom + 10
                .Left = 10
                .Width = _wordListBox.Width
                .Height = 68

                With _showHtmlButton
                    .Top = 9
                    .Left = 10
                    .Width = _showHtmlPanel.Width - 20
                    .Height = 20
                End With

                With _openInBrowserButton
                    .Top = _showHtmlButton.Bottom + 10 - 2
                    .Left = 10
                    .Width = _showHtmlPanel.Width - 20
                    .Height = 20
                End With

            End With

            .ResumeLayout()
        End With

        With _tabControl
            .SuspendLayout()

            .Top = _automationPanel.Top
            .Left = _automationPanel.Right + 10
            .Height = _automationPanel.Height + 1
            ' The tab control fills the space from the host list to the header's right edge.
            .Width = _mainButtonsPanel.Right - 10 - (_automationPanel.Right) + 2

            With _generalTabPage
                .SuspendLayout()
                With _offlineTable
                    .SuspendLayout()
                    .Height = _generalTabPage.Height - 3
                    .Width = _generalTabPage.Width - 2
                    .Top = 2
                    .Left = 0
                    .ResumeLayout()
                End With

                With _filterTable
                    .SuspendLayout()

                    With _filteredWhiteCheck
                        .AutoSize = True
                        .Left = 0
                        .Top = 5
                    End With

                    With _filteredYellowCheck
                        .AutoSize = True
                        .Left = _filteredWhiteCheck.Right + 10
                        .Top = _filteredWhiteCheck.Top
                    End With

                    With _filteredRedCheck
                        .AutoSize = True
                        .Left = _filteredYellowCheck.Right + 10
                        .Top = _filteredWhiteCheck.Top
                    End With

                    ' The second tab's view starts under the row of option checkboxes. Its height
                    ' loses that row plus two 5-pixel margins.
                    .Top = _filteredWhiteCheck.Bottom + 5 - 1
                    .Left = 0
                    .Height = _generalTabPage.Height - _filteredWhiteCheck.Height - 5 - 5
                    .Width = _generalTabPage.Width - 2
                    .ResumeLayout()
                End With

                With _mainTable
                    .SuspendLayout()
                    .Height = _generalTabPage.Height - 3
                    .Width = _generalTabPage.Width - 2
                    .Top = 2
                    .Left = 0
                    .ResumeLayout()
                End With

                .ResumeLayout()
            End With

        End With

        With _extraCommandsPanel
            With _forceStopCheck
                .AutoSize = True
            End With

            .Height = 21
            ' The width depends on the checkbox's auto-sized width, so AutoSize is set before this
            ' line.
            .Width = _forceStopCheck.Width + 10

            ' This is 5 pixels above the tab control's top, so the panel sits at the tab strip's
            ' level, right-aligned to the tab control.
            .Top = _statisticsPanel.Bottom + 5
            .Left = _tabControl.Right - .Width - 2

            With _forceStopCheck
                .AutoSize = True
                .Top = CType((_extraCommandsPanel.Height - .Height) / 2, Integer)
                .Left = 5
            End With

        End With


        With _rightChartPanel
            .SuspendLayout()
            .Top = _mainButtonsPanel.Top
            .Left = _mainButtonsPanel.Right + 10
            ' The summary panel spans from the header's top down to the content panel's bottom.
            .Height = _automationPanel.Height + (_automationPanel.Top - _mainButtonsPanel.Top)
            .Width = 372
            .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            .BackColor = Color.LightCyan
            .ResumeLayout()
        End With

        With _chartParametersPanel
            .SuspendLayout()

            .Top = 10
            .Left = 10
            .Width = 350
            .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            .Height = 24
            .BackColor = Color.White

            _maxValueRadio.Height = 20
            _minValueRadio.Height = 20
            _averageValueRadio.Height = 20
            _lastValueRadio.Height = 20

            _maxValueRadio.AutoSize = True
            _minValueRadio.AutoSize = True
            _averageValueRadio.AutoSize = True
            _lastValueRadio.AutoSize = True
            ' This centres the 20-pixel buttons vertically: (24 - 20) * 0.5 = 2.
            Dim iExtra As Integer = CType(((.Height - 20) * 0.5), Integer)
            _maxValueRadio.Top = iExtra
            _minValueRadio.Top = iExtra
            _averageValueRadio.Top = iExtra
            _lastValueRadio.Top = iExtra

            ' The leftover width is split into five equal gaps: before, between and after the four
            ' auto-sized buttons.
            Dim iExtraSpacing As Integer = CType((.Width - (_maxValueRadio.Width + _minValueRadio.Width + _averageValueRadio.Width + _lastValueRadio.Width)) * 0.2, Integer)

            _maxValueRadio.Left = iExtraSpacing
            _minValueRadio.Left = _maxValueRadio.Right + iExtraSpacing
            _averageValueRadio.Left = _minValueRadio.Right + iExtraSpacing
            _lastValueRadio.Left = _averageValueRadio.Right + iExtraSpacing

            .ResumeLayout()
        End With

        With _lineChartBox

            .SuspendLayout()
            .Left = 10
            ' The 1-pixel overlap makes the two single borders meet as one line.
            .Top = _chartParametersPanel.Bottom - 1
            .Width = 350
            .Height = 230
            .ResumeLayout()
        End With

        With _autoUpdateLineChartCheck
            .SuspendLayout()

            .AutoSize = True

            .Left = _lineChartBox.Left + 10
            .Top = _lineChartBox.Top + 5
            .BackColor = Color.White

            .ResumeLayout()
        End With

        With _linePointsCheck

            .SuspendLayout()

            .AutoSize = True
            .Left = _lineChartBox.Left + 10
            .Top = _autoUpdateLineChartCheck.Bottom + 1
            .BackColor = Color.White
            .Checked = True
            .ResumeLayout()
        End With


        With _saveLineChartButton
            .SuspendLayout()
            .Width = 20
            .Height = 20
            .Left = _lineChartBox.Right - 5 - .Width
            .Top = _lineChartBox.Bottom - .Height - 5

            .ResumeLayout()
        End With


        With _lineTimesPanel
            .SuspendLayout()

            .AutoSize = False
            .Width = 70
            .Height = 45
            .Left = _lineChartBox.Right - .Width - 5 - 1
            .Top = _lineChartBox.Top + 5

            With _lineOnlinePercentRadio
                .SuspendLayout()
                .AutoSize = True
                ' The spare height is split into three equal gaps around two radios. For example,
                ' with 17-pixel radios, (45 - 34) / 3 rounds to 4.
                .Top = (_lineTimesPanel.Height - .Height * 2) / 3
                .Left = 10
                .ResumeLayout()
            End With

            With _lineTimesRadio
                .SuspendLayout()
                .AutoSize = True
                .Top = _lineOnlinePercentRadio.Bottom + CType((_lineTimesPanel.Height - .Height * 2) / 3, Integer)
                .Left = _lineOnlinePercentRadio.Left

                .ResumeLayout()
            End With

            .ResumeLayout()
        End With

        With _trackBarPanel
            .BackColor = Color.White
            .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            .Width = _chartParametersPanel.Width
            .Height = 26
            .Top = _lineChartBox.Bottom - 1
            .Left = _chartParametersPanel.Left

            With _trackBar
                .Minimum = 1
                .Maximum = 50
                .Value = _chartSpacing
                .BackColor = Color.White
                .Width = _trackBarPanel.Width - 4
                .Left = 1
                .Height = 22
                .Top = 1
            End With

        End With

        With _pieChartBox
            .SuspendLayout()
            .Width = 350
            .Height = 252
            .Top = _trackBarPanel.Bottom + 10
            .Left = 10
            ' Sent to back so the checkbox, captions and input boxes placed over it stay visible.
            .SendToBack()
            _orangeLimitBox.TextAlign = HorizontalAlignment.Right
            _redLimitBox.TextAlign = HorizontalAlignment.Right
            _orangeLimitBox.AutoSize = False
            _redLimitBox.AutoSize = False
            _orangeLimitBox.Height = 20
            _redLimitBox.Height = 20
            _orangeLimitBox.Width = 35
            _redLimitBox.Width = 35
            ' These allow at most two and three characters.
            _orangeLimitBox.MaxLength = 2
            _redLimitBox.MaxLength = 3
            _orangeLimitBox.BorderStyle = BorderStyle.FixedSingle
            _redLimitBox.BorderStyle = BorderStyle.FixedSingle
            ' Positions are taken from _pieChartBox's Top and Right, so the boxes are placed in
            ' the same parent as the image, not inside it.
            _orangeLimitBox.Top = _pieChartBox.Top + 9
            _redLimitBox.Top = _orangeLimitBox.Bottom + 8
            _orangeLimitBox.Left = _pieChartBox.Right - _orangeLimitBox.Width - 5 - 10
            _redLimitBox.Left = _pieChartBox.Right - (_redLimitBox.Width) - 5 - 10
            ' Each caption ends where its box starts and is centred on the box vertically.
            _orangeLimitLabel.Left = _orangeLimitBox.Left - _orangeLimitLabel.Width
            _redLimitLabel.Left = _redLimitBox.Left - _redLimitLabel.Width
            _orangeLimitLabel.Top = _orangeLimitBox.Top + CType(((_orangeLimitBox.Height - _orangeLimitLabel.Height) / 2), Integer)
            _redLimitLabel.Top = _redLimitBox.Top + CType(((_redLimitBox.Height - _redLimitLabel.Height) / 2), Integer)

            .ResumeLayout()
        End With

        With _autoUpdatePieChartCheck
            .SuspendLayout()

            .Width = 80
            .Height = 35
            .Left = _pieChartBox.Left + 10
            .Top = _pieChartBox.Top + 5
            .BackColor = Color.White

            .ResumeLayout()
        End With

        With _savePieChartButton
            .SuspendLayout()

            .Width = 20
            .Height = 20
            .Left = _pieChartBox.Right - 5 - .Width
            .Top = _pieChartBox.Bottom - .Height - 5


            .ResumeLayout()
        End With

        With _pieTimesPanel
            .SuspendLayout()

            .AutoSize = False
            .Width = 80
            .Height = 45
            ' The 45-pixel inset leaves room for the 20-pixel _savePieChartButton icon in the corner.
            .Left = _pieChartBox.Right - .Width - 45 - 1
            .Top = _pieChartBox.Bottom - .Height - 2

            With _pieOnlinePercentRadio
                .SuspendLayout()
                .AutoSize = True
                .Top = (_pieTimesPanel.Height - .Height * 2) / 3
                .Left = 10
                .ResumeLayout()
            End With

            With _pieTimesRadio
                .SuspendLayout()
                .AutoSize = True
                .Top = _pieOnlinePercentRadio.Bottom + CType((_pieTimesPanel.Height - .Height * 2) / 3, Integer)
                .Left = _pieOnlinePercentRadio.Left

                .ResumeLayout()
            End With

            .ResumeLayout()
        End With

        With _statusBar
            .Height = 20
            .AutoSize = False
            .Stretch = True
            .Top = Me.Bottom - .Height
            .Left = 0
        End With

        ResumeLayout()

    End Sub


    ''' <summary>
    ''' Follows a resize: the right chart column keeps its width and moves with the right edge,
    ''' the header, statistics and tables take the width left of it, and the host list and tables
    ''' take the height down to the status bar. The ping parameters sit in a row beside the
    ''' force-stop check, over the right end of the tab strip.
    ''' </summary>
    Private Sub LayoutControls(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        On Error Resume Next
        If _rightChartPanel Is Nothing Then Exit Sub
        SuspendLayout()
        Dim spacing As Integer

        _rightChartPanel.Left = ClientSize.Width - _rightChartPanel.Width - 10
        With _mainButtonsPanel
            .Width = _rightChartPanel.Left - 20
            _pingButton.Width = CType((.Width - 50) * 0.25, Integer)
            _stopButton.Width = _pingButton.Width
            _pauseButton.Width = _pingButton.Width
            _exitButton.Width = _pingButton.Width
            spacing = CType((.Width - _pingButton.Width * 4) * 0.3333333, Integer)
            _stopButton.Left = _pingButton.Right + spacing
            _pauseButton.Left = _stopButton.Right + spacing
            _exitButton.Left = _pauseButton.Right + spacing
        End With
        _statisticsPanel.Width = _mainButtonsPanel.Width
        ' The captions get their texts after InitializeLayout placed them, so each value label, the
        ' filter box and the band checks follow their captions again.
        spacing = 10
        For Each pair As Control() In New Control()() {New Control() {_sentLabel, _sentBox}, New Control() {_noReplyLabel, _noReplyBox},
            New Control() {_maxLabel, _maxBox}, New Control() {_minLabel, _minBox}, New Control() {_averageLabel, _averageBox}}
            pair(0).Left = spacing
            pair(1).Left = pair(0).Right + 4
            spacing = pair(1).Right + 10
        Next
        _autoUpdateStatsCheck.Left = spacing
        _filteredYellowCheck.Left = _filteredWhiteCheck.Right + 10
        _filteredRedCheck.Left = _filteredYellowCheck.Right + 10
        _searchTextBox.Left = _filterLabel.Right + 5
        _searchTextBox.Width = _automationPanel.Width - 12 - _searchTextBox.Left

        With _automationPanel
            .Height = _statusBar.Top - .Top - 10
            _wordListBox.Height = .Height - 190 - 3
            ' Mono draws no caption on a button less than 22 pixels high.
            _pingSelectedButton.Height = 22
            _showHtmlButton.Height = 22
            _openInBrowserButton.Height = 22
            _openInBrowserButton.Top = _showHtmlButton.Bottom + 6
            _pingSelectedButton.Top = _wordListBox.Bottom + 10
            _autoPingCheck.Top = _pingSelectedButton.Bottom + 10 + 1
            _showHtmlPanel.Top = _autoPingCheck.Bottom + 10
        End With
        _rightChartPanel.Height = _automationPanel.Bottom - _rightChartPanel.Top

        With _tabControl
            .Width = _mainButtonsPanel.Right - .Left
            .Height = _automationPanel.Height + 1
            _mainTable.Size = New Size(_generalTabPage.Width - 2, _generalTabPage.Height - 3)
            _offlineTable.Size = New Size(_offlineTabPage.Width - 2, _offlineTabPage.Height - 3)
            _filterTable.Size = New Size(_filteredTabPage.Width - 2, _filteredTabPage.Height - _filterTable.Top - 3)
        End With

        With _extraCommandsPanel
            Dim left As Integer = 2
            For Each pair As Control() In New Control()() {
                New Control() {_pingTimeLabel, _pingTimeBox}, New Control() {_pingTimeoutLabel, _pingTimeoutBox},
                New Control() {_pingCountLabel, _pingCountBox}, New Control() {_pingTtlLabel, _pingTtlBox},
                New Control() {_pingSizeLabel, _pingSizeBox}}
                pair(0).AutoSize = True
                pair(0).Left = left
                pair(0).Top = CType((.Height - pair(0).Height) / 2, Integer)
                pair(1).Width = 45
                pair(1).Height = 19
                pair(1).Left = pair(0).Right + 2
                pair(1).Top = 1
                left = pair(1).Right + 8
            Next
            _forceStopCheck.Left = left
            .Width = _forceStopCheck.Right + 5
            .Left = _tabControl.Right - .Width - 2
        End With
        ResumeLayout()
    End Sub

End Class
