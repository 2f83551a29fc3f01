Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Win32
Partial Friend NotInheritable Class WmiWindow
    Inherits System.Windows.Forms.Form


#Region " Members "

#End Region

#Region " Methods "

    ''' <summary>
    ''' Brings the menus and toolbar in line with the current selection. Each action is set in three
    ''' places: a menu item, a toolbar button and another menu item. All three always get the same
    ''' text and Enabled value. There are four outcomes: an IP address or one matching lowercase
    ''' name, a host name, other text, and no selection.
    ''' </summary>
    Private Sub UpdateSelectionMenus()

        ' Any statement that throws is skipped and the update carries on. A failure partway
        ' through can therefore leave some items with the previous selection's captions.
        On Error Resume Next


        ' SelectedText is an empty string when nothing is selected, so Length 0 means no
        ' selection.
        Dim selection As String = _textEditorBox.SelectedText

        ' The editor menu's caption shows whether a selection exists.
        If selection.Length > 0 Then
            _textEditorMenu.Text = ResourceStrings.Texts(136)
        Else
            _textEditorMenu.Text = ResourceStrings.Texts(137)
        End If

        If selection.Length > 0 Then

            Dim wordInfo As CurrentWordInfo = New CurrentWordInfo(_textEditorBox)

            Dim wordStart As Int32 = wordInfo.GetWordStart
            Dim wordEnd As Int32 = wordInfo.GetWordStart + wordInfo.GetWordLength
            Dim wordLength As Int32 = wordInfo.GetWordLength
            Dim MockCaption As String = wordInfo.GetWord

            ' If the word under the caret contains the selection, ignoring case, the selection
            ' becomes the caption. For example, the word "Example.com" with "example" selected
            ' gives the caption "example". A selection that reaches past the word, such as two
            ' words with a space, leaves the whole word as the caption.
            If LCase(MockCaption).Contains(LCase(_textEditorBox.SelectedText)) Then
                MockCaption = _textEditorBox.SelectedText
            End If

            With _editorContextMenu.Items

                ' The IP test comes before the host-name test, so text that matches both patterns
                ' gets the IP captions. The IP branch and the host-name branch share resource
                ' texts 138, 139 and 142-149. The host-name branch alone uses 153 and 154 for the
                ' third and fourth groups.
                If TextPatterns.IpAddressPattern.IsMatch(MockCaption) Or LCase(MockCaption) = StringLookup.GetString2(-118236842) Then

                    Dim alt As StringBuilder = New StringBuilder
                    ' Every caption below is built the same way: the placeholder returned by
                    ' StringLookup.GetString2(-118242308) in the resource template is replaced
                    ' with MockCaption.
                    alt.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _pingHostMenuItem.Text = alt.ToString
                    _pingHostMenuItem.Enabled = True
                    _pingHostToolButton.Text = alt.ToString
                    _pingHostToolButton.Enabled = True
                    _pingMenuItem.Text = alt.ToString
                    _pingMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _traceRouteEntryMenuItem.Text = alt.ToString
                    _traceRouteEntryMenuItem.Enabled = True
                    _traceRouteToolButton.Text = alt.ToString
                    _traceRouteToolButton.Enabled = True
                    _tracerouteMenuItem.Text = alt.ToString
                    _tracerouteMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _resolveDnsEntryMenuItem.Text = alt.ToString
                    _resolveDnsEntryMenuItem.Enabled = True
                    _resolveDnsToolButton.Text = alt.ToString
                    _resolveDnsToolButton.Enabled = True
                    _resolveDnsMenuItem.Text = alt.ToString
                    _resolveDnsMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _whoisEntryMenuItem.Text = alt.ToString
                    _whoisEntryMenuItem.Enabled = True
                    _whoisToolButton.Text = alt.ToString
                    _whoisToolButton.Enabled = True
                    _whoisMenuItem.Text = alt.ToString
                    _whoisMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _portScannerMenuItem.Text = alt.ToString
                    _portScannerMenuItem.Enabled = True
                    _portScannerToolButton.Text = alt.ToString
                    _portScannerToolButton.Enabled = True
                    _portScanMenuItem.Text = alt.ToString
                    _portScanMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _queriesMenu.Text = alt.ToString
                    _queriesMenu.Enabled = True
                    _queryButton.Text = alt.ToString
                    _queryButton.Enabled = True
                    _queriesMenuItem.Text = alt.ToString
                    _queriesMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _navigateMenuItem.Text = alt.ToString
                    _navigateMenuItem.Enabled = True
                    _browseToolButton.Text = alt.ToString
                    _browseToolButton.Enabled = True
                    _browserMenuItem.Text = alt.ToString
                    _browserMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _remoteDesktopTopMenuItem.Text = alt.ToString
                    _remoteDesktopTopMenuItem.Enabled = True
                    _remoteDesktopToolButton.Text = alt.ToString
                    _remoteDesktopToolButton.Enabled = True
                    _remoteDesktopMenuItem.Text = alt.ToString
                    _remoteDesktopMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _sshTopMenuItem.Text = alt.ToString
                    _sshTopMenuItem.Enabled = True
                    _sshToolButton.Text = alt.ToString
                    _sshToolButton.Enabled = True
                    _sshMenuItem.Text = alt.ToString
                    _sshMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _telnetTopMenuItem.Text = alt.ToString
                    _telnetTopMenuItem.Enabled = True
                    _telnetToolButton.Text = alt.ToString
                    _telnetToolButton.Enabled = True
                    _telnetMenuItem.Text = alt.ToString
                    _telnetMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _rloginTopMenuItem.Text = alt.ToString
                    _rloginTopMenuItem.Enabled = True
                    _rloginToolButton.Text = alt.ToString
                    _rloginToolButton.Enabled = True
                    _rloginMenuItem.Text = alt.ToString
                    _rloginMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _rawTopMenuItem.Text = alt.ToString
                    _rawTopMenuItem.Enabled = True
                    _rawToolButton.Text = alt.ToString
                    _rawToolButton.Enabled = True
                    _rawMenuItem.Text = alt.ToString
                    _rawMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    ' In the IP branch the last three groups get a caption but stay disabled. Only
                    ' the host-name branch enables them.
                    _alexaTopMenuItem.Text = alt.ToString
                    _alexaTopMenuItem.Enabled = False
                    _alexaToolButton.Text = alt.ToString
                    _alexaToolButton.Enabled = False
                    _alexaMenuItem.Text = alt.ToString
                    _alexaMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _internetArchiveTopMenuItem.Text = alt.ToString
                    _internetArchiveTopMenuItem.Enabled = False
                    _internetArchiveToolButton.Text = alt.ToString
                    _internetArchiveToolButton.Enabled = False
                    _internetArchiveMenuItem.Text = alt.ToString
                    _internetArchiveMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _searchEngineTopMenuItem.Text = alt.ToString
                    _searchEngineTopMenuItem.Enabled = False
                    _searchEngineToolButton.Text = alt.ToString
                    _searchEngineToolButton.Enabled = False
                    _searchEngineMenuItem.Text = alt.ToString
                    _searchEngineMenuItem.Enabled = False

                ElseIf TextPatterns.HostNamePattern.IsMatch(MockCaption) Then

                    Dim alt As StringBuilder = New StringBuilder
                    alt.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _pingHostMenuItem.Text = alt.ToString
                    _pingHostMenuItem.Enabled = True
                    _pingHostToolButton.Text = alt.ToString
                    _pingHostToolButton.Enabled = True
                    _pingMenuItem.Text = alt.ToString
                    _pingMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _traceRouteEntryMenuItem.Text = alt.ToString
                    _traceRouteEntryMenuItem.Enabled = True
                    _traceRouteToolButton.Text = alt.ToString
                    _traceRouteToolButton.Enabled = True
                    _tracerouteMenuItem.Text = alt.ToString
                    _tracerouteMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _resolveDnsEntryMenuItem.Text = alt.ToString
                    _resolveDnsEntryMenuItem.Enabled = True
                    _resolveDnsToolButton.Text = alt.ToString
                    _resolveDnsToolButton.Enabled = True
                    _resolveDnsMenuItem.Text = alt.ToString
                    _resolveDnsMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _whoisEntryMenuItem.Text = alt.ToString
                    _whoisEntryMenuItem.Enabled = True
                    _whoisToolButton.Text = alt.ToString
                    _whoisToolButton.Enabled = True
                    _whoisMenuItem.Text = alt.ToString
                    _whoisMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _portScannerMenuItem.Text = alt.ToString
                    _portScannerMenuItem.Enabled = True
                    _portScannerToolButton.Text = alt.ToString
                    _portScannerToolButton.Enabled = True
                    _portScanMenuItem.Text = alt.ToString
                    _portScanMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _queriesMenu.Text = alt.ToString
                    _queriesMenu.Enabled = True
                    _queryButton.Text = alt.ToString
                    _queryButton.Enabled = True
                    _queriesMenuItem.Text = alt.ToString
                    _queriesMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _navigateMenuItem.Text = alt.ToString
                    _navigateMenuItem.Enabled = True
                    _browseToolButton.Text = alt.ToString
                    _browseToolButton.Enabled = True
                    _browserMenuItem.Text = alt.ToString
                    _browserMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _remoteDesktopTopMenuItem.Text = alt.ToString
                    _remoteDesktopTopMenuItem.Enabled = True
                    _remoteDesktopToolButton.Text = alt.ToString
                    _remoteDesktopToolButton.Enabled = True
                    _remoteDesktopMenuItem.Text = alt.ToString
                    _remoteDesktopMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _sshTopMenuItem.Text = alt.ToString
                    _sshTopMenuItem.Enabled = True
                    _sshToolButton.Text = alt.ToString
                    _sshToolButton.Enabled = True
                    _sshMenuItem.Text = alt.ToString
                    _sshMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _telnetTopMenuItem.Text = alt.ToString
                    _telnetTopMenuItem.Enabled = True
                    _telnetToolButton.Text = alt.ToString
                    _telnetToolButton.Enabled = True
                    _telnetMenuItem.Text = alt.ToString
                    _telnetMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _rloginTopMenuItem.Text = alt.ToString
                    _rloginTopMenuItem.Enabled = True
                    _rloginToolButton.Text = alt.ToString
                    _rloginToolButton.Enabled = True
                    _rloginMenuItem.Text = alt.ToString
                    _rloginMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _rawTopMenuItem.Text = alt.ToString
                    _rawTopMenuItem.Enabled = True
                    _rawToolButton.Text = alt.ToString
                    _rawToolButton.Enabled = True
                    _rawMenuItem.Text = alt.ToString
                    _rawMenuItem.Enabled = True

                    alt = New StringBuilder
                    ' Texts 155-157 are used only here. These three groups are enabled only when
                    ' the text is a host name and not an IP match.
                    alt.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _alexaTopMenuItem.Text = alt.ToString
                    _alexaTopMenuItem.Enabled = True
                    _alexaToolButton.Text = alt.ToString
                    _alexaToolButton.Enabled = True
                    _alexaMenuItem.Text = alt.ToString
                    _alexaMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _internetArchiveTopMenuItem.Text = alt.ToString
                    _internetArchiveTopMenuItem.Enabled = True
                    _internetArchiveToolButton.Text = alt.ToString
                    _internetArchiveToolButton.Enabled = True
                    _internetArchiveMenuItem.Text = alt.ToString
                    _internetArchiveMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _searchEngineTopMenuItem.Text = alt.ToString
                    _searchEngineTopMenuItem.Enabled = True
                    _searchEngineToolButton.Text = alt.ToString
                    _searchEngineToolButton.Enabled = True
                    _searchEngineMenuItem.Text = alt.ToString
                    _searchEngineMenuItem.Enabled = True

                Else

                    ' For text that is neither an IP address nor a host name, every group is
                    ' disabled. It still gets a caption from texts 158-169, and the last three
                    ' groups reuse texts 150-152 from the IP branch.
                    Dim alt As StringBuilder = New StringBuilder
                    alt.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _pingHostMenuItem.Text = alt.ToString
                    _pingHostMenuItem.Enabled = False
                    _pingHostToolButton.Text = alt.ToString
                    _pingHostToolButton.Enabled = False
                    _pingMenuItem.Text = alt.ToString
                    _pingMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _traceRouteEntryMenuItem.Text = alt.ToString
                    _traceRouteEntryMenuItem.Enabled = False
                    _traceRouteToolButton.Text = alt.ToString
                    _traceRouteToolButton.Enabled = False
                    _tracerouteMenuItem.Text = alt.ToString
                    _tracerouteMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _resolveDnsEntryMenuItem.Text = alt.ToString
                    _resolveDnsEntryMenuItem.Enabled = False
                    _resolveDnsToolButton.Text = alt.ToString
                    _resolveDnsToolButton.Enabled = False
                    _resolveDnsMenuItem.Text = alt.ToString
                    _resolveDnsMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _whoisEntryMenuItem.Text = alt.ToString
                    _whoisEntryMenuItem.Enabled = False
                    _whoisToolButton.Text = alt.ToString
                    _whoisToolButton.Enabled = False
                    _whoisMenuItem.Text = alt.ToString
                    _whoisMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _portScannerMenuItem.Text = alt.ToString
                    _portScannerMenuItem.Enabled = False
                    _portScannerToolButton.Text = alt.ToString
                    _portScannerToolButton.Enabled = False
                    _portScanMenuItem.Text = alt.ToString
                    _portScanMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _queriesMenu.Text = alt.ToString
                    _queriesMenu.Enabled = False
                    _queryButton.Text = alt.ToString
                    _queryButton.Enabled = False
                    _queriesMenuItem.Text = alt.ToString
                    _queriesMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _navigateMenuItem.Text = alt.ToString
                    _navigateMenuItem.Enabled = False
                    _browseToolButton.Text = alt.ToString
                    _browseToolButton.Enabled = False
                    _browserMenuItem.Text = alt.ToString
                    _browserMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _remoteDesktopTopMenuItem.Text = alt.ToString
                    _remoteDesktopTopMenuItem.Enabled = False
                    _remoteDesktopToolButton.Text = alt.ToString
                    _remoteDesktopToolButton.Enabled = False
                    _remoteDesktopMenuItem.Text = alt.ToString
                    _remoteDesktopMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _sshTopMenuItem.Text = alt.ToString
                    _sshTopMenuItem.Enabled = False
                    _sshToolButton.Text = alt.ToString
                    _sshToolButton.Enabled = False
                    _sshMenuItem.Text = alt.ToString
                    _sshMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _telnetTopMenuItem.Text = alt.ToString
                    _telnetTopMenuItem.Enabled = False
                    _telnetToolButton.Text = alt.ToString
                    _telnetToolButton.Enabled = False
                    _telnetMenuItem.Text = alt.ToString
                    _telnetMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _rloginTopMenuItem.Text = alt.ToString
                    _rloginTopMenuItem.Enabled = False
                    _rloginToolButton.Text = alt.ToString
                    _rloginToolButton.Enabled = False
                    _rloginMenuItem.Text = alt.ToString
                    _rloginMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _rawTopMenuItem.Text = alt.ToString
                    _rawTopMenuItem.Enabled = False
                    _rawToolButton.Text = alt.ToString
                    _rawToolButton.Enabled = False
                    _rawMenuItem.Text = alt.ToString
                    _rawMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _alexaTopMenuItem.Text = alt.ToString
                    _alexaTopMenuItem.Enabled = False
                    _alexaToolButton.Text = alt.ToString
                    _alexaToolButton.Enabled = False
                    _alexaMenuItem.Text = alt.ToString
                    _alexaMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _internetArchiveTopMenuItem.Text = alt.ToString
                    _internetArchiveTopMenuItem.Enabled = False
                    _internetArchiveToolButton.Text = alt.ToString
                    _internetArchiveToolButton.Enabled = False
                    _internetArchiveMenuItem.Text = alt.ToString
                    _internetArchiveMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    _searchEngineTopMenuItem.Text = alt.ToString
                    _searchEngineTopMenuItem.Enabled = False
                    _searchEngineToolButton.Text = alt.ToString
                    _searchEngineToolButton.Enabled = False
                    _searchEngineMenuItem.Text = alt.ToString
                    _searchEngineMenuItem.Enabled = False

                End If

            End With

        Else

            ' With nothing selected, the fixed texts 170-184 are used with no caption
            ' substitution, and every group is disabled.
            With _editorContextMenu.Items

                _pingHostMenuItem.Text = ResourceStrings.Texts(170)
                _pingHostMenuItem.Enabled = False
                _pingHostToolButton.Text = ResourceStrings.Texts(170)
                _pingHostToolButton.Enabled = False
                _pingMenuItem.Text = ResourceStrings.Texts(170)
                _pingMenuItem.Enabled = False

                _traceRouteEntryMenuItem.Text = ResourceStrings.Texts(171)
                _traceRouteEntryMenuItem.Enabled = False
                _traceRouteToolButton.Text = ResourceStrings.Texts(171)
                _traceRouteToolButton.Enabled = False
                _tracerouteMenuItem.Text = ResourceStrings.Texts(171)
                _tracerouteMenuItem.Enabled = False

                _resolveDnsEntryMenuItem.Text = ResourceStrings.Texts(172)
                _resolveDnsEntryMenuItem.Enabled = False
                _resolveDnsToolButton.Text = ResourceStrings.Texts(172)
                _resolveDnsToolButton.Enabled = False
                _resolveDnsMenuItem.Text = ResourceStrings.Texts(172)
                _resolveDnsMenuItem.Enabled = False

                _whoisEntryMenuItem.Text = ResourceStrings.Texts(173)
                _whoisEntryMenuItem.Enabled = False
                _whoisToolButton.Text = ResourceStrings.Texts(173)
                _whoisToolButton.Enabled = False
                _whoisMenuItem.Text = ResourceStrings.Texts(173)
                _whoisMenuItem.Enabled = False

                _portScannerMenuItem.Text = ResourceStrings.Texts(174)
                _portScannerMenuItem.Enabled = False
                _portScannerToolButton.Text = ResourceStrings.Texts(174)
                _portScannerToolButton.Enabled = False
                _portScanMenuItem.Text = ResourceStrings.Texts(174)
                _portScanMenuItem.Enabled = False

                _queriesMenu.Text = ResourceStrings.Texts(175)
                _queriesMenu.Enabled = False
                _queryButton.Text = ResourceStrings.Texts(175)
                _queryButton.Enabled = False
                _queriesMenuItem.Text = ResourceStrings.Texts(175)
                _queriesMenuItem.Enabled = False

                _navigateMenuItem.Text = ResourceStrings.Texts(176)
                _navigateMenuItem.Enabled = False
                _browseToolButton.Text = ResourceStrings.Texts(176)
                _browseToolButton.Enabled = False
                _browserMenuItem.Text = ResourceStrings.Texts(176)
                _browserMenuItem.Enabled = False

                _remoteDesktopTopMenuItem.Text = ResourceStrings.Texts(177)
                _remoteDesktopTopMenuItem.Enabled = False
                _remoteDesktopToolButton.Text = ResourceStrings.Texts(177)
                _remoteDesktopToolButton.Enabled = False
                _remoteDesktopMenuItem.Text = ResourceStrings.Texts(177)
                _remoteDesktopMenuItem.Enabled = False

                _sshTopMenuItem.Text = ResourceStrings.Texts(178)
                _sshTopMenuItem.Enabled = False
                _sshToolButton.Text = ResourceStrings.Texts(178)
                _sshToolButton.Enabled = False
                _sshMenuItem.Text = ResourceStrings.Texts(178)
                _sshMenuItem.Enabled = False

                _telnetTopMenuItem.Text = ResourceStrings.Texts(179)
                _telnetTopMenuItem.Enabled = False
                _telnetToolButton.Text = ResourceStrings.Texts(179)
                _telnetToolButton.Enabled = False
                _telnetMenuItem.Text = ResourceStrings.Texts(179)
                _telnetMenuItem.Enabled = False

                _rloginTopMenuItem.Text = ResourceStrings.Texts(180)
                _rloginTopMenuItem.Enabled = False
                _rloginToolButton.Text = ResourceStrings.Texts(180)
                _rloginToolButton.Enabled = False
                _rloginMenuItem.Text = ResourceStrings.Texts(180)
                _rloginMenuItem.Enabled = False

                _rawTopMenuItem.Text = ResourceStrings.Texts(181)
                _rawTopMenuItem.Enabled = False
                _rawToolButton.Text = ResourceStrings.Texts(181)
                _rawToolButton.Enabled = False
                _rawMenuItem.Text = ResourceStrings.Texts(181)
                _rawMenuItem.Enabled = False

                _alexaTopMenuItem.Text = ResourceStrings.Texts(182)
                _alexaTopMenuItem.Enabled = False
                _alexaToolButton.Text = ResourceStrings.Texts(182)
                _alexaToolButton.Enabled = False
                _alexaMenuItem.Text = ResourceStrings.Texts(182)
                _alexaMenuItem.Enabled = False

                _internetArchiveTopMenuItem.Text = ResourceStrings.Texts(183)
                _internetArchiveTopMenuItem.Enabled = False
                _internetArchiveToolButton.Text = ResourceStrings.Texts(183)
                _internetArchiveToolButton.Enabled = False
                _internetArchiveMenuItem.Text = ResourceStrings.Texts(183)
                _internetArchiveMenuItem.Enabled = False

                _searchEngineTopMenuItem.Text = ResourceStrings.Texts(184)
                _searchEngineTopMenuItem.Enabled = False
                _searchEngineToolButton.Text = ResourceStrings.Texts(184)
                _searchEngineToolButton.Enabled = False
                _searchEngineMenuItem.Text = ResourceStrings.Texts(184)
                _searchEngineMenuItem.Enabled = False

            End With
        End If

        ' This has to run after the branches above, because it reads the Enabled flags they have
        ' just set. Undo and Tip follow five groups that are always set together. They end up
        ' enabled for IP and host-name text and disabled otherwise.
        If _remoteDesktopTopMenuItem.Enabled = True Or _sshTopMenuItem.Enabled = True Or _telnetTopMenuItem.Enabled = True Or _rloginTopMenuItem.Enabled = True Or _rawTopMenuItem.Enabled = True Then
            _connectTopMenuItem.Enabled = True
            _connectMenuItem.Enabled = True
        Else
            _connectTopMenuItem.Enabled = False
            _connectMenuItem.Enabled = False
        End If

        ' Recent, Settings and Log are enabled only in the host-name branch, so Close and Update
        ' are enabled only for host names.
        If _alexaTopMenuItem.Enabled = True Or _internetArchiveTopMenuItem.Enabled = True Or _searchEngineTopMenuItem.Enabled = True Then
            _webUtilitiesTopMenuItem.Enabled = True
            _webUtilitiesMenuItem.Enabled = True
        Else
            _webUtilitiesTopMenuItem.Enabled = False
            _webUtilitiesMenuItem.Enabled = False
        End If

        ' Runs after every caption and Enabled flag has been set, so it sees the final state of
        ' this update.
        RebuildMenus()

    End Sub

#End Region

#Region " Context Menu Methods "

    ''' <summary>
    ''' These wrappers forward the event to the real handler. Under On Error Resume Next, an
    ''' exception from the handler stops here and does not reach the caller.
    ''' </summary>
    Private Sub OnEditRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _makeQueriesButton.Click

        On Error Resume Next

        ToggleScan(sender, e)

    End Sub

    Private Sub OnViewRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pauseButton.Click, _pauseToolButton.Click

        On Error Resume Next

        ToggleLabels(sender, e)

    End Sub

    Private Sub OnPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _stopButton.Click, _stopToolButton.Click

        On Error Resume Next

        LockControls(sender, e)

    End Sub

    ''' <summary>
    ''' Each handler from here to OnImageRequested forwards to its own OnSendSelectedText variant,
    ''' unchanged.
    ''' </summary>
    Private Sub OnSearchRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pingHostMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextClick(sender, e)

    End Sub

    Private Sub OnSaveRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _traceRouteEntryMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextAltClick(sender, e)

    End Sub

    Private Sub OnExportRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _resolveDnsEntryMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextBClick(sender, e)

    End Sub

    Private Sub OnPrintRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _whoisEntryMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextCClick(sender, e)

    End Sub

    Private Sub OnPreviewRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _portScannerMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextDClick(sender, e)

    End Sub

    Private Sub OnSettingsRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _queriesMenu.Click

        On Error Resume Next

        OnSendSelectedTextEClick(sender, e)

    End Sub

    Private Sub OnHighlightRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _navigateMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextFClick(sender, e)

    End Sub

    Private Sub OnFilterRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _remoteDesktopTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextGClick(sender, e)

    End Sub

    Private Sub OnSortRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _sshTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextHClick(sender, e)

    End Sub

    Private Sub OnRenameRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _telnetTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextIClick(sender, e)

    End Sub

    Private Sub OnTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _rloginTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextJClick(sender, e)

    End Sub

    Private Sub OnBookmarkRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _rawTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextKClick(sender, e)

    End Sub

    Private Sub OnNoteRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _alexaTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextLClick(sender, e)

    End Sub

    Private Sub OnLinkRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _internetArchiveTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextMClick(sender, e)

    End Sub

    Private Sub OnImageRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchEngineTopMenuItem.Click

        On Error Resume Next

        OnSendSelectedTextNClick(sender, e)

    End Sub

    Private Sub ZoomOut(ByVal sender As Object, ByVal e As System.EventArgs) Handles _minimizeMenuItem.Click

        On Error Resume Next

        ' Steps down by 1 only while the factor is above 1. A factor of 3 becomes 2, and 1 stays
        ' 1.
        If _textEditorBox.ZoomFactor > 1 Then
            _textEditorBox.ZoomFactor -= 1
        End If

    End Sub

    Private Sub ZoomIn(ByVal sender As Object, ByVal e As System.EventArgs) Handles _maximizeMenuItem.Click

        On Error Resume Next

        ' Steps up by 1 only while the factor is below 10. A factor of 9 becomes 10, and 10 stays
        ' 10. Starting from whole numbers, the zoom stays between 1 and 10.
        If _textEditorBox.ZoomFactor < 10 Then
            _textEditorBox.ZoomFactor += 1
        End If

    End Sub

    Private Sub SelectAll2(ByVal sender As Object, ByVal e As System.EventArgs) Handles _selectAllTopMenuItem.Click

        On Error Resume Next

        ' Focus comes first so the new selection stays visible even if the box hides its selection
        ' while unfocused.
        _textEditorBox.Focus()
        _textEditorBox.SelectionStart = 0
        ' TextLength covers the whole text, so the selection runs from 0 to the end.
        _textEditorBox.SelectionLength = _textEditorBox.TextLength

    End Sub

    Private Sub CopyText(ByVal sender As Object, ByVal e As System.EventArgs) Handles _copyTopMenuItem.Click

        On Error Resume Next

        _textEditorBox.Copy()

    End Sub

    Private Sub ShowFindDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles _findMenuItem.Click

        On Error Resume Next

        _textEditorBox.Focus()
        ' The search box always gets a new value: the current selection, or empty. A term from an
        ' earlier search never carries over.
        If _textEditorBox.SelectedText <> String.Empty Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = _textEditorBox.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If
        ' The dialog is attached both to the text box it searches and to this form.
        My.Forms.FindDialog.AsignaRichtextBox(_textEditorBox)
        My.Forms.FindDialog.AsignaForm(Me)
        _textEditorBox.Focus()

        ' TopMost keeps the shared dialog above this window. The search box gets focus last so
        ' that typing goes straight into it.
        My.Forms.FindDialog.TopMost = True
        My.Forms.FindDialog.Show()
        My.Forms.FindDialog.TextBoxDescripcion.Focus()

    End Sub

    Private Sub ReloadDocument(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveMenuItem.Click

        On Error Resume Next

        ' The reload command runs ExportDocument.
        ExportDocument()

    End Sub

    Private Sub PrintDocumentAsync(ByVal sender As Object, ByVal e As System.EventArgs) Handles _textEditorItem.Click

        On Error Resume Next

        ' Each print request builds a new EditorWindow and a new PrintableRichTextBox. The dialog
        ' therefore starts from the text as it is at the moment of the click.
        Dim MyPrinter As EditorWindow = New EditorWindow
        _options = New PrintableRichTextBox
        Dim printThread As Threading.Thread
        Dim launcher As PublishWorker = Nothing

        ' Only Font and plain Text are copied, so the printed copy keeps the box's font but none
        ' of the per-character formatting in _textEditorBox.
        With _options
            .Font = _textEditorBox.Font
            .Text = _textEditorBox.Text
        End With

        ' MyPrinter has to take the content before the temporary box below is flushed, cleared and
        ' disposed. Moving the capture after that block would hand it an emptied, disposed
        ' control.
        MyPrinter.CaptureRtf(_options)

        With _options
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With

        ' The placeholder in resource text 481 is replaced by AppName. If AppName is Nothing,
        ' String.Replace removes the placeholder and leaves the rest of the title.
        MyPrinter._fileName = ResourceStrings.Texts(481).Replace(StringLookup.GetString2(-118242308), AppName)

        launcher = New PublishWorker(launcher)
        launcher._dialog = MyPrinter
        ' The dialog runs on its own thread, so this handler returns at once and the results
        ' window stays responsive while the print dialog is open.
        printThread = New Threading.Thread(AddressOf launcher.OpenDialog)
        ' The apartment state has to be set before Start, because it cannot be changed once the
        ' thread is running. The dialog form needs a single-threaded apartment to run on this
        ' thread.
        printThread.SetApartmentState(Threading.ApartmentState.STA)
        printThread.Start()

    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles _exitButton.Click, _exitMenuItem.Click

        On Error Resume Next

        Close()

    End Sub

    Private Sub OpenHelp(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpSubMenuItem.Click

        On Error Resume Next

        ' The second argument is passed as an empty string.
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)

    End Sub

    ''' <summary>
    ''' Same target as OnEditRequested. Both handlers call ToggleScan with the event's own sender
    ''' and arguments.
    ''' </summary>
    Private Sub OnKeyRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _startQueriesMenuItem.Click

        On Error Resume Next

        ToggleScan(sender, e)

    End Sub

    ''' <summary>
    ''' Same target as OnViewRefresh.
    ''' </summary>
    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pauseMenuItem.Click

        On Error Resume Next

        ToggleLabels(sender, e)

    End Sub

    ''' <summary>
    ''' Same target as OnPageChanged.
    ''' </summary>
    Private Sub OnReloadRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles _stopQueriesMenuItem.Click

        On Error Resume Next

        LockControls(sender, e)

    End Sub

#End Region

End Class
