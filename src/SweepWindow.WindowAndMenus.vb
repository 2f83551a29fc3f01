Imports System.Resources
Imports System.Threading

Partial Friend NotInheritable Class SweepWindow
    Inherits Form

#Region " Declarations "
    Private _modalActive As Boolean
    Private _menusBuilt As Boolean
    Private _lastSearchText As String
    Private _searchText As String
#End Region

    Private Function SelectRange(start As Integer, length As Integer) As Boolean
        On Error Resume Next
        ' Selecting the end first and then the start scrolls the far end into view before the near
        ' one, so the start stays visible with as much of the range after it as fits.
        RichTextBoxResultados.SelectionStart = start + length
        RichTextBoxResultados.ScrollToCaret()
        RichTextBoxResultados.SelectionStart = start
        RichTextBoxResultados.ScrollToCaret()
        RichTextBoxResultados.SelectionLength = length
        RichTextBoxResultados.Focus()
        ' Pumps pending messages so the scroll and selection are painted before the caller
        ' continues.
        Application.DoEvents()
    End Function

    Private Sub RestoreWindow(sender As Object, e As MouseEventArgs) Handles TrayIcon.MouseClick
        On Error Resume Next
        TrayIcon.Visible = False
        ' Clearing the flag ends the wait loop in RunModalLoop once this handler returns.
        _modalActive = False
        Me.Show()
    End Sub

    Private Sub RunModalLoop(sender As Object, e As EventArgs) Handles Item244B.Click
        On Error Resume Next
        _modalActive = True
        TrayIcon.Text = Me.Text
        TrayIcon.Visible = True
        Me.Hide()
        ' Returns only after RestoreWindow clears the flag from the tray icon's mouse handler.
        ' Other events run inside DoEvents meanwhile.
        Do While _modalActive
            ' Sleeping one millisecond keeps the wait from spinning a core at full load.
            Thread.Sleep(1)
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Does not return until the window is restored from the tray.
    ''' </summary>
    Private Sub HandleModalEvent(sender As Object, e As EventArgs) Handles Item244A.Click
        On Error Resume Next
        RunModalLoop(sender, e)
    End Sub

    Private Sub RebuildContextMenus()
        Dim index As Integer, enabledCount As Integer
        On Error Resume Next
        ' An empty or changed selection clears the stored key, so the check below sees a change
        ' whenever the current key is not empty.
        If RichTextBoxResultados.SelectionLength = 0 Or RichTextBoxResultados.SelectedText <> _searchText Then
            _lastSearchText = String.Empty
        End If
        If _menusBuilt Then
            ' Rebuild when the shared key has changed or when saved commands were added or removed
            ' since the last build.
            If _lastSearchText <> SharedState2._currentKey Or SharedState2._itemsByName.Count <> CommandsContextMenuItem.DropDownItems.Count Then
                _menusBuilt = False
                CommandsContextMenuItem.DropDownItems.Clear()
                CommandsMenuItem.DropDownItems.Clear()
                _lastSearchText = SharedState2._currentKey
            End If
        Else
            ' The first call only records the key; the build below runs because the flag is still
            ' false.
            _lastSearchText = SharedState2._currentKey
        End If
        ' This runs on every paint, so the flag keeps unchanged menus from being rebuilt each
        ' time.
        If Not _menusBuilt Then
            _menusBuilt = True
            ' The selection the menus are built for, so a changed selection is seen above.
            _searchText = RichTextBoxResultados.SelectedText
            Dim isEnabled As Boolean
            Dim word As String = String.Empty
            Dim wordType As Integer, wordEnd As Integer, wordStart As Integer
            Dim wordInfo As CurrentWordInfo
            Dim wordLength As Integer
            Dim key As String
            If RichTextBoxResultados.SelectedText.Length > 0 Then
                wordInfo = New CurrentWordInfo(RichTextBoxResultados)
                wordStart = wordInfo.GetWordStart()
                wordEnd = wordInfo.GetWordStart() + wordInfo.GetWordLength()
                wordLength = wordInfo.GetWordLength()
                word = wordInfo.GetWord()
                ' A selection inside the word under the caret is used as is. For example, a word
                ' of "example.com" with "example" selected gives "example".
                If LCase(word).Contains(LCase(RichTextBoxResultados.SelectedText)) Then
                    word = RichTextBoxResultados.SelectedText
                End If
                With EditorContextMenu.Items
                    ' Type 1 is an address or one fixed name, 2 a host name, 3 any other text, 0
                    ' no selection.
                    If TextPatterns.IpAddressPattern.IsMatch(word) Or LCase(word) = StringLookup.GetString2(-118236842) Then
                        wordType = 1
                    ElseIf TextPatterns.HostNamePattern.IsMatch(word) Then
                        wordType = 2
                    Else
                        wordType = 3
                    End If
                End With
            Else
                wordType = 0
            End If
            For Each key In SharedState2._itemsByName.Keys
                With SharedState2._itemsByName(key)
                    isEnabled = False
                    ' Both menus get the same caption, built from the command's arguments with the
                    ' word put in. The tag is the item's position in the key order, which the
                    ' click handler receives.
                    CommandsContextMenuItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf HandleMenuItemClick, index.ToString()))
                    CommandsMenuItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf HandleMenuItemClick, index.ToString()))
                    ' Always is enabled even with no word and Disabled never is. Every other kind
                    ' needs a word. AnyText accepts any word, IpOrHost types 1 and 2, IpAddress
                    ' only 1, HostName only 2.
                    If .Kind = SavedItem.ItemKind.Always Then
                        isEnabled = True
                    ElseIf .Kind = SavedItem.ItemKind.Disabled Then
                        isEnabled = False
                    ElseIf word <> String.Empty Then
                        If .Kind = SavedItem.ItemKind.AnyText Then
                            isEnabled = True
                        Else
                            Select Case wordType
                                Case 1
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.IpAddress Then
                                        isEnabled = True
                                    End If
                                Case 2
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.HostName Then
                                        isEnabled = True
                                    End If
                            End Select
                        End If
                    End If
                    ' index counts up from 0 in step with the items added. It addresses the item
                    ' just added only while both menus start empty.
                    CommandsContextMenuItem.DropDownItems(index).Enabled = isEnabled
                    CommandsMenuItem.DropDownItems(index).Enabled = isEnabled
                    If isEnabled Then
                        enabledCount += 1
                    End If
                    index += 1
                End With
            Next
            ' With no saved commands or none applicable, both parent menus are disabled.
            If enabledCount > 0 Then
                CommandsContextMenuItem.Enabled = True
                CommandsMenuItem.Enabled = True
            Else
                CommandsContextMenuItem.Enabled = False
                CommandsMenuItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub OnMenuOpening(sender As Object, e As EventArgs) Handles EditorContextMenu.Opening, Item237.DropDownOpening
        On Error Resume Next
        RebuildContextMenus()
    End Sub

    ''' <summary>
    ''' A paint runs only the cheap key and count check unless something changed.
    ''' </summary>
    Private Sub RefreshMenusOnPaint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        RebuildContextMenus()
    End Sub

    ''' <summary>
    ''' Several controls share one text index, so changing a translation changes all of them.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        Item247.Text = ResourceStrings.Texts(247)
        RedoMenuItem.Text = ResourceStrings.Texts(241)
        UndoMenuItem.Text = ResourceStrings.Texts(240)
        SMTP_SSL_465_ToolStripMenuItem.Text = ResourceStrings.Texts(216)
        Item238A.Text = ResourceStrings.Texts(238)
        Item241.Text = ResourceStrings.Texts(241)
        OpenSMTP_SSL_465_ToolStripMenuItem.Text = ResourceStrings.Texts(216)
        Item238B.Text = ResourceStrings.Texts(238)
        Item220A.Text = ResourceStrings.Texts(220)
        Item235.Text = ResourceStrings.Texts(235)
        Item221A.Text = ResourceStrings.Texts(221)
        Item225A.Text = ResourceStrings.Texts(225)
        LocalUDP_68_ToolStripMenuItem.Text = ResourceStrings.Texts(217)
        HelpToolButton.Text = ResourceStrings.Texts(592)
        Item236.Text = ResourceStrings.Texts(236)
        RemoteUDP_123_ToolStripMenuItem.Text = ResourceStrings.Texts(218)
        FullScreenButton.Text = ResourceStrings.Texts(209)
        btnSave.Text = ResourceStrings.Texts(593)
        btnStop.Text = ResourceStrings.Texts(578)
        FirstPageButton.Text = ResourceStrings.Texts(594)
        btnReset.Text = ResourceStrings.Texts(595)
        PrintToolButton.Text = ResourceStrings.Texts(233)
        IMAP_SSL_993_ToolStripMenuItem.Text = ResourceStrings.Texts(214)
        Item239.Text = ResourceStrings.Texts(239)
        IP_DeterminationToolStripMenuItem.Text = ResourceStrings.Texts(234)
        LocalTCP_IPToolStripMenuItem.Text = ResourceStrings.Texts(231)
        HTTP_80_ToolStripMenuItem.Text = ResourceStrings.Texts(213)
        Item226A.Text = ResourceStrings.Texts(226)
        Item219A.Text = ResourceStrings.Texts(219)
        FTP_26_ToolStripMenuItem.Text = ResourceStrings.Texts(211)
        Item244A.Text = ResourceStrings.Texts(244)
        EMail_25_ToolStripMenuItem.Text = ResourceStrings.Texts(212)
        NewToolButton.Text = ResourceStrings.Texts(230)
        SaveToolButton.Text = ResourceStrings.Texts(232)
        RemoteTCP_UDPCmd.Text = ResourceStrings.Texts(280)
        PreviewPicture.Text = ResourceStrings.Texts(435)
        LogoPicture.Text = ResourceStrings.Texts(435)
        btnStart.Text = ResourceStrings.Texts(592)
        Item316.Text = ResourceStrings.Texts(316)
        Item317.Text = ResourceStrings.Texts(317)
        Item226B.Text = ResourceStrings.Texts(226)
        Item595B.Text = ResourceStrings.Texts(595)
        Item326.Text = ResourceStrings.Texts(326)
        CountersOption.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(325)
        SignalQualityOption.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(326)
        HostCountOption.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(327)
        CopyMenuItem.Text = ResourceStrings.Texts(595)
        OpenTCP_PromiscuousScServiceCmd.Text = ResourceStrings.Texts(210)
        Item220B.Text = ResourceStrings.Texts(220)
        CommandsMenuItem.Text = ResourceStrings.Texts(246)
        NewFileMenuItem.Text = ResourceStrings.Texts(235)
        LocalizeHostAddress.Text = ResourceStrings.Texts(137)
        CutMenuItem.Text = ResourceStrings.Texts(227)
        Item222.Text = ResourceStrings.Texts(222)
        ToolsMenuItem.Text = ResourceStrings.Texts(433)
        OptionsMenuItem.Text = ResourceStrings.Texts(434)
        Item221B.Text = ResourceStrings.Texts(221)
        Item225B.Text = ResourceStrings.Texts(225)
        OpenLocalUDP_68_ToolStripMenuItem.Text = ResourceStrings.Texts(217)
        ZoomLabel.Text = ResourceStrings.Texts(596) & StringLookup.GetString2(-118228933)
        Item582.Text = ResourceStrings.Texts(582)
        Item584.Text = ResourceStrings.Texts(584)
        Item583.Text = ResourceStrings.Texts(583)
        Item597.Text = ResourceStrings.Texts(597)
        Item598.Text = ResourceStrings.Texts(598) & StringLookup.GetString2(-118299885)
        Item599.Text = ResourceStrings.Texts(599) & StringLookup.GetString2(-118299885)
        Item429.Text = ResourceStrings.Texts(429) & StringLookup.GetString2(-118299900)
        Item298.Text = ResourceStrings.Texts(298)
        Item297.Text = ResourceStrings.Texts(297)
        SettingsMenuItem.Text = ResourceStrings.Texts(600)
        PrintMenuItem.Text = ResourceStrings.Texts(236)
        ' Filter throws ArgumentException unless the joined text alternates descriptions and
        ' patterns separated by vertical bars, so the fixed pieces must keep that layout.
        Try
            SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        ListViewMenuItem.Text = ResourceStrings.Texts(216)
        SortMenuItem.Text = ResourceStrings.Texts(210)
        Item220C.Text = ResourceStrings.Texts(220)
        CommandsContextMenuItem.Text = ResourceStrings.Texts(246)
        NewFileMenuItem.Text = ResourceStrings.Texts(137)
        LastPageButton.Text = ResourceStrings.Texts(221)
        Item225C.Text = ResourceStrings.Texts(225)
        ThumbViewMenuItem.Text = ResourceStrings.Texts(217)
        DetailViewMenuItem.Text = ResourceStrings.Texts(218)
        SortDescendingMenuItem.Text = ResourceStrings.Texts(209)
        LocalIPAddressHostCmd.Text = ResourceStrings.Texts(229)
        CloseWindowMenuItem.Text = ResourceStrings.Texts(233)
        RemoteTCP_UDPToolStripMenuItem.Text = ResourceStrings.Texts(280)
        SortByTypeMenuItem.Text = ResourceStrings.Texts(214)
        WindowMenuItem.Text = ResourceStrings.Texts(231)
        SortBySizeMenuItem.Text = ResourceStrings.Texts(213)
        Item219B.Text = ResourceStrings.Texts(219)
        SortByNameMenuItem.Text = ResourceStrings.Texts(211)
        SortByDateMenuItem.Text = ResourceStrings.Texts(212)
        RemoteIPAddressHostCmd.Text = ResourceStrings.Texts(230)
        ViewMenuItem.Text = ResourceStrings.Texts(215)
        NewWindowMenuItem.Text = ResourceStrings.Texts(232)
        OpenRemoteUDP_123_ToolStripMenuItem.Text = ResourceStrings.Texts(218)
        OpenTCP_36_ToolStripMenuItem.Text = ResourceStrings.Texts(209)
        HelpMenuItem.Text = ResourceStrings.Texts(595)
        DeleteMenuItem.Text = ResourceStrings.Texts(593)
        PasteMenuItem.Text = ResourceStrings.Texts(578)
        ActualSizeMenuItem.Text = ResourceStrings.Texts(229)
        ZoomInButton.Text = ResourceStrings.Texts(233)
        AboutMenuItem.Text = ResourceStrings.Texts(224)
        OpenRemoteTCP_UDPToolStripMenuItem.Text = ResourceStrings.Texts(280)
        OpenIMAP_SSL_993_ToolStripMenuItem.Text = ResourceStrings.Texts(214)
        EditMenuItem.Text = ResourceStrings.Texts(239)
        OpenIP_DeterminationToolStripMenuItem.Text = ResourceStrings.Texts(234)
        RotateMenuItem.Text = ResourceStrings.Texts(231)
        OpenHTTP_80_ToolStripMenuItem.Text = ResourceStrings.Texts(213)
        Item226C.Text = ResourceStrings.Texts(226)
        SaveFileMenuItem.Text = ResourceStrings.Texts(219)
        OpenFTP_26_ToolStripMenuItem.Text = ResourceStrings.Texts(211)
        Item244B.Text = ResourceStrings.Texts(244)
        OpenEMail_25_ToolStripMenuItem.Text = ResourceStrings.Texts(212)
        ZoomOutButton.Text = ResourceStrings.Texts(230)
        OpenRemote_SC_ServiceCmd.Text = ResourceStrings.Texts(215)
        Item237.Text = ResourceStrings.Texts(237)
        FitMenuItem.Text = ResourceStrings.Texts(232)
        Item321.Text = ResourceStrings.Texts(321)
        Item322.Text = ResourceStrings.Texts(322)
        Item323.Text = ResourceStrings.Texts(323)
        Item324.Text = ResourceStrings.Texts(324)
        ' The title comes from a template with the document name put in, so DocumentName should be
        ' set before this runs.
        Text = ResourceStrings.Texts(444).Replace(StringLookup.GetString2(-118242308), DocumentName)
        With ItemList
            ' ItemList must already have at least four columns, or the later indexes are skipped
            ' by nothing and throw.
            .Columns(0).Text = ResourceStrings.Texts(574)
            .Columns(1).Text = ResourceStrings.Texts(575)
            .Columns(2).Text = ResourceStrings.Texts(576)
            .Columns(3).Text = ResourceStrings.Texts(577)
        End With
    End Sub

    Private Sub OnFormLoad2(sender As Object, e As EventArgs) Handles Me.Load
        ' After ApplyLocalizedText sets the new title, a later load skips this block unless that
        ' title equals text 627.
        If Text = ResourceStrings.Texts(627) Then
            ApplyLocalizedText()
            UpdateHistogramChart()
            UpdatePieChart()
            LayoutControls(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs the saved custom command whose menu item was clicked (its Name is its position in
    ''' SharedState2._itemsByName) on the selected text.
    ''' </summary>
    Private Sub HandleMenuItemClick(sender As Object, e As EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, ToolStripMenuItem).Name), RichTextBoxResultados.SelectedText)
    End Sub

    ''' <summary>
    ''' The list and the report follow the window by their anchors; the last list column takes the
    ''' width the others leave.
    ''' </summary>
    Private Sub LayoutControls(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ListViewHelper.UpdateColumnWidths(ItemList)
    End Sub

    Private Sub CloseWindow(sender As Object, e As EventArgs) Handles Item226A.Click, Item226B.Click, Item226C.Click
        On Error Resume Next
        Close()
    End Sub

    ''' <summary>
    ''' Closing cancels a running sweep or re-list and ends a tray wait, so their loops end with the
    ''' window.
    ''' </summary>
    Private Sub CancelOnClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CancelRequested = True
        _modalActive = False
    End Sub

End Class
