Option Strict On
Option Explicit On
Option Infer On

Imports System.Text
Imports System.Threading

Partial Friend NotInheritable Class WhoisWindow
    Inherits Form

#Region "Rich Text Box"
    ''' <summary>
    ''' Runs on every resize of the form (Handles Me.Resize) and rebuilds the label and enabled
    ''' state of every selection action from the current selection. The outcome is one of four: an
    ''' address, a host name, some other text, or nothing selected.
    ''' </summary>
    Private Sub UpdateMenuItemsForSelection() Handles Me.Resize
        ' Each assignment below is its own statement, so an error skips only that one assignment.
        ' The item it targets keeps whatever label or state it had before.
        On Error Resume Next


        Dim sB As StringBuilder
        Dim StoredText As String = TextEditorBox.SelectedText
        ' The TextEditorMenu caption depends only on whether anything is selected, not on what the
        ' selection looks like.
        If StoredText.Length > 0 Then
            TextEditorMenu.Text = ResourceStrings.Texts(136)
        Else
            TextEditorMenu.Text = ResourceStrings.Texts(137)
        End If

        If StoredText.Length > 0 Then


            ' CurrentWordInfo works from TextEditorBox, so the word it reports comes from the box,
            ' not from the selected text alone.
            Dim Word As CurrentWordInfo = New CurrentWordInfo(TextEditorBox)
            Dim StartPos As Integer = Word.GetWordStart
            Dim EndPos As Integer = Word.GetWordStart + Word.GetWordLength
            Dim Length As Integer = Word.GetWordLength
            Dim WordText As String = Word.GetWord
            ' The compare ignores case, and the selection replaces the word when it lies inside
            ' it. With the word "mail.example.com" and the selection "EXAMPLE", the patterns below
            ' test "EXAMPLE". A selection reaching past the word leaves the whole word in place.
            ' The selection is never empty here because of the length check above.
            If LCase(WordText).Contains(LCase(TextEditorBox.SelectedText)) Then
                WordText = TextEditorBox.SelectedText
            End If

            Dim tsc As ToolStripItemCollection = EditorContextMenu.Items
            ' The address test runs before the host-name test, so text that both patterns accept
            ' gets the address labels and the web utilities stay off. Only WordText is lowercased,
            ' so the fixed name from GetString2(-118236842) matches only if that string has no
            ' capital letters itself. Or evaluates both sides every time.
            If TextPatterns.IpAddressPattern.IsMatch(WordText) Or LCase(WordText) = StringLookup.GetString2(-118236842) Then
                ' Ipv4
                sB = New StringBuilder
                ' The token returned by GetString2(-118242308) is replaced by WordText.
                ' String.Replace replaces every occurrence, so a resource text that holds the
                ' token twice shows the word twice. The same token is used for every label in this
                ' method.
                sB.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), WordText))
                PingHostContextItem.Text = sB.ToString
                PingHostContextItem.Enabled = True
                PingHostToolButton.Text = sB.ToString
                PingHostToolButton.Enabled = True
                PingHostMenuItem.Text = sB.ToString
                PingHostMenuItem.Enabled = True
                sB = New StringBuilder
                ' The trace route label uses the same resource text, 139, as the host-name branch.
                ' Only resolve (140) and whois (141) have address-specific wording.
                sB.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), WordText))
                TraceRouteContextItem.Text = sB.ToString
                TraceRouteContextItem.Enabled = True
                TraceRouteToolButton.Text = sB.ToString
                TraceRouteToolButton.Enabled = True
                TraceRouteMenuItem.Text = sB.ToString
                TraceRouteMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), WordText))
                ResolveDomainContextItem.Text = sB.ToString
                ResolveDomainContextItem.Enabled = True
                ResolveDomainToolButton.Text = sB.ToString
                ResolveDomainToolButton.Enabled = True
                ResolveDomainMenuItem.Text = sB.ToString
                ResolveDomainMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), WordText))
                WhoisDomainContextItem.Text = sB.ToString
                WhoisDomainContextItem.Enabled = True
                WhoisDomainToolButton.Text = sB.ToString
                WhoisDomainToolButton.Enabled = True
                WhoisDomainMenuItem.Text = sB.ToString
                WhoisDomainMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), WordText))
                PortScannerContextItem.Text = sB.ToString
                PortScannerContextItem.Enabled = True
                PortScannerToolButton.Text = sB.ToString
                PortScannerToolButton.Enabled = True
                PortScannerMenuItem.Text = sB.ToString
                PortScannerMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), WordText))
                WmiQueriesMenu.Text = sB.ToString
                WmiQueriesMenu.Enabled = True
                WmiQueryBotButton.Text = sB.ToString
                WmiQueryBotButton.Enabled = True
                WmiQueriesMenuItem.Text = sB.ToString
                WmiQueriesMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), WordText))
                BrowseContextItem.Text = sB.ToString
                BrowseContextItem.Enabled = True
                BrowseBotButton.Text = sB.ToString
                BrowseBotButton.Enabled = True
                BrowseMenuItem.Text = sB.ToString
                BrowseMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), WordText))
                RemoteDesktopContextItem.Text = sB.ToString
                RemoteDesktopContextItem.Enabled = True
                RemoteDesktopBotButton.Text = sB.ToString
                RemoteDesktopBotButton.Enabled = True
                RemoteDesktopMenuItem.Text = sB.ToString
                RemoteDesktopMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), WordText))
                SshContextItem.Text = sB.ToString
                SshContextItem.Enabled = True
                SshBotButton.Text = sB.ToString
                SshBotButton.Enabled = True
                SshMenuItem.Text = sB.ToString
                SshMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), WordText))
                TelnetContextItem.Text = sB.ToString
                TelnetContextItem.Enabled = True
                TelnetBotButton.Text = sB.ToString
                TelnetBotButton.Enabled = True
                TelnetMenuItem.Text = sB.ToString
                TelnetMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), WordText))
                RloginContextItem.Text = sB.ToString
                RloginContextItem.Enabled = True
                RloginBotButton.Text = sB.ToString
                RloginBotButton.Enabled = True
                RloginMenuItem.Text = sB.ToString
                RloginMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), WordText))
                RawContextItem.Text = sB.ToString
                RawContextItem.Enabled = True
                RawBotButton.Text = sB.ToString
                RawBotButton.Enabled = True
                RawMenuItem.Text = sB.ToString
                RawMenuItem.Enabled = True
                sB = New StringBuilder
                ' For an address, the three web utilities are still labelled with the word but
                ' left disabled. Texts 150 to 152 are shared with the no-match branch below.
                sB.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), WordText))
                AlexaContextItem.Text = sB.ToString
                AlexaContextItem.Enabled = False
                AlexaBotButton.Text = sB.ToString
                AlexaBotButton.Enabled = False
                AlexaMenuItem.Text = sB.ToString
                AlexaMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), WordText))
                InternetArchiveContextItem.Text = sB.ToString
                InternetArchiveContextItem.Enabled = False
                InternetArchiveBotButton.Text = sB.ToString
                InternetArchiveBotButton.Enabled = False
                InternetArchiveMenuItem.Text = sB.ToString
                InternetArchiveMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), WordText))
                SearchEngineContextItem.Text = sB.ToString
                SearchEngineContextItem.Enabled = False
                SearchEngineBotButton.Text = sB.ToString
                SearchEngineBotButton.Enabled = False
                SearchEngineMenuItem.Text = sB.ToString
                SearchEngineMenuItem.Enabled = False
            ElseIf TextPatterns.HostNamePattern.IsMatch(WordText) Then
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), WordText))
                PingHostContextItem.Text = sB.ToString
                PingHostContextItem.Enabled = True
                PingHostToolButton.Text = sB.ToString
                PingHostToolButton.Enabled = True
                PingHostMenuItem.Text = sB.ToString
                PingHostMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), WordText))
                TraceRouteContextItem.Text = sB.ToString
                TraceRouteContextItem.Enabled = True
                TraceRouteToolButton.Text = sB.ToString
                TraceRouteToolButton.Enabled = True
                TraceRouteMenuItem.Text = sB.ToString
                TraceRouteMenuItem.Enabled = True
                sB = New StringBuilder
                ' Resolve and whois use 153 and 154 here, not the address texts 140 and 141. All
                ' other connection and scan labels share their resource text with the address
                ' branch.
                sB.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), WordText))
                ResolveDomainContextItem.Text = sB.ToString
                ResolveDomainContextItem.Enabled = True
                ResolveDomainToolButton.Text = sB.ToString
                ResolveDomainToolButton.Enabled = True
                ResolveDomainMenuItem.Text = sB.ToString
                ResolveDomainMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), WordText))
                WhoisDomainContextItem.Text = sB.ToString
                WhoisDomainContextItem.Enabled = True
                WhoisDomainToolButton.Text = sB.ToString
                WhoisDomainToolButton.Enabled = True
                WhoisDomainMenuItem.Text = sB.ToString
                WhoisDomainMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), WordText))
                PortScannerContextItem.Text = sB.ToString
                PortScannerContextItem.Enabled = True
                PortScannerToolButton.Text = sB.ToString
                PortScannerToolButton.Enabled = True
                PortScannerMenuItem.Text = sB.ToString
                PortScannerMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), WordText))
                WmiQueriesMenu.Text = sB.ToString
                WmiQueriesMenu.Enabled = True
                WmiQueryBotButton.Text = sB.ToString
                WmiQueryBotButton.Enabled = True
                WmiQueriesMenuItem.Text = sB.ToString
                WmiQueriesMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), WordText))
                BrowseContextItem.Text = sB.ToString
                BrowseContextItem.Enabled = True
                BrowseBotButton.Text = sB.ToString
                BrowseBotButton.Enabled = True
                BrowseMenuItem.Text = sB.ToString
                BrowseMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), WordText))
                RemoteDesktopContextItem.Text = sB.ToString
                RemoteDesktopContextItem.Enabled = True
                RemoteDesktopBotButton.Text = sB.ToString
                RemoteDesktopBotButton.Enabled = True
                RemoteDesktopMenuItem.Text = sB.ToString
                RemoteDesktopMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), WordText))
                SshContextItem.Text = sB.ToString
                SshContextItem.Enabled = True
                SshBotButton.Text = sB.ToString
                SshBotButton.Enabled = True
                SshMenuItem.Text = sB.ToString
                SshMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), WordText))
                TelnetContextItem.Text = sB.ToString
                TelnetContextItem.Enabled = True
                TelnetBotButton.Text = sB.ToString
                TelnetBotButton.Enabled = True
                TelnetMenuItem.Text = sB.ToString
                TelnetMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), WordText))
                RloginContextItem.Text = sB.ToString
                RloginContextItem.Enabled = True
                RloginBotButton.Text = sB.ToString
                RloginBotButton.Enabled = True
                RloginMenuItem.Text = sB.ToString
                RloginMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), WordText))
                RawContextItem.Text = sB.ToString
                RawContextItem.Enabled = True
                RawBotButton.Text = sB.ToString
                RawBotButton.Enabled = True
                RawMenuItem.Text = sB.ToString
                RawMenuItem.Enabled = True
                sB = New StringBuilder
                ' Web utility labels for a host name come from 155 to 157. Only this branch
                ' enables them.
                sB.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), WordText))
                AlexaContextItem.Text = sB.ToString
                AlexaContextItem.Enabled = True
                AlexaBotButton.Text = sB.ToString
                AlexaBotButton.Enabled = True
                AlexaMenuItem.Text = sB.ToString
                AlexaMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), WordText))
                InternetArchiveContextItem.Text = sB.ToString
                InternetArchiveContextItem.Enabled = True
                InternetArchiveBotButton.Text = sB.ToString
                InternetArchiveBotButton.Enabled = True
                InternetArchiveMenuItem.Text = sB.ToString
                InternetArchiveMenuItem.Enabled = True
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), WordText))
                SearchEngineContextItem.Text = sB.ToString
                SearchEngineContextItem.Enabled = True
                SearchEngineBotButton.Text = sB.ToString
                SearchEngineBotButton.Enabled = True
                SearchEngineMenuItem.Text = sB.ToString
                SearchEngineMenuItem.Enabled = True
            Else
                ' Text that is neither an address nor a host name disables every action. The
                ' labels still carry the word, so the disabled items show what was rejected. They
                ' come from 158 to 169, and the web items reuse 150 to 152.
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), WordText))
                PingHostContextItem.Text = sB.ToString
                PingHostContextItem.Enabled = False
                PingHostToolButton.Text = sB.ToString
                PingHostToolButton.Enabled = False
                PingHostMenuItem.Text = sB.ToString
                PingHostMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), WordText))
                TraceRouteContextItem.Text = sB.ToString
                TraceRouteContextItem.Enabled = False
                TraceRouteToolButton.Text = sB.ToString
                TraceRouteToolButton.Enabled = False
                TraceRouteMenuItem.Text = sB.ToString
                TraceRouteMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), WordText))
                ResolveDomainContextItem.Text = sB.ToString
                ResolveDomainContextItem.Enabled = False
                ResolveDomainToolButton.Text = sB.ToString
                ResolveDomainToolButton.Enabled = False
                ResolveDomainMenuItem.Text = sB.ToString
                ResolveDomainMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), WordText))
                WhoisDomainContextItem.Text = sB.ToString
                WhoisDomainContextItem.Enabled = False
                WhoisDomainToolButton.Text = sB.ToString
                WhoisDomainToolButton.Enabled = False
                WhoisDomainMenuItem.Text = sB.ToString
                WhoisDomainMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), WordText))
                PortScannerContextItem.Text = sB.ToString
                PortScannerContextItem.Enabled = False
                PortScannerToolButton.Text = sB.ToString
                PortScannerToolButton.Enabled = False
                PortScannerMenuItem.Text = sB.ToString
                PortScannerMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), WordText))
                WmiQueriesMenu.Text = sB.ToString
                WmiQueriesMenu.Enabled = False
                WmiQueryBotButton.Text = sB.ToString
                WmiQueryBotButton.Enabled = False
                WmiQueriesMenuItem.Text = sB.ToString
                WmiQueriesMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), WordText))
                BrowseContextItem.Text = sB.ToString
                BrowseContextItem.Enabled = False
                BrowseBotButton.Text = sB.ToString
                BrowseBotButton.Enabled = False
                BrowseMenuItem.Text = sB.ToString
                BrowseMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), WordText))
                RemoteDesktopContextItem.Text = sB.ToString
                RemoteDesktopContextItem.Enabled = False
                RemoteDesktopBotButton.Text = sB.ToString
                RemoteDesktopBotButton.Enabled = False
                RemoteDesktopMenuItem.Text = sB.ToString
                RemoteDesktopMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), WordText))
                SshContextItem.Text = sB.ToString
                SshContextItem.Enabled = False
                SshBotButton.Text = sB.ToString
                SshBotButton.Enabled = False
                SshMenuItem.Text = sB.ToString
                SshMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), WordText))
                TelnetContextItem.Text = sB.ToString
                TelnetContextItem.Enabled = False
                TelnetBotButton.Text = sB.ToString
                TelnetBotButton.Enabled = False
                TelnetMenuItem.Text = sB.ToString
                TelnetMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), WordText))
                RloginContextItem.Text = sB.ToString
                RloginContextItem.Enabled = False
                RloginBotButton.Text = sB.ToString
                RloginBotButton.Enabled = False
                RloginMenuItem.Text = sB.ToString
                RloginMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), WordText))
                RawContextItem.Text = sB.ToString
                RawContextItem.Enabled = False
                RawBotButton.Text = sB.ToString
                RawBotButton.Enabled = False
                RawMenuItem.Text = sB.ToString
                RawMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), WordText))
                AlexaContextItem.Text = sB.ToString
                AlexaContextItem.Enabled = False
                AlexaBotButton.Text = sB.ToString
                AlexaBotButton.Enabled = False
                AlexaMenuItem.Text = sB.ToString
                AlexaMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), WordText))
                InternetArchiveContextItem.Text = sB.ToString
                InternetArchiveContextItem.Enabled = False
                InternetArchiveBotButton.Text = sB.ToString
                InternetArchiveBotButton.Enabled = False
                InternetArchiveMenuItem.Text = sB.ToString
                InternetArchiveMenuItem.Enabled = False
                sB = New StringBuilder
                sB.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), WordText))
                SearchEngineContextItem.Text = sB.ToString
                SearchEngineContextItem.Enabled = False
                SearchEngineBotButton.Text = sB.ToString
                SearchEngineBotButton.Enabled = False
                SearchEngineMenuItem.Text = sB.ToString
                SearchEngineMenuItem.Enabled = False
            End If
            tsc = Nothing
        Else
            ' With nothing selected there is no word to insert. Each action gets a fixed label
            ' from 170 to 184 and is disabled.
            Dim tsc As ToolStripItemCollection = EditorContextMenu.Items
            PingHostContextItem.Text = ResourceStrings.Texts(170)
            PingHostContextItem.Enabled = False
            PingHostToolButton.Text = ResourceStrings.Texts(170)
            PingHostToolButton.Enabled = False
            PingHostMenuItem.Text = ResourceStrings.Texts(170)
            PingHostMenuItem.Enabled = False
            TraceRouteContextItem.Text = ResourceStrings.Texts(171)
            TraceRouteContextItem.Enabled = False
            TraceRouteToolButton.Text = ResourceStrings.Texts(171)
            TraceRouteToolButton.Enabled = False
            TraceRouteMenuItem.Text = ResourceStrings.Texts(171)
            TraceRouteMenuItem.Enabled = False
            ResolveDomainContextItem.Text = ResourceStrings.Texts(172)
            ResolveDomainContextItem.Enabled = False
            ResolveDomainToolButton.Text = ResourceStrings.Texts(172)
            ResolveDomainToolButton.Enabled = False
            ResolveDomainMenuItem.Text = ResourceStrings.Texts(172)
            ResolveDomainMenuItem.Enabled = False
            WhoisDomainContextItem.Text = ResourceStrings.Texts(173)
            WhoisDomainContextItem.Enabled = False
            WhoisDomainToolButton.Text = ResourceStrings.Texts(173)
            WhoisDomainToolButton.Enabled = False
            WhoisDomainMenuItem.Text = ResourceStrings.Texts(173)
            WhoisDomainMenuItem.Enabled = False
            PortScannerContextItem.Text = ResourceStrings.Texts(174)
            PortScannerContextItem.Enabled = False
            PortScannerToolButton.Text = ResourceStrings.Texts(174)
            PortScannerToolButton.Enabled = False
            PortScannerMenuItem.Text = ResourceStrings.Texts(174)
            PortScannerMenuItem.Enabled = False
            WmiQueriesMenu.Text = ResourceStrings.Texts(175)
            WmiQueriesMenu.Enabled = False
            WmiQueryBotButton.Text = ResourceStrings.Texts(175)
            WmiQueryBotButton.Enabled = False
            WmiQueriesMenuItem.Text = ResourceStrings.Texts(175)
            WmiQueriesMenuItem.Enabled = False
            BrowseContextItem.Text = ResourceStrings.Texts(176)
            BrowseContextItem.Enabled = False
            BrowseBotButton.Text = ResourceStrings.Texts(176)
            BrowseBotButton.Enabled = False
            BrowseMenuItem.Text = ResourceStrings.Texts(176)
            BrowseMenuItem.Enabled = False
            RemoteDesktopContextItem.Text = ResourceStrings.Texts(177)
            RemoteDesktopContextItem.Enabled = False
            RemoteDesktopBotButton.Text = ResourceStrings.Texts(177)
            RemoteDesktopBotButton.Enabled = False
            RemoteDesktopMenuItem.Text = ResourceStrings.Texts(177)
            RemoteDesktopMenuItem.Enabled = False
            SshContextItem.Text = ResourceStrings.Texts(178)
            SshContextItem.Enabled = False
            SshBotButton.Text = ResourceStrings.Texts(178)
            SshBotButton.Enabled = False
            SshMenuItem.Text = ResourceStrings.Texts(178)
            SshMenuItem.Enabled = False
            TelnetContextItem.Text = ResourceStrings.Texts(179)
            TelnetContextItem.Enabled = False
            TelnetBotButton.Text = ResourceStrings.Texts(179)
            TelnetBotButton.Enabled = False
            TelnetMenuItem.Text = ResourceStrings.Texts(179)
            TelnetMenuItem.Enabled = False
            RloginContextItem.Text = ResourceStrings.Texts(180)
            RloginContextItem.Enabled = False
            RloginBotButton.Text = ResourceStrings.Texts(180)
            RloginBotButton.Enabled = False
            RloginMenuItem.Text = ResourceStrings.Texts(180)
            RloginMenuItem.Enabled = False
            RawContextItem.Text = ResourceStrings.Texts(181)
            RawContextItem.Enabled = False
            RawBotButton.Text = ResourceStrings.Texts(181)
            RawBotButton.Enabled = False
            RawMenuItem.Text = ResourceStrings.Texts(181)
            RawMenuItem.Enabled = False
            AlexaContextItem.Text = ResourceStrings.Texts(182)
            AlexaContextItem.Enabled = False
            AlexaBotButton.Text = ResourceStrings.Texts(182)
            AlexaBotButton.Enabled = False
            AlexaMenuItem.Text = ResourceStrings.Texts(182)
            AlexaMenuItem.Enabled = False
            InternetArchiveContextItem.Text = ResourceStrings.Texts(183)
            InternetArchiveContextItem.Enabled = False
            InternetArchiveBotButton.Text = ResourceStrings.Texts(183)
            InternetArchiveBotButton.Enabled = False
            InternetArchiveMenuItem.Text = ResourceStrings.Texts(183)
            InternetArchiveMenuItem.Enabled = False
            SearchEngineContextItem.Text = ResourceStrings.Texts(184)
            SearchEngineContextItem.Enabled = False
            SearchEngineBotButton.Text = ResourceStrings.Texts(184)
            SearchEngineBotButton.Enabled = False
            SearchEngineMenuItem.Text = ResourceStrings.Texts(184)
            SearchEngineMenuItem.Enabled = False
            tsc = Nothing
        End If

        ' Set Command Enables
        If RemoteDesktopContextItem.Enabled Or SshContextItem.Enabled Or TelnetContextItem.Enabled Or RloginContextItem.Enabled Or RawContextItem.Enabled Then
            ConnectContextItem.Enabled = True
            ConnectMenuItem.Enabled = True
        Else
            ConnectContextItem.Enabled = False
            ConnectMenuItem.Enabled = False
        End If

        ' Same rule for the web group: on when any of the three web context items is on. In
        ' practice that means only after a host-name match.
        If AlexaContextItem.Enabled Or InternetArchiveContextItem.Enabled Or SearchEngineContextItem.Enabled Then
            WebUtilitiesContextItem.Enabled = True
            WebUtilitiesMenuItem.Enabled = True
        Else
            WebUtilitiesContextItem.Enabled = False
            WebUtilitiesMenuItem.Enabled = False
        End If

        ' Runs last so that it sees the enabled states set above.
        RefreshMenuItems()
    End Sub

    ''' <summary>
    ''' The handlers from here down only forward to another handler with the same sender and
    ''' arguments. An error the target does not handle itself stops here, and the event source never
    ''' sees it.
    ''' </summary>
    Private Sub OnWhoisToolButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles WhoisToolButton.Click
        On Error Resume Next
        LookupClick(e, s)
    End Sub

    Private Sub OnPingHostToolButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles PingHostToolButton.Click
        On Error Resume Next
        OnPingHostClick(e, s)
    End Sub

    Private Sub OnTraceRouteToolButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles TraceRouteToolButton.Click
        On Error Resume Next
        OnTraceRouteClick(e, s)
    End Sub

    Private Sub OnResolveDomainToolButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles ResolveDomainToolButton.Click
        On Error Resume Next
        OnResolveDomainClick(e, s)
    End Sub

    Private Sub OnWhoisDomainToolButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles WhoisDomainToolButton.Click
        On Error Resume Next
        OnWhoisDomainClick(e, s)
    End Sub

    Private Sub OnPortScannerToolButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles PortScannerToolButton.Click
        On Error Resume Next
        OnPortScannerClick(e, s)
    End Sub

    Private Sub OnWmiQueryBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles WmiQueryBotButton.Click
        On Error Resume Next
        OnWmiQueriesClick(e, s)
    End Sub

    Private Sub OnBrowseBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles BrowseBotButton.Click
        On Error Resume Next
        OnBrowseClick(e, s)
    End Sub

    ''' <summary>
    ''' The RemoteDesktop to Raw "BotButton" handlers forward to the LaunchTool handlers. The earlier
    ''' "ToolButton" handlers forward to the OpenWindow handlers.
    ''' </summary>
    Private Sub OnRemoteDesktopBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles RemoteDesktopBotButton.Click
        On Error Resume Next
        OnRemoteDesktopClick(e, s)
    End Sub

    Private Sub OnSshBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles SshBotButton.Click
        On Error Resume Next
        OnSshClick(e, s)
    End Sub

    Private Sub OnTelnetBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles TelnetBotButton.Click
        On Error Resume Next
        OnTelnetClick(e, s)
    End Sub

    Private Sub OnRloginBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles RloginBotButton.Click
        On Error Resume Next
        OnRloginClick(e, s)
    End Sub

    Private Sub OnRawBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles RawBotButton.Click
        On Error Resume Next
        OnRawClick(e, s)
    End Sub

    Private Sub OnAlexaBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles AlexaBotButton.Click
        On Error Resume Next
        OnAlexaClick(e, s)
    End Sub

    Private Sub OnInternetArchiveBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles InternetArchiveBotButton.Click
        On Error Resume Next
        OnInternetArchiveClick(e, s)
    End Sub

    Private Sub OnSearchEngineBotButtonClick(ByVal e As Object, ByVal s As System.EventArgs) Handles SearchEngineBotButton.Click
        On Error Resume Next
        OnSearchEngineClick(e, s)
    End Sub

    Private Sub ZoomOut(ByVal e As Object, ByVal s As System.EventArgs) Handles ZoomOutToolButton.Click
        On Error Resume Next
        ' Steps of one keep a whole-number zoom between 1 and 10. The check is made on the value
        ' before the step, so a zoom of 1.5 set elsewhere would step down to 0.5.
        If TextEditorBox.ZoomFactor > 1 Then
            TextEditorBox.ZoomFactor -= 1
        End If
    End Sub

    Private Sub ZoomIn(ByVal e As Object, ByVal s As System.EventArgs) Handles ZoomInToolButton.Click
        On Error Resume Next
        ' Upper bound is 10 checked before the step: 9 becomes 10 and then stops, while 9.5 would
        ' become 10.5.
        If TextEditorBox.ZoomFactor < 10 Then
            TextEditorBox.ZoomFactor += 1
        End If
    End Sub

    Private Sub SelectAllText(ByVal e As Object, ByVal s As System.EventArgs) Handles SelectAllToolButton.Click
        On Error Resume Next
        ' Focus comes first so the selection is visible. By default a RichTextBox hides its
        ' selection while it does not have focus.
        TextEditorBox.Focus()
        TextEditorBox.SelectionStart = 0
        ' TextLength covers the whole text, so an empty box selects nothing without error.
        TextEditorBox.SelectionLength = TextEditorBox.TextLength
    End Sub

    Private Sub CopyText(ByVal e As Object, ByVal s As System.EventArgs) Handles CopyToolButton.Click
        On Error Resume Next
        TextEditorBox.Copy()
    End Sub

    Private Sub ShowFindPanel(ByVal e As Object, ByVal s As System.EventArgs) Handles FindToolButton.Click
        On Error Resume Next
        TextEditorBox.Focus()
        ' The find box is filled with the selection, or cleared when nothing is selected. A term
        ' from an earlier search is never left in it.
        If TextEditorBox.SelectedText <> String.Empty = True Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = TextEditorBox.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If
        ' Both the text box and this form are handed to the find dialog, box first. The search form is
        ' shared through MyInstances, so it may still hold a binding from another window until
        ' these calls run.
        My.Forms.FindDialog.AsignaRichtextBox(TextEditorBox)
        My.Forms.FindDialog.AsignaForm(Me)
        TextEditorBox.Focus()
        ' TopMost keeps the search form above this window while the user moves between the two.
        My.Forms.FindDialog.TopMost = True
        My.Forms.FindDialog.Show()
        ' Focus is set only after Show. Focus on a control that is not yet visible does not take
        ' effect.
        My.Forms.FindDialog.TextBoxDescripcion.Focus()
    End Sub

    Private Sub SaveText(ByVal e As Object, ByVal s As System.EventArgs) Handles SaveToolButton.Click
        On Error Resume Next
        SaveDocument()
    End Sub

    ''' <summary>
    ''' Copies the current text into a new EditorWindow and shows that form on its own STA thread. The
    ''' method returns at once, without waiting for the new window.
    ''' </summary>
    Private Sub StartBackgroundExport(ByVal e As Object, ByVal s As System.EventArgs) Handles EditTextToolButton.Click
        On Error Resume Next


        Dim stc12 As EditorWindow = New EditorWindow
        ' _editor is a temporary box. It is created and disposed within each call, and the next
        ' call replaces it.
        _editor = New PrintableRichTextBox
        Dim ThreadWorker As Thread
        Dim Holder As PublishWorker = Nothing
        ' Only the font and the plain Text are copied. Per-character formatting in TextEditorBox
        ' does not reach CaptureRtf.
        _editor.Font = TextEditorBox.Font
        _editor.Text = TextEditorBox.Text
        ' Anything stc12 needs from _editor has to be taken inside CaptureRtf. The box is cleared
        ' and disposed right after.
        stc12.CaptureRtf(_editor)


        _editor.FlushPrintCache()
        _editor.Clear()
        _editor.Dispose()


        ' The file name is resource text 509 with the same token replaced by whatever
        ' AddressTextBox holds. An empty address box leaves just the resource text around an empty
        ' insert.
        stc12._fileName = ResourceStrings.Texts(509).Replace(StringLookup.GetString2(-118242308), AddressTextBox.Text)


        ' Holder is Nothing when passed to the PublishWorker constructor. The dialog to show is set
        ' through _dialog on the next line.
        Holder = New PublishWorker(Holder)
        Holder._dialog = stc12
        ThreadWorker = New Thread(AddressOf Holder.OpenDialog)
        ' SetApartmentState must come before Start, because it cannot be changed once the thread
        ' runs. Windows Forms needs an STA thread for the window that ShowDialog opens there.
        ThreadWorker.SetApartmentState(ApartmentState.STA)
        ' From here on, stc12 belongs to the new thread's message loop. Under On Error Resume
        ' Next, this line still runs even if an earlier step in the method failed.
        ThreadWorker.Start()
    End Sub

    Private Sub CloseForm(ByVal e As Object, ByVal s As System.EventArgs) Handles ExitToolButton.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' This forwards through OnWhoisToolButtonClick to LookupClick, the same path OnNewMenuItemClick takes.
    ''' </summary>
    Private Sub OnWhoisMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles WhoisMenuItem.Click
        On Error Resume Next
        OnWhoisToolButtonClick(e, s)
    End Sub

    Private Sub OnNewMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles NewMenuItem.Click
        On Error Resume Next
        OnWhoisToolButtonClick(e, s)
    End Sub

    Private Sub OnTraceRouteMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles TraceRouteMenuItem.Click
        On Error Resume Next
        OnTraceRouteToolButtonClick(e, s)
    End Sub

    Private Sub OnResolveDomainMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles ResolveDomainMenuItem.Click
        On Error Resume Next
        OnResolveDomainToolButtonClick(e, s)
    End Sub

    Private Sub OnWhoisDomainMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles WhoisDomainMenuItem.Click
        On Error Resume Next
        OnWhoisDomainToolButtonClick(e, s)
    End Sub

    Private Sub OnPortScannerMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles PortScannerMenuItem.Click
        On Error Resume Next
        OnPortScannerToolButtonClick(e, s)
    End Sub

    ''' <summary>
    ''' The export runs through StartBackgroundExport, so each call opens another window on another
    ''' thread.
    ''' </summary>
    Private Sub OnExportRequested(ByVal e As Object, ByVal s As System.EventArgs) Handles TextEditorMenuItem.Click
        On Error Resume Next
        StartBackgroundExport(e, s)
    End Sub

    Private Sub OnWmiQueriesMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles WmiQueriesMenuItem.Click
        On Error Resume Next
        OnWmiQueriesClick(e, s)
    End Sub

    Private Sub OnBrowseMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles BrowseMenuItem.Click
        On Error Resume Next
        OnBrowseClick(e, s)
    End Sub

    Private Sub OnRemoteDesktopMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles RemoteDesktopMenuItem.Click
        On Error Resume Next
        OnRemoteDesktopClick(e, s)
    End Sub

    Private Sub OnSshMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles SshMenuItem.Click
        On Error Resume Next
        OnSshClick(e, s)
    End Sub

    Private Sub OnTelnetMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles TelnetMenuItem.Click
        On Error Resume Next
        OnTelnetClick(e, s)
    End Sub

    Private Sub OnRloginMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles RloginMenuItem.Click
        On Error Resume Next
        OnRloginClick(e, s)
    End Sub

    Private Sub OnRawMenuItemClick(ByVal e As Object, ByVal s As System.EventArgs) Handles RawMenuItem.Click
        On Error Resume Next
        OnRawClick(e, s)
    End Sub


#End Region

End Class
