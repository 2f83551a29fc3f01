Imports System.Text

Partial Friend NotInheritable Class LookupWindow
    Inherits System.Windows.Forms.Form

    Private Sub RefreshSelectionState()
        On Error Resume Next

        Dim uimsg = TextEditor.SelectedText

        If uimsg.Length > 0 Then
            TextEditorMenu.Text = ResourceStrings.Texts(136)
        Else
            TextEditorMenu.Text = ResourceStrings.Texts(137)
        End If

        If uimsg.Length > 0 Then
            Dim rtb As New CurrentWordInfo(TextEditor)
            Dim edStart As Integer = rtb.GetWordStart()
            Dim edLength As Integer = rtb.GetWordStart() + rtb.GetWordLength()
            Dim charIndex As Integer = rtb.GetWordLength()

            uimsg = rtb.GetWord()

            If LCase(uimsg).Contains(LCase(TextEditor.SelectedText)) Then
                uimsg = TextEditor.SelectedText
            End If

            Dim btnStyle As ToolStripItemCollection = rcmenu_main.Items
            If TextPatterns.IpAddressPattern.IsMatch(uimsg) Or LCase(uimsg) = StringLookup.GetString2(-118236842) Then
                Dim strBuilder As New StringBuilder

                strBuilder.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), uimsg))
                PingHostItem.Text = strBuilder.ToString
                PingHostItem.Enabled = True
                PingHostButton.Text = strBuilder.ToString
                PingHostButton.Enabled = True
                PingHostContextMenu.Text = strBuilder.ToString
                PingHostContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), uimsg))
                TraceRouteItem.Text = strBuilder.ToString
                TraceRouteItem.Enabled = True
                TraceRouteButton.Text = strBuilder.ToString
                TraceRouteButton.Enabled = True
                TraceRouteContextMenu.Text = strBuilder.ToString
                TraceRouteContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), uimsg))
                ResolveDomainItem.Text = strBuilder.ToString
                ResolveDomainItem.Enabled = True
                ResolveDomainButton.Text = strBuilder.ToString
                ResolveDomainButton.Enabled = True
                ResolveDomainContextMenu.Text = strBuilder.ToString
                ResolveDomainContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), uimsg))
                WhoisDomainItem.Text = strBuilder.ToString
                WhoisDomainItem.Enabled = True
                WhoisDomainButton.Text = strBuilder.ToString
                WhoisDomainButton.Enabled = True
                WhoisDomainContextMenu.Text = strBuilder.ToString
                WhoisDomainContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), uimsg))
                PortScanItem.Text = strBuilder.ToString
                PortScanItem.Enabled = True
                PortScanButton.Text = strBuilder.ToString
                PortScanButton.Enabled = True
                PortScanContextMenu.Text = strBuilder.ToString
                PortScanContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), uimsg))
                WmiQueriesMenu.Text = strBuilder.ToString
                WmiQueriesMenu.Enabled = True
                WmiQueryButton.Text = strBuilder.ToString
                WmiQueryButton.Enabled = True
                WmiQueriesItem.Text = strBuilder.ToString
                WmiQueriesItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), uimsg))
                NavigateContextMenu.Text = strBuilder.ToString
                NavigateContextMenu.Enabled = True
                NavigateButton.Text = strBuilder.ToString
                NavigateButton.Enabled = True
                NavigateMenu.Text = strBuilder.ToString
                NavigateMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), uimsg))
                RemoteDesktopContextMenu.Text = strBuilder.ToString
                RemoteDesktopContextMenu.Enabled = True
                RemoteDesktopButton.Text = strBuilder.ToString
                RemoteDesktopButton.Enabled = True
                RemoteDesktopMenu.Text = strBuilder.ToString
                RemoteDesktopMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), uimsg))
                SshContextMenu.Text = strBuilder.ToString
                SshContextMenu.Enabled = True
                SshButton.Text = strBuilder.ToString
                SshButton.Enabled = True
                SshMenu.Text = strBuilder.ToString
                SshMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), uimsg))
                TelnetContextMenu.Text = strBuilder.ToString
                TelnetContextMenu.Enabled = True
                TelnetButton.Text = strBuilder.ToString
                TelnetButton.Enabled = True
                TelnetMenu.Text = strBuilder.ToString
                TelnetMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), uimsg))
                RloginContextMenu.Text = strBuilder.ToString
                RloginContextMenu.Enabled = True
                RloginButton.Text = strBuilder.ToString
                RloginButton.Enabled = True
                RloginMenu.Text = strBuilder.ToString
                RloginMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), uimsg))
                RawContextMenu.Text = strBuilder.ToString
                RawContextMenu.Enabled = True
                RawButton.Text = strBuilder.ToString
                RawButton.Enabled = True
                RawMenu.Text = strBuilder.ToString
                RawMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), uimsg))
                AlexaContextMenu.Text = strBuilder.ToString
                AlexaContextMenu.Enabled = False
                AlexaButton.Text = strBuilder.ToString
                AlexaButton.Enabled = False
                AlexaMenu.Text = strBuilder.ToString
                AlexaMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), uimsg))
                InternetArchiveContextMenu.Text = strBuilder.ToString
                InternetArchiveContextMenu.Enabled = False
                InternetArchiveButton.Text = strBuilder.ToString
                InternetArchiveButton.Enabled = False
                InternetArchiveMenu.Text = strBuilder.ToString
                InternetArchiveMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), uimsg))
                SearchEngineContextMenu.Text = strBuilder.ToString
                SearchEngineContextMenu.Enabled = False
                SearchEngineButton.Text = strBuilder.ToString
                SearchEngineButton.Enabled = False
                SearchEngineMenu.Text = strBuilder.ToString
                SearchEngineMenu.Enabled = False
            ElseIf TextPatterns.HostNamePattern.IsMatch(uimsg) Then
                Dim strBuilder As New StringBuilder

                strBuilder.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), uimsg))
                PingHostItem.Text = strBuilder.ToString
                PingHostItem.Enabled = True
                PingHostButton.Text = strBuilder.ToString
                PingHostButton.Enabled = True
                PingHostContextMenu.Text = strBuilder.ToString
                PingHostContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), uimsg))
                TraceRouteItem.Text = strBuilder.ToString
                TraceRouteItem.Enabled = True
                TraceRouteButton.Text = strBuilder.ToString
                TraceRouteButton.Enabled = True
                TraceRouteContextMenu.Text = strBuilder.ToString
                TraceRouteContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), uimsg))
                ResolveDomainItem.Text = strBuilder.ToString
                ResolveDomainItem.Enabled = True
                ResolveDomainButton.Text = strBuilder.ToString
                ResolveDomainButton.Enabled = True
                ResolveDomainContextMenu.Text = strBuilder.ToString
                ResolveDomainContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), uimsg))
                WhoisDomainItem.Text = strBuilder.ToString
                WhoisDomainItem.Enabled = True
                WhoisDomainButton.Text = strBuilder.ToString
                WhoisDomainButton.Enabled = True
                WhoisDomainContextMenu.Text = strBuilder.ToString
                WhoisDomainContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), uimsg))
                PortScanItem.Text = strBuilder.ToString
                PortScanItem.Enabled = True
                PortScanButton.Text = strBuilder.ToString
                PortScanButton.Enabled = True
                PortScanContextMenu.Text = strBuilder.ToString
                PortScanContextMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), uimsg))
                WmiQueriesMenu.Text = strBuilder.ToString
                WmiQueriesMenu.Enabled = True
                WmiQueryButton.Text = strBuilder.ToString
                WmiQueryButton.Enabled = True
                WmiQueriesItem.Text = strBuilder.ToString
                WmiQueriesItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), uimsg))
                NavigateContextMenu.Text = strBuilder.ToString
                NavigateContextMenu.Enabled = True
                NavigateButton.Text = strBuilder.ToString
                NavigateButton.Enabled = True
                NavigateMenu.Text = strBuilder.ToString
                NavigateMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), uimsg))
                RemoteDesktopContextMenu.Text = strBuilder.ToString
                RemoteDesktopContextMenu.Enabled = True
                RemoteDesktopButton.Text = strBuilder.ToString
                RemoteDesktopButton.Enabled = True
                RemoteDesktopMenu.Text = strBuilder.ToString
                RemoteDesktopMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), uimsg))
                SshContextMenu.Text = strBuilder.ToString
                SshContextMenu.Enabled = True
                SshButton.Text = strBuilder.ToString
                SshButton.Enabled = True
                SshMenu.Text = strBuilder.ToString
                SshMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), uimsg))
                TelnetContextMenu.Text = strBuilder.ToString
                TelnetContextMenu.Enabled = True
                TelnetButton.Text = strBuilder.ToString
                TelnetButton.Enabled = True
                TelnetMenu.Text = strBuilder.ToString
                TelnetMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), uimsg))
                RloginContextMenu.Text = strBuilder.ToString
                RloginContextMenu.Enabled = True
                RloginButton.Text = strBuilder.ToString
                RloginButton.Enabled = True
                RloginMenu.Text = strBuilder.ToString
                RloginMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), uimsg))
                RawContextMenu.Text = strBuilder.ToString
                RawContextMenu.Enabled = True
                RawButton.Text = strBuilder.ToString
                RawButton.Enabled = True
                RawMenu.Text = strBuilder.ToString
                RawMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), uimsg))
                AlexaContextMenu.Text = strBuilder.ToString
                AlexaContextMenu.Enabled = True
                AlexaButton.Text = strBuilder.ToString
                AlexaButton.Enabled = True
                AlexaMenu.Text = strBuilder.ToString
                AlexaMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), uimsg))
                InternetArchiveContextMenu.Text = strBuilder.ToString
                InternetArchiveContextMenu.Enabled = True
                InternetArchiveButton.Text = strBuilder.ToString
                InternetArchiveButton.Enabled = True
                InternetArchiveMenu.Text = strBuilder.ToString
                InternetArchiveMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), uimsg))
                SearchEngineContextMenu.Text = strBuilder.ToString
                SearchEngineContextMenu.Enabled = True
                SearchEngineButton.Text = strBuilder.ToString
                SearchEngineButton.Enabled = True
                SearchEngineMenu.Text = strBuilder.ToString
                SearchEngineMenu.Enabled = True
            Else
                Dim strBuilder As New StringBuilder

                strBuilder.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), uimsg))
                PingHostItem.Text = strBuilder.ToString
                PingHostItem.Enabled = False
                PingHostButton.Text = strBuilder.ToString
                PingHostButton.Enabled = False
                PingHostContextMenu.Text = strBuilder.ToString
                PingHostContextMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), uimsg))
                TraceRouteItem.Text = strBuilder.ToString
                TraceRouteItem.Enabled = False
                TraceRouteButton.Text = strBuilder.ToString
                TraceRouteButton.Enabled = False
                TraceRouteContextMenu.Text = strBuilder.ToString
                TraceRouteContextMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), uimsg))
                ResolveDomainItem.Text = strBuilder.ToString
                ResolveDomainItem.Enabled = False
                ResolveDomainButton.Text = strBuilder.ToString
                ResolveDomainButton.Enabled = False
                ResolveDomainContextMenu.Text = strBuilder.ToString
                ResolveDomainContextMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), uimsg))
                WhoisDomainItem.Text = strBuilder.ToString
                WhoisDomainItem.Enabled = False
                WhoisDomainButton.Text = strBuilder.ToString
                WhoisDomainButton.Enabled = False
                WhoisDomainContextMenu.Text = strBuilder.ToString
                WhoisDomainContextMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), uimsg))
                PortScanItem.Text = strBuilder.ToString
                PortScanItem.Enabled = False
                PortScanButton.Text = strBuilder.ToString
                PortScanButton.Enabled = False
                PortScanContextMenu.Text = strBuilder.ToString
                PortScanContextMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), uimsg))
                WmiQueriesMenu.Text = strBuilder.ToString
                WmiQueriesMenu.Enabled = False
                WmiQueryButton.Text = strBuilder.ToString
                WmiQueryButton.Enabled = False
                WmiQueriesItem.Text = strBuilder.ToString
                WmiQueriesItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), uimsg))
                NavigateContextMenu.Text = strBuilder.ToString
                NavigateContextMenu.Enabled = False
                NavigateButton.Text = strBuilder.ToString
                NavigateButton.Enabled = False
                NavigateMenu.Text = strBuilder.ToString
                NavigateMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), uimsg))
                RemoteDesktopContextMenu.Text = strBuilder.ToString
                RemoteDesktopContextMenu.Enabled = False
                RemoteDesktopButton.Text = strBuilder.ToString
                RemoteDesktopButton.Enabled = False
                RemoteDesktopMenu.Text = strBuilder.ToString
                RemoteDesktopMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), uimsg))
                SshContextMenu.Text = strBuilder.ToString
                SshContextMenu.Enabled = False
                SshButton.Text = strBuilder.ToString
                SshButton.Enabled = False
                SshMenu.Text = strBuilder.ToString
                SshMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), uimsg))
                TelnetContextMenu.Text = strBuilder.ToString
                TelnetContextMenu.Enabled = False
                TelnetButton.Text = strBuilder.ToString
                TelnetButton.Enabled = False
                TelnetMenu.Text = strBuilder.ToString
                TelnetMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), uimsg))
                RloginContextMenu.Text = strBuilder.ToString
                RloginContextMenu.Enabled = False
                RloginButton.Text = strBuilder.ToString
                RloginButton.Enabled = False
                RloginMenu.Text = strBuilder.ToString
                RloginMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), uimsg))
                RawContextMenu.Text = strBuilder.ToString
                RawContextMenu.Enabled = False
                RawButton.Text = strBuilder.ToString
                RawButton.Enabled = False
                RawMenu.Text = strBuilder.ToString
                RawMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), uimsg))
                AlexaContextMenu.Text = strBuilder.ToString
                AlexaContextMenu.Enabled = False
                AlexaButton.Text = strBuilder.ToString
                AlexaButton.Enabled = False
                AlexaMenu.Text = strBuilder.ToString
                AlexaMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), uimsg))
                InternetArchiveContextMenu.Text = strBuilder.ToString
                InternetArchiveContextMenu.Enabled = False
                InternetArchiveButton.Text = strBuilder.ToString
                InternetArchiveButton.Enabled = False
                InternetArchiveMenu.Text = strBuilder.ToString
                InternetArchiveMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), uimsg))
                SearchEngineContextMenu.Text = strBuilder.ToString
                SearchEngineContextMenu.Enabled = False
                SearchEngineButton.Text = strBuilder.ToString
                SearchEngineButton.Enabled = False
                SearchEngineMenu.Text = strBuilder.ToString
                SearchEngineMenu.Enabled = False
            End If
        Else
            Dim btnStyle As ToolStripItemCollection = rcmenu_main.Items
            PingHostItem.Text = ResourceStrings.Texts(170)
            PingHostItem.Enabled = False
            PingHostButton.Text = ResourceStrings.Texts(170)
            PingHostButton.Enabled = False
            PingHostContextMenu.Text = ResourceStrings.Texts(170)
            PingHostContextMenu.Enabled = False
            TraceRouteItem.Text = ResourceStrings.Texts(171)
            TraceRouteItem.Enabled = False
            TraceRouteButton.Text = ResourceStrings.Texts(171)
            TraceRouteButton.Enabled = False
            TraceRouteContextMenu.Text = ResourceStrings.Texts(171)
            TraceRouteContextMenu.Enabled = False
            ResolveDomainItem.Text = ResourceStrings.Texts(172)
            ResolveDomainItem.Enabled = False
            ResolveDomainButton.Text = ResourceStrings.Texts(172)
            ResolveDomainButton.Enabled = False
            ResolveDomainContextMenu.Text = ResourceStrings.Texts(172)
            ResolveDomainContextMenu.Enabled = False
            WhoisDomainItem.Text = ResourceStrings.Texts(173)
            WhoisDomainItem.Enabled = False
            WhoisDomainButton.Text = ResourceStrings.Texts(173)
            WhoisDomainButton.Enabled = False
            WhoisDomainContextMenu.Text = ResourceStrings.Texts(173)
            WhoisDomainContextMenu.Enabled = False
            PortScanItem.Text = ResourceStrings.Texts(174)
            PortScanItem.Enabled = False
            PortScanButton.Text = ResourceStrings.Texts(174)
            PortScanButton.Enabled = False
            PortScanContextMenu.Text = ResourceStrings.Texts(174)
            PortScanContextMenu.Enabled = False
            WmiQueriesMenu.Text = ResourceStrings.Texts(175)
            WmiQueriesMenu.Enabled = False
            WmiQueryButton.Text = ResourceStrings.Texts(175)
            WmiQueryButton.Enabled = False
            WmiQueriesItem.Text = ResourceStrings.Texts(175)
            WmiQueriesItem.Enabled = False
            NavigateContextMenu.Text = ResourceStrings.Texts(176)
            NavigateContextMenu.Enabled = False
            NavigateButton.Text = ResourceStrings.Texts(176)
            NavigateButton.Enabled = False
            NavigateMenu.Text = ResourceStrings.Texts(176)
            NavigateMenu.Enabled = False
            RemoteDesktopContextMenu.Text = ResourceStrings.Texts(177)
            RemoteDesktopContextMenu.Enabled = False
            RemoteDesktopButton.Text = ResourceStrings.Texts(177)
            RemoteDesktopButton.Enabled = False
            RemoteDesktopMenu.Text = ResourceStrings.Texts(177)
            RemoteDesktopMenu.Enabled = False
            SshContextMenu.Text = ResourceStrings.Texts(178)
            SshContextMenu.Enabled = False
            SshButton.Text = ResourceStrings.Texts(178)
            SshButton.Enabled = False
            SshMenu.Text = ResourceStrings.Texts(178)
            SshMenu.Enabled = False
            TelnetContextMenu.Text = ResourceStrings.Texts(179)
            TelnetContextMenu.Enabled = False
            TelnetButton.Text = ResourceStrings.Texts(179)
            TelnetButton.Enabled = False
            TelnetMenu.Text = ResourceStrings.Texts(179)
            TelnetMenu.Enabled = False
            RloginContextMenu.Text = ResourceStrings.Texts(180)
            RloginContextMenu.Enabled = False
            RloginButton.Text = ResourceStrings.Texts(180)
            RloginButton.Enabled = False
            RloginMenu.Text = ResourceStrings.Texts(180)
            RloginMenu.Enabled = False
            RawContextMenu.Text = ResourceStrings.Texts(181)
            RawContextMenu.Enabled = False
            RawButton.Text = ResourceStrings.Texts(181)
            RawButton.Enabled = False
            RawMenu.Text = ResourceStrings.Texts(181)
            RawMenu.Enabled = False
            AlexaContextMenu.Text = ResourceStrings.Texts(182)
            AlexaContextMenu.Enabled = False
            AlexaButton.Text = ResourceStrings.Texts(182)
            AlexaButton.Enabled = False
            AlexaMenu.Text = ResourceStrings.Texts(182)
            AlexaMenu.Enabled = False
            InternetArchiveContextMenu.Text = ResourceStrings.Texts(183)
            InternetArchiveContextMenu.Enabled = False
            InternetArchiveButton.Text = ResourceStrings.Texts(183)
            InternetArchiveButton.Enabled = False
            InternetArchiveMenu.Text = ResourceStrings.Texts(183)
            InternetArchiveMenu.Enabled = False
            SearchEngineContextMenu.Text = ResourceStrings.Texts(184)
            SearchEngineContextMenu.Enabled = False
            SearchEngineButton.Text = ResourceStrings.Texts(184)
            SearchEngineButton.Enabled = False
            SearchEngineMenu.Text = ResourceStrings.Texts(184)
            SearchEngineMenu.Enabled = False
        End If

        If RemoteDesktopContextMenu.Enabled Or SshContextMenu.Enabled Or TelnetContextMenu.Enabled Or RloginContextMenu.Enabled Or _
          RawContextMenu.Enabled Then
            ConnectContextMenu.Enabled = True
            ConnectMenu.Enabled = True
        Else
            ConnectContextMenu.Enabled = False
            ConnectMenu.Enabled = False
        End If

        If AlexaContextMenu.Enabled Or InternetArchiveContextMenu.Enabled Or SearchEngineContextMenu.Enabled Then
            WebUtilitiesContextMenu.Enabled = True
            WebUtilitiesMenu.Enabled = True
        Else
            WebUtilitiesContextMenu.Enabled = False
            WebUtilitiesMenu.Enabled = False
        End If

        RefreshDropDownMenus()
    End Sub

    Private Sub HandleSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResolveButton.Click
        On Error Resume Next
        OnSearchClick(sender, e)
    End Sub

    Private Sub HandleFindPreviousRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingHostItem.Click, PingHostContextMenu.Click
        On Error Resume Next
        OnDefineWordClick(sender, e)
    End Sub

    Private Sub HandleFindNextRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraceRouteItem.Click
        On Error Resume Next
        OnSynonymClick(sender, e)
    End Sub

    Private Sub HandleReplaceRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResolveDomainItem.Click
        On Error Resume Next
        OnWikiSearchClick(sender, e)
    End Sub

    Private Sub HandleReplaceAllRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhoisDomainItem.Click
        On Error Resume Next
        OnSpellCheckClick(sender, e)
    End Sub

    Private Sub HandleHighlightRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortScanItem.Click
        On Error Resume Next
        OnTranslateWordClick(sender, e)
    End Sub

    Private Sub HandleMatchCaseRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WmiQueriesItem.Click
        On Error Resume Next
        OnImageSearchClick(sender, e)
    End Sub

    Private Sub HandleWholeWordRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavigateMenu.Click
        On Error Resume Next
        OnMapSelectionClick(sender, e)
    End Sub

    Private Sub HandleRegexModeRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoteDesktopMenu.Click
        On Error Resume Next
        OnEmailSelectionClick(sender, e)
    End Sub

    Private Sub HandleCountMatchesRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SshMenu.Click
        On Error Resume Next
        OnNewsSearchClick(sender, e)
    End Sub

    Private Sub HandleSelectAllMatchesRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelnetMenu.Click
        On Error Resume Next
        LookUpSelection(sender, e)
    End Sub

    Private Sub HandleClearHighlightsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RloginMenu.Click
        On Error Resume Next
        OnWebSearchClick(sender, e)
    End Sub

    Private Sub HandleExportResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RawMenu.Click
        On Error Resume Next
        OnSelectionReferenceLookup(sender, e)
    End Sub

    Private Sub HandleSortResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlexaMenu.Click
        On Error Resume Next
        OnSelectionShareLookup(sender, e)
    End Sub

    Private Sub HandleFilterResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetArchiveMenu.Click
        On Error Resume Next
        OnSelectionMailLookup(sender, e)
    End Sub

    Private Sub HandleCopyResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchEngineMenu.Click
        On Error Resume Next
        OnSelectionTweetLookup(sender, e)
    End Sub

    Private Sub ZoomOut(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReduceButton.Click
        On Error Resume Next
        If TextEditor.ZoomFactor > 1.0F Then
            TextEditor.ZoomFactor = TextEditor.ZoomFactor - 1.0F
        End If
    End Sub

    Private Sub ZoomIn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandButton.Click
        On Error Resume Next
        If TextEditor.ZoomFactor < 10.0F Then
            TextEditor.ZoomFactor = TextEditor.ZoomFactor + 1.0F
        End If
    End Sub

    Private Sub SelectAllText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllButton.Click
        On Error Resume Next
        TextEditor.Focus()
        TextEditor.SelectionStart = 0
        TextEditor.SelectionLength = TextEditor.TextLength
    End Sub

    Private Sub CopySelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        On Error Resume Next
        TextEditor.Copy()
    End Sub

    Private Sub OpenSearchWindow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindButton.Click
        On Error Resume Next
        TextEditor.Focus()

        If Not TextEditor.SelectedText = String.Empty Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = TextEditor.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If

        My.Forms.FindDialog.AsignaRichtextBox(TextEditor)
        My.Forms.FindDialog.AsignaForm(Me)
        TextEditor.Focus()
        My.Forms.FindDialog.TopMost = True
        My.Forms.FindDialog.Show()
        My.Forms.FindDialog.TextBoxDescripcion.Focus()
    End Sub

    Private Sub RefreshResults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveOutputButton.Click
        On Error Resume Next

        SaveDocument()
    End Sub

    Private Sub PrintDocument(ByVal sender As Object, ByVal e As EventArgs) Handles EditTextButton.Click
        On Error Resume Next

        Dim msgPreview As New EditorWindow
        _printBuffer = New PrintableRichTextBox
        Dim nwPreview As Threading.Thread

        With _printBuffer
            .Font = TextEditor.Font
            .Text = TextEditor.Text
        End With

        msgPreview.CaptureRtf(_printBuffer)

        With _printBuffer
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With

        msgPreview._fileName = ResourceStrings.Texts(524).Replace(StringLookup.GetString2(-118242308), AddressBox.Text)

        nwPreview = New Threading.Thread(AddressOf msgPreview.ShowDialog)

        nwPreview.SetApartmentState(Threading.ApartmentState.STA)
        nwPreview.Start()

    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub HandleRefreshSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchItem.Click
        On Error Resume Next
        HandleSelectionChanged(sender, e)
    End Sub

    Private Sub HandleRefreshSelectionKey(ByVal sender As Object, ByVal e As EventArgs) Handles NewItem.Click
        On Error Resume Next
        HandleSelectionChanged(sender, e)
    End Sub

    Private Sub HandleFindNextMenu(ByVal sender As Object, ByVal e As EventArgs) Handles TraceRouteContextMenu.Click
        On Error Resume Next
        HandleFindNextRequest(sender, e)
    End Sub

    Private Sub HandleReplaceMenu(ByVal sender As Object, ByVal e As EventArgs) Handles ResolveDomainContextMenu.Click
        On Error Resume Next
        HandleReplaceRequest(sender, e)
    End Sub

    Private Sub HandleReplaceAllMenu(ByVal sender As Object, ByVal e As EventArgs) Handles WhoisDomainContextMenu.Click
        On Error Resume Next
        HandleReplaceAllRequest(sender, e)
    End Sub

    Private Sub HandleHighlightMenu(ByVal sender As Object, ByVal e As EventArgs) Handles PortScanContextMenu.Click
        On Error Resume Next
        HandleHighlightRequest(sender, e)
    End Sub

    Private Sub PrintMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles TextEditorItem.Click
        On Error Resume Next
        PrintDocument(sender, e)
    End Sub

    Private Sub HandleSortMenu(ByVal sender As Object, ByVal e As EventArgs) Handles WmiQueriesMenu.Click
        On Error Resume Next
        OnImageSearchClick(sender, e)
    End Sub

    Private Sub HandleWholeWordMenu(ByVal sender As Object, ByVal e As EventArgs) Handles NavigateContextMenu.Click
        On Error Resume Next
        OnMapSelectionClick(sender, e)
    End Sub

    Private Sub HandleRegexMenu(ByVal sender As Object, ByVal e As EventArgs) Handles RemoteDesktopContextMenu.Click
        On Error Resume Next
        OnEmailSelectionClick(sender, e)
    End Sub

    Private Sub HandleCountMenu(ByVal sender As Object, ByVal e As EventArgs) Handles SshContextMenu.Click
        On Error Resume Next
        OnNewsSearchClick(sender, e)
    End Sub
End Class
