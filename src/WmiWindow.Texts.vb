Imports ResourceStrings
Imports StringLookup

Partial Friend NotInheritable Class WmiWindow
    Inherits Form

#Region "Initiate Language"
    ''' <summary>
    ''' Runs on every resize as well as after a language change, so every assignment here must be
    ''' safe to repeat. Many controls share one index, so changing a Texts entry changes all of
    ''' them.
    ''' </summary>
    Private Sub ApplyLocalizedText() Handles Me.Resize

        _aboutMenuItem.Text = Texts(247)
        _helpToolButton.Text = Texts(241)
        _helpMenuItem.Text = Texts(240)
        _alexaMenuItem.Text = Texts(216)
        _maximizeToolButton.Text = Texts(238)
        _helpSubMenuItem.Text = Texts(241)
        _alexaToolButton.Text = Texts(216)
        _maximizeMenuItem.Text = Texts(238)
        _copyMenuItem.Text = Texts(220)
        _editTextToolButton.Text = Texts(235)
        _saveContextMenuItem.Text = Texts(221)
        _printEditorMenuItem.Text = Texts(225)
        _internetArchiveToolButton.Text = Texts(217)
        _portScanToolButton.Text = Texts(489)
        _findToolButton.Text = Texts(236)
        _searchEngineToolButton.Text = Texts(218)
        _browseToolButton.Text = Texts(209)
        _pauseButton.Text = Texts(490)
        _stopButton.Text = Texts(491)
        _listPortsMenuItem.Text = Texts(492)
        _listButton.Text = Texts(492)
        _portScannerToolButton.Text = Texts(233)
        _rawToolButton.Text = Texts(214)
        _minimizeMenuItem.Text = Texts(239)
        _remoteDesktopToolButton.Text = Texts(234)
        _resolveDnsToolButton.Text = Texts(231)
        _rloginToolButton.Text = Texts(213)
        _exitMenuItem.Text = Texts(226)
        _selectAllToolButton.Text = Texts(219)
        _sshToolButton.Text = Texts(211)
        _systemTrayButton.Text = Texts(244)
        _telnetToolButton.Text = Texts(212)
        _traceRouteToolButton.Text = Texts(230)
        _whoisToolButton.Text = Texts(232)
        _queryButton.Text = Texts(280)
        _makeQueriesButton.Text = Texts(489)
        _sideTopLabel.Text = Texts(493)
        _wmiTitlesCheckedList.Text = Texts(316)
        _wmiClassesCheckedList.Text = Texts(317)
        _exitToolButton.Text = Texts(226)
        _describeCheckBox.Text = Texts(494)

        _listPortsToolButton.Text = Texts(492)
        _connectMenuItem.Text = Texts(210)
        _copyToolButton.Text = Texts(220)
        _customItem.Text = Texts(246)
        _textEditorItem.Text = Texts(235)
        _textEditorItem.Text = Texts(137)
        _editMenuItem.Text = Texts(227)
        _fileMenuItem.Text = Texts(222)
        _saveToolButton.Text = Texts(221)
        _printToolButton.Text = Texts(225)
        _internetArchiveMenuItem.Text = Texts(217)
        _hostLabel.Text = Texts(495) & GetString2(-118228933)
        _userLabel.Text = Texts(496) & GetString2(-118228933)
        _passwordLabel.Text = Texts(497) & GetString2(-118228933)
        _manualQueriesLabel.Text = Texts(498)
        _startQueriesMenuItem.Text = Texts(489)
        _findMenuItem.Text = Texts(236)
        ' SaveFileDialog.Filter needs alternating description and pattern parts separated by
        ' vertical bars. The joining pieces must keep that pairing, or the assignment throws
        ' ArgumentException.
        Try
            _imageSaveFileDialog.Filter = Texts(328) & GetString2(-118237456) & Texts(329) & GetString2(-118228517) & Texts(330) & GetString2(-118237466) & Texts(266) & GetString2(-118237476)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        _alexaTopMenuItem.Text = Texts(216)
        _connectTopMenuItem.Text = Texts(210)
        _copyTopMenuItem.Text = Texts(220)
        _customMenu.Text = Texts(246)
        _textEditorMenu.Text = Texts(137)
        _saveMenuItem.Text = Texts(221)
        _printMenuItem.Text = Texts(225)
        _internetArchiveTopMenuItem.Text = Texts(217)
        _searchEngineTopMenuItem.Text = Texts(218)
        _navigateMenuItem.Text = Texts(209)
        _pingHostMenuItem.Text = Texts(229)
        _portScannerMenuItem.Text = Texts(233)
        _queriesMenu.Text = Texts(280)
        _rawTopMenuItem.Text = Texts(214)
        _resolveDnsEntryMenuItem.Text = Texts(231)
        _rloginTopMenuItem.Text = Texts(213)
        _selectAllMenuItem.Text = Texts(219)
        _sshTopMenuItem.Text = Texts(211)
        _telnetTopMenuItem.Text = Texts(212)
        _traceRouteEntryMenuItem.Text = Texts(230)
        _webUtilitiesTopMenuItem.Text = Texts(215)
        _whoisEntryMenuItem.Text = Texts(232)
        _searchEngineMenuItem.Text = Texts(218)
        _browserMenuItem.Text = Texts(209)
        _newMenuItem.Text = Texts(492)
        _pauseMenuItem.Text = Texts(490)
        _stopQueriesMenuItem.Text = Texts(491)
        _pingMenuItem.Text = Texts(229)
        _portScanMenuItem.Text = Texts(233)
        _toolsMenuItem.Text = Texts(224)
        _queriesMenuItem.Text = Texts(280)
        _rawMenuItem.Text = Texts(214)
        _minimizeToolButton.Text = Texts(239)
        _remoteDesktopMenuItem.Text = Texts(234)
        _resolveDnsMenuItem.Text = Texts(231)
        _rloginMenuItem.Text = Texts(213)
        _exitButton.Text = Texts(226)
        _selectAllTopMenuItem.Text = Texts(219)
        _sshMenuItem.Text = Texts(211)
        _systemTrayMenuItem.Text = Texts(244)
        _telnetMenuItem.Text = Texts(212)
        _tracerouteMenuItem.Text = Texts(230)
        _webUtilitiesMenuItem.Text = Texts(215)
        _viewMenuItem.Text = Texts(237)
        _whoisMenuItem.Text = Texts(232)
        ' Setting Text raises TextChanged. This title must never equal Texts(627), or
        ' RefreshTextOnChange would call this method again. If AppName is Nothing, Replace removes
        ' the matched text instead of inserting a name.
        Text = Texts(438).Replace(GetString2(-118242308), AppName)
        ' Assumes _resultTable has at least three columns; with fewer, the indexer throws
        ' ArgumentOutOfRangeException.
        With _resultTable
            .Columns(0).Text = Texts(476)
            .Columns(1).Text = Texts(477)
            .Columns(2).Text = Texts(478)
        End With
    End Sub
#End Region
#Region "Check Language"
    Private Sub RefreshTextOnChange(ByVal sender As Object, ByVal e As EventArgs) Handles Me.TextChanged
        ' A title equal to Texts(627) signals a language change. Reapplying the texts replaces
        ' that title, so the check does not fire again.
        If Text = Texts(627) Then
            ApplyLocalizedText()
            ' Runs after the new strings are set, so the layout works on the changed text.
            LayoutControls(sender, e)
        End If
    End Sub
#End Region
End Class
