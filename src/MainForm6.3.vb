Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Win32
Partial Friend NotInheritable Class MainForm6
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
        Dim selection As String = ResultTextBox.SelectedText

        ' The editor menu's caption shows whether a selection exists.
        If selection.Length > 0 Then
            TextEditorMenu.Text = ResourceStrings.Texts(136)
        Else
            TextEditorMenu.Text = ResourceStrings.Texts(137)
        End If

        If selection.Length > 0 Then

            Dim wordInfo As CurrentWordInfo = New CurrentWordInfo(ResultTextBox)

            Dim wordStart As Int32 = wordInfo.GetWordStart
            Dim wordEnd As Int32 = wordInfo.GetWordStart + wordInfo.GetWordLength
            Dim wordLength As Int32 = wordInfo.GetWordLength
            Dim MockCaption As String = wordInfo.GetWord

            ' If the word under the caret contains the selection, ignoring case, the selection
            ' becomes the caption. For example, the word "Example.com" with "example" selected
            ' gives the caption "example". A selection that reaches past the word, such as two
            ' words with a space, leaves the whole word as the caption.
            If LCase(MockCaption).Contains(LCase(ResultTextBox.SelectedText)) Then
                MockCaption = ResultTextBox.SelectedText
            End If

            With ResultContextMenu.Items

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

                    NewMenuItem.Text = alt.ToString
                    NewMenuItem.Enabled = True
                    NewButton.Text = alt.ToString
                    NewButton.Enabled = True
                    AboutMenuItem.Text = alt.ToString
                    AboutMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    OpenMenuItem.Text = alt.ToString
                    OpenMenuItem.Enabled = True
                    OpenButton.Text = alt.ToString
                    OpenButton.Enabled = True
                    ImportMenuItem.Text = alt.ToString
                    ImportMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    FileMenuItem.Text = alt.ToString
                    FileMenuItem.Enabled = True
                    SaveButton.Text = alt.ToString
                    SaveButton.Enabled = True
                    ReportMenuItem.Text = alt.ToString
                    ReportMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    EditMenuItem.Text = alt.ToString
                    EditMenuItem.Enabled = True
                    PrintButton.Text = alt.ToString
                    PrintButton.Enabled = True
                    HelpMenuItem.Text = alt.ToString
                    HelpMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    ViewMenuItem.Text = alt.ToString
                    ViewMenuItem.Enabled = True
                    PreviewButton.Text = alt.ToString
                    PreviewButton.Enabled = True
                    ExportMenuItem.Text = alt.ToString
                    ExportMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    QueriesMenu.Text = alt.ToString
                    QueriesMenu.Enabled = True
                    QueryButton.Text = alt.ToString
                    QueryButton.Enabled = True
                    QueriesMenuItem.Text = alt.ToString
                    QueriesMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    SelectAllMenuItem.Text = alt.ToString
                    SelectAllMenuItem.Enabled = True
                    ZoomInButton.Text = alt.ToString
                    ZoomInButton.Enabled = True
                    ToolsMenuItem.Text = alt.ToString
                    ToolsMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    FindMenuItem.Text = alt.ToString
                    FindMenuItem.Enabled = True
                    ZoomOutButton.Text = alt.ToString
                    ZoomOutButton.Enabled = True
                    ScriptMenuItem.Text = alt.ToString
                    ScriptMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    RedoMenuItem.Text = alt.ToString
                    RedoMenuItem.Enabled = True
                    FitButton.Text = alt.ToString
                    FitButton.Enabled = True
                    MacroMenuItem.Text = alt.ToString
                    MacroMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    CopyMenuItem.Text = alt.ToString
                    CopyMenuItem.Enabled = True
                    ActualSizeButton.Text = alt.ToString
                    ActualSizeButton.Enabled = True
                    PluginMenuItem.Text = alt.ToString
                    PluginMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    PasteMenuItem.Text = alt.ToString
                    PasteMenuItem.Enabled = True
                    RotateLeftButton.Text = alt.ToString
                    RotateLeftButton.Enabled = True
                    ThemeMenuItem.Text = alt.ToString
                    ThemeMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    DeleteMenuItem.Text = alt.ToString
                    DeleteMenuItem.Enabled = True
                    RotateRightButton.Text = alt.ToString
                    RotateRightButton.Enabled = True
                    LanguageMenuItem.Text = alt.ToString
                    LanguageMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    ' In the IP branch the last three groups get a caption but stay disabled. Only
                    ' the host-name branch enables them.
                    RecentMenuItem.Text = alt.ToString
                    RecentMenuItem.Enabled = False
                    FlipButton.Text = alt.ToString
                    FlipButton.Enabled = False
                    BackupMenuItem.Text = alt.ToString
                    BackupMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    SettingsMenuItem.Text = alt.ToString
                    SettingsMenuItem.Enabled = False
                    CropButton.Text = alt.ToString
                    CropButton.Enabled = False
                    RestoreMenuItem.Text = alt.ToString
                    RestoreMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    LogMenuItem.Text = alt.ToString
                    LogMenuItem.Enabled = False
                    ClearButton.Text = alt.ToString
                    ClearButton.Enabled = False
                    DebugMenuItem.Text = alt.ToString
                    DebugMenuItem.Enabled = False

                ElseIf TextPatterns.HostNamePattern.IsMatch(MockCaption) Then

                    Dim alt As StringBuilder = New StringBuilder
                    alt.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    NewMenuItem.Text = alt.ToString
                    NewMenuItem.Enabled = True
                    NewButton.Text = alt.ToString
                    NewButton.Enabled = True
                    AboutMenuItem.Text = alt.ToString
                    AboutMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    OpenMenuItem.Text = alt.ToString
                    OpenMenuItem.Enabled = True
                    OpenButton.Text = alt.ToString
                    OpenButton.Enabled = True
                    ImportMenuItem.Text = alt.ToString
                    ImportMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    FileMenuItem.Text = alt.ToString
                    FileMenuItem.Enabled = True
                    SaveButton.Text = alt.ToString
                    SaveButton.Enabled = True
                    ReportMenuItem.Text = alt.ToString
                    ReportMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    EditMenuItem.Text = alt.ToString
                    EditMenuItem.Enabled = True
                    PrintButton.Text = alt.ToString
                    PrintButton.Enabled = True
                    HelpMenuItem.Text = alt.ToString
                    HelpMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    ViewMenuItem.Text = alt.ToString
                    ViewMenuItem.Enabled = True
                    PreviewButton.Text = alt.ToString
                    PreviewButton.Enabled = True
                    ExportMenuItem.Text = alt.ToString
                    ExportMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    QueriesMenu.Text = alt.ToString
                    QueriesMenu.Enabled = True
                    QueryButton.Text = alt.ToString
                    QueryButton.Enabled = True
                    QueriesMenuItem.Text = alt.ToString
                    QueriesMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    SelectAllMenuItem.Text = alt.ToString
                    SelectAllMenuItem.Enabled = True
                    ZoomInButton.Text = alt.ToString
                    ZoomInButton.Enabled = True
                    ToolsMenuItem.Text = alt.ToString
                    ToolsMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    FindMenuItem.Text = alt.ToString
                    FindMenuItem.Enabled = True
                    ZoomOutButton.Text = alt.ToString
                    ZoomOutButton.Enabled = True
                    ScriptMenuItem.Text = alt.ToString
                    ScriptMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    RedoMenuItem.Text = alt.ToString
                    RedoMenuItem.Enabled = True
                    FitButton.Text = alt.ToString
                    FitButton.Enabled = True
                    MacroMenuItem.Text = alt.ToString
                    MacroMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    CopyMenuItem.Text = alt.ToString
                    CopyMenuItem.Enabled = True
                    ActualSizeButton.Text = alt.ToString
                    ActualSizeButton.Enabled = True
                    PluginMenuItem.Text = alt.ToString
                    PluginMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    PasteMenuItem.Text = alt.ToString
                    PasteMenuItem.Enabled = True
                    RotateLeftButton.Text = alt.ToString
                    RotateLeftButton.Enabled = True
                    ThemeMenuItem.Text = alt.ToString
                    ThemeMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    DeleteMenuItem.Text = alt.ToString
                    DeleteMenuItem.Enabled = True
                    RotateRightButton.Text = alt.ToString
                    RotateRightButton.Enabled = True
                    LanguageMenuItem.Text = alt.ToString
                    LanguageMenuItem.Enabled = True

                    alt = New StringBuilder
                    ' Texts 155-157 are used only here. These three groups are enabled only when
                    ' the text is a host name and not an IP match.
                    alt.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    RecentMenuItem.Text = alt.ToString
                    RecentMenuItem.Enabled = True
                    FlipButton.Text = alt.ToString
                    FlipButton.Enabled = True
                    BackupMenuItem.Text = alt.ToString
                    BackupMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    SettingsMenuItem.Text = alt.ToString
                    SettingsMenuItem.Enabled = True
                    CropButton.Text = alt.ToString
                    CropButton.Enabled = True
                    RestoreMenuItem.Text = alt.ToString
                    RestoreMenuItem.Enabled = True

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    LogMenuItem.Text = alt.ToString
                    LogMenuItem.Enabled = True
                    ClearButton.Text = alt.ToString
                    ClearButton.Enabled = True
                    DebugMenuItem.Text = alt.ToString
                    DebugMenuItem.Enabled = True

                Else

                    ' For text that is neither an IP address nor a host name, every group is
                    ' disabled. It still gets a caption from texts 158-169, and the last three
                    ' groups reuse texts 150-152 from the IP branch.
                    Dim alt As StringBuilder = New StringBuilder
                    alt.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    NewMenuItem.Text = alt.ToString
                    NewMenuItem.Enabled = False
                    NewButton.Text = alt.ToString
                    NewButton.Enabled = False
                    AboutMenuItem.Text = alt.ToString
                    AboutMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    OpenMenuItem.Text = alt.ToString
                    OpenMenuItem.Enabled = False
                    OpenButton.Text = alt.ToString
                    OpenButton.Enabled = False
                    ImportMenuItem.Text = alt.ToString
                    ImportMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    FileMenuItem.Text = alt.ToString
                    FileMenuItem.Enabled = False
                    SaveButton.Text = alt.ToString
                    SaveButton.Enabled = False
                    ReportMenuItem.Text = alt.ToString
                    ReportMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    EditMenuItem.Text = alt.ToString
                    EditMenuItem.Enabled = False
                    PrintButton.Text = alt.ToString
                    PrintButton.Enabled = False
                    HelpMenuItem.Text = alt.ToString
                    HelpMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    ViewMenuItem.Text = alt.ToString
                    ViewMenuItem.Enabled = False
                    PreviewButton.Text = alt.ToString
                    PreviewButton.Enabled = False
                    ExportMenuItem.Text = alt.ToString
                    ExportMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    QueriesMenu.Text = alt.ToString
                    QueriesMenu.Enabled = False
                    QueryButton.Text = alt.ToString
                    QueryButton.Enabled = False
                    QueriesMenuItem.Text = alt.ToString
                    QueriesMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    SelectAllMenuItem.Text = alt.ToString
                    SelectAllMenuItem.Enabled = False
                    ZoomInButton.Text = alt.ToString
                    ZoomInButton.Enabled = False
                    ToolsMenuItem.Text = alt.ToString
                    ToolsMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    FindMenuItem.Text = alt.ToString
                    FindMenuItem.Enabled = False
                    ZoomOutButton.Text = alt.ToString
                    ZoomOutButton.Enabled = False
                    ScriptMenuItem.Text = alt.ToString
                    ScriptMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    RedoMenuItem.Text = alt.ToString
                    RedoMenuItem.Enabled = False
                    FitButton.Text = alt.ToString
                    FitButton.Enabled = False
                    MacroMenuItem.Text = alt.ToString
                    MacroMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    CopyMenuItem.Text = alt.ToString
                    CopyMenuItem.Enabled = False
                    ActualSizeButton.Text = alt.ToString
                    ActualSizeButton.Enabled = False
                    PluginMenuItem.Text = alt.ToString
                    PluginMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    PasteMenuItem.Text = alt.ToString
                    PasteMenuItem.Enabled = False
                    RotateLeftButton.Text = alt.ToString
                    RotateLeftButton.Enabled = False
                    ThemeMenuItem.Text = alt.ToString
                    ThemeMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    DeleteMenuItem.Text = alt.ToString
                    DeleteMenuItem.Enabled = False
                    RotateRightButton.Text = alt.ToString
                    RotateRightButton.Enabled = False
                    LanguageMenuItem.Text = alt.ToString
                    LanguageMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    RecentMenuItem.Text = alt.ToString
                    RecentMenuItem.Enabled = False
                    FlipButton.Text = alt.ToString
                    FlipButton.Enabled = False
                    BackupMenuItem.Text = alt.ToString
                    BackupMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    SettingsMenuItem.Text = alt.ToString
                    SettingsMenuItem.Enabled = False
                    CropButton.Text = alt.ToString
                    CropButton.Enabled = False
                    RestoreMenuItem.Text = alt.ToString
                    RestoreMenuItem.Enabled = False

                    alt = New StringBuilder
                    alt.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), MockCaption))

                    LogMenuItem.Text = alt.ToString
                    LogMenuItem.Enabled = False
                    ClearButton.Text = alt.ToString
                    ClearButton.Enabled = False
                    DebugMenuItem.Text = alt.ToString
                    DebugMenuItem.Enabled = False

                End If

            End With

        Else

            ' With nothing selected, the fixed texts 170-184 are used with no caption
            ' substitution, and every group is disabled.
            With ResultContextMenu.Items

                NewMenuItem.Text = ResourceStrings.Texts(170)
                NewMenuItem.Enabled = False
                NewButton.Text = ResourceStrings.Texts(170)
                NewButton.Enabled = False
                AboutMenuItem.Text = ResourceStrings.Texts(170)
                AboutMenuItem.Enabled = False

                OpenMenuItem.Text = ResourceStrings.Texts(171)
                OpenMenuItem.Enabled = False
                OpenButton.Text = ResourceStrings.Texts(171)
                OpenButton.Enabled = False
                ImportMenuItem.Text = ResourceStrings.Texts(171)
                ImportMenuItem.Enabled = False

                FileMenuItem.Text = ResourceStrings.Texts(172)
                FileMenuItem.Enabled = False
                SaveButton.Text = ResourceStrings.Texts(172)
                SaveButton.Enabled = False
                ReportMenuItem.Text = ResourceStrings.Texts(172)
                ReportMenuItem.Enabled = False

                EditMenuItem.Text = ResourceStrings.Texts(173)
                EditMenuItem.Enabled = False
                PrintButton.Text = ResourceStrings.Texts(173)
                PrintButton.Enabled = False
                HelpMenuItem.Text = ResourceStrings.Texts(173)
                HelpMenuItem.Enabled = False

                ViewMenuItem.Text = ResourceStrings.Texts(174)
                ViewMenuItem.Enabled = False
                PreviewButton.Text = ResourceStrings.Texts(174)
                PreviewButton.Enabled = False
                ExportMenuItem.Text = ResourceStrings.Texts(174)
                ExportMenuItem.Enabled = False

                QueriesMenu.Text = ResourceStrings.Texts(175)
                QueriesMenu.Enabled = False
                QueryButton.Text = ResourceStrings.Texts(175)
                QueryButton.Enabled = False
                QueriesMenuItem.Text = ResourceStrings.Texts(175)
                QueriesMenuItem.Enabled = False

                SelectAllMenuItem.Text = ResourceStrings.Texts(176)
                SelectAllMenuItem.Enabled = False
                ZoomInButton.Text = ResourceStrings.Texts(176)
                ZoomInButton.Enabled = False
                ToolsMenuItem.Text = ResourceStrings.Texts(176)
                ToolsMenuItem.Enabled = False

                FindMenuItem.Text = ResourceStrings.Texts(177)
                FindMenuItem.Enabled = False
                ZoomOutButton.Text = ResourceStrings.Texts(177)
                ZoomOutButton.Enabled = False
                ScriptMenuItem.Text = ResourceStrings.Texts(177)
                ScriptMenuItem.Enabled = False

                RedoMenuItem.Text = ResourceStrings.Texts(178)
                RedoMenuItem.Enabled = False
                FitButton.Text = ResourceStrings.Texts(178)
                FitButton.Enabled = False
                MacroMenuItem.Text = ResourceStrings.Texts(178)
                MacroMenuItem.Enabled = False

                CopyMenuItem.Text = ResourceStrings.Texts(179)
                CopyMenuItem.Enabled = False
                ActualSizeButton.Text = ResourceStrings.Texts(179)
                ActualSizeButton.Enabled = False
                PluginMenuItem.Text = ResourceStrings.Texts(179)
                PluginMenuItem.Enabled = False

                PasteMenuItem.Text = ResourceStrings.Texts(180)
                PasteMenuItem.Enabled = False
                RotateLeftButton.Text = ResourceStrings.Texts(180)
                RotateLeftButton.Enabled = False
                ThemeMenuItem.Text = ResourceStrings.Texts(180)
                ThemeMenuItem.Enabled = False

                DeleteMenuItem.Text = ResourceStrings.Texts(181)
                DeleteMenuItem.Enabled = False
                RotateRightButton.Text = ResourceStrings.Texts(181)
                RotateRightButton.Enabled = False
                LanguageMenuItem.Text = ResourceStrings.Texts(181)
                LanguageMenuItem.Enabled = False

                RecentMenuItem.Text = ResourceStrings.Texts(182)
                RecentMenuItem.Enabled = False
                FlipButton.Text = ResourceStrings.Texts(182)
                FlipButton.Enabled = False
                BackupMenuItem.Text = ResourceStrings.Texts(182)
                BackupMenuItem.Enabled = False

                SettingsMenuItem.Text = ResourceStrings.Texts(183)
                SettingsMenuItem.Enabled = False
                CropButton.Text = ResourceStrings.Texts(183)
                CropButton.Enabled = False
                RestoreMenuItem.Text = ResourceStrings.Texts(183)
                RestoreMenuItem.Enabled = False

                LogMenuItem.Text = ResourceStrings.Texts(184)
                LogMenuItem.Enabled = False
                ClearButton.Text = ResourceStrings.Texts(184)
                ClearButton.Enabled = False
                DebugMenuItem.Text = ResourceStrings.Texts(184)
                DebugMenuItem.Enabled = False

            End With
        End If

        ' This has to run after the branches above, because it reads the Enabled flags they have
        ' just set. Undo and Tip follow five groups that are always set together. They end up
        ' enabled for IP and host-name text and disabled otherwise.
        If FindMenuItem.Enabled = True Or RedoMenuItem.Enabled = True Or CopyMenuItem.Enabled = True Or PasteMenuItem.Enabled = True Or DeleteMenuItem.Enabled = True Then
            UndoMenuItem.Enabled = True
            TipMenuItem.Enabled = True
        Else
            UndoMenuItem.Enabled = False
            TipMenuItem.Enabled = False
        End If

        ' Recent, Settings and Log are enabled only in the host-name branch, so Close and Update
        ' are enabled only for host names.
        If RecentMenuItem.Enabled = True Or SettingsMenuItem.Enabled = True Or LogMenuItem.Enabled = True Then
            CloseMenuItem.Enabled = True
            UpdateMenuItem.Enabled = True
        Else
            CloseMenuItem.Enabled = False
            UpdateMenuItem.Enabled = False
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
    Private Sub OnEditRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ToggleScan(sender, e)

    End Sub

    Private Sub OnViewRefresh(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ToggleLabels(sender, e)

    End Sub

    Private Sub OnPageChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        LockControls(sender, e)

    End Sub

    ''' <summary>
    ''' Each handler from here to OnImageRequested forwards to its own OnSendSelectedText variant,
    ''' unchanged.
    ''' </summary>
    Private Sub OnSearchRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextClick(sender, e)

    End Sub

    Private Sub OnSaveRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextAltClick(sender, e)

    End Sub

    Private Sub OnExportRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextBClick(sender, e)

    End Sub

    Private Sub OnPrintRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextCClick(sender, e)

    End Sub

    Private Sub OnPreviewRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextDClick(sender, e)

    End Sub

    Private Sub OnSettingsRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextEClick(sender, e)

    End Sub

    Private Sub OnHighlightRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextFClick(sender, e)

    End Sub

    Private Sub OnFilterRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextGClick(sender, e)

    End Sub

    Private Sub OnSortRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextHClick(sender, e)

    End Sub

    Private Sub OnRenameRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextIClick(sender, e)

    End Sub

    Private Sub OnTabChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextJClick(sender, e)

    End Sub

    Private Sub OnBookmarkRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextKClick(sender, e)

    End Sub

    Private Sub OnNoteRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextLClick(sender, e)

    End Sub

    Private Sub OnLinkRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextMClick(sender, e)

    End Sub

    Private Sub OnImageRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        OnSendSelectedTextNClick(sender, e)

    End Sub

    Private Sub ZoomOut(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' Steps down by 1 only while the factor is above 1. A factor of 3 becomes 2, and 1 stays
        ' 1.
        If ResultTextBox.ZoomFactor > 1 Then
            ResultTextBox.ZoomFactor -= 1
        End If

    End Sub

    Private Sub ZoomIn(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' Steps up by 1 only while the factor is below 10. A factor of 9 becomes 10, and 10 stays
        ' 10. Starting from whole numbers, the zoom stays between 1 and 10.
        If ResultTextBox.ZoomFactor < 10 Then
            ResultTextBox.ZoomFactor += 1
        End If

    End Sub

    Private Sub SelectAll2(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' Focus comes first so the new selection stays visible even if the box hides its selection
        ' while unfocused.
        ResultTextBox.Focus()
        ResultTextBox.SelectionStart = 0
        ' TextLength covers the whole text, so the selection runs from 0 to the end.
        ResultTextBox.SelectionLength = ResultTextBox.TextLength

    End Sub

    Private Sub CopyText(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ResultTextBox.Copy()

    End Sub

    Private Sub ShowFindDialog(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ResultTextBox.Focus()
        ' The search box always gets a new value: the current selection, or empty. A term from an
        ' earlier search never carries over.
        If ResultTextBox.SelectedText <> String.Empty Then
            MyInstances.GetForms.FindDialog.SearchTextBox.Text = ResultTextBox.SelectedText
        Else
            MyInstances.GetForms.FindDialog.SearchTextBox.Text = String.Empty
        End If
        ' The dialog is attached both to the text box it searches and to this form.
        MyInstances.GetForms.FindDialog.Attach(ResultTextBox)
        MyInstances.GetForms.FindDialog.Attach(Me)
        ResultTextBox.Focus()

        ' TopMost keeps the shared dialog above this window. The search box gets focus last so
        ' that typing goes straight into it.
        MyInstances.GetForms.FindDialog.TopMost = True
        MyInstances.GetForms.FindDialog.Show()
        MyInstances.GetForms.FindDialog.SearchTextBox.Focus()

    End Sub

    Private Sub ReloadDocument(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' The reload command runs ExportDocument.
        ExportDocument()

    End Sub

    Private Sub PrintDocumentAsync(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' Each print request builds a new MainForm and a new PrintableRichTextBox. The dialog
        ' therefore starts from the text as it is at the moment of the click.
        Dim MyPrinter As MainForm = New MainForm
        _options = New PrintableRichTextBox
        Dim printThread As Threading.Thread
        Dim launcher As DialogLauncher = Nothing

        ' Only Font and plain Text are copied, so the printed copy keeps the box's font but none
        ' of the per-character formatting in ResultTextBox.
        With _options
            .Font = ResultTextBox.Font
            .Text = ResultTextBox.Text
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

        launcher = New DialogLauncher(launcher)
        launcher.Dialog = MyPrinter
        ' The dialog runs on its own thread, so this handler returns at once and the results
        ' window stays responsive while the print dialog is open.
        printThread = New Threading.Thread(AddressOf launcher.OpenDialog)
        ' The apartment state has to be set before Start, because it cannot be changed once the
        ' thread is running. The dialog form needs a single-threaded apartment to run on this
        ' thread.
        printThread.SetApartmentState(Threading.ApartmentState.STA)
        printThread.Start()

    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Close()

    End Sub

    Private Sub OpenHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' The second argument is passed as an empty string.
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)

    End Sub

    ''' <summary>
    ''' Same target as OnEditRequested. Both handlers call ToggleScan with the event's own sender
    ''' and arguments.
    ''' </summary>
    Private Sub OnKeyRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ToggleScan(sender, e)

    End Sub

    ''' <summary>
    ''' Same target as OnViewRefresh.
    ''' </summary>
    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ToggleLabels(sender, e)

    End Sub

    ''' <summary>
    ''' Same target as OnPageChanged.
    ''' </summary>
    Private Sub OnReloadRequested(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        LockControls(sender, e)

    End Sub

#End Region

End Class
