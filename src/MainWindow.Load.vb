' Sets up the main window's texts and responds to list selection; a small class also finds an
' array's extremes. Load-time setup runs only when the caption equals language entry 627. It
' applies the texts first, then renders and draws the chart, then lays out the controls. Applying
' texts sets the menu, toolbar, button, label, tab and option captions. It also builds the dialog
' filters, names fourteen base columns, adds columns to the main and offline tables, then
' refreshes filtered items and host commands.
Partial Friend NotInheritable Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While true, a non-blank selection leaves the ping-selected button in its current state
    ''' instead of enabling it.
    ''' </summary>
    Private StopRequested As Boolean

    ''' <summary>
    ''' Looks only at the first selected item: if it exists and has non-empty text, the button turns
    ''' green-yellow and enabled unless a stop was requested; otherwise it turns grey and disabled.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _wordListBox.SelectedIndexChanged
        'ตรวจสอบ
        On Error Resume Next
        If Me._wordListBox.SelectedItems.Count > 0 Then
            If Me._wordListBox.SelectedItems(0).ToString <> String.Empty Then
                'สามารถดำเมินการได้
                If Not Me.StopRequested Then
                    Me._pingSelectedButton.BackColor = Color.GreenYellow
                    Me._pingSelectedButton.Enabled = True
                End If
                ' Returning here skips the disabling below, even when StopRequested blocked
                ' enabling.
                Return
            End If
        End If
        ' Reached with nothing selected or a first item whose text is empty.
        Me._pingSelectedButton.BackColor = Color.LightGray
        Me._pingSelectedButton.Enabled = False

    End Sub
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Any other caption skips localization, chart drawing and layout entirely, leaving
        ' existing control texts in place.
        If Me.Text = ResourceStrings.Texts(627) Then
            Me.ApplyLocalizedText()
            Me.RenderChart()
            Me.DrawChartCanvas()
            Me.LayoutControls(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Captions, dialog filters and the table headers from the language table. The host commands
    ''' get their texts from UpdateHostCommands, which starts with no host chosen.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        ' If a lookup or assignment raises an error, only that statement is skipped and the rest
        ' still run, so one bad entry leaves just that control's previous text.
        On Error Resume Next
        _fileMenuItem.Text = ResourceStrings.Texts(300)
        _toolsMenuItem.Text = ResourceStrings.Texts(239)
        _editMenuItem.Text = ResourceStrings.Texts(233)
        _helpMenuItem.Text = ResourceStrings.Texts(307)
        ' A command's menu item, toolbar button and form button share one table entry, so each
        ' command's text changes in one place.
        _startPingMenuItem.Text = ResourceStrings.Texts(216)
        _startPingButton.Text = ResourceStrings.Texts(216)
        _pingButton.Text = ResourceStrings.Texts(216)
        _pausePingsMenuItem.Text = ResourceStrings.Texts(301)
        _pausePingButton.Text = ResourceStrings.Texts(301)
        _pauseButton.Text = ResourceStrings.Texts(301)
        _stopPingsMenuItem.Text = ResourceStrings.Texts(217)
        _stopPingButton.Text = ResourceStrings.Texts(217)
        _stopButton.Text = ResourceStrings.Texts(217)
        _exitMenuItem.Text = ResourceStrings.Texts(229)
        _toolBarExitButton.Text = ResourceStrings.Texts(229)
        _exitButton.Text = ResourceStrings.Texts(229)
        _textEditorMenuItem.Text = ResourceStrings.Texts(302)
        _toolBarEditTextButton.Text = ResourceStrings.Texts(302)
        _textEditorContextItem.Text = ResourceStrings.Texts(302)
        _saveMenuItem.Text = ResourceStrings.Texts(220)
        _toolBarSaveButton.Text = ResourceStrings.Texts(220)
        _saveContextItem.Text = ResourceStrings.Texts(220)
        _previewMenuItem.Text = ResourceStrings.Texts(222)
        _printMenuItem.Text = ResourceStrings.Texts(221)
        _toolBarPrintButton.Text = ResourceStrings.Texts(221)
        _printContextItem.Text = ResourceStrings.Texts(221)
        _systemTrayMenuItem.Text = ResourceStrings.Texts(303)
        _toolBarSystemTrayButton.Text = ResourceStrings.Texts(303)
        _connectMenuItem.Text = ResourceStrings.Texts(304)
        _connectContextItem.Text = ResourceStrings.Texts(304)
        _webToolsMenuItem.Text = ResourceStrings.Texts(305)
        _webToolsContextItem.Text = ResourceStrings.Texts(305)
        _customMenuItem.Text = ResourceStrings.Texts(306)
        _customContextItem.Text = ResourceStrings.Texts(306)
        _copyMenuItem.Text = ResourceStrings.Texts(554)
        _toolBarCopyButton.Text = ResourceStrings.Texts(554)
        _selectAllMenuItem.Text = ResourceStrings.Texts(228)
        _toolBarSelectAllButton.Text = ResourceStrings.Texts(228)
        _selectAllContextItem.Text = ResourceStrings.Texts(228)
        _findMenuItem.Text = ResourceStrings.Texts(211)
        _toolBarFindButton.Text = ResourceStrings.Texts(211)
        _helpSubMenuItem.Text = ResourceStrings.Texts(226)
        _toolBarHelpButton.Text = ResourceStrings.Texts(226)
        _aboutMenuItem.Text = ResourceStrings.Texts(232)
        _filterLabel.Text = ResourceStrings.Texts(313)
        _pingSelectedButton.Text = ResourceStrings.Texts(308)
        _showHtmlButton.Text = ResourceStrings.Texts(309)
        _openInBrowserButton.Text = ResourceStrings.Texts(310)
        _autoPingCheck.Text = ResourceStrings.Texts(311)
        _forceStopCheck.Text = ResourceStrings.Texts(312)
        _autoUpdateStatsCheck.Text = ResourceStrings.Texts(314)
        _sentLabel.Text = ResourceStrings.Texts(295)
        _noReplyLabel.Text = ResourceStrings.Texts(376)
        _minLabel.Text = ResourceStrings.Texts(297)
        _maxLabel.Text = ResourceStrings.Texts(298)
        _averageLabel.Text = ResourceStrings.Texts(379)
        _generalTabPage.Text = ResourceStrings.Texts(315)
        _filteredTabPage.Text = ResourceStrings.Texts(331)
        _offlineTabPage.Text = ResourceStrings.Texts(332)
        _filteredWhiteCheck.Text = ResourceStrings.Texts(333)
        _filteredYellowCheck.Text = ResourceStrings.Texts(334)
        _filteredRedCheck.Text = ResourceStrings.Texts(335)
        _lastValueRadio.Text = ResourceStrings.Texts(336)
        _averageValueRadio.Text = ResourceStrings.Texts(337)
        _minValueRadio.Text = ResourceStrings.Texts(338)
        _maxValueRadio.Text = ResourceStrings.Texts(339)
        _lineTimesRadio.Text = ResourceStrings.Texts(340)
        _lineOnlinePercentRadio.Text = ResourceStrings.Texts(341)
        _pieOnlinePercentRadio.Text = ResourceStrings.Texts(342)
        _pieTimesRadio.Text = ResourceStrings.Texts(343)
        _linePointsCheck.Text = ResourceStrings.Texts(344)
        _autoUpdateLineChartCheck.Text = ResourceStrings.Texts(345)
        _autoUpdatePieChartCheck.Text = ResourceStrings.Texts(346)
        _orangeLimitLabel.Text = ResourceStrings.Texts(347)
        _redLimitLabel.Text = ResourceStrings.Texts(348)
        _pingTimeLabel.Text = ResourceStrings.Texts(349)
        _pingTimeoutLabel.Text = ResourceStrings.Texts(350)
        _pingCountLabel.Text = ResourceStrings.Texts(351)
        _pingTtlLabel.Text = ResourceStrings.Texts(365)
        _pingSizeLabel.Text = ResourceStrings.Texts(366)
        ' The tray icon mirrors the form caption; when reached from OnFormLoad, that caption is
        ' entry 627.
        _notifyIcon.Text = Me.Text
        ' The filter order fixes the FilterIndex values SaveReport tests: 1 rich text, 2
        ' web page, 3 plain text.
        _saveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        ' The image dialog's filter comes from the string lookup rather than the language table,
        ' so it does not change with language.
        _imageSaveDialog.Filter = StringLookup.GetString2(-118229276)
        ' The base column names take consecutive entries from 281: column 0 gets entry 281 and
        ' column 13 gets entry 294.
        For column As Integer = 0 To 13
            _baseColumnNames(column) = ResourceStrings.Texts(281 + column)
        Next
        ' The main and offline tables get their columns after the base names are filled, and
        ' filtered items are rebuilt after both.
        AddColumnsTo(_mainTable)
        AddColumnsTo(_offlineTable)
        RebuildFilteredItems()
        UpdateHostCommands(String.Empty)
    End Sub

End Class
''' <summary>
''' Finds an array's largest and smallest values in two passes at construction; the array is only
''' read, although passed ByRef. For {3, -2, 7}, Maximum gives 7 and Minimum gives -2.
''' </summary>
Friend NotInheritable Class RangeFinder
    Dim minValue, maxValue As Double
    Friend Sub New(ByRef vals() As Double)
        ' Any ordinary element replaces these starting values; with an empty array
        ' GetUpperBound(0) is -1, so neither loop runs and Minimum reports 999999999999999 while
        ' Maximum reports its negative.
        minValue = 999999999999999.0
        maxValue = -999999999999999.0
        On Error Resume Next
        For i As Integer = 0 To vals.GetUpperBound(0)
            If vals(i) > maxValue Then maxValue = vals(i)
        Next
        For i As Integer = 0 To vals.GetUpperBound(0)
            If vals(i) < minValue Then minValue = vals(i)
        Next
    End Sub
    Public Function Maximum() As Double
        Return maxValue
    End Function
    Public Function Minimum() As Double
        Return minValue
    End Function
End Class
