Imports System.Text

Partial Friend NotInheritable Class MainForm7
    Inherits System.Windows.Forms.Form

    Private Sub RefreshSelectionState()
        On Error Resume Next

        Dim uimsg = TextEditor.SelectedText

        If uimsg.Length > 0 Then
            GetTextEditorMenu.Text = ResourceStrings.Texts(136)
        Else
            GetTextEditorMenu.Text = ResourceStrings.Texts(137)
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

            Dim btnStyle As ToolStripItemCollection = SelectionContextMenu.Items
            If TextPatterns.IpAddressPattern.IsMatch(uimsg) Or LCase(uimsg) = StringLookup.GetString2(-118236842) Then
                Dim strBuilder As New StringBuilder

                strBuilder.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), uimsg))
                PingHostMenuItem.Text = strBuilder.ToString
                PingHostMenuItem.Enabled = True
                PingHostButton.Text = strBuilder.ToString
                PingHostButton.Enabled = True
                PingHostContextItem.Text = strBuilder.ToString
                PingHostContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), uimsg))
                TraceRouteMenuItem.Text = strBuilder.ToString
                TraceRouteMenuItem.Enabled = True
                TraceRouteButton.Text = strBuilder.ToString
                TraceRouteButton.Enabled = True
                TraceRouteContextItem.Text = strBuilder.ToString
                TraceRouteContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), uimsg))
                ResolveDomainMenuItem.Text = strBuilder.ToString
                ResolveDomainMenuItem.Enabled = True
                ResolveDomainButton.Text = strBuilder.ToString
                ResolveDomainButton.Enabled = True
                ResolveDomainContextItem.Text = strBuilder.ToString
                ResolveDomainContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), uimsg))
                WhoisDomainMenuItem.Text = strBuilder.ToString
                WhoisDomainMenuItem.Enabled = True
                WhoisDomainButton.Text = strBuilder.ToString
                WhoisDomainButton.Enabled = True
                WhoisDomainContextItem.Text = strBuilder.ToString
                WhoisDomainContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), uimsg))
                PortScanMenuItem.Text = strBuilder.ToString
                PortScanMenuItem.Enabled = True
                PortScanButton.Text = strBuilder.ToString
                PortScanButton.Enabled = True
                PortScanContextItem.Text = strBuilder.ToString
                PortScanContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), uimsg))
                GetWmiQueriesMenu.Text = strBuilder.ToString
                GetWmiQueriesMenu.Enabled = True
                GetWmiQueryButton.Text = strBuilder.ToString
                GetWmiQueryButton.Enabled = True
                GetWmiQueriesItem.Text = strBuilder.ToString
                GetWmiQueriesItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), uimsg))
                NavigateMenuItem.Text = strBuilder.ToString
                NavigateMenuItem.Enabled = True
                NavigateButton.Text = strBuilder.ToString
                NavigateButton.Enabled = True
                GetNavigateMenu.Text = strBuilder.ToString
                GetNavigateMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), uimsg))
                RemoteDesktopMenuItem.Text = strBuilder.ToString
                RemoteDesktopMenuItem.Enabled = True
                RemoteDesktopButton.Text = strBuilder.ToString
                RemoteDesktopButton.Enabled = True
                GetRemoteDesktopMenu.Text = strBuilder.ToString
                GetRemoteDesktopMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), uimsg))
                SshMenuItem.Text = strBuilder.ToString
                SshMenuItem.Enabled = True
                SshButton.Text = strBuilder.ToString
                SshButton.Enabled = True
                GetSshMenu.Text = strBuilder.ToString
                GetSshMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), uimsg))
                TelnetMenuItem.Text = strBuilder.ToString
                TelnetMenuItem.Enabled = True
                TelnetButton.Text = strBuilder.ToString
                TelnetButton.Enabled = True
                GetTelnetMenu.Text = strBuilder.ToString
                GetTelnetMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), uimsg))
                RloginMenuItem.Text = strBuilder.ToString
                RloginMenuItem.Enabled = True
                RloginButton.Text = strBuilder.ToString
                RloginButton.Enabled = True
                GetRloginMenu.Text = strBuilder.ToString
                GetRloginMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), uimsg))
                RawMenuItem.Text = strBuilder.ToString
                RawMenuItem.Enabled = True
                GetRawButton.Text = strBuilder.ToString
                GetRawButton.Enabled = True
                GetRawMenu.Text = strBuilder.ToString
                GetRawMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), uimsg))
                AlexaMenuItem.Text = strBuilder.ToString
                AlexaMenuItem.Enabled = False
                AlexaButton.Text = strBuilder.ToString
                AlexaButton.Enabled = False
                GetAlexaMenu.Text = strBuilder.ToString
                GetAlexaMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), uimsg))
                InternetArchiveMenuItem.Text = strBuilder.ToString
                InternetArchiveMenuItem.Enabled = False
                GetInternetArchiveButton.Text = strBuilder.ToString
                GetInternetArchiveButton.Enabled = False
                GetInternetArchiveMenu.Text = strBuilder.ToString
                GetInternetArchiveMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), uimsg))
                SearchEngineMenuItem.Text = strBuilder.ToString
                SearchEngineMenuItem.Enabled = False
                GetSearchEngineButton.Text = strBuilder.ToString
                GetSearchEngineButton.Enabled = False
                GetSearchEngineMenu.Text = strBuilder.ToString
                GetSearchEngineMenu.Enabled = False
            ElseIf TextPatterns.HostNamePattern.IsMatch(uimsg) Then
                Dim strBuilder As New StringBuilder

                strBuilder.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), uimsg))
                PingHostMenuItem.Text = strBuilder.ToString
                PingHostMenuItem.Enabled = True
                PingHostButton.Text = strBuilder.ToString
                PingHostButton.Enabled = True
                PingHostContextItem.Text = strBuilder.ToString
                PingHostContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), uimsg))
                TraceRouteMenuItem.Text = strBuilder.ToString
                TraceRouteMenuItem.Enabled = True
                TraceRouteButton.Text = strBuilder.ToString
                TraceRouteButton.Enabled = True
                TraceRouteContextItem.Text = strBuilder.ToString
                TraceRouteContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), uimsg))
                ResolveDomainMenuItem.Text = strBuilder.ToString
                ResolveDomainMenuItem.Enabled = True
                ResolveDomainButton.Text = strBuilder.ToString
                ResolveDomainButton.Enabled = True
                ResolveDomainContextItem.Text = strBuilder.ToString
                ResolveDomainContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), uimsg))
                WhoisDomainMenuItem.Text = strBuilder.ToString
                WhoisDomainMenuItem.Enabled = True
                WhoisDomainButton.Text = strBuilder.ToString
                WhoisDomainButton.Enabled = True
                WhoisDomainContextItem.Text = strBuilder.ToString
                WhoisDomainContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), uimsg))
                PortScanMenuItem.Text = strBuilder.ToString
                PortScanMenuItem.Enabled = True
                PortScanButton.Text = strBuilder.ToString
                PortScanButton.Enabled = True
                PortScanContextItem.Text = strBuilder.ToString
                PortScanContextItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), uimsg))
                GetWmiQueriesMenu.Text = strBuilder.ToString
                GetWmiQueriesMenu.Enabled = True
                GetWmiQueryButton.Text = strBuilder.ToString
                GetWmiQueryButton.Enabled = True
                GetWmiQueriesItem.Text = strBuilder.ToString
                GetWmiQueriesItem.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), uimsg))
                NavigateMenuItem.Text = strBuilder.ToString
                NavigateMenuItem.Enabled = True
                NavigateButton.Text = strBuilder.ToString
                NavigateButton.Enabled = True
                GetNavigateMenu.Text = strBuilder.ToString
                GetNavigateMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), uimsg))
                RemoteDesktopMenuItem.Text = strBuilder.ToString
                RemoteDesktopMenuItem.Enabled = True
                RemoteDesktopButton.Text = strBuilder.ToString
                RemoteDesktopButton.Enabled = True
                GetRemoteDesktopMenu.Text = strBuilder.ToString
                GetRemoteDesktopMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), uimsg))
                SshMenuItem.Text = strBuilder.ToString
                SshMenuItem.Enabled = True
                SshButton.Text = strBuilder.ToString
                SshButton.Enabled = True
                GetSshMenu.Text = strBuilder.ToString
                GetSshMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), uimsg))
                TelnetMenuItem.Text = strBuilder.ToString
                TelnetMenuItem.Enabled = True
                TelnetButton.Text = strBuilder.ToString
                TelnetButton.Enabled = True
                GetTelnetMenu.Text = strBuilder.ToString
                GetTelnetMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), uimsg))
                RloginMenuItem.Text = strBuilder.ToString
                RloginMenuItem.Enabled = True
                RloginButton.Text = strBuilder.ToString
                RloginButton.Enabled = True
                GetRloginMenu.Text = strBuilder.ToString
                GetRloginMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), uimsg))
                RawMenuItem.Text = strBuilder.ToString
                RawMenuItem.Enabled = True
                GetRawButton.Text = strBuilder.ToString
                GetRawButton.Enabled = True
                GetRawMenu.Text = strBuilder.ToString
                GetRawMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), uimsg))
                AlexaMenuItem.Text = strBuilder.ToString
                AlexaMenuItem.Enabled = True
                AlexaButton.Text = strBuilder.ToString
                AlexaButton.Enabled = True
                GetAlexaMenu.Text = strBuilder.ToString
                GetAlexaMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), uimsg))
                InternetArchiveMenuItem.Text = strBuilder.ToString
                InternetArchiveMenuItem.Enabled = True
                GetInternetArchiveButton.Text = strBuilder.ToString
                GetInternetArchiveButton.Enabled = True
                GetInternetArchiveMenu.Text = strBuilder.ToString
                GetInternetArchiveMenu.Enabled = True

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), uimsg))
                SearchEngineMenuItem.Text = strBuilder.ToString
                SearchEngineMenuItem.Enabled = True
                GetSearchEngineButton.Text = strBuilder.ToString
                GetSearchEngineButton.Enabled = True
                GetSearchEngineMenu.Text = strBuilder.ToString
                GetSearchEngineMenu.Enabled = True
            Else
                Dim strBuilder As New StringBuilder

                strBuilder.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), uimsg))
                PingHostMenuItem.Text = strBuilder.ToString
                PingHostMenuItem.Enabled = False
                PingHostButton.Text = strBuilder.ToString
                PingHostButton.Enabled = False
                PingHostContextItem.Text = strBuilder.ToString
                PingHostContextItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), uimsg))
                TraceRouteMenuItem.Text = strBuilder.ToString
                TraceRouteMenuItem.Enabled = False
                TraceRouteButton.Text = strBuilder.ToString
                TraceRouteButton.Enabled = False
                TraceRouteContextItem.Text = strBuilder.ToString
                TraceRouteContextItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), uimsg))
                ResolveDomainMenuItem.Text = strBuilder.ToString
                ResolveDomainMenuItem.Enabled = False
                ResolveDomainButton.Text = strBuilder.ToString
                ResolveDomainButton.Enabled = False
                ResolveDomainContextItem.Text = strBuilder.ToString
                ResolveDomainContextItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), uimsg))
                WhoisDomainMenuItem.Text = strBuilder.ToString
                WhoisDomainMenuItem.Enabled = False
                WhoisDomainButton.Text = strBuilder.ToString
                WhoisDomainButton.Enabled = False
                WhoisDomainContextItem.Text = strBuilder.ToString
                WhoisDomainContextItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), uimsg))
                PortScanMenuItem.Text = strBuilder.ToString
                PortScanMenuItem.Enabled = False
                PortScanButton.Text = strBuilder.ToString
                PortScanButton.Enabled = False
                PortScanContextItem.Text = strBuilder.ToString
                PortScanContextItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), uimsg))
                GetWmiQueriesMenu.Text = strBuilder.ToString
                GetWmiQueriesMenu.Enabled = False
                GetWmiQueryButton.Text = strBuilder.ToString
                GetWmiQueryButton.Enabled = False
                GetWmiQueriesItem.Text = strBuilder.ToString
                GetWmiQueriesItem.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), uimsg))
                NavigateMenuItem.Text = strBuilder.ToString
                NavigateMenuItem.Enabled = False
                NavigateButton.Text = strBuilder.ToString
                NavigateButton.Enabled = False
                GetNavigateMenu.Text = strBuilder.ToString
                GetNavigateMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), uimsg))
                RemoteDesktopMenuItem.Text = strBuilder.ToString
                RemoteDesktopMenuItem.Enabled = False
                RemoteDesktopButton.Text = strBuilder.ToString
                RemoteDesktopButton.Enabled = False
                GetRemoteDesktopMenu.Text = strBuilder.ToString
                GetRemoteDesktopMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), uimsg))
                SshMenuItem.Text = strBuilder.ToString
                SshMenuItem.Enabled = False
                SshButton.Text = strBuilder.ToString
                SshButton.Enabled = False
                GetSshMenu.Text = strBuilder.ToString
                GetSshMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), uimsg))
                TelnetMenuItem.Text = strBuilder.ToString
                TelnetMenuItem.Enabled = False
                TelnetButton.Text = strBuilder.ToString
                TelnetButton.Enabled = False
                GetTelnetMenu.Text = strBuilder.ToString
                GetTelnetMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), uimsg))
                RloginMenuItem.Text = strBuilder.ToString
                RloginMenuItem.Enabled = False
                RloginButton.Text = strBuilder.ToString
                RloginButton.Enabled = False
                GetRloginMenu.Text = strBuilder.ToString
                GetRloginMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), uimsg))
                RawMenuItem.Text = strBuilder.ToString
                RawMenuItem.Enabled = False
                GetRawButton.Text = strBuilder.ToString
                GetRawButton.Enabled = False
                GetRawMenu.Text = strBuilder.ToString
                GetRawMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), uimsg))
                AlexaMenuItem.Text = strBuilder.ToString
                AlexaMenuItem.Enabled = False
                AlexaButton.Text = strBuilder.ToString
                AlexaButton.Enabled = False
                GetAlexaMenu.Text = strBuilder.ToString
                GetAlexaMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), uimsg))
                InternetArchiveMenuItem.Text = strBuilder.ToString
                InternetArchiveMenuItem.Enabled = False
                GetInternetArchiveButton.Text = strBuilder.ToString
                GetInternetArchiveButton.Enabled = False
                GetInternetArchiveMenu.Text = strBuilder.ToString
                GetInternetArchiveMenu.Enabled = False

                strBuilder = New StringBuilder
                strBuilder.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), uimsg))
                SearchEngineMenuItem.Text = strBuilder.ToString
                SearchEngineMenuItem.Enabled = False
                GetSearchEngineButton.Text = strBuilder.ToString
                GetSearchEngineButton.Enabled = False
                GetSearchEngineMenu.Text = strBuilder.ToString
                GetSearchEngineMenu.Enabled = False
            End If
        Else
            Dim btnStyle As ToolStripItemCollection = SelectionContextMenu.Items
            PingHostMenuItem.Text = ResourceStrings.Texts(170)
            PingHostMenuItem.Enabled = False
            PingHostButton.Text = ResourceStrings.Texts(170)
            PingHostButton.Enabled = False
            PingHostContextItem.Text = ResourceStrings.Texts(170)
            PingHostContextItem.Enabled = False
            TraceRouteMenuItem.Text = ResourceStrings.Texts(171)
            TraceRouteMenuItem.Enabled = False
            TraceRouteButton.Text = ResourceStrings.Texts(171)
            TraceRouteButton.Enabled = False
            TraceRouteContextItem.Text = ResourceStrings.Texts(171)
            TraceRouteContextItem.Enabled = False
            ResolveDomainMenuItem.Text = ResourceStrings.Texts(172)
            ResolveDomainMenuItem.Enabled = False
            ResolveDomainButton.Text = ResourceStrings.Texts(172)
            ResolveDomainButton.Enabled = False
            ResolveDomainContextItem.Text = ResourceStrings.Texts(172)
            ResolveDomainContextItem.Enabled = False
            WhoisDomainMenuItem.Text = ResourceStrings.Texts(173)
            WhoisDomainMenuItem.Enabled = False
            WhoisDomainButton.Text = ResourceStrings.Texts(173)
            WhoisDomainButton.Enabled = False
            WhoisDomainContextItem.Text = ResourceStrings.Texts(173)
            WhoisDomainContextItem.Enabled = False
            PortScanMenuItem.Text = ResourceStrings.Texts(174)
            PortScanMenuItem.Enabled = False
            PortScanButton.Text = ResourceStrings.Texts(174)
            PortScanButton.Enabled = False
            PortScanContextItem.Text = ResourceStrings.Texts(174)
            PortScanContextItem.Enabled = False
            GetWmiQueriesMenu.Text = ResourceStrings.Texts(175)
            GetWmiQueriesMenu.Enabled = False
            GetWmiQueryButton.Text = ResourceStrings.Texts(175)
            GetWmiQueryButton.Enabled = False
            GetWmiQueriesItem.Text = ResourceStrings.Texts(175)
            GetWmiQueriesItem.Enabled = False
            NavigateMenuItem.Text = ResourceStrings.Texts(176)
            NavigateMenuItem.Enabled = False
            NavigateButton.Text = ResourceStrings.Texts(176)
            NavigateButton.Enabled = False
            GetNavigateMenu.Text = ResourceStrings.Texts(176)
            GetNavigateMenu.Enabled = False
            RemoteDesktopMenuItem.Text = ResourceStrings.Texts(177)
            RemoteDesktopMenuItem.Enabled = False
            RemoteDesktopButton.Text = ResourceStrings.Texts(177)
            RemoteDesktopButton.Enabled = False
            GetRemoteDesktopMenu.Text = ResourceStrings.Texts(177)
            GetRemoteDesktopMenu.Enabled = False
            SshMenuItem.Text = ResourceStrings.Texts(178)
            SshMenuItem.Enabled = False
            SshButton.Text = ResourceStrings.Texts(178)
            SshButton.Enabled = False
            GetSshMenu.Text = ResourceStrings.Texts(178)
            GetSshMenu.Enabled = False
            TelnetMenuItem.Text = ResourceStrings.Texts(179)
            TelnetMenuItem.Enabled = False
            TelnetButton.Text = ResourceStrings.Texts(179)
            TelnetButton.Enabled = False
            GetTelnetMenu.Text = ResourceStrings.Texts(179)
            GetTelnetMenu.Enabled = False
            RloginMenuItem.Text = ResourceStrings.Texts(180)
            RloginMenuItem.Enabled = False
            RloginButton.Text = ResourceStrings.Texts(180)
            RloginButton.Enabled = False
            GetRloginMenu.Text = ResourceStrings.Texts(180)
            GetRloginMenu.Enabled = False
            RawMenuItem.Text = ResourceStrings.Texts(181)
            RawMenuItem.Enabled = False
            GetRawButton.Text = ResourceStrings.Texts(181)
            GetRawButton.Enabled = False
            GetRawMenu.Text = ResourceStrings.Texts(181)
            GetRawMenu.Enabled = False
            AlexaMenuItem.Text = ResourceStrings.Texts(182)
            AlexaMenuItem.Enabled = False
            AlexaButton.Text = ResourceStrings.Texts(182)
            AlexaButton.Enabled = False
            GetAlexaMenu.Text = ResourceStrings.Texts(182)
            GetAlexaMenu.Enabled = False
            InternetArchiveMenuItem.Text = ResourceStrings.Texts(183)
            InternetArchiveMenuItem.Enabled = False
            GetInternetArchiveButton.Text = ResourceStrings.Texts(183)
            GetInternetArchiveButton.Enabled = False
            GetInternetArchiveMenu.Text = ResourceStrings.Texts(183)
            GetInternetArchiveMenu.Enabled = False
            SearchEngineMenuItem.Text = ResourceStrings.Texts(184)
            SearchEngineMenuItem.Enabled = False
            GetSearchEngineButton.Text = ResourceStrings.Texts(184)
            GetSearchEngineButton.Enabled = False
            GetSearchEngineMenu.Text = ResourceStrings.Texts(184)
            GetSearchEngineMenu.Enabled = False
        End If

        If RemoteDesktopMenuItem.Enabled Or SshMenuItem.Enabled Or TelnetMenuItem.Enabled Or RloginMenuItem.Enabled Or _
          RawMenuItem.Enabled Then
            ConnectMenuItem.Enabled = True
            GetConnectMenu.Enabled = True
        Else
            ConnectMenuItem.Enabled = False
            GetConnectMenu.Enabled = False
        End If

        If AlexaMenuItem.Enabled Or InternetArchiveMenuItem.Enabled Or SearchEngineMenuItem.Enabled Then
            WebUtilitiesMenuItem.Enabled = True
            GetWebUtilitiesMenu.Enabled = True
        Else
            WebUtilitiesMenuItem.Enabled = False
            GetWebUtilitiesMenu.Enabled = False
        End If

        RefreshDropDownMenus()
    End Sub

    Private Sub HandleSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSearchClick(sender, e)
    End Sub

    Private Sub HandleFindPreviousRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnDefineWordClick(sender, e)
    End Sub

    Private Sub HandleFindNextRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSynonymClick(sender, e)
    End Sub

    Private Sub HandleReplaceRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnWikiSearchClick(sender, e)
    End Sub

    Private Sub HandleReplaceAllRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSpellCheckClick(sender, e)
    End Sub

    Private Sub HandleHighlightRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnTranslateWordClick(sender, e)
    End Sub

    Private Sub HandleMatchCaseRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnImageSearchClick(sender, e)
    End Sub

    Private Sub HandleWholeWordRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnMapSelectionClick(sender, e)
    End Sub

    Private Sub HandleRegexModeRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnEmailSelectionClick(sender, e)
    End Sub

    Private Sub HandleCountMatchesRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnNewsSearchClick(sender, e)
    End Sub

    Private Sub HandleSelectAllMatchesRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        LookUpSelection(sender, e)
    End Sub

    Private Sub HandleClearHighlightsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnWebSearchClick(sender, e)
    End Sub

    Private Sub HandleExportResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSelectionReferenceLookup(sender, e)
    End Sub

    Private Sub HandleSortResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSelectionShareLookup(sender, e)
    End Sub

    Private Sub HandleFilterResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSelectionMailLookup(sender, e)
    End Sub

    Private Sub HandleCopyResultsRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnSelectionTweetLookup(sender, e)
    End Sub

    Private Sub ZoomOut(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If TextEditor.ZoomFactor > 1.0F Then
            TextEditor.ZoomFactor = TextEditor.ZoomFactor - 1.0F
        End If
    End Sub

    Private Sub ZoomIn(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If TextEditor.ZoomFactor < 10.0F Then
            TextEditor.ZoomFactor = TextEditor.ZoomFactor + 1.0F
        End If
    End Sub

    Private Sub SelectAllText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        TextEditor.Focus()
        TextEditor.SelectionStart = 0
        TextEditor.SelectionLength = TextEditor.TextLength
    End Sub

    Private Sub CopySelection(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        TextEditor.Copy()
    End Sub

    Private Sub OpenSearchWindow(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        TextEditor.Focus()

        If Not TextEditor.SelectedText = String.Empty Then
            oldfindtext.FindText.Text = TextEditor.SelectedText
        Else
            oldfindtext.FindText.Text = String.Empty
        End If

        oldfindtext.SetOwner(TextEditor)
        oldfindtext.SetOwner(Me)
        TextEditor.Focus()
        oldfindtext.TopMost = True
        oldfindtext.Show()
        oldfindtext.FindText.Focus()
    End Sub

    Private Sub RefreshResults(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        SaveDocument()
    End Sub

    Private Sub PrintDocument(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        Dim msgPreview As New MainForm
        _printBuffer = New PrintableRichTextBox
        Dim nwPreview As Threading.Thread
        Dim opener As DialogOpener = Nothing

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

        opener = New DialogOpener(opener)
        opener._dialog = msgPreview
        nwPreview = New Threading.Thread(AddressOf opener.OpenDialog)

        nwPreview.SetApartmentState(Threading.ApartmentState.STA)
        nwPreview.Start()

    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Close()
    End Sub

    Private Sub HandleRefreshSelectionClick(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        HandleSelectionChanged(sender, e)
    End Sub

    Private Sub HandleRefreshSelectionKey(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        HandleSelectionChanged(sender, e)
    End Sub

    Private Sub HandleFindNextMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        HandleFindNextRequest(sender, e)
    End Sub

    Private Sub HandleReplaceMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        HandleReplaceRequest(sender, e)
    End Sub

    Private Sub HandleReplaceAllMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        HandleReplaceAllRequest(sender, e)
    End Sub

    Private Sub HandleHighlightMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        HandleHighlightRequest(sender, e)
    End Sub

    Private Sub PrintMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        PrintDocument(sender, e)
    End Sub

    Private Sub HandleSortMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        OnImageSearchClick(sender, e)
    End Sub

    Private Sub HandleWholeWordMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        OnMapSelectionClick(sender, e)
    End Sub

    Private Sub HandleRegexMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        OnEmailSelectionClick(sender, e)
    End Sub

    Private Sub HandleCountMenu(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        OnNewsSearchClick(sender, e)
    End Sub
End Class
