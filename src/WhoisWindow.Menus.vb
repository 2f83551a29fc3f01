Imports System.Windows.Forms.Application
Imports System.Threading

Partial Friend NotInheritable Class WhoisWindow
    Inherits Form

#Region "Variables"
#End Region

#Region "Functions/Subs"
    Private Function NormalizeName(ByVal value As String) As String
        On Error Resume Next
        value = value.ToLower
        value = value.Replace(",", ".")
        Dim Chars() As Char = {"/"c, "\"c, "."c, ","c, "-"c, "_"c, " "c}
        value = value.Trim(Chars)
        ' Only the part after the last backslash is kept, so "server\share" gives "share".
        If value.Contains("\") Then
            Dim Split() As String = value.Split("\"c)
            value = Split(Split.Count - 1)
        End If
        Dim builder As New Text.StringBuilder
        For i = 0 To value.Length - 1
            Dim CharNum As Integer = Asc(value.Substring(i, 1))
            ' And binds tighter than Or, so this keeps exactly a-z, 0-9, '.' and '-'. Any other
            ' character, including uppercase left by other paths, becomes a dot.
            If CharNum > 96 And CharNum < 123 Or CharNum > 47 And CharNum < 58 Or CharNum = 46 Or CharNum = 45 Then
                builder.Append(value.Substring(i, 1))
            Else
                builder.Append(".")
            End If
        Next
        value = builder.ToString
        If value.Contains("..") Or value.Contains(".-") Then
            ' Replace works on non-overlapping matches, so one pass turns "a...b" into "a..b". The
            ' loop repeats until no pair is left. The ".-" case drops a hyphen that follows a dot,
            ' so "a.-b" becomes "a.b".
            Do Until value.Contains("..") = False And value.Contains(".-") = False
                value = value.Replace("..", ".")
                value = value.Replace(".-", ".")
            Loop
        End If
        If value.Contains("._") Then
            Do Until value.Contains("._") = False
                value = value.Replace("._", ".")
            Loop
        End If
        If value.Contains("www.") Then
            Do Until value.Contains("www.") = False
                value = value.Replace("www.", String.Empty)
            Loop
        End If
        Return value
    End Function
    ''' <summary>
    ''' Clearing the flag lets the ShowAndWait loop return after the form is shown again.
    ''' </summary>
    Private Sub MenuItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        On Error Resume Next
        NotifyIcon.Visible = False
        _isClosing = False
        Me.Show()
    End Sub
    Private Sub ShowAndWaitHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemTrayMenuItem.Click
        On Error Resume Next
        ShowAndWait(sender, e)
    End Sub
    ''' <summary>
    ''' Does not return until the tray icon is clicked. The caller stays blocked inside this loop
    ''' the whole time the form is hidden.
    ''' </summary>
    Private Sub ShowAndWait(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemTrayBotButton.Click
        On Error Resume Next
        _isClosing = True
        NotifyIcon.Text = MyBase.Text
        NotifyIcon.Visible = True
        Me.Hide()
        While _isClosing
            ' DoEvents must pump messages on this thread, or the tray click could never run to
            ' clear the flag. The 1 ms sleep keeps the loop from spinning a core.
            Thread.Sleep(1)
            DoEvents()
        End While
    End Sub
    Private _menuBuilt As Boolean
    Private _lastKey As String
    Private _searchText As String
    ''' <summary>
    ''' Runs on every paint and menu opening, so the menus are rebuilt only when the current key or
    ''' the item count has changed. Both menus are always cleared and filled together, so the same
    ''' index points to the same saved item in each.
    ''' </summary>
    Private Sub RefreshMenuItems()
        On Error Resume Next
        Dim index As Integer
        Dim enabledCount As Integer
        ' Emptying _lastKey forces a rebuild on the next check whenever there is no selection or
        ' the selection has moved off the searched text.
        If TextEditorBox.SelectionLength = 0 Or TextEditorBox.SelectedText <> _searchText Then _lastKey = String.Empty
        If _menuBuilt Then
            If _lastKey <> SharedState2._currentKey Or SharedState2._itemsByName.Count <> CustomMenu.DropDownItems.Count Then
                _menuBuilt = False
                CustomMenu.DropDownItems.Clear()
                CustomItemsMenuItem.DropDownItems.Clear()
                _lastKey = SharedState2._currentKey
            End If
        Else
            _lastKey = SharedState2._currentKey
        End If
        If _menuBuilt = False Then
            _menuBuilt = True
            Dim enabled As Boolean
            Dim word As String = String.Empty
            Dim wordType As Integer
            If TextEditorBox.SelectedText.Length > 0 Then
                Dim wordInfo As New CurrentWordInfo(TextEditorBox)
                Dim wordStart As Integer = wordInfo.GetWordStart()
                Dim wordEnd As Integer = wordInfo.GetWordStart() + wordInfo.GetWordLength()
                Dim wordLength As Integer = wordInfo.GetWordLength()
                word = wordInfo.GetWord()
                ' If the word around the caret contains the selection (ignoring case), the
                ' selection itself is used instead.
                If word.ToLower.Contains(TextEditorBox.SelectedText.ToLower) Then word = TextEditorBox.SelectedText
                    ' wordType: 0 means no selection, 1 an IP address or "localhost", 2 a host
                    ' name, and 3 any other text.
                    If TextPatterns.IpAddressPattern.IsMatch(word) Or word.ToLower = "localhost" Then
                        wordType = 1
                    ElseIf TextPatterns.HostNamePattern.IsMatch(word) Then
                        wordType = 2
                    Else
                        wordType = 3
                    End If
            Else
                wordType = 0
            End If
            For Each key As String In SharedState2._itemsByName.Keys
                enabled = False
                With SharedState2._itemsByName(key)
                    ' The caption is the item's arguments with the word placeholder replaced,
                    ' ignoring case, and two other tokens removed. The tag holds the item's
                    ' position in the menu.
                    CustomMenu.DropDownItems.Add(New System.Windows.Forms.ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), New EventHandler(AddressOf MenuItemClick), index.ToString))
                    CustomItemsMenuItem.DropDownItems.Add(New System.Windows.Forms.ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), New EventHandler(AddressOf MenuItemClick), index.ToString))
                    ' Always and Disabled ignore the selection. With a word, AnyText is always
                    ' enabled. Address is enabled for types 1 and 2, IpAddress only for 1, and
                    ' HostName only for 2. Type 3 enables only AnyText.
                    If .Kind = SavedItem.ItemKind.Always Then
                        enabled = True
                    ElseIf .Kind = SavedItem.ItemKind.Disabled Then
                        enabled = False
                    ElseIf word <> String.Empty Then
                        If .Kind = SavedItem.ItemKind.AnyText Then
                            enabled = True
                        Else
                            Select Case wordType
                                Case 1
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.IpAddress Then enabled = True
                                Case 2
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.HostName Then enabled = True
                            End Select
                        End If
                    End If
                End With
                CustomMenu.DropDownItems.Item(index).Enabled = enabled
                CustomItemsMenuItem.DropDownItems.Item(index).Enabled = enabled
                If enabled Then
                    enabledCount += 1
                End If
                index += 1
            Next
            ' The parent menus are disabled when none of their items can run, including when there
            ' are no saved items at all.
            If enabledCount > 0 Then
                CustomMenu.Enabled = True
                CustomItemsMenuItem.Enabled = True
            Else
                CustomMenu.Enabled = False
                CustomItemsMenuItem.Enabled = False
            End If
        End If
    End Sub
    Private Sub MenuOpeningHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditorContextMenu.Opening, ToolsMenu.DropDownOpening
        On Error Resume Next
        RefreshMenuItems()
    End Sub
    Private Sub PaintHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        RefreshMenuItems()
    End Sub
    Private Sub ApplyTexts()
        AboutMenuItem.Text = ResourceStrings.Texts(247)
        HelpSubMenuItem.Text = ResourceStrings.Texts(241)
        AlexaMenuItem.Text = ResourceStrings.Texts(216)
        ZoomInMenuItem.Text = ResourceStrings.Texts(238)
        HelpToolButton.Text = ResourceStrings.Texts(241)
        AlexaBotButton.Text = ResourceStrings.Texts(216)
        ZoomInToolButton.Text = ResourceStrings.Texts(238)
        CopyToolButton.Text = ResourceStrings.Texts(220)
        EditTextToolButton.Text = ResourceStrings.Texts(235)
        SaveToolButton.Text = ResourceStrings.Texts(221)
        PrintToolButton.Text = ResourceStrings.Texts(225)
        InternetArchiveBotButton.Text = ResourceStrings.Texts(217)
        FindToolButton.Text = ResourceStrings.Texts(236)
        SearchEngineBotButton.Text = ResourceStrings.Texts(218)
        BrowseBotButton.Text = ResourceStrings.Texts(209)
        PingHostToolButton.Text = ResourceStrings.Texts(229)
        PortScannerToolButton.Text = ResourceStrings.Texts(233)
        RawBotButton.Text = ResourceStrings.Texts(214)
        ZoomOutToolButton.Text = ResourceStrings.Texts(239)
        RemoteDesktopBotButton.Text = ResourceStrings.Texts(234)
        ResolveDomainToolButton.Text = ResourceStrings.Texts(231)
        RloginBotButton.Text = ResourceStrings.Texts(213)
        SelectAllToolButton.Text = ResourceStrings.Texts(219)
        SshBotButton.Text = ResourceStrings.Texts(211)
        SystemTrayBotButton.Text = ResourceStrings.Texts(244)
        TelnetBotButton.Text = ResourceStrings.Texts(212)
        TraceRouteToolButton.Text = ResourceStrings.Texts(230)
        WhoisDomainToolButton.Text = ResourceStrings.Texts(232)
        WmiQueryBotButton.Text = ResourceStrings.Texts(280)
        ConnectMenuItem.Text = ResourceStrings.Texts(210)
        CopyMenuItem.Text = ResourceStrings.Texts(220)
        CustomItemsMenuItem.Text = ResourceStrings.Texts(246)
        TextEditorMenuItem.Text = ResourceStrings.Texts(137)
        SaveMenuItem.Text = ResourceStrings.Texts(221)
        PrintMenuItem.Text = ResourceStrings.Texts(225)
        InternetArchiveMenuItem.Text = ResourceStrings.Texts(217)
        AddressLabel.Text = ResourceStrings.Texts(513) + "..."
        FindMenuItem.Text = ResourceStrings.Texts(236)
        ' The filters come in description|pattern pairs. Filter indexes 1 to 4 are txt, htm*, csv
        ' and all files, in that order.
        ImageSaveDialog.Filter = ResourceStrings.Texts(328) & "|*.txt|" & ResourceStrings.Texts(329) & "|*.htm*|" & ResourceStrings.Texts(330) & "|*.csv|" & ResourceStrings.Texts(266) & "|*.*"
        AlexaContextItem.Text = ResourceStrings.Texts(216)
        ConnectContextItem.Text = ResourceStrings.Texts(210)
        CopyContextItem.Text = ResourceStrings.Texts(220)
        CustomMenu.Text = ResourceStrings.Texts(246)
        TextEditorMenu.Text = ResourceStrings.Texts(137)
        SaveContextItem.Text = ResourceStrings.Texts(221)
        PrintMenu.Text = ResourceStrings.Texts(225)
        InternetArchiveContextItem.Text = ResourceStrings.Texts(217)
        SearchEngineContextItem.Text = ResourceStrings.Texts(218)
        BrowseContextItem.Text = ResourceStrings.Texts(209)
        PingHostContextItem.Text = ResourceStrings.Texts(229)
        PortScannerContextItem.Text = ResourceStrings.Texts(233)
        WmiQueriesMenu.Text = ResourceStrings.Texts(280)
        RawContextItem.Text = ResourceStrings.Texts(214)
        ResolveDomainContextItem.Text = ResourceStrings.Texts(231)
        RloginContextItem.Text = ResourceStrings.Texts(213)
        SelectAllContextItem.Text = ResourceStrings.Texts(219)
        SshContextItem.Text = ResourceStrings.Texts(211)
        TelnetContextItem.Text = ResourceStrings.Texts(212)
        TraceRouteContextItem.Text = ResourceStrings.Texts(230)
        WebUtilitiesContextItem.Text = ResourceStrings.Texts(215)
        WhoisDomainContextItem.Text = ResourceStrings.Texts(232)
        SearchEngineMenuItem.Text = ResourceStrings.Texts(218)
        BrowseMenuItem.Text = ResourceStrings.Texts(209)
        WhoisMenuItem.Text = ResourceStrings.Texts(514)
        PingHostMenuItem.Text = ResourceStrings.Texts(229)
        PortScannerMenuItem.Text = ResourceStrings.Texts(233)
        WmiQueriesMenuItem.Text = ResourceStrings.Texts(280)
        RawMenuItem.Text = ResourceStrings.Texts(214)
        ZoomOutMenuItem.Text = ResourceStrings.Texts(239)
        RemoteDesktopMenuItem.Text = ResourceStrings.Texts(234)
        ResolveDomainMenuItem.Text = ResourceStrings.Texts(231)
        RloginMenuItem.Text = ResourceStrings.Texts(213)
        SelectAllMenuItem.Text = ResourceStrings.Texts(219)
        SshMenuItem.Text = ResourceStrings.Texts(211)
        SystemTrayMenuItem.Text = ResourceStrings.Texts(244)
        TelnetMenuItem.Text = ResourceStrings.Texts(212)
        TraceRouteMenuItem.Text = ResourceStrings.Texts(230)
        WebUtilitiesMenuItem.Text = ResourceStrings.Texts(215)
        WhoisDomainMenuItem.Text = ResourceStrings.Texts(232)
        WhoisToolButton.Text = ResourceStrings.Texts(514)
        ' Setting Text raises TextChanged again, but LocalizeHandler acts only when the title
        ' equals entry 627.
        Text = ResourceStrings.Texts(445).Replace("%", AddressTextBox.Text)
    End Sub
    Private Sub LocalizeHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' A title equal to entry 627 is the signal to apply the translated captions and re-lay out
        ' the controls.
        If Text = ResourceStrings.Texts(627) Then
            ApplyTexts()
            ArrangeControls(sender, e)
        End If
    End Sub
#End Region
End Class
