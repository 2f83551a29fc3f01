Partial Friend NotInheritable Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once the saved-entry drop-downs are filled. While True, RebuildMenus keeps the existing
    ''' items unless the key or the item count has changed.
    ''' </summary>
    Private _isUpdatingCharts As Boolean
    ''' <summary>
    ''' Holds SharedState2._currentKey as of the last build. It is cleared when the address is empty
    ''' or differs from _currentStatus, so the next comparison can force a rebuild.
    ''' </summary>
    Private _currentLabel As String
    Private _currentStatus As String

#Region "DropDown Menu SubRoutines"

    ''' <summary>
    ''' Sets the text and Enabled state of every address-dependent command from the chosen row's
    ''' address. Each command exists three times: a context menu item, a toolbar button and a File
    ''' menu item. All three get the same text and state, so a new command has to be added to all
    ''' four branches below. A failing statement is skipped and the next one runs.
    ''' </summary>
    Private Sub UpdateHostCommands(ByVal address As String)
        On Error Resume Next

        ' The plural copy label is used only when more than one row is selected. Zero or one
        ' selected rows get the singular text.
        If _mainTable.SelectedItems.Count > 1 Then
            _copyContextItem.Text = ResourceStrings.Texts(185)
        Else
            _copyContextItem.Text = ResourceStrings.Texts(186)
        End If

        ' An empty address skips substitution entirely. Every command then gets a fixed text from
        ' 170 to 184 and is disabled.
        If address.Length > 0 Then

            Dim lefItemCollection As ToolStripItemCollection = _editorContextMenu.Items

            Dim SB As System.Text.StringBuilder

            'Addresses Based Enabled / Disabled Menus
            If TextPatterns.IpAddressPattern.IsMatch(address) Or LCase(address) = StringLookup.GetString2(-118236842) Then
                'Setting Enabled Menus
                SB = New System.Text.StringBuilder
                ' The IP test runs before the host-name test, so an address that matches both
                ' patterns is treated as an IP. A lower-cased match with GetString2(-118236842)
                ' also takes this branch. In every text, the placeholder from
                ' GetString2(-118242308) is replaced with the address.
                SB.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), address))
                _pingMenuItem.Text = SB.ToString
                _pingMenuItem.Enabled = True
                _toolBarPingHostButton.Text = SB.ToString
                _toolBarPingHostButton.Enabled = True
                _pingHostMenuItem.Text = SB.ToString
                _pingHostMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), address))
                _traceRouteContextItem.Text = SB.ToString
                _traceRouteContextItem.Enabled = True
                _toolBarTraceRouteButton.Text = SB.ToString
                _toolBarTraceRouteButton.Enabled = True
                _traceRouteMenuItem.Text = SB.ToString
                _traceRouteMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), address))
                ' Items 03 and 04 use texts 140 and 141 here but 153 and 154 for host names. Items
                ' 05 to 13 use the same texts 142 to 149 in both branches.
                _resolveDnsContextItem.Text = SB.ToString
                _resolveDnsContextItem.Enabled = True
                _toolBarResolveDnsButton.Text = SB.ToString
                _toolBarResolveDnsButton.Enabled = True
                _resolveDnsMenuItem.Text = SB.ToString
                _resolveDnsMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), address))
                _whoisContextItem.Text = SB.ToString
                _whoisContextItem.Enabled = True
                _toolBarWhoisButton.Text = SB.ToString
                _toolBarWhoisButton.Enabled = True
                _whoisMenuItem.Text = SB.ToString
                _whoisMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), address))
                _portScanContextItem.Text = SB.ToString
                _portScanContextItem.Enabled = True
                _toolBarPortScanButton.Text = SB.ToString
                _toolBarPortScanButton.Enabled = True
                _portScanMenuItem.Text = SB.ToString
                _portScanMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), address))
                _wmiContextItem.Text = SB.ToString
                _wmiContextItem.Enabled = True
                _toolBarWmiQueryButton.Text = SB.ToString
                _toolBarWmiQueryButton.Enabled = True
                _wmiQueriesMenuItem.Text = SB.ToString
                _wmiQueriesMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), address))
                _browseContextItem.Text = SB.ToString
                _browseContextItem.Enabled = True
                _toolBarBrowseButton.Text = SB.ToString
                _toolBarBrowseButton.Enabled = True
                _browseMenuItem.Text = SB.ToString
                _browseMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), address))
                _remoteDesktopContextItem.Text = SB.ToString
                _remoteDesktopContextItem.Enabled = True
                _toolBarRemoteDesktopButton.Text = SB.ToString
                _toolBarRemoteDesktopButton.Enabled = True
                _remoteDesktopMenuItem.Text = SB.ToString
                _remoteDesktopMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), address))
                _sshContextItem.Text = SB.ToString
                _sshContextItem.Enabled = True
                _toolBarSshButton.Text = SB.ToString
                _toolBarSshButton.Enabled = True
                _sshMenuItem.Text = SB.ToString
                _sshMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), address))
                _telnetContextItem.Text = SB.ToString
                _telnetContextItem.Enabled = True
                _toolBarTelnetButton.Text = SB.ToString
                _toolBarTelnetButton.Enabled = True
                _telnetMenuItem.Text = SB.ToString
                _telnetMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), address))
                _rloginContextItem.Text = SB.ToString
                _rloginContextItem.Enabled = True
                _toolBarRloginButton.Text = SB.ToString
                _toolBarRloginButton.Enabled = True
                _rloginMenuItem.Text = SB.ToString
                _rloginMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), address))
                _rawContextItem.Text = SB.ToString
                _rawContextItem.Enabled = True
                _toolBarRawButton.Text = SB.ToString
                _toolBarRawButton.Enabled = True
                _rawMenuItem.Text = SB.ToString
                _rawMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), address))
                ' Items 15 to 17 stay disabled for an IP and use texts 150 to 152, the same as the
                ' invalid branch. Only host names enable them, with texts 155 to 157.
                _alexaContextItem.Text = SB.ToString
                _alexaContextItem.Enabled = False
                _toolBarAlexaButton.Text = SB.ToString
                _toolBarAlexaButton.Enabled = False
                _alexaMenuItem.Text = SB.ToString
                _alexaMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), address))
                _internetArchiveContextItem.Text = SB.ToString
                _internetArchiveContextItem.Enabled = False
                _toolBarInternetArchiveButton.Text = SB.ToString
                _toolBarInternetArchiveButton.Enabled = False
                _internetArchiveMenuItem.Text = SB.ToString
                _internetArchiveMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), address))
                _searchEngineContextItem.Text = SB.ToString
                _searchEngineContextItem.Enabled = False
                _toolBarSearchEngineButton.Text = SB.ToString
                _toolBarSearchEngineButton.Enabled = False
                _searchEngineMenuItem.Text = SB.ToString
                _searchEngineMenuItem.Enabled = False


            ElseIf TextPatterns.HostNamePattern.IsMatch(address) Then
                'Setting Enabled Menus
                SB = New System.Text.StringBuilder
                ' Host names enable every command, including 15 to 17.
                SB.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), address))
                _pingMenuItem.Text = SB.ToString
                _pingMenuItem.Enabled = True
                _toolBarPingHostButton.Text = SB.ToString
                _toolBarPingHostButton.Enabled = True
                _pingHostMenuItem.Text = SB.ToString
                _pingHostMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), address))
                _traceRouteContextItem.Text = SB.ToString
                _traceRouteContextItem.Enabled = True
                _toolBarTraceRouteButton.Text = SB.ToString
                _toolBarTraceRouteButton.Enabled = True
                _traceRouteMenuItem.Text = SB.ToString
                _traceRouteMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), address))
                _resolveDnsContextItem.Text = SB.ToString
                _resolveDnsContextItem.Enabled = True
                _toolBarResolveDnsButton.Text = SB.ToString
                _toolBarResolveDnsButton.Enabled = True
                _resolveDnsMenuItem.Text = SB.ToString
                _resolveDnsMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), address))
                _whoisContextItem.Text = SB.ToString
                _whoisContextItem.Enabled = True
                _toolBarWhoisButton.Text = SB.ToString
                _toolBarWhoisButton.Enabled = True
                _whoisMenuItem.Text = SB.ToString
                _whoisMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), address))
                _portScanContextItem.Text = SB.ToString
                _portScanContextItem.Enabled = True
                _toolBarPortScanButton.Text = SB.ToString
                _toolBarPortScanButton.Enabled = True
                _portScanMenuItem.Text = SB.ToString
                _portScanMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), address))
                _wmiContextItem.Text = SB.ToString
                _wmiContextItem.Enabled = True
                _toolBarWmiQueryButton.Text = SB.ToString
                _toolBarWmiQueryButton.Enabled = True
                _wmiQueriesMenuItem.Text = SB.ToString
                _wmiQueriesMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), address))
                _browseContextItem.Text = SB.ToString
                _browseContextItem.Enabled = True
                _toolBarBrowseButton.Text = SB.ToString
                _toolBarBrowseButton.Enabled = True
                _browseMenuItem.Text = SB.ToString
                _browseMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), address))
                _remoteDesktopContextItem.Text = SB.ToString
                _remoteDesktopContextItem.Enabled = True
                _toolBarRemoteDesktopButton.Text = SB.ToString
                _toolBarRemoteDesktopButton.Enabled = True
                _remoteDesktopMenuItem.Text = SB.ToString
                _remoteDesktopMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), address))
                _sshContextItem.Text = SB.ToString
                _sshContextItem.Enabled = True
                _toolBarSshButton.Text = SB.ToString
                _toolBarSshButton.Enabled = True
                _sshMenuItem.Text = SB.ToString
                _sshMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), address))
                _telnetContextItem.Text = SB.ToString
                _telnetContextItem.Enabled = True
                _toolBarTelnetButton.Text = SB.ToString
                _toolBarTelnetButton.Enabled = True
                _telnetMenuItem.Text = SB.ToString
                _telnetMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), address))
                _rloginContextItem.Text = SB.ToString
                _rloginContextItem.Enabled = True
                _toolBarRloginButton.Text = SB.ToString
                _toolBarRloginButton.Enabled = True
                _rloginMenuItem.Text = SB.ToString
                _rloginMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), address))
                _rawContextItem.Text = SB.ToString
                _rawContextItem.Enabled = True
                _toolBarRawButton.Text = SB.ToString
                _toolBarRawButton.Enabled = True
                _rawMenuItem.Text = SB.ToString
                _rawMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), address))
                _alexaContextItem.Text = SB.ToString
                _alexaContextItem.Enabled = True
                _toolBarAlexaButton.Text = SB.ToString
                _toolBarAlexaButton.Enabled = True
                _alexaMenuItem.Text = SB.ToString
                _alexaMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), address))
                _internetArchiveContextItem.Text = SB.ToString
                _internetArchiveContextItem.Enabled = True
                _toolBarInternetArchiveButton.Text = SB.ToString
                _toolBarInternetArchiveButton.Enabled = True
                _internetArchiveMenuItem.Text = SB.ToString
                _internetArchiveMenuItem.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), address))
                _searchEngineContextItem.Text = SB.ToString
                _searchEngineContextItem.Enabled = True
                _toolBarSearchEngineButton.Text = SB.ToString
                _toolBarSearchEngineButton.Enabled = True
                _searchEngineMenuItem.Text = SB.ToString
                _searchEngineMenuItem.Enabled = True

            Else

                'Setting Disabled Menus
                SB = New System.Text.StringBuilder
                ' Neither pattern matched. Texts 158 to 169 still carry the address, but every
                ' command is disabled.
                SB.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), address))
                _pingMenuItem.Text = SB.ToString
                _pingMenuItem.Enabled = False
                _toolBarPingHostButton.Text = SB.ToString
                _toolBarPingHostButton.Enabled = False
                _pingHostMenuItem.Text = SB.ToString
                _pingHostMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), address))
                _traceRouteContextItem.Text = SB.ToString
                _traceRouteContextItem.Enabled = False
                _toolBarTraceRouteButton.Text = SB.ToString
                _toolBarTraceRouteButton.Enabled = False
                _traceRouteMenuItem.Text = SB.ToString
                _traceRouteMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), address))
                _resolveDnsContextItem.Text = SB.ToString
                _resolveDnsContextItem.Enabled = False
                _toolBarResolveDnsButton.Text = SB.ToString
                _toolBarResolveDnsButton.Enabled = False
                _resolveDnsMenuItem.Text = SB.ToString
                _resolveDnsMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), address))
                _whoisContextItem.Text = SB.ToString
                _whoisContextItem.Enabled = False
                _toolBarWhoisButton.Text = SB.ToString
                _toolBarWhoisButton.Enabled = False
                _whoisMenuItem.Text = SB.ToString
                _whoisMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), address))
                _portScanContextItem.Text = SB.ToString
                _portScanContextItem.Enabled = False
                _toolBarPortScanButton.Text = SB.ToString
                _toolBarPortScanButton.Enabled = False
                _portScanMenuItem.Text = SB.ToString
                _portScanMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), address))
                _wmiContextItem.Text = SB.ToString
                _wmiContextItem.Enabled = False
                _toolBarWmiQueryButton.Text = SB.ToString
                _toolBarWmiQueryButton.Enabled = False
                _wmiQueriesMenuItem.Text = SB.ToString
                _wmiQueriesMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), address))
                _browseContextItem.Text = SB.ToString
                _browseContextItem.Enabled = False
                _toolBarBrowseButton.Text = SB.ToString
                _toolBarBrowseButton.Enabled = False
                _browseMenuItem.Text = SB.ToString
                _browseMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), address))
                _remoteDesktopContextItem.Text = SB.ToString
                _remoteDesktopContextItem.Enabled = False
                _toolBarRemoteDesktopButton.Text = SB.ToString
                _toolBarRemoteDesktopButton.Enabled = False
                _remoteDesktopMenuItem.Text = SB.ToString
                _remoteDesktopMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), address))
                _sshContextItem.Text = SB.ToString
                _sshContextItem.Enabled = False
                _toolBarSshButton.Text = SB.ToString
                _toolBarSshButton.Enabled = False
                _sshMenuItem.Text = SB.ToString
                _sshMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), address))
                _telnetContextItem.Text = SB.ToString
                _telnetContextItem.Enabled = False
                _toolBarTelnetButton.Text = SB.ToString
                _toolBarTelnetButton.Enabled = False
                _telnetMenuItem.Text = SB.ToString
                _telnetMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), address))
                _rloginContextItem.Text = SB.ToString
                _rloginContextItem.Enabled = False
                _toolBarRloginButton.Text = SB.ToString
                _toolBarRloginButton.Enabled = False
                _rloginMenuItem.Text = SB.ToString
                _rloginMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), address))
                _rawContextItem.Text = SB.ToString
                _rawContextItem.Enabled = False
                _toolBarRawButton.Text = SB.ToString
                _toolBarRawButton.Enabled = False
                _rawMenuItem.Text = SB.ToString
                _rawMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), address))
                _alexaContextItem.Text = SB.ToString
                _alexaContextItem.Enabled = False
                _toolBarAlexaButton.Text = SB.ToString
                _toolBarAlexaButton.Enabled = False
                _alexaMenuItem.Text = SB.ToString
                _alexaMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), address))
                _internetArchiveContextItem.Text = SB.ToString
                _internetArchiveContextItem.Enabled = False
                _toolBarInternetArchiveButton.Text = SB.ToString
                _toolBarInternetArchiveButton.Enabled = False
                _internetArchiveMenuItem.Text = SB.ToString
                _internetArchiveMenuItem.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), address))
                _searchEngineContextItem.Text = SB.ToString
                _searchEngineContextItem.Enabled = False
                _toolBarSearchEngineButton.Text = SB.ToString
                _toolBarSearchEngineButton.Enabled = False
                _searchEngineMenuItem.Text = SB.ToString
                _searchEngineMenuItem.Enabled = False

            End If
            lefItemCollection = Nothing

        Else

            'Setting Disabled Menus
            Dim RouteDrawerMenuItemCollection As ToolStripItemCollection = _editorContextMenu.Items

            _pingMenuItem.Text = ResourceStrings.Texts(170)
            _pingMenuItem.Enabled = False
            _toolBarPingHostButton.Text = ResourceStrings.Texts(170)
            _toolBarPingHostButton.Enabled = False
            _pingHostMenuItem.Text = ResourceStrings.Texts(170)
            _pingHostMenuItem.Enabled = False

            _traceRouteContextItem.Text = ResourceStrings.Texts(171)
            _traceRouteContextItem.Enabled = False
            _toolBarTraceRouteButton.Text = ResourceStrings.Texts(171)
            _toolBarTraceRouteButton.Enabled = False
            _traceRouteMenuItem.Text = ResourceStrings.Texts(171)
            _traceRouteMenuItem.Enabled = False

            _resolveDnsContextItem.Text = ResourceStrings.Texts(172)
            _resolveDnsContextItem.Enabled = False
            _toolBarResolveDnsButton.Text = ResourceStrings.Texts(172)
            _toolBarResolveDnsButton.Enabled = False
            _resolveDnsMenuItem.Text = ResourceStrings.Texts(172)
            _resolveDnsMenuItem.Enabled = False

            _whoisContextItem.Text = ResourceStrings.Texts(173)
            _whoisContextItem.Enabled = False
            _toolBarWhoisButton.Text = ResourceStrings.Texts(173)
            _toolBarWhoisButton.Enabled = False
            _whoisMenuItem.Text = ResourceStrings.Texts(173)
            _whoisMenuItem.Enabled = False

            _portScanContextItem.Text = ResourceStrings.Texts(174)
            _portScanContextItem.Enabled = False
            _toolBarPortScanButton.Text = ResourceStrings.Texts(174)
            _toolBarPortScanButton.Enabled = False
            _portScanMenuItem.Text = ResourceStrings.Texts(174)
            _portScanMenuItem.Enabled = False

            _wmiContextItem.Text = ResourceStrings.Texts(175)
            _wmiContextItem.Enabled = False
            _toolBarWmiQueryButton.Text = ResourceStrings.Texts(175)
            _toolBarWmiQueryButton.Enabled = False
            _wmiQueriesMenuItem.Text = ResourceStrings.Texts(175)
            _wmiQueriesMenuItem.Enabled = False

            _browseContextItem.Text = ResourceStrings.Texts(176)
            _browseContextItem.Enabled = False
            _toolBarBrowseButton.Text = ResourceStrings.Texts(176)
            _toolBarBrowseButton.Enabled = False
            _browseMenuItem.Text = ResourceStrings.Texts(176)
            _browseMenuItem.Enabled = False

            _remoteDesktopContextItem.Text = ResourceStrings.Texts(177)
            _remoteDesktopContextItem.Enabled = False
            _toolBarRemoteDesktopButton.Text = ResourceStrings.Texts(177)
            _toolBarRemoteDesktopButton.Enabled = False
            _remoteDesktopMenuItem.Text = ResourceStrings.Texts(177)
            _remoteDesktopMenuItem.Enabled = False

            _sshContextItem.Text = ResourceStrings.Texts(178)
            _sshContextItem.Enabled = False
            _toolBarSshButton.Text = ResourceStrings.Texts(178)
            _toolBarSshButton.Enabled = False
            _sshMenuItem.Text = ResourceStrings.Texts(178)
            _sshMenuItem.Enabled = False

            _telnetContextItem.Text = ResourceStrings.Texts(179)
            _telnetContextItem.Enabled = False
            _toolBarTelnetButton.Text = ResourceStrings.Texts(179)
            _toolBarTelnetButton.Enabled = False
            _telnetMenuItem.Text = ResourceStrings.Texts(179)
            _telnetMenuItem.Enabled = False

            _rloginContextItem.Text = ResourceStrings.Texts(180)
            _rloginContextItem.Enabled = False
            _toolBarRloginButton.Text = ResourceStrings.Texts(180)
            _toolBarRloginButton.Enabled = False
            _rloginMenuItem.Text = ResourceStrings.Texts(180)
            _rloginMenuItem.Enabled = False

            _rawContextItem.Text = ResourceStrings.Texts(181)
            _rawContextItem.Enabled = False
            _toolBarRawButton.Text = ResourceStrings.Texts(181)
            _toolBarRawButton.Enabled = False
            _rawMenuItem.Text = ResourceStrings.Texts(181)
            _rawMenuItem.Enabled = False

            _alexaContextItem.Text = ResourceStrings.Texts(182)
            _alexaContextItem.Enabled = False
            _toolBarAlexaButton.Text = ResourceStrings.Texts(182)
            _toolBarAlexaButton.Enabled = False
            _alexaMenuItem.Text = ResourceStrings.Texts(182)
            _alexaMenuItem.Enabled = False

            _internetArchiveContextItem.Text = ResourceStrings.Texts(183)
            _internetArchiveContextItem.Enabled = False
            _toolBarInternetArchiveButton.Text = ResourceStrings.Texts(183)
            _toolBarInternetArchiveButton.Enabled = False
            _internetArchiveMenuItem.Text = ResourceStrings.Texts(183)
            _internetArchiveMenuItem.Enabled = False

            _searchEngineContextItem.Text = ResourceStrings.Texts(184)
            _searchEngineContextItem.Enabled = False
            _toolBarSearchEngineButton.Text = ResourceStrings.Texts(184)
            _toolBarSearchEngineButton.Enabled = False
            _searchEngineMenuItem.Text = ResourceStrings.Texts(184)
            _searchEngineMenuItem.Enabled = False

            RouteDrawerMenuItemCollection = Nothing

        End If

        'Determines When To Enable Or Disable The First Group's Parent Menu-Items
        If _remoteDesktopContextItem.Enabled = True Or _sshContextItem.Enabled = True Or _telnetContextItem.Enabled = True Or _rloginContextItem.Enabled = True Or _rawContextItem.Enabled = True Then
            ' These parent states are derived from the children's Enabled values, so this must
            ' stay after the branches that set them.
            _connectContextItem.Enabled = True
            _connectMenuItem.Enabled = True
        Else
            _connectContextItem.Enabled = False
            _connectMenuItem.Enabled = False
        End If

        'Determines When To Enable Or Disable The Second Group's Parent Menu-Items
        If _alexaContextItem.Enabled = True Or _internetArchiveContextItem.Enabled = True Or _searchEngineContextItem.Enabled = True Then
            ' Worked outcomes: an IP turns group one on and group two off. A host name turns both
            ' on. An invalid or empty address turns both off.
            _webToolsContextItem.Enabled = True
            _webToolsMenuItem.Enabled = True
        Else
            _webToolsContextItem.Enabled = False
            _webToolsMenuItem.Enabled = False
        End If

        'Rebuilds The Saved-Entry Menu-Items
        RebuildMenus(address)

    End Sub

    ''' <summary>
    ''' Click handler for the saved-entry items. The item's Name is the index it got in
    ''' RebuildMenus, so it must stay a plain integer string for CInt.
    ''' </summary>
    Private Sub OnMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        'Determins Addressed To Lookup
        Dim ipAddress As String = _mainTable.SelectedItems(0).SubItems(0).Text
        ' With no selection, the read above fails and is skipped, leaving ipAddress as Nothing.
        ' VB's = treats Nothing as equal to String.Empty, so the handler exits in that case too.
        If ipAddress = String.Empty Then Exit Sub

        'Launches The Saved Entry Whose Index Is The Menu-Item's Name
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, System.Windows.Forms.ToolStripMenuItem).Name), ipAddress)

    End Sub

    ''' <summary>
    ''' Fills _customContextItem and _customMenuItem with one item per saved entry, in key
    ''' enumeration order. Each item is enabled by its Kind checked against the address type. Built
    ''' items are reused until the key or the entry count changes. While they are reused, their
    ''' texts and Enabled states stay as they were built.
    ''' </summary>
    Private Sub RebuildMenus(ByVal address As String)
        Dim menuIndex As Integer
        Dim enabledMenus As Integer
        On Error Resume Next

        'Resetting _currentLabel When Empty / Address Changed
        If address.Length = 0 Or Not address = _currentStatus Then _currentLabel = String.Empty

        'Rebuilds When The Current Key Or The Item Count Changed
        If _isUpdatingCharts Then
            ' A count mismatch between _itemsByName and the built drop-down forces a rebuild. An
            ' edit that keeps both the count and the key does not.
            If Not _currentLabel = SharedState2._currentKey Or Not SharedState2._itemsByName.Count = _customContextItem.DropDownItems.Count Then
                _isUpdatingCharts = False
                ' Both lists are cleared because the loop starts menuIndex at 0 and addresses
                ' items by that index. Leftover items would shift every index.
                _customContextItem.DropDownItems.Clear()
                _customMenuItem.DropDownItems.Clear()
                _currentLabel = SharedState2._currentKey
            End If
        Else
            ' Nothing has been built yet, so the key is recorded here and the menus are built
            ' below.
            _currentLabel = SharedState2._currentKey
        End If

        'Builds The Menus If Not Built Yet
        If Not _isUpdatingCharts Then

            'Changes _isUpdatingCharts To Prevent Further ReEntry Of This Function
            _isUpdatingCharts = True

            Dim DrawerState As Boolean
            Dim AddressToLookup As String = String.Empty
            Dim keysCount As Integer
            Dim keyValue As String

            ' This is the same classification as in UpdateHostCommands, and the two must stay in step. 0
            ' means an empty address, 1 an IP or the GetString2(-118236842) match, 2 a host name,
            ' and 3 neither.
            If address.Length > 0 Then

                AddressToLookup = address
                If LCase(AddressToLookup).Contains(LCase(address)) Then AddressToLookup = address

                'Function To Determine AddressToLookup Type
                Dim RouteDrawerMenuItemCollection As ToolStripItemCollection = _editorContextMenu.Items

                If TextPatterns.IpAddressPattern.IsMatch(AddressToLookup) Or LCase(AddressToLookup) = StringLookup.GetString2(-118236842) Then
                    keysCount = 1
                ElseIf TextPatterns.HostNamePattern.IsMatch(AddressToLookup) Then
                    keysCount = 2
                Else
                    keysCount = 3
                End If

                RouteDrawerMenuItemCollection = Nothing

            Else
                keysCount = 0
            End If

            'Enumerating All KeyNames
            For Each keyValue In SharedState2._itemsByName.Keys

                ' menuIndex counts keys in enumeration order. Item N in both menus and the Name
                ' passed to OnMenuItemClick all refer to the Nth key.
                Dim DeviceObjectX As SavedItem = SharedState2._itemsByName.Item(keyValue)
                DrawerState = False

                'Drop-Down Path Tranfering Menu-Items
                _customContextItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(DeviceObjectX.Arguments, StringLookup.GetString2(-118242994), AddressToLookup).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf OnMenuItemClick, menuIndex.ToString()))
                ' Both menus get identical text. The text is Arguments with the
                ' GetString2(-118242994) placeholder replaced case-insensitively by the address,
                ' and then the GetString2(-118236818) and GetString2(-118237532) strings removed.
                ' With an empty address, the placeholder is replaced by an empty string.
                _customMenuItem.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(DeviceObjectX.Arguments, StringLookup.GetString2(-118242994), AddressToLookup).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf OnMenuItemClick, menuIndex.ToString()))

                ' Always is enabled even with no address, and Disabled never is. AnyText needs
                ' only a non-empty address, even one that matches neither pattern. IpOrHost needs
                ' type 1 or 2, IpAddress only type 1, and HostName only type 2. Any other kind
                ' stays disabled.
                If DeviceObjectX.Kind = SavedItem.ItemKind.Always Then
                    DrawerState = True
                ElseIf DeviceObjectX.Kind = SavedItem.ItemKind.Disabled Then
                    DrawerState = False
                Else

                    'Addresses Enabled / Disabled Menus
                    If Not AddressToLookup = String.Empty Then
                        If DeviceObjectX.Kind = SavedItem.ItemKind.AnyText Then
                            DrawerState = True
                        Else
                            Select Case keysCount
                                Case 1
                                    If DeviceObjectX.Kind = SavedItem.ItemKind.IpOrHost Or DeviceObjectX.Kind = SavedItem.ItemKind.IpAddress Then
                                        DrawerState = True
                                    End If

                                Case 2
                                    If DeviceObjectX.Kind = SavedItem.ItemKind.IpOrHost Or DeviceObjectX.Kind = SavedItem.ItemKind.HostName Then
                                        DrawerState = True
                                    End If
                            End Select
                        End If
                    End If
                End If

                'Enabling / Disabling Menus
                _customContextItem.DropDownItems.Item(menuIndex).Enabled = DrawerState
                ' Indexing by menuIndex assumes each item was just added at that position. This
                ' holds only because the lists were cleared before the loop.
                _customMenuItem.DropDownItems.Item(menuIndex).Enabled = DrawerState

                If DrawerState Then enabledMenus += 1
                menuIndex += 1
            Next

            'Determins When The Menus Are To Be Active / Inactive
            If enabledMenus > 0 Then
                ' The parent items are enabled only when at least one child is. With no saved
                ' entries, both stay disabled.
                _customContextItem.Enabled = True
                _customMenuItem.Enabled = True
            Else
                _customContextItem.Enabled = False
                _customMenuItem.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the column headers and the selected rows to the clipboard as tab-separated text.
    ''' Every field, including the last, is followed by a tab, and each line ends with the
    ''' GetString2(-118243313) string. For columns A and B and one selected row x, y, the result is
    ''' "A&lt;tab&gt;B&lt;tab&gt;", a line end, "x&lt;tab&gt;y&lt;tab&gt;", and another line end.
    ''' </summary>
    Private Sub CopySelectedRows(ByVal sender As Object, ByVal e As System.EventArgs) Handles _copyContextItem.Click
        On Error Resume Next
        Dim selectedData As New System.Text.StringBuilder

        Dim LoopX2 As Integer
        Dim LoopX As Integer
        Dim LoopY As Integer

        'Copy Column-Headers
        With _mainTable
            For LoopX = 0 To _mainTable.Columns.Count - 1
                selectedData.Append(.Columns.Item(LoopX).Text) : selectedData.Append(Chr(9))
            Next
        End With
        selectedData.Append(StringLookup.GetString2(-118243313))

        ' With nothing selected, the clipboard is left untouched, even though the header text was
        ' already built.
        If _mainTable.SelectedItems.Count > 0 Then
            'Row-By-Row
            For LoopX2 = 0 To _mainTable.Items.Count - 1
                ' The loop walks Items rather than SelectedItems, so rows come out in the order of
                ' Items.
                If _mainTable.Items.Item(LoopX2).Selected = True Then
                    With _mainTable.Items.Item(LoopX2)
                        'Column-By-Column
                        For LoopY = 0 To _mainTable.Columns.Count - 1
                            ' A row with fewer subitems than columns fails here. The error is
                            ' skipped and the tab on the next line is still appended, so every row
                            ' keeps one field per column.
                            selectedData.Append(.SubItems.Item(LoopY).Text)
                            selectedData.Append(Chr(9))
                        Next
                    End With
                    selectedData.Append(StringLookup.GetString2(-118243313))
                End If
            Next
            Clipboard.SetText(selectedData.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Selects every row one at a time. Errors are skipped.
    ''' </summary>
    Private Sub SelectAllItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles _selectAllContextItem.Click
        On Error Resume Next
        Dim LoopX As Integer
        For LoopX = 0 To _mainTable.Items.Count - 1
            _mainTable.Items.Item(LoopX).Selected = True
        Next

    End Sub

    Private Sub OnToolBarSaveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarSaveButton.Click
        On Error Resume Next
        ' Errors raised inside OnSaveReportClick are caught by this handler and ignored.
        OnSaveReportClick(sender, e)
    End Sub

    ''' <summary>
    ''' Uses only the first selected row's first column, and any other selected rows are ignored.
    ''' The three OpenSelected handlers differ only in the lookup string passed as the first
    ''' argument.
    ''' </summary>
    Private Sub OpenSelectedForPing(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pingMenuItem.Click
        On Error Resume Next
        'Determins Addressed To Lookup
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub
        Dim ipAddress As String = _mainTable.SelectedItems(0).SubItems(0).Text
        If ipAddress = String.Empty Then Exit Sub

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), ipAddress)

    End Sub

    Private Sub OpenSelectedForTraceRoute(ByVal sender As Object, ByVal e As System.EventArgs) Handles _traceRouteContextItem.Click
        On Error Resume Next
        'Determins Addressed To Lookup
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub
        Dim ipAddress As String = _mainTable.SelectedItems(0).SubItems(0).Text
        If ipAddress = String.Empty Then Exit Sub

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), ipAddress)

    End Sub

    Private Sub OpenSelectedForResolveDns(ByVal sender As Object, ByVal e As System.EventArgs) Handles _resolveDnsContextItem.Click
        On Error Resume Next
        'Determins Addressed To Lookup
        If _mainTable.SelectedItems.Count < 1 Then Exit Sub
        Dim ipAddress As String = _mainTable.SelectedItems(0).SubItems(0).Text
        If ipAddress = String.Empty Then Exit Sub

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), ipAddress)

    End Sub


#End Region

End Class
