Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Text.Encoding
Imports System.Reflection.Assembly
Imports System.Management
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Win32

Partial Friend NotInheritable Class LookupWindow
    Inherits System.Windows.Forms.Form


    Private Sub LookupClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressBox.TextChanged
        ' Any failing statement is skipped and the handler goes on, so the fields can end partly
        ' filled.
        On Error Resume Next

        Dim _IP As String = NormalizeDomain(AddressBox.Text)
        DomainExtensionLabel.Text = String.Empty : DomainNameLabel.Text = String.Empty : DotLabel.Text = String.Empty : IpAddressLabel.Text = String.Empty

        ' This is tested on the raw text, not the normalized one. A match is copied unchanged to
        ' the IP field and skips all name splitting.
        If MatchesPattern(AddressBox.Text) = True Then
            IpAddressLabel.Text = AddressBox.Text
            UpdateButtonStates()
            Exit Sub
        End If

        Dim ayNombre() As String = _IP.Split("."c)
        Dim i As String

        ' A single label is kept only when it is melnetra; anything else leaves every field empty.
        If ayNombre.Count < 2 Then

            If LCase(_IP) = "melnetra" Then
                DomainExtensionLabel.Text = String.Empty : DomainNameLabel.Text = "melnetra" : DotLabel.Text = String.Empty : IpAddressLabel.Text = String.Empty
            Else
                DomainExtensionLabel.Text = String.Empty : DomainNameLabel.Text = String.Empty : DotLabel.Text = String.Empty : IpAddressLabel.Text = String.Empty
            End If

        ElseIf ayNombre.Count = 2 Then
            ' Two labels: the last must be a key in HashtableCache._entries, and the first becomes
            ' the name.
            i = ayNombre(1)
            If HashtableCache._entries.ContainsKey(i) Then
                DomainExtensionLabel.Text = i : DomainNameLabel.Text = ayNombre(0) : DotLabel.Text = "/" : IpAddressLabel.Text = String.Empty
            Else
                DomainExtensionLabel.Text = String.Empty : DomainNameLabel.Text = String.Empty : DotLabel.Text = String.Empty : IpAddressLabel.Text = String.Empty
            End If

        ElseIf ayNombre.Count = 3 Then
            ' Three labels: the two-label ending is tried before the last label alone. For a.b.c,
            ' a hit on b.c names a, and a hit on c alone names b. With neither, the fields stay as
            ' cleared above.
            Dim sTemp As New StringBuilder
            sTemp.Append(ayNombre(1))
            sTemp.Append(".")
            sTemp.Append(ayNombre(2))
            i = sTemp.ToString()

            If HashtableCache._entries.ContainsKey(i) Then
                DomainExtensionLabel.Text = i : DomainNameLabel.Text = ayNombre(0) : DotLabel.Text = "/" : IpAddressLabel.Text = String.Empty

            Else
                i = ayNombre(2)

                If HashtableCache._entries.ContainsKey(i) Then
                    DomainExtensionLabel.Text = i : DomainNameLabel.Text = ayNombre(1) : DotLabel.Text = "/" : IpAddressLabel.Text = String.Empty
                End If

            End If

        Else
            Dim sTemp As New StringBuilder
            Dim ayTemp As Int32

            ' Scans from the right, and at each position tries the two-label pair before the
            ' single label; the first hit wins. For w.x.y.z it tries y.z (name x), z (name y), x.y
            ' (name w), then y (name x). The label at index 1 is never tried alone, and index 0 is
            ' only ever a name.
            For ayTemp = ayNombre.Count - 1 To 2 Step -1
                sTemp = New StringBuilder

                sTemp.Append(ayNombre(ayTemp - 1))
                sTemp.Append(".")
                sTemp.Append(ayNombre(ayTemp))
                i = sTemp.ToString()

                If HashtableCache._entries.ContainsKey(i) Then
                    DomainExtensionLabel.Text = i : DomainNameLabel.Text = ayNombre(ayTemp - 2) : DotLabel.Text = "/" : IpAddressLabel.Text = String.Empty : Exit For
                End If


                i = ayNombre(ayTemp)
                If HashtableCache._entries.ContainsKey(i) Then
                    DomainExtensionLabel.Text = i : DomainNameLabel.Text = ayNombre(ayTemp - 1) : DotLabel.Text = "/" : IpAddressLabel.Text = String.Empty : Exit For
                End If
            Next

        End If


        ' Fallback when no dot split found an extension. Each HostNamePattern match in the raw
        ' text is split on slashes, and with more than two pieces the last must be a known
        ' extension. Later matches overwrite earlier ones, and a miss clears all fields again.
        If DomainExtensionLabel.Text = String.Empty And LCase(DomainNameLabel.Text) <> "melnetra" Then
            For Each _Match As Match In TextPatterns.HostNamePattern.Matches(AddressBox.Text)
                If _Match.Value <> String.Empty Then
                    _IP = LCase(_Match.Value)

                    ayNombre = Split(_IP, "/", -1)
                    If ayNombre.Count > 2 Then
                        i = ayNombre(ayNombre.Count - 1)
                        If HashtableCache._entries.ContainsKey(i) Then
                            DomainExtensionLabel.Text = i : DomainNameLabel.Text = ayNombre(ayNombre.Count - 2) : DotLabel.Text = "/" : IpAddressLabel.Text = String.Empty
                        Else
                            DomainExtensionLabel.Text = String.Empty : DomainNameLabel.Text = String.Empty : DotLabel.Text = String.Empty : IpAddressLabel.Text = String.Empty
                        End If
                    End If
                End If
            Next
        End If

        ' With still no extension, the last non-empty IP match in the raw text fills the IP field.
        If DomainExtensionLabel.Text = String.Empty Then
            For Each _Match As Match In TextPatterns.IpAddressPattern.Matches(AddressBox.Text)
                If _Match.Value <> String.Empty Then
                    IpAddressLabel.Text = _Match.Value
                End If
            Next
        End If

        UpdateButtonStates()

    End Sub

    ''' <summary>
    ''' Reduces typed text to lowercase labels. Commas become dots, edge punctuation and spaces are
    ''' trimmed, only the part after the last backslash is kept, and any character other than a-z,
    ''' 0-9, - or . becomes a dot.
    ''' </summary>
    Private Function NormalizeDomain(ByVal e As String) As String
        On Error Resume Next

        e = LCase(e)
        e = e.Replace(",", ".")


        ' Trimming before the backslash split means a trailing backslash cannot leave an empty
        ' last part.
        e = e.Trim("/", "\", ".", ",", "-", "_", " ")

        If e.Contains("\") = True Then
            Dim sTemp() As String = Split(e, "\", -1)
            e = sTemp(sTemp.Count - 1)
        End If

        Dim sbTemp As New StringBuilder
        Dim AscVal As Int32

        For i As Int32 = 0 To e.Length - 1
            AscVal = Asc(e.Substring(i, 1))

            ' 97-122 are a-z, 48-57 are 0-9, 45 is - and 46 is a dot. Uppercase is gone after
            ' LCase, but letters outside a-z still turn into dots.
            If (AscVal > 96 And AscVal < 123) Or (AscVal > 47 And AscVal < 58) Or AscVal = 45 Or AscVal = 46 Then
                sbTemp.Append(e.Substring(i, 1))
            Else
                sbTemp.Append(".")
            End If

        Next

        e = sbTemp.ToString()

        If e.Contains("..") Or e.Contains(". .") Then
            Do While e.Contains("..") Or e.Contains(". .")
                e = e.Replace("..", "/")
                e = e.Replace(". .", "/")
            Loop

        End If

        If e.Contains(". ") = True Then
            Do While e.Contains(". ") = True
                e = e.Replace(". ", "/")
            Loop
        End If

        If e.Contains(" .") = True Then
            Do While e.Contains(" .") = True
                e = e.Replace(" .", "|/")
            Loop
        End If

        Return e

    End Function

#Region "Tray"
    Private Sub RestoreFromTray(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        On Error Resume Next

        TrayIcon.Visible = False
        ' Clearing this lets the wait loop in HideToTray return.
        _isClosing2 = False
        Me.Show()
    End Sub

    Private Sub HideToTray(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotSystemTrayButton.Click
        On Error Resume Next

        _isClosing2 = True
        TrayIcon.Text = Me.Text
        TrayIcon.Visible = True
        Me.Hide()

        ' Keeps this handler running while the form is hidden, pumping messages every millisecond.
        ' It returns only after RestoreFromTray clears _isClosing2.
        Do While _isClosing2 = True
            System.Threading.Thread.Sleep(1)
            Application.DoEvents()
        Loop
    End Sub

    Private Sub HideToTrayFromMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTrayMenuItem.Click
        On Error Resume Next
        HideToTray(sender, e)
    End Sub
#End Region


#Region "Tray"
    Private Sub RefreshDropDownMenus()
        Dim index As Int32
        Dim enabledCount As Int32

        On Error Resume Next
        ' These statics outlive each call. _isMaximized is True once both menus hold built items,
        ' and _lastMenuKey holds the SharedState2._currentKey they were built for.
        Static _isMaximized As Boolean
        Static _lastMenuKey As String
        Static _lastOutputText As String

        If TextEditor.SelectionLength = 0 Or TextEditor.SelectedText <> _lastOutputText Then
            _lastMenuKey = String.Empty
        End If

        If _isMaximized = True Then
            ' Rebuild when the key changed or the saved-item count no longer matches the menu.
            ' Both menus are cleared, so positions restart at zero.
            If _lastMenuKey <> SharedState2._currentKey Or CustomMenu.DropDownItems.Count <> SharedState2._itemsByName.Count Then
                _isMaximized = False
                CustomMenu.DropDownItems.Clear()
                CustomItem.DropDownItems.Clear()
                _lastMenuKey = SharedState2._currentKey
            End If
        Else
            _lastMenuKey = SharedState2._currentKey
        End If

        If _isMaximized = False Then

            _isMaximized = True
            Dim isEnabled As Boolean
            Dim selectedWord As String = String.Empty
            Dim matchKind, TModoB, TCantidadC, wordLength As Int32

            If TextEditor.SelectedText.Length > 0 Then

                Dim wordInfo As New CurrentWordInfo(TextEditor)
                TModoB = wordInfo.GetWordStart()
                TCantidadC = wordInfo.GetWordStart() + wordInfo.GetWordLength()
                wordLength = wordInfo.GetWordLength()
                selectedWord = wordInfo.GetWord()

                ' A selection inside the word from CurrentWordInfo replaces that word; otherwise
                ' the whole word is used. The test ignores case.
                If LCase(selectedWord).Contains(LCase(TextEditor.SelectedText)) Then
                    selectedWord = TextEditor.SelectedText
                End If

                Dim menuItems As ToolStripItemCollection = rcmenu_main.Items
                ' matchKind is 0 for no selection, 1 for an IP address or melnetra, 2 for a host
                ' name and 3 for anything else. IP is tested first, so text matching both patterns
                ' counts as 1.
                If TextPatterns.IpAddressPattern.IsMatch(selectedWord) Or LCase(selectedWord) = "melnetra" Then
                    matchKind = 1
                ElseIf TextPatterns.HostNamePattern.IsMatch(selectedWord) Then
                    matchKind = 2
                Else
                    matchKind = 3
                End If
                menuItems = Nothing
            Else
                matchKind = 0
            End If


            ' index restarts at zero on each call. It is the position in both menus and also each
            ' item's Name, so a saved item sits at the same index in both.
            For Each key As String In SharedState2._itemsByName.Keys
                Dim item As SavedItem = SharedState2._itemsByName(key)
                isEnabled = False

                ' The caption is Arguments with every "dominio", in any case, replaced by the
                ' selected word (empty with no selection), and with ^ and ? removed.
                CustomMenu.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(item.Arguments, "dominio", selectedWord).Replace("^", String.Empty).Replace("?", String.Empty), _
            ImageResources.GetBitmap47(), AddressOf OnMenuItemClick, index.ToString))
                CustomItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(item.Arguments, "dominio", selectedWord).Replace("^", String.Empty).Replace("?", String.Empty), _
            ImageResources.GetBitmap47(), AddressOf OnMenuItemClick, index.ToString))

                ' Always is always enabled and Disabled never. Other kinds need a selected word.
                ' AnyText takes any word, an IP (kind 1) enables IpOrHost and IpAddress, a host name
                ' (kind 2) enables IpOrHost and HostName, and kind 3 enables none of them.
                If item.Kind = SavedItem.ItemKind.Always Then
                    isEnabled = True
                ElseIf item.Kind = SavedItem.ItemKind.Disabled Then
                    isEnabled = False
                Else

                    If selectedWord <> String.Empty Then

                        If item.Kind = SavedItem.ItemKind.AnyText Then
                            isEnabled = True
                        Else
                            Select Case matchKind
                                Case 1
                                    If item.Kind = SavedItem.ItemKind.IpOrHost Or item.Kind = SavedItem.ItemKind.IpAddress Then
                                        isEnabled = True

                                    End If
                                Case 2
                                    If item.Kind = SavedItem.ItemKind.IpOrHost Or item.Kind = SavedItem.ItemKind.HostName Then
                                        isEnabled = True

                                    End If
                            End Select

                        End If
                    End If
                End If


                CustomMenu.DropDownItems(index).Enabled = isEnabled
                CustomItem.DropDownItems(index).Enabled = isEnabled

                If isEnabled = True Then enabledCount += 1

                index += 1
                item = Nothing

            Next

            ' The parent menus stay usable only while at least one child is enabled.
            If enabledCount > 0 Then
                CustomMenu.Enabled = True
                CustomItem.Enabled = True
            Else
                CustomMenu.Enabled = False
                CustomItem.Enabled = False
            End If

        End If

    End Sub

    Private Sub RefreshMenusOnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcmenu_main.Opening
        On Error Resume Next
        RefreshDropDownMenus()
    End Sub

    ''' <summary>
    ''' Paint fires often, so every call goes through the key and item-count check in
    ''' RefreshDropDownMenus before anything is rebuilt.
    ''' </summary>
    Private Sub RefreshMenusOnPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TextEditor.Paint
        On Error Resume Next
        RefreshDropDownMenus()
    End Sub

    ''' <summary>
    ''' Many indices are reused, so controls sharing one always show the same caption. This method
    ''' has no On Error handler, so a failing lookup reaches the caller.
    ''' </summary>
    Private Sub ApplyLocalizedText()

        AboutMenuItem.Text = ResourceStrings.Texts(247)
        HelpSubMenu.Text = ResourceStrings.Texts(241)
        HelpMenu.Text = ResourceStrings.Texts(240)
        AlexaMenu.Text = ResourceStrings.Texts(216)
        ExpandItem.Text = ResourceStrings.Texts(238)
        HelpToolButton.Text = ResourceStrings.Texts(241)
        AlexaButton.Text = ResourceStrings.Texts(216)
        ExpandButton.Text = ResourceStrings.Texts(238)
        CopyButton.Text = ResourceStrings.Texts(220)
        EditTextButton.Text = ResourceStrings.Texts(235)
        SaveOutputButton.Text = ResourceStrings.Texts(221)
        PrintButton.Text = ResourceStrings.Texts(225)
        InternetArchiveButton.Text = ResourceStrings.Texts(217)
        FindButton.Text = ResourceStrings.Texts(236)
        SearchEngineButton.Text = ResourceStrings.Texts(218)
        NavigateButton.Text = ResourceStrings.Texts(209)
        PingHostButton.Text = ResourceStrings.Texts(229)
        PortScanButton.Text = ResourceStrings.Texts(233)
        RawButton.Text = ResourceStrings.Texts(214)
        ReduceButton.Text = ResourceStrings.Texts(239)
        RemoteDesktopButton.Text = ResourceStrings.Texts(234)
        ResolveDomainButton.Text = ResourceStrings.Texts(231)
        RloginButton.Text = ResourceStrings.Texts(213)
        ExitItem.Text = ResourceStrings.Texts(226)
        SelectAllButton.Text = ResourceStrings.Texts(219)
        SshButton.Text = ResourceStrings.Texts(211)
        BotSystemTrayButton.Text = ResourceStrings.Texts(244)
        TelnetButton.Text = ResourceStrings.Texts(212)
        TraceRouteButton.Text = ResourceStrings.Texts(230)
        WhoisDomainButton.Text = ResourceStrings.Texts(232)
        WmiQueryButton.Text = ResourceStrings.Texts(280)
        SearchButton.Text = ResourceStrings.Texts(528)
        ConnectMenu.Text = ResourceStrings.Texts(210)
        CopyContextMenu.Text = ResourceStrings.Texts(220)
        CustomItem.Text = ResourceStrings.Texts(246)
        TextEditorItem.Text = ResourceStrings.Texts(235)
        TextEditorItem.Text = ResourceStrings.Texts(137)
        EditMenu.Text = ResourceStrings.Texts(227)
        FileMenu.Text = ResourceStrings.Texts(222)
        SaveOutputItem.Text = ResourceStrings.Texts(221)
        PrintItem.Text = ResourceStrings.Texts(225)
        InternetArchiveMenu.Text = ResourceStrings.Texts(217)
        LabelAddress.Text = ResourceStrings.Texts(513) & ":"
        FindItem.Text = ResourceStrings.Texts(236)
        ' The filter must alternate description and pattern. The order PNG, JPG, BMP, all files
        ' gives FilterIndex 1 to 4.
        ImageSaveDialog.Filter = ResourceStrings.Texts(328) & "|*.png|" & ResourceStrings.Texts(329) & "|*.jpg|" & ResourceStrings.Texts(330) & "|*.bmp|" & ResourceStrings.Texts(266) & "|*.*"
        AlexaContextMenu.Text = ResourceStrings.Texts(216)
        ConnectContextMenu.Text = ResourceStrings.Texts(210)
        CopyItem.Text = ResourceStrings.Texts(220)
        CustomMenu.Text = ResourceStrings.Texts(246)
        TextEditorMenu.Text = ResourceStrings.Texts(137)
        SaveOutputContextMenu.Text = ResourceStrings.Texts(221)
        PrintMenu.Text = ResourceStrings.Texts(225)
        InternetArchiveContextMenu.Text = ResourceStrings.Texts(217)
        SearchEngineContextMenu.Text = ResourceStrings.Texts(218)
        NavigateContextMenu.Text = ResourceStrings.Texts(209)
        PingHostItem.Text = ResourceStrings.Texts(229)
        PortScanItem.Text = ResourceStrings.Texts(233)
        WmiQueriesMenu.Text = ResourceStrings.Texts(280)
        RawContextMenu.Text = ResourceStrings.Texts(214)
        ResolveDomainItem.Text = ResourceStrings.Texts(231)
        RloginContextMenu.Text = ResourceStrings.Texts(213)
        SelectAllItem.Text = ResourceStrings.Texts(219)
        SshContextMenu.Text = ResourceStrings.Texts(211)
        TelnetContextMenu.Text = ResourceStrings.Texts(212)
        TraceRouteItem.Text = ResourceStrings.Texts(230)
        WebUtilitiesContextMenu.Text = ResourceStrings.Texts(215)
        WhoisDomainItem.Text = ResourceStrings.Texts(232)
        SearchEngineMenu.Text = ResourceStrings.Texts(218)
        NavigateMenu.Text = ResourceStrings.Texts(209)
        NewItem.Text = ResourceStrings.Texts(528)
        PingHostContextMenu.Text = ResourceStrings.Texts(229)
        PortScanContextMenu.Text = ResourceStrings.Texts(233)
        ToolsMenu.Text = ResourceStrings.Texts(224)
        WmiQueriesItem.Text = ResourceStrings.Texts(280)
        RawMenu.Text = ResourceStrings.Texts(214)
        ReduceItem.Text = ResourceStrings.Texts(239)
        RemoteDesktopMenu.Text = ResourceStrings.Texts(234)
        ResolveDomainContextMenu.Text = ResourceStrings.Texts(231)
        SearchItem.Text = ResourceStrings.Texts(528)
        RloginMenu.Text = ResourceStrings.Texts(213)
        ExitButton.Text = ResourceStrings.Texts(226)
        SelectAllContextMenu.Text = ResourceStrings.Texts(219)
        SshMenu.Text = ResourceStrings.Texts(211)
        SystemTrayMenuItem.Text = ResourceStrings.Texts(244)
        TelnetMenu.Text = ResourceStrings.Texts(212)
        TraceRouteContextMenu.Text = ResourceStrings.Texts(230)
        WebUtilitiesMenu.Text = ResourceStrings.Texts(215)
        ViewMenu.Text = ResourceStrings.Texts(237)
        WhoisDomainContextMenu.Text = ResourceStrings.Texts(232)
        ResolveButton.Text = ResourceStrings.Texts(528)

        ' ç in the title template is replaced by the current address. Setting Me.Text raises
        ' TextChanged, and ApplyTextOnLoad does nothing only while this new title differs from
        ' Texts(627); otherwise the two methods call each other without end.
        Me.Text = ResourceStrings.Texts(439).Replace("ç", AddressBox.Text)

    End Sub
    Private Sub ApplyTextOnLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' Captions are applied only while the title equals Texts(627).
        If Me.Text = ResourceStrings.Texts(627) Then
            ApplyLocalizedText()
            OnFormResize(sender, e)
        End If
    End Sub

#End Region

End Class
