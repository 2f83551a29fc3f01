Imports System.Text

Partial Friend NotInheritable Class MainForm2
    Inherits Form

#Region "Printing functions"
    ''' <summary>
    ''' Prints one page: a centered caption, a centered footer, a page number at bottom right, the
    ''' next run of editor text and, optionally, the chart.
    ''' </summary>
    Private Sub DrawPrintPage(ByVal e As Object, ByVal Ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim fp As Font

        Dim sf As New StringFormat(StringFormatFlags.LineLimit)

        ' Static locals keep their values between pages, which is how the page number and
        ' timestamp span a whole job.
        Static _pendingTitle As String
        Static _printPageNumberReset As Integer
        Static _defaultTtl As Integer
        Dim E_Height As Integer
        Dim E_Width As Integer
        Dim szf As SizeF
        Dim MyString As String

        ' Counts pages within the current job; the first page of a job sees 1.
        _defaultTtl += 1

        ' The timestamp is taken only on page 1, so every page of a job shows the same time.
        If _defaultTtl = 1 Then
            Dim DINFODATA As New StringBuilder
            DINFODATA.Append(Year(Now()).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append("-"c)
            DINFODATA.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append("-"c)
            DINFODATA.Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append(" "c)
            DINFODATA.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append(":"c)
            DINFODATA.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append(":"c)
            DINFODATA.Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
            _pendingTitle = DINFODATA.ToString
            _pendingTitle = DateTime.Now.ToString
            DINFODATA = Nothing
        End If

        ' Set on every page, so the report always prints portrait whatever the page setup held.
        ReportPrintDocument.DefaultPageSettings.Landscape = False

        Dim Dtxt As New StringBuilder
        ' The caption is localized text 546 with the placeholder replaced by DocumentTitle,
        ' followed by a separator and the job timestamp.
        Dtxt.Append(ResourceStrings.Texts(546).Replace(StringLookup.GetString2(-118242308), DocumentTitle))
        Dtxt.Append(StringLookup.GetString2(-118243281))
        Dtxt.Append(_pendingTitle)
        MyString = Dtxt.ToString

        'SET DOCUMENT NAME
        ReportPrintDocument.DocumentName = MyString

        'Draw CAPTION
        Dim F As New Font(StringLookup.GetString2(-118237614), 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)
        szf = Ev.Graphics.MeasureString(MyString, F, New SizeF(E_Width, E_Height), sf, MyString.Length, 1)
        ' Centered across the paper: half the paper width minus half the text width. With a paper
        ' width of 850 and text 300 wide, x = 425 - 150 = 275.
        Ev.Graphics.DrawString(MyString, F, Brushes.Black, CInt(ReportPrintDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(szf.Width * 0.5), 10, New StringFormat(StringFormatFlags.LineLimit))

        Dtxt = New StringBuilder
        Dtxt.Append(ResourceStrings.Texts(193))
        Dtxt.Append(StringLookup.GetString2(-118237091))
        MyString = Dtxt.ToString
        szf = Ev.Graphics.MeasureString(MyString, F, New SizeF(E_Width, E_Height), sf, MyString.Length, 1)
        ' The footer sits 55 units above the bottom edge, after subtracting its own height.
        Ev.Graphics.DrawString(MyString, F, Brushes.Black, CInt(ReportPrintDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(szf.Width * 0.5), ReportPrintDocument.DefaultPageSettings.PaperSize.Height - szf.Height - 55, New StringFormat(StringFormatFlags.LineLimit))

        Dtxt = New StringBuilder
        Dtxt.Append(ResourceStrings.Texts(199))
        Dtxt.Append(" "c)
        Dtxt.Append(_defaultTtl.ToString())
        MyString = Dtxt.ToString

        fp = New Font(StringLookup.GetString2(-118237614), 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)

        szf = Ev.Graphics.MeasureString(MyString, fp, New SizeF(E_Width, E_Height), sf, MyString.Length, 1)
        ' Right-aligned: the page number ends 65 units inside the right edge, level with the
        ' footer.
        Ev.Graphics.DrawString(MyString, fp, Brushes.Black, ReportPrintDocument.DefaultPageSettings.PaperSize.Width - szf.Width - 65, ReportPrintDocument.DefaultPageSettings.PaperSize.Height - szf.Height - 55, New StringFormat(StringFormatFlags.LineLimit))

        ' PrintPage returns the index where the next page must resume; it is kept in a field
        ' because each page is a separate call.
        _printCharIndex = _editor.PrintPage(False, Ev, _printCharIndex, _editor.TextLength)

        ' Pages continue until the resume index reaches the end of the editor text.
        If _printCharIndex < _editor.TextLength Then
            Ev.HasMorePages = True
        Else
            ' Resetting the static counter makes the next job number its pages from 1 again and
            ' take a new timestamp.
            _printPageNumberReset = 0
            _defaultTtl = 0
            Ev.HasMorePages = False
        End If

        ' This runs after HasMorePages is decided, so the chart is drawn on every page, not just
        ' the first.
        If Preferences.OptionEnabledD And _chartRenderer.IsReady() Then
            Dim IMAGE_WIDTH As Integer
            Dim IMAGE_HEIGHT As Integer
            ' Width and height are capped separately, so an oversized chart is squeezed rather
            ' than scaled to keep its shape. A 900 x 300 image with a width cap of 700 prints at
            ' 700 x 300.
            If _chartImage.Width <= SharedState2.MaxLength Then
                IMAGE_WIDTH = _chartImage.Width
            Else
                IMAGE_WIDTH = SharedState2.MaxLength
            End If

            If _chartImage.Height <= SharedState2.DefaultWidth Then
                IMAGE_HEIGHT = _chartImage.Height
            Else
                IMAGE_HEIGHT = SharedState2.DefaultWidth
            End If

            Ev.Graphics.DrawImage(_chartImage, 70, 10, IMAGE_WIDTH, IMAGE_HEIGHT)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the print job ends, because the editor must stay alive until the last page has
    ''' been drawn.
    ''' </summary>
    Private Sub OnPrintEnd(ByVal SenderObject As Object, _
                           ByVal EventArguments As System.Drawing.Printing.PrintEventArgs)
        On Error Resume Next
        With _editor
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With
    End Sub

#End Region

    Private Sub CopySelection2(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        If ContentRichTextBox.SelectionLength > 0 Then _
            ContentRichTextBox.Copy()
    End Sub

    Private Sub SelectAllText2(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ContentRichTextBox.SelectAll()
    End Sub

    Private Sub OnToolbarClick(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ClearALLRichTextboxResults(e, i)
    End Sub

    Private Sub SearchSelectedTextFirst(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextSecond(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextThird(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextFourth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextFifth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextSixth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub CopyOrPasteSelection(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ' With no selection this item pastes; with a selection it opens a lookup for the selected
        ' text.
        If ContentRichTextBox.SelectedText = String.Empty Then
            PasteIntoEditor(e, i)
        Else
            ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), ContentRichTextBox.SelectedText)
        End If
    End Sub

    Private Sub OnInsertClick(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        PasteItemToTextBox(e, i)
    End Sub

    Private Sub SearchSelectedTextSeventh(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextEighth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextNinth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextTenth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextEleventh(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextTwelfth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextThirteenth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextFourteenth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub SearchSelectedTextFifteenth(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OnZoomChanged(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        _colorIndex = ColorTrackBar.Value
        ' While a run is active and not paused, the chart is redrawn here only if
        ' ShowHiddenCheckBox is checked; otherwise only _colorIndex changes.
        If ShowHiddenCheckBox.Checked Or (Not IsRunning Or IsPaused) Then
            RenderChart()
        End If
    End Sub

    Private Sub OnTrayIconClick(ByVal e As Object, ByVal i As System.Windows.Forms.MouseEventArgs)
        On Error Resume Next
        ' Clearing _isLoaded ends the wait loop in MinimizeToTray.
        TrayNotifyIcon.Visible = False
        _isLoaded = False
        Me.Show()
    End Sub

    Private Sub MinimizeToTray(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        ' The flag must be set before hiding, because the loop below tests it right away.
        _isLoaded = True
        TrayNotifyIcon.Text = Me.Text
        TrayNotifyIcon.Visible = True
        Me.Hide()
        ' This blocks the caller until the tray icon is clicked. DoEvents keeps the tray icon and
        ' menus responsive, and Sleep(1) stops the loop from spinning a CPU core.
        While _isLoaded
            Threading.Thread.Sleep(1)
            Application.DoEvents()
        End While
    End Sub

    Private Sub OnMinimizeClick(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        MinimizeToTray(e, i)
    End Sub

    ''' <summary>
    ''' Rebuilds both search submenus from SharedState2._itemsByName. It enables each item according
    ''' to its kind and what is selected. The statics cache the last build, so repeated calls do
    ''' nothing until something changes.
    ''' </summary>
    Private Sub UpdateMenuItems2()
        Dim index, enabledCount As Integer
        Static _isTopMost As Boolean
        Static _lastMenuKey As String
        Static _lastSelectedText As String
        On Error Resume Next
        ' An empty or changed selection clears the remembered key. The check below then sees a
        ' mismatch and rebuilds, unless SharedState2._currentKey is itself empty.
        If ContentRichTextBox.SelectionLength = 0 Or Not (ContentRichTextBox.SelectedText = _lastSelectedText) Then
            _lastMenuKey = String.Empty
        End If
        ' _isTopMost means the items are already built. A changed key or item count forces a
        ' rebuild from empty menus.
        If _isTopMost Then
            If Not (_lastMenuKey = SharedState2._currentKey) Or Not (SharedState2._itemsByName.Count = SearchMenuItem.DropDownItems.Count) Then
                _isTopMost = False
                SearchMenuItem.DropDownItems.Clear()
                ContextSearchMenuItem.DropDownItems.Clear()
                _lastMenuKey = SharedState2._currentKey
            End If
        Else
            _lastMenuKey = SharedState2._currentKey
        End If
        If Not _isTopMost Then
            ' Set before building, so calls that come in again during the build do not start a
            ' second one.
            _isTopMost = True
            Dim enable As Boolean
            Dim word As String = String.Empty
            Dim kind, wordEnd, wordStart As Integer
            Dim info As CurrentWordInfo
            Dim wordLength As Integer
            Dim key As String
            If ContentRichTextBox.SelectedText.Length > 0 Then
                info = New CurrentWordInfo(ContentRichTextBox)
                wordStart = info.GetWordStart()
                wordEnd = info.GetWordStart() + info.GetWordLength()
                wordLength = info.GetWordLength()
                word = info.GetWord()
                ' If the word around the caret contains the selection, ignoring case, the
                ' selection alone is used. A partial selection therefore narrows what is looked
                ' up.
                If LCase(word).Contains(LCase(ContentRichTextBox.SelectedText)) Then
                    word = ContentRichTextBox.SelectedText
                End If
                With TextContextMenu.Items
                    ' kind 1 is an IP address or the special word matched here, kind 2 is a host
                    ' name, kind 3 is any other text, and kind 0 means nothing is selected.
                    If TextPatterns.IpAddressPattern.IsMatch(word) Or LCase(word) = StringLookup.GetString2(-118236842) Then
                        kind = 1
                    ElseIf TextPatterns.HostNamePattern.IsMatch(word) Then
                        kind = 2
                    Else
                        kind = 3
                    End If
                End With
            Else
                kind = 0
            End If
            ' index follows the order in which keys are enumerated. DropDownItems(index) is
            ' therefore always the pair just added, and the index string tags the item for
            ' RunSearchItem.
            For Each key In SharedState2._itemsByName.Keys
                With SharedState2._itemsByName(key)
                    enable = False
                    SearchMenuItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf RunSearchItem, index.ToString()))
                    ContextSearchMenuItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf RunSearchItem, index.ToString()))
                    ' Always items are always enabled and Disabled items never are. Every other
                    ' kind needs a non-empty word: AnyText accepts any word, IpOrHost accepts kind
                    ' 1 or 2, IpAddress only kind 1, and HostName only kind 2.
                    If .Kind = SavedItem.ItemKind.Always Then
                        enable = True
                    ElseIf .Kind = SavedItem.ItemKind.Disabled Then
                        enable = False
                    ElseIf word <> String.Empty Then
                        If .Kind = SavedItem.ItemKind.AnyText Then
                            enable = True
                        Else
                            Select Case kind
                                Case 1
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.IpAddress Then
                                        enable = True
                                    End If
                                Case 2
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.HostName Then
                                        enable = True
                                    End If
                            End Select
                        End If
                    End If
                    SearchMenuItem.DropDownItems(index).Enabled = enable
                    ContextSearchMenuItem.DropDownItems(index).Enabled = enable
                    If enable Then
                        enabledCount += 1
                    End If
                    index += 1
                End With
            Next
            ' The parent menus are enabled only when at least one child item is enabled, so an
            ' all-grey submenu never opens.
            If enabledCount > 0 Then
                SearchMenuItem.Enabled = True
                ContextSearchMenuItem.Enabled = True
            Else
                SearchMenuItem.Enabled = False
                ContextSearchMenuItem.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both the opening and paint handlers call the update, and the cache in UpdateMenuItems2 keeps
    ''' repeated paint calls cheap.
    ''' </summary>
    Private Sub OnMenuOpening(ByVal e As System.Object, ByVal i As System.EventArgs)
        On Error Resume Next
        UpdateMenuItems2()
    End Sub

    Private Sub OnMenuPaint(ByVal e As System.Object, ByVal i As System.Windows.Forms.PaintEventArgs)
        On Error Resume Next
        UpdateMenuItems2()
    End Sub

    ''' <summary>
    ''' Several controls share one text index, for example 229 for Exit and Close. Changing one
    ''' entry in ResourceStrings.Texts renames all of them.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        TrayTitleMenuItem.Text = ResourceStrings.Texts(247)
        TrayNewMenuItem.Text = ResourceStrings.Texts(241)
        TrayRestoreMenuItem.Text = ResourceStrings.Texts(240)
        TrayPingMenuItem.Text = ResourceStrings.Texts(216)
        TrayOpenMenuItem.Text = ResourceStrings.Texts(238)
        NewToolButton.Text = ResourceStrings.Texts(241)
        PingToolButton.Text = ResourceStrings.Texts(216)
        OpenToolButton.Text = ResourceStrings.Texts(238)
        SaveToolButton.Text = ResourceStrings.Texts(220)
        ThemeToolButton.Text = ResourceStrings.Texts(235)
        PrintToolButton.Text = ResourceStrings.Texts(221)
        UndoToolButton.Text = ResourceStrings.Texts(225)
        StopToolButton.Text = ResourceStrings.Texts(217)
        ExportToolButton.Text = ResourceStrings.Texts(236)
        ClearToolButton.Text = ResourceStrings.Texts(218)
        CutToolButton.Text = ResourceStrings.Texts(209)
        CopyToolButton.Text = ResourceStrings.Texts(554)
        PasteToolButton.Text = ResourceStrings.Texts(541)
        ExitToolButton.Text = ResourceStrings.Texts(229)
        EditToolButton.Text = ResourceStrings.Texts(233)
        ColorToolButton.Text = ResourceStrings.Texts(214)
        ToolsDropDownButton.Text = ResourceStrings.Texts(239)
        ViewToolButton.Text = ResourceStrings.Texts(234)
        TraceToolButton.Text = ResourceStrings.Texts(231)
        FontToolButton.Text = ResourceStrings.Texts(213)
        HelpToolButton.Text = ResourceStrings.Texts(226)
        OptionsToolButton.Text = ResourceStrings.Texts(219)
        FindToolButton.Text = ResourceStrings.Texts(211)
        LogToolButton.Text = ResourceStrings.Texts(244)
        ReplaceToolButton.Text = ResourceStrings.Texts(212)
        SettingsToolButton.Text = ResourceStrings.Texts(230)
        AboutToolButton.Text = ResourceStrings.Texts(232)
        StatisticsToolButton.Text = ResourceStrings.Texts(280)
        AutoStartMenuItem.Text = ResourceStrings.Texts(435)
        AutoStartToolButton.Text = ResourceStrings.Texts(435)
        OpenButton.Text = ResourceStrings.Texts(316)
        SaveButton.Text = ResourceStrings.Texts(317)
        CloseButton.Text = ResourceStrings.Texts(229)
        RefreshButton.Text = ResourceStrings.Texts(226)
        EnableCheckBox.Text = ResourceStrings.Texts(326)
        ' These checkboxes get a fixed prefix in front of the localized text.
        ShowHiddenCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(325)
        ReadOnlyCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(326)
        HintLabel.Text = ResourceStrings.Texts(547)
        LegendLabel.Text = ResourceStrings.Texts(548)
        AutoScrollCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(327)
        ContextSelectAllMenuItem.Text = ResourceStrings.Texts(228)
        ContextDeleteMenuItem.Text = ResourceStrings.Texts(210)
        ContextSaveMenuItem.Text = ResourceStrings.Texts(220)
        ContextSearchMenuItem.Text = ResourceStrings.Texts(246)
        ContextThemeMenuItem.Text = ResourceStrings.Texts(235)
        ContextChartMenuItem.Text = ResourceStrings.Texts(137)
        ContextRedoMenuItem.Text = ResourceStrings.Texts(227)
        ContextPrintPreviewMenuItem.Text = ResourceStrings.Texts(222)
        TrayShowMenuItem.Text = ResourceStrings.Texts(433)
        TrayHideMenuItem.Text = ResourceStrings.Texts(434)
        ContextPrintMenuItem.Text = ResourceStrings.Texts(221)
        ContextUndoMenuItem.Text = ResourceStrings.Texts(225)
        ContextStopMenuItem.Text = ResourceStrings.Texts(217)
        InputLabel.Text = ResourceStrings.Texts(295)
        LevelLabel.Text = ResourceStrings.Texts(436)
        ModeLabel.Text = ResourceStrings.Texts(437)
        ResultLabel.Text = ResourceStrings.Texts(298)
        SubtitleLabel.Text = ResourceStrings.Texts(299)
        TitleLabel.Text = ResourceStrings.Texts(297)
        ErrorLabel.Text = ResourceStrings.Texts(376)
        UnitLabel.Text = ResourceStrings.Texts(549) & StringLookup.GetString2(-118227927) & ResourceStrings.Texts(551) & StringLookup.GetString2(-118227946) & ResourceStrings.Texts(550)
        CaptionLabel.Text = ResourceStrings.Texts(427) & StringLookup.GetString2(-118227965)
        InfoLabel.Text = ResourceStrings.Texts(552) & StringLookup.GetString2(-118227927) & ResourceStrings.Texts(551) & StringLookup.GetString2(-118227724)
        DetailLabel.Text = ResourceStrings.Texts(429) & StringLookup.GetString2(-118227716)
        NoteLabel.Text = ResourceStrings.Texts(553) & StringLookup.GetString2(-118227757)
        TotalLabel.Text = ResourceStrings.Texts(375)
        ExportButton.Text = ResourceStrings.Texts(236)
        ' The filter string alternates descriptions and patterns. The order of the four entries
        ' fixes the 1-based FilterIndex values.
        SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        PingMenuItem.Text = ResourceStrings.Texts(216)
        DeleteMenuItem.Text = ResourceStrings.Texts(210)
        SaveMenuItem.Text = ResourceStrings.Texts(220)
        SearchMenuItem.Text = ResourceStrings.Texts(246)
        ChartMenuItem.Text = ResourceStrings.Texts(137)
        PrintMenuItem.Text = ResourceStrings.Texts(221)
        UndoMenuItem.Text = ResourceStrings.Texts(225)
        StopMenuItem.Text = ResourceStrings.Texts(217)
        ClearMenuItem.Text = ResourceStrings.Texts(218)
        CutMenuItem.Text = ResourceStrings.Texts(209)
        ExitMenuItem.Text = ResourceStrings.Texts(229)
        EditMenuItem.Text = ResourceStrings.Texts(233)
        StatisticsMenuItem.Text = ResourceStrings.Texts(280)
        ColorMenuItem.Text = ResourceStrings.Texts(214)
        TraceMenuItem.Text = ResourceStrings.Texts(231)
        FontMenuItem.Text = ResourceStrings.Texts(213)
        OptionsMenuItem.Text = ResourceStrings.Texts(219)
        FindMenuItem.Text = ResourceStrings.Texts(211)
        ReplaceMenuItem.Text = ResourceStrings.Texts(212)
        SettingsMenuItem.Text = ResourceStrings.Texts(230)
        ZoomMenuItem.Text = ResourceStrings.Texts(215)
        AboutMenuItem.Text = ResourceStrings.Texts(232)
        PopupClearMenuItem.Text = ResourceStrings.Texts(218)
        PopupCutMenuItem.Text = ResourceStrings.Texts(209)
        PopupPageSetupMenuItem.Text = ResourceStrings.Texts(223)
        PopupCopyMenuItem.Text = ResourceStrings.Texts(554)
        PopupPasteMenuItem.Text = ResourceStrings.Texts(541)
        PopupExitMenuItem.Text = ResourceStrings.Texts(229)
        PopupEditMenuItem.Text = ResourceStrings.Texts(233)
        PopupLanguageMenuItem.Text = ResourceStrings.Texts(224)
        PopupStatisticsMenuItem.Text = ResourceStrings.Texts(280)
        PopupColorMenuItem.Text = ResourceStrings.Texts(214)
        PopupToolsMenuItem.Text = ResourceStrings.Texts(239)
        PopupViewMenuItem.Text = ResourceStrings.Texts(234)
        PopupTraceMenuItem.Text = ResourceStrings.Texts(231)
        PopupFontMenuItem.Text = ResourceStrings.Texts(213)
        PopupHelpMenuItem.Text = ResourceStrings.Texts(226)
        PopupOptionsMenuItem.Text = ResourceStrings.Texts(219)
        PopupFindMenuItem.Text = ResourceStrings.Texts(211)
        PopupLogMenuItem.Text = ResourceStrings.Texts(244)
        PopupReplaceMenuItem.Text = ResourceStrings.Texts(212)
        PopupSettingsMenuItem.Text = ResourceStrings.Texts(230)
        PopupZoomMenuItem.Text = ResourceStrings.Texts(215)
        PopupUpdateMenuItem.Text = ResourceStrings.Texts(237)
        PopupAboutMenuItem.Text = ResourceStrings.Texts(232)
        FourthRadioButton.Text = ResourceStrings.Texts(321)
        ThirdRadioButton.Text = ResourceStrings.Texts(322)
        SecondRadioButton.Text = ResourceStrings.Texts(323)
        FirstRadioButton.Text = ResourceStrings.Texts(324)
        ' Setting Me.Text raises TextChanged again. OnFormLoad only reacts to text 627, so this
        ' second event is ignored unless text 443 with the title happens to equal text 627.
        Me.Text = ResourceStrings.Texts(443).Replace(StringLookup.GetString2(-118242308), DocumentTitle)
    End Sub

    ''' <summary>
    ''' Handles TextChanged rather than Load. The localized setup, chart rendering and layout run
    ''' only when the caption equals localized text 627.
    ''' </summary>
    Private Sub OnFormLoad(ByVal e As System.Object, ByVal i As System.EventArgs) Handles Me.TextChanged
        If Me.Text = ResourceStrings.Texts(627) Then
            ApplyLocalizedText()
            RenderChart()
            RenderSummaryImage()
            LayoutControls(e, i)
        End If
    End Sub

End Class
