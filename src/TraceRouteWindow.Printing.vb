Imports System.Drawing.Printing
Imports System.Text

Partial Class TraceRouteWindow
    Inherits Form

    Private HeaderStamp As String
    Private IsMenuBuilt As Boolean
    Private PrintedPages As Integer
    Private LastSearchText As String
    ''' <summary>
    ''' Number of the page being printed, starting at 1, and 0 between print runs.
    ''' </summary>
    Private PageNumber As Integer
    Private LastSelection As String

    Private Sub OnBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        On Error Resume Next
        PrintOffset = 0
        _dataStore = New PrintableRichTextBox
        Dim combinedImage As Bitmap
        Dim printWidth, pictureHeight, pictureWidth As Integer
        Dim savedClipboard As Object
        Dim clipboardKind As Integer
        With _dataStore
            .Font = MainRichTextBox.Font
            .DetectUrls = False
            .AppendText(" " & vbCrLf)
            .AppendText(" " & vbCrLf)
            .AppendText(" " & vbCrLf)
            .AppendText(MainRichTextBox.Text)
            With PrintDocument1.DefaultPageSettings
                ' Margins are in hundredths of an inch, and they are only ever reduced here, never
                ' enlarged.
                If .Margins.Right > 35 Then .Margins.Right = 35
                If .Margins.Left > 70 Then .Margins.Left = 70
                printWidth = CInt(.PrintableArea.Width - (.Margins.Left + .Margins.Right))
            End With

            'Determine the amount of space between each of the 2 pictures 
            Const between As Integer = 5

            ' Clamped to 200..350 px per image, keeping the height at a 350:230 ratio. Example:
            ' printable width 827 minus margins 70 + 35 gives 722, so (722 - 5) / 2 = 358.5, which
            ' is clamped to 350. A width of 300 gives a height of 300 * 230 / 350 = 197.
            pictureWidth = CInt((printWidth - between) / 2)
            If pictureWidth > 350 Then pictureWidth = 350
            If pictureWidth < 200 Then pictureWidth = 200
            If pictureWidth <> FirstPictureBox.Width Then
                pictureHeight = CInt(pictureWidth * 230 / 350)
            Else
                pictureHeight = FirstPictureBox.Height
            End If

            Dim firstImage As New Bitmap(FirstPictureBox.Image)
            Dim firstResized As New Bitmap(ImageHelper.ResizeImage(firstImage, pictureWidth, pictureHeight))
            Dim secondImage As New Bitmap(SecondPictureBox.Image)
            Dim secondResized As New Bitmap(ImageHelper.ResizeImage(secondImage, pictureWidth, pictureHeight))
            combinedImage = ImageHelper.CombineImages(firstResized, secondResized, between, pictureWidth, pictureHeight, False)

            ' The clipboard carries the image into the RichTextBox. Only the first matching
            ' format, in the order text, image, audio, file list, is saved and put back. Any other
            ' clipboard content is cleared afterwards.
            savedClipboard = Nothing
            If Clipboard.ContainsText() Then
                savedClipboard = Clipboard.GetText()
                clipboardKind = 1
            ElseIf Clipboard.ContainsImage() Then
                savedClipboard = Clipboard.GetImage()
                clipboardKind = 2
            ElseIf Clipboard.ContainsAudio() Then
                savedClipboard = Clipboard.GetAudioStream()
                clipboardKind = 3
            ElseIf Clipboard.ContainsFileDropList() Then
                savedClipboard = Clipboard.GetFileDropList()
                clipboardKind = 4
            Else
                clipboardKind = 0
            End If

            Clipboard.SetImage(combinedImage)
            .SelectionStart = 0
            .SelectionLength = 0
            ' The image is pasted at offset 0, ahead of the three blank lines and the output text.
            ' Paste reads the clipboard, so the restore below must come after it.
            .Paste()
            Application.DoEvents()

            'close all the resourses and put everythimg back to the way it was
            If clipboardKind = 1 Then
                Clipboard.SetText(CStr(savedClipboard))
            ElseIf clipboardKind = 2 Then
                Clipboard.SetImage(CType(savedClipboard, Image))
            ElseIf clipboardKind = 3 Then
                Clipboard.SetAudio(CType(savedClipboard, System.IO.Stream))
            ElseIf clipboardKind = 4 Then
                Clipboard.SetFileDropList(CType(savedClipboard, System.Collections.Specialized.StringCollection))
            Else
                Clipboard.Clear()
            End If
            Application.DoEvents()
            combinedImage.Dispose()
            secondResized.Dispose()
            secondImage.Dispose()
            firstResized.Dispose()
            firstImage.Dispose()
        End With

        ' LogoImage is set only when the option is on and HasImage() returns True. Otherwise the previous
        ' value stays.
        If Preferences.OptionEnabledD Then
            _logoSource = New ImageSource(Preferences.SecondaryHost)
            If _logoSource.HasImage() Then
                LogoImage = New Bitmap(_logoSource.GetImagePath())
            End If
        End If
    End Sub

    Private Sub OnPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        Dim layoutHeight As Integer
        Dim fntView2 As System.Drawing.Font
        Dim format2 As New Drawing.StringFormat(StringFormatFlags.LineLimit)
        PageNumber = PageNumber + 1
        Dim layoutWidth As Integer
        Dim myString2 As String
        Dim sizef2 As System.Drawing.SizeF
        Dim intwidth, inHeight As Integer

        ' The stamp is built on the first page only, so every page of a run shows the same time.
        If PageNumber = 1 Then
            Dim printDate As New StringBuilder
            With printDate
                .Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(DatePart(StringLookup.GetString2(-118228572), Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1).ToString(StringLookup.GetString2(-118228547)))
                .Append(" "c)
                .Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
                HeaderStamp = .ToString()
                Me.HeaderStamp = DateTime.Now.ToString()
            End With
        End If

        PrintDocument1.DefaultPageSettings.Landscape = False

        Dim _PrintTitle As New StringBuilder
        With _PrintTitle
            .Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), DocumentName))
            .Append("          @ ")
            .Append(HeaderStamp)
        End With

        myString2 = _PrintTitle.ToString

        '** Print Title
        PrintDocument1.DocumentName = myString2
        fntView2 = New System.Drawing.Font("Microsoft Sans Serif", 8.25, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        sizef2 = e.Graphics.MeasureString(myString2, fntView2, New System.Drawing.SizeF(layoutWidth, layoutHeight), format2, myString2.Length, 1)
        ' Centred horizontally: half the paper width minus half the text width. Example: paper
        ' 850, text 300, x = 425 - 150 = 275. Paper units are hundredths of an inch.
        e.Graphics.DrawString(myString2, fntView2, System.Drawing.Brushes.Black, CInt(PrintDocument1.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(sizef2.Width * 0.5), 10, format2)

        '** Print Footer
        Dim _lFooter As New StringBuilder
        With _lFooter
            .Append(ResourceStrings.Texts(193))
            .Append(StringLookup.GetString2(-118237091))
        End With
        myString2 = _lFooter.ToString

        sizef2 = e.Graphics.MeasureString(myString2, fntView2, New System.Drawing.SizeF(layoutWidth, layoutHeight), format2, myString2.Length, 1)
        ' Footer and page number share the baseline 55 units above the paper's bottom edge. The
        ' page number is right-aligned 65 units from the right edge.
        e.Graphics.DrawString(myString2, fntView2, System.Drawing.Brushes.Black, CInt(PrintDocument1.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(sizef2.Width * 0.5), PrintDocument1.DefaultPageSettings.PaperSize.Height - sizef2.Height - 55, format2)

        '** Page Numbers
        Dim _PageNumbers As New StringBuilder
        With _PageNumbers
            .Append(ResourceStrings.Texts(199))
            .Append(" "c)
            .Append(PageNumber.ToString)
        End With
        myString2 = _PageNumbers.ToString

        fntView2.Dispose()
        fntView2 = New System.Drawing.Font("Microsoft Sans Serif", 8.25, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sizef2 = e.Graphics.MeasureString(myString2, fntView2, New System.Drawing.SizeF(layoutWidth, layoutHeight), format2, myString2.Length, 1)
        e.Graphics.DrawString(myString2, fntView2, System.Drawing.Brushes.Black, PrintDocument1.DefaultPageSettings.PaperSize.Width - sizef2.Width - 65, PrintDocument1.DefaultPageSettings.PaperSize.Height - sizef2.Height - 55, format2)
        fntView2.Dispose()
        format2.Dispose()

        ' PrintPage returns the offset of the first character not yet printed. Printing continues
        ' while that offset is short of TextLength.
        PrintOffset = _dataStore.PrintPage(False, e, PrintOffset, _dataStore.TextLength)

        If PrintOffset < _dataStore.TextLength Then
            e.HasMorePages = True
        Else
            ' Page numbering is reset after the last page so the next print run starts at page 1.
            PrintedPages = 0
            PageNumber = 0
            e.HasMorePages = False
        End If

        If Preferences.OptionEnabledD And _logoSource.HasImage() Then
            'we Print in FULL size
            If LogoImage.Width <= SharedState2.LogoMaxWidth Then
                intwidth = LogoImage.Width
            Else
                intwidth = SharedState2.LogoMaxWidth
            End If

            If LogoImage.Height <= SharedState2.LogoMaxHeight Then
                inHeight = LogoImage.Height
            Else
                inHeight = SharedState2.LogoMaxHeight
            End If
            ' The image is drawn at its own size but never wider than LogoMaxWidth or taller than
            ' LogoMaxHeight.
            e.Graphics.DrawImage(LogoImage, 70, 10, intwidth, inHeight)
        End If

    End Sub

    ''' <summary>
    ''' _dataStore lives for one print run. It is disposed here and OnBeginPrint creates a new one.
    ''' </summary>
    Private Sub ClearPrintBox(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.EndPrint
        On Error Resume Next
        With _dataStore
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With
    End Sub

    Private Sub CopySelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThirdMenuItem.Click
        On Error Resume Next
        If MainRichTextBox.SelectionLength > 0 Then MainRichTextBox.Copy()
    End Sub

    Private Sub SelectAllText2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSeleccionarTudo.Click
        On Error Resume Next
        MainRichTextBox.SelectAll()
    End Sub

    Private Sub RelaySaveClickFromContextMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGravar.Click
        On Error Resume Next
        SaveClick(sender, e)
    End Sub

    Private Sub OpenWindowForFirstMenuItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForSecondMenuItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem5(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem6(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectionOrReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectionMenuItem.Click, ThirteenthToolStripButton.Click
        On Error Resume Next
        If MainRichTextBox.SelectedText = String.Empty Then
            ' With nothing selected this opens the report in the editor instead of opening a window.
            OpenReportInEditor(sender, e)
        Else
            ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), MainRichTextBox.SelectedText)
        End If
    End Sub

    Private Sub RelayPrintPreviewClickFromPreviewItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreverToolStripMenuItem.Click
        On Error Resume Next
        ' Delegates to PrintPreviewClick.
        PrintPreviewClick(sender, e)
    End Sub

    Private Sub OpenWindowForMenuItem7(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), MainRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchToolForMenuItem8(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), MainRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchToolForMenuItem9(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), MainRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchToolForMenuItem10(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), MainRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchToolForMenuItem11(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), MainRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchToolForMenuItem12(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem13(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem14(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OpenWindowForMenuItem15(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), MainRichTextBox.SelectedText)
    End Sub

    Private Sub OnColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ResultsView.ColumnClick
        On Error Resume Next
        ' Sorting is refused while a run is active or another sort is still in progress.
        If IsRunning = True Then Return
        If IsSorting = True Then Return

        IsSorting = True

        ResultsView.ListViewItemSorter = _listSorter

        With ResultsView
            .BeginUpdate()

            'Check if the specific column was clicked
            If e.Column = _listSorter.Column Then
                'Reverse the current sort direction
                If _listSorter.Order = System.Windows.Forms.SortOrder.Ascending Then
                    _listSorter.Order = System.Windows.Forms.SortOrder.Descending
                Else
                    _listSorter.Order = System.Windows.Forms.SortOrder.Ascending
                End If
            Else
                ' Set the column number that is starting to sort
                _listSorter.Column = e.Column

                _listSorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If

            ' Perform the sort with these new sort options.
            .Sort()
            ListViewHelper.UpdateColumnWidths(ResultsView)

            .EndUpdate()
        End With

        ' On Error Resume Next lets this reset run even if the sort fails, so sorting is never
        ' left blocked.
        IsSorting = False
    End Sub

    Private Sub OnBandWidthChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainTrackBar.ValueChanged
        On Error Resume Next
        BandWidth = MainTrackBar.Value
        ' Redraws when SecondCheckBox is checked, or when nothing is running, or when the run is
        ' paused.
        If SecondCheckBox.Checked Or (Not IsRunning Or IsPaused) Then RenderChart()
    End Sub

    Private Sub OnListMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResultsView.MouseDown
        On Error Resume Next
        If IsRunning = True Then Return

        Dim Length As Integer

        Dim TextInTextBox As String = MainRichTextBox.Text

        Dim strHowCleanString As New StringBuilder

        Dim chrFoundChars() As Char = New Char() {}

        ' Rows with fewer than six subitems or an empty first subitem have no address to search
        ' for.
        If ResultsView.SelectedItems(0).SubItems.Count < 6 Then Return      ' If have no IP return
        strHowCleanString = New StringBuilder
        If ResultsView.SelectedItems(0).SubItems(0).Text = String.Empty Then Return      ' If have no IP return

        Dim strIPtoFind As String
        Dim FindMe As SearchContext
        With strHowCleanString
            .Append(vbLf)
            ' The key is wrapped in a line feed and a trailing space, so it only matches at the
            ' start of a line and as a whole token.
            .Append(TextPadding.PadText(ResultsView.SelectedItems(0).SubItems(0).Text, StringLookup.GetString2(-118236826), 3, 1, 0))
            .Append(" "c)
            strIPtoFind = strHowCleanString.ToString
            FindMe = New SearchContext(TextInTextBox, strIPtoFind, 3, chrFoundChars, 0, True)
        End With

        If FindMe.boolMatched = True Then

            Dim myHostMes As Integer = FindMe.iFindPosition
            ' Scans forward from the match for the first marker whose next five characters differ
            ' from the second marker. The i + 6 check keeps Substring(i + 1, 5) inside the text.
            ' Example: match at 100, marker at 140, so Length = 138 and the selection is 101 with
            ' length 39 for an IP in subitem 4, otherwise 38.
            For i As Integer = myHostMes + 1 To TextInTextBox.Length - 1
                If TextInTextBox.Substring(i, 1) = StringLookup.GetString2(-118237532) Then
                    If i + 6 <= TextInTextBox.Length Then
                        If TextInTextBox.Substring(i + 1, 5) <> StringLookup.GetString2(-118299546) Then
                            Length = i - 2
                            If NetworkHelper.IsIpAddress(ResultsView.SelectedItems(0).SubItems(4).Text) Then
                                SelectRange(myHostMes + 1, Length - myHostMes + 1)
                            Else
                                SelectRange(myHostMes + 1, Length - myHostMes)
                            End If
                            Exit For
                        End If
                    End If
                End If
            Next
        End If

        ' Length stays 0 when the search is not allowed or no end marker is found. Only then is
        ' the search key reported.
        If Length > 0 Then Return

        MsgBox(ResourceStrings.Texts(405).Replace(StringLookup.GetString2(-118242308), strIPtoFind), vbInformation, ResourceStrings.Texts(488))

    End Sub

    Private Function SelectRange(ByVal start As Integer, ByVal length As Integer) As Boolean
        On Error Resume Next
        ' Scrolling to the end and then to the start brings the whole range into view with its
        ' start visible.
        If length > -1 Then
            MainRichTextBox.SelectionStart = start + length
            MainRichTextBox.ScrollToCaret()
            MainRichTextBox.SelectionStart = start
            MainRichTextBox.ScrollToCaret()
            MainRichTextBox.SelectionLength = length
            MainRichTextBox.Focus()
            Application.DoEvents()
        End If
    End Function

    Private Sub RestoreFromTray(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseClick
        On Error Resume Next
        TrayIcon.Visible = False
        IsWaitingForTray = False
        Me.Show()
    End Sub

    Private Sub MinimizeToTray(ByVal sender As Object, ByVal e As System.EventArgs) Handles BFBotSystemTray.Click
        On Error Resume Next
        IsWaitingForTray = True
        TrayIcon.Text = Me.Text
        TrayIcon.Visible = True
        Me.Hide()
        ' This handler does not return until RestoreFromTray clears IsWaitingForTray. DoEvents
        ' keeps the tray icon's mouse events flowing meanwhile, and Sleep(1) stops the loop
        ' spinning at full CPU.
        Do While IsWaitingForTray
            System.Threading.Thread.Sleep(1)
            Application.DoEvents()
        Loop
    End Sub

    Private Sub OnMinimizeClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemTrayToolStripMenuItem.Click
        On Error Resume Next
        MinimizeToTray(sender, e)
    End Sub

    Private Sub UpdateMenuState()
        Dim index, enabledCount As Integer
        On Error Resume Next
        ' Clearing LastSearchText makes it differ from a non-empty _currentKey below, which forces
        ' the tool menus to be rebuilt.
        If MainRichTextBox.SelectionLength = 0 Or Not (MainRichTextBox.SelectedText = LastSelection) Then
            LastSearchText = String.Empty
        End If
        If IsMenuBuilt Then
            ' Rebuilding happens only when the key or the number of saved items changed. This
            ' method runs on every paint, so the IsMenuBuilt flag keeps it cheap.
            If Not (LastSearchText = SharedState2._currentKey) Or Not (SharedState2._itemsByName.Count = ToolsMenuItem.DropDownItems.Count) Then
                IsMenuBuilt = False
                ToolsMenuItem.DropDownItems.Clear()
                ToolsContextItem.DropDownItems.Clear()
                LastSearchText = SharedState2._currentKey
            End If
        Else
            LastSearchText = SharedState2._currentKey
        End If

        If Not IsMenuBuilt Then
            IsMenuBuilt = True
            Dim enableItem As Boolean
            Dim word As String = String.Empty
            Dim wordKind, wordEnd, wordStart As Integer
            Dim wordInfo As CurrentWordInfo
            Dim wordLength As Integer
            Dim key As String

            If MainRichTextBox.SelectedText.Length > 0 Then
                wordInfo = New CurrentWordInfo(MainRichTextBox)
                wordStart = wordInfo.GetWordStart()
                wordEnd = wordInfo.GetWordStart() + wordInfo.GetWordLength()
                wordLength = wordInfo.GetWordLength()
                word = wordInfo.GetWord()
                ' When the selection lies inside the word under the caret, ignoring case, the
                ' selection itself is used as the word.
                If LCase(word).Contains(LCase(MainRichTextBox.SelectedText)) Then
                    word = MainRichTextBox.SelectedText
                End If
                With ContextMenu.Items
                    ' wordKind: 0 no selection, 1 address, 2 host name, 3 anything else.
                    If TextPatterns.IpAddressPattern.IsMatch(word) Or LCase(word) = StringLookup.GetString2(-118236842) Then
                        wordKind = 1
                    ElseIf TextPatterns.HostNamePattern.IsMatch(word) Then
                        wordKind = 2
                    Else
                        wordKind = 3
                    End If
                End With
            Else
                wordKind = 0
            End If

            For Each key In SharedState2._itemsByName.Keys
                Dim item As SavedItem = SharedState2._itemsByName(key)
                enableItem = False

                ' Both menus get identical items in the same order, so DropDownItems(index) in
                ' either menu and the index tag all refer to the same saved item.
                ToolsMenuItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(item.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf MenuItemClicked, index.ToString()))
                ToolsContextItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(item.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf MenuItemClicked, index.ToString()))

                ' Always and Never ignore the selection. Every other kind needs a non-empty word.
                ' Any accepts every word, Address accepts kinds 1 and 2, IpAddress only 1 and
                ' HostName only 2. A kind-3 word therefore enables only Any items.
                If item.Kind = SavedItem.ItemKind.Always Then
                    enableItem = True
                ElseIf item.Kind = SavedItem.ItemKind.Disabled Then
                    enableItem = False
                ElseIf word <> String.Empty Then
                    If item.Kind = SavedItem.ItemKind.AnyText Then
                        enableItem = True
                    Else
                        Select Case wordKind
                            Case 1
                                If item.Kind = SavedItem.ItemKind.IpOrHost Or item.Kind = SavedItem.ItemKind.IpAddress Then
                                    enableItem = True
                                End If
                            Case 2
                                If item.Kind = SavedItem.ItemKind.IpOrHost Or item.Kind = SavedItem.ItemKind.HostName Then
                                    enableItem = True
                                End If
                        End Select
                    End If
                End If

                ToolsMenuItem.DropDownItems(index).Enabled = enableItem
                ToolsContextItem.DropDownItems(index).Enabled = enableItem
                If enableItem Then enabledCount += 1
                index += 1
                item = Nothing
            Next

            ' A parent menu is enabled only if at least one of its items is.
            If enabledCount > 0 Then
                ToolsMenuItem.Enabled = True
                ToolsContextItem.Enabled = True
            Else
                ToolsMenuItem.Enabled = False
                ToolsContextItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub OnMenuOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu.Opening, FerramentasToolStripMenuItem.DropDownOpening
        On Error Resume Next
        UpdateMenuState()
    End Sub

    Private Sub HandlePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        UpdateMenuState()
    End Sub
End Class
