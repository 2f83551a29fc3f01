Imports System.Resources
Imports System.Threading

Partial Friend NotInheritable Class MainForm4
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
        OutputBox.SelectionStart = start + length
        OutputBox.ScrollToCaret()
        OutputBox.SelectionStart = start
        OutputBox.ScrollToCaret()
        OutputBox.SelectionLength = length
        OutputBox.Focus()
        ' Pumps pending messages so the scroll and selection are painted before the caller
        ' continues.
        Application.DoEvents()
    End Function

    Private Sub RestoreWindow(sender As Object, e As MouseEventArgs)
        On Error Resume Next
        TrayIcon.Visible = False
        ' Clearing the flag ends the wait loop in RunModalLoop once this handler returns.
        _modalActive = False
        Me.Show()
    End Sub

    Private Sub RunModalLoop(sender As Object, e As EventArgs)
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
    Private Sub HandleModalEvent(sender As Object, e As EventArgs)
        On Error Resume Next
        RunModalLoop(sender, e)
    End Sub

    Private Sub RebuildContextMenus()
        Dim index As Integer, enabledCount As Integer
        On Error Resume Next
        ' An empty or changed selection clears the stored key, so the check below sees a change
        ' whenever the current key is not empty.
        If OutputBox.SelectionLength = 0 Or OutputBox.SelectedText <> _searchText Then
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
            Dim isEnabled As Boolean
            Dim word As String = String.Empty
            Dim wordType As Integer, wordEnd As Integer, wordStart As Integer
            Dim wordInfo As CurrentWordInfo
            Dim wordLength As Integer
            Dim key As String
            If OutputBox.SelectedText.Length > 0 Then
                wordInfo = New CurrentWordInfo(OutputBox)
                wordStart = wordInfo.GetWordStart()
                wordEnd = wordInfo.GetWordStart() + wordInfo.GetWordLength()
                wordLength = wordInfo.GetWordLength()
                word = wordInfo.GetWord()
                ' A selection inside the word under the caret is used as is. For example, a word
                ' of "example.com" with "example" selected gives "example".
                If LCase(word).Contains(LCase(OutputBox.SelectedText)) Then
                    word = OutputBox.SelectedText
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

    Private Sub OnMenuOpening(sender As Object, e As EventArgs)
        On Error Resume Next
        RebuildContextMenus()
    End Sub

    ''' <summary>
    ''' A paint runs only the cheap key and count check unless something changed.
    ''' </summary>
    Private Sub RefreshMenusOnPaint(sender As Object, e As PaintEventArgs)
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
        Item216A.Text = ResourceStrings.Texts(216)
        Item238A.Text = ResourceStrings.Texts(238)
        Item241.Text = ResourceStrings.Texts(241)
        Item216B.Text = ResourceStrings.Texts(216)
        Item238B.Text = ResourceStrings.Texts(238)
        Item220A.Text = ResourceStrings.Texts(220)
        Item235.Text = ResourceStrings.Texts(235)
        Item221A.Text = ResourceStrings.Texts(221)
        Item225A.Text = ResourceStrings.Texts(225)
        Item217A.Text = ResourceStrings.Texts(217)
        HelpToolButton.Text = ResourceStrings.Texts(592)
        Item236.Text = ResourceStrings.Texts(236)
        Item218A.Text = ResourceStrings.Texts(218)
        FullScreenButton.Text = ResourceStrings.Texts(209)
        Item593.Text = ResourceStrings.Texts(593)
        Item578.Text = ResourceStrings.Texts(578)
        FirstPageButton.Text = ResourceStrings.Texts(594)
        Item595A.Text = ResourceStrings.Texts(595)
        PrintToolButton.Text = ResourceStrings.Texts(233)
        Item214A.Text = ResourceStrings.Texts(214)
        Item239.Text = ResourceStrings.Texts(239)
        Item234A.Text = ResourceStrings.Texts(234)
        Item231.Text = ResourceStrings.Texts(231)
        Item213A.Text = ResourceStrings.Texts(213)
        Item226A.Text = ResourceStrings.Texts(226)
        Item219A.Text = ResourceStrings.Texts(219)
        Item211A.Text = ResourceStrings.Texts(211)
        Item244A.Text = ResourceStrings.Texts(244)
        Item212A.Text = ResourceStrings.Texts(212)
        NewToolButton.Text = ResourceStrings.Texts(230)
        SaveToolButton.Text = ResourceStrings.Texts(232)
        Item280A.Text = ResourceStrings.Texts(280)
        PreviewPicture.Text = ResourceStrings.Texts(435)
        LogoPicture.Text = ResourceStrings.Texts(435)
        Item592.Text = ResourceStrings.Texts(592)
        Item316.Text = ResourceStrings.Texts(316)
        Item317.Text = ResourceStrings.Texts(317)
        Item226B.Text = ResourceStrings.Texts(226)
        Item595B.Text = ResourceStrings.Texts(595)
        Item326.Text = ResourceStrings.Texts(326)
        OptionItem325.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(325)
        OptionItem326.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(326)
        AutoFitCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(327)
        CopyMenuItem.Text = ResourceStrings.Texts(595)
        Item210.Text = ResourceStrings.Texts(210)
        Item220B.Text = ResourceStrings.Texts(220)
        CommandsMenuItem.Text = ResourceStrings.Texts(246)
        NewFileMenuItem.Text = ResourceStrings.Texts(235)
        Item137A.Text = ResourceStrings.Texts(137)
        CutMenuItem.Text = ResourceStrings.Texts(227)
        Item222.Text = ResourceStrings.Texts(222)
        ToolsMenuItem.Text = ResourceStrings.Texts(433)
        OptionsMenuItem.Text = ResourceStrings.Texts(434)
        Item221B.Text = ResourceStrings.Texts(221)
        Item225B.Text = ResourceStrings.Texts(225)
        Item217B.Text = ResourceStrings.Texts(217)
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
        SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        ListViewMenuItem.Text = ResourceStrings.Texts(216)
        SortMenuItem.Text = ResourceStrings.Texts(210)
        Item220C.Text = ResourceStrings.Texts(220)
        CommandsContextMenuItem.Text = ResourceStrings.Texts(246)
        Item137B.Text = ResourceStrings.Texts(137)
        LastPageButton.Text = ResourceStrings.Texts(221)
        Item225C.Text = ResourceStrings.Texts(225)
        ThumbViewMenuItem.Text = ResourceStrings.Texts(217)
        DetailViewMenuItem.Text = ResourceStrings.Texts(218)
        SortDescendingMenuItem.Text = ResourceStrings.Texts(209)
        Item229.Text = ResourceStrings.Texts(229)
        CloseWindowMenuItem.Text = ResourceStrings.Texts(233)
        Item280B.Text = ResourceStrings.Texts(280)
        SortByTypeMenuItem.Text = ResourceStrings.Texts(214)
        WindowMenuItem.Text = ResourceStrings.Texts(231)
        SortBySizeMenuItem.Text = ResourceStrings.Texts(213)
        Item219B.Text = ResourceStrings.Texts(219)
        SortByNameMenuItem.Text = ResourceStrings.Texts(211)
        SortByDateMenuItem.Text = ResourceStrings.Texts(212)
        Item230.Text = ResourceStrings.Texts(230)
        ViewMenuItem.Text = ResourceStrings.Texts(215)
        NewWindowMenuItem.Text = ResourceStrings.Texts(232)
        Item218B.Text = ResourceStrings.Texts(218)
        Item209A.Text = ResourceStrings.Texts(209)
        HelpMenuItem.Text = ResourceStrings.Texts(595)
        DeleteMenuItem.Text = ResourceStrings.Texts(593)
        PasteMenuItem.Text = ResourceStrings.Texts(578)
        ActualSizeMenuItem.Text = ResourceStrings.Texts(229)
        ZoomInButton.Text = ResourceStrings.Texts(233)
        AboutMenuItem.Text = ResourceStrings.Texts(224)
        Item280C.Text = ResourceStrings.Texts(280)
        Item214B.Text = ResourceStrings.Texts(214)
        EditMenuItem.Text = ResourceStrings.Texts(239)
        Item234B.Text = ResourceStrings.Texts(234)
        RotateMenuItem.Text = ResourceStrings.Texts(231)
        Item213B.Text = ResourceStrings.Texts(213)
        Item226C.Text = ResourceStrings.Texts(226)
        SaveFileMenuItem.Text = ResourceStrings.Texts(219)
        Item211B.Text = ResourceStrings.Texts(211)
        Item244B.Text = ResourceStrings.Texts(244)
        Item212B.Text = ResourceStrings.Texts(212)
        ZoomOutButton.Text = ResourceStrings.Texts(230)
        Item215.Text = ResourceStrings.Texts(215)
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

    Private Sub OnFormLoad2(sender As Object, e As EventArgs)
        ' After ApplyLocalizedText sets the new title, a later load skips this block unless that
        ' title equals text 627.
        If Text = ResourceStrings.Texts(627) Then
            ApplyLocalizedText()
            UpdateHistogramChart()
            UpdatePieChart()
            LayoutControls(sender, e)
        End If
    End Sub

End Class
