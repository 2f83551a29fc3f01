Imports ResourceStrings
Imports StringLookup

Partial Friend NotInheritable Class MainForm6
    Inherits Form

#Region "Initiate Language"
    ''' <summary>
    ''' Runs on every resize as well as after a language change, so every assignment here must be
    ''' safe to repeat. Many controls share one index, so changing a Texts entry changes all of
    ''' them.
    ''' </summary>
    Private Sub ApplyLocalizedText() Handles Me.Resize

        AboutMenuItem2.Text = Texts(247)
        SixthSeparator.Text = Texts(241)
        FifthSeparator.Text = Texts(240)
        BackupMenuItem.Text = Texts(216)
        ThirdSeparator.Text = Texts(238)
        ContextItem1.Text = Texts(241)
        FlipButton.Text = Texts(216)
        ContextItem2.Text = Texts(238)
        ContextItem3.Text = Texts(220)
        SecondSeparator.Text = Texts(235)
        ContextItem4.Text = Texts(221)
        CountLabel.Text = Texts(225)
        CropButton.Text = Texts(217)
        NextButton.Text = Texts(489)
        TitleLabel.Text = Texts(236)
        ClearButton.Text = Texts(218)
        ZoomInButton.Text = Texts(209)
        HeaderLabel.Text = Texts(490)
        SubHeaderLabel.Text = Texts(491)
        ContextItem5.Text = Texts(492)
        DetailLabel.Text = Texts(492)
        PreviewButton.Text = Texts(233)
        RotateRightButton.Text = Texts(214)
        HintLabel.Text = Texts(239)
        ZoomOutButton.Text = Texts(234)
        SaveButton.Text = Texts(231)
        RotateLeftButton.Text = Texts(213)
        FirstSeparator.Text = Texts(226)
        NoteLabel.Text = Texts(219)
        FitButton.Text = Texts(211)
        SystemTrayButton.Text = Texts(244)
        ActualSizeButton.Text = Texts(212)
        OpenButton.Text = Texts(230)
        PrintButton.Text = Texts(232)
        QueryButton.Text = Texts(280)
        ApplyButton.Text = Texts(489)
        SearchTextBox.Text = Texts(493)
        FilterList.Text = Texts(316)
        ColumnList.Text = Texts(317)
        PathTextBox.Text = Texts(226)
        DescriptionsCheck.Text = Texts(494)

        EighthSeparator.Text = Texts(492)
        TipMenuItem.Text = Texts(210)
        PopupItem1.Text = Texts(220)
        CustomItem.Text = Texts(246)
        PopupItem2.Text = Texts(235)
        TextEditorItem.Text = Texts(137)
        SeventhSeparator.Text = Texts(227)
        PopupItem3.Text = Texts(222)
        PopupItem4.Text = Texts(221)
        PopupItem5.Text = Texts(225)
        RestoreMenuItem.Text = Texts(217)
        InfoItem1.Text = Texts(495) & GetString2(-118228933)
        StatusLabel.Text = Texts(496) & GetString2(-118228933)
        InfoItem2.Text = Texts(497) & GetString2(-118228933)
        InfoItem3.Text = Texts(498)
        OptionsMenuItem.Text = Texts(489)
        InfoItem4.Text = Texts(236)
        ' SaveFileDialog.Filter needs alternating description and pattern parts separated by
        ' vertical bars. The joining pieces must keep that pairing, or the assignment throws
        ' ArgumentException.
        ExportDialog.Filter = Texts(328) & GetString2(-118237456) & Texts(329) & GetString2(-118228517) & Texts(330) & GetString2(-118237466) & Texts(266) & GetString2(-118237476)
        RecentMenuItem.Text = Texts(216)
        UndoMenuItem.Text = Texts(210)
        ExtraItem1.Text = Texts(220)
        CustomMenu.Text = Texts(246)
        TextEditorMenu.Text = Texts(137)
        ExitMenuItem.Text = Texts(221)
        PrintMenuItem.Text = Texts(225)
        SettingsMenuItem.Text = Texts(217)
        LogMenuItem.Text = Texts(218)
        SelectAllMenuItem.Text = Texts(209)
        ExtraItem2.Text = Texts(229)
        ViewMenuItem.Text = Texts(233)
        QueriesMenu.Text = Texts(280)
        DeleteMenuItem.Text = Texts(214)
        FileMenuItem.Text = Texts(231)
        PasteMenuItem.Text = Texts(213)
        ExtraItem3.Text = Texts(219)
        RedoMenuItem.Text = Texts(211)
        CopyMenuItem.Text = Texts(212)
        ExtraItem4.Text = Texts(230)
        CloseMenuItem.Text = Texts(215)
        EditMenuItem.Text = Texts(232)
        DebugMenuItem.Text = Texts(218)
        ToolsMenuItem.Text = Texts(209)
        SecondSeparator2.Text = Texts(492)
        FirstSeparator2.Text = Texts(490)
        NinthSeparator.Text = Texts(491)
        AboutMenuItem.Text = Texts(229)
        ExportMenuItem.Text = Texts(233)
        MenuSeparator.Text = Texts(224)
        QueriesMenuItem.Text = Texts(280)
        LanguageMenuItem.Text = Texts(214)
        FourthSeparator.Text = Texts(239)
        ScriptMenuItem.Text = Texts(234)
        ReportMenuItem.Text = Texts(231)
        ThemeMenuItem.Text = Texts(213)
        ExtraItem5.Text = Texts(226)
        ExtraItem6.Text = Texts(219)
        MacroMenuItem.Text = Texts(211)
        SystemTrayMenuItem.Text = Texts(244)
        PluginMenuItem.Text = Texts(212)
        ImportMenuItem.Text = Texts(230)
        UpdateMenuItem.Text = Texts(215)
        ExtraItem7.Text = Texts(237)
        HelpMenuItem.Text = Texts(232)
        ' Setting Text raises TextChanged. This title must never equal Texts(627), or
        ' RefreshTextOnChange would call this method again. If AppName is Nothing, Replace removes
        ' the matched text instead of inserting a name.
        Text = Texts(438).Replace(GetString2(-118242308), AppName)
        ' Assumes ResultView has at least three columns; with fewer, the indexer throws
        ' ArgumentOutOfRangeException.
        With ResultView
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
