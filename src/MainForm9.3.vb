Partial Friend NotInheritable Class MainForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these toolbar and menu items.
    ''' </summary>
    Friend WithEvents _visitHomepageButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _homepageSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _visitHomepageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _checkUpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _checkForUpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _updatesSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _autoCheckNoneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _autoCheckWeeklyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _autoCheckMonthlyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _checkUpdatesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _buttonSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _buttonSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _buttonSeparatorThree As System.Windows.Forms.ToolStripSeparator

    'Variables

    Private Sub InitializeForm(ByVal sender As Object,
                               ByVal e As System.EventArgs) _
                               Handles MyBase.Load
        ' Turns off the Windows Forms cross-thread check for every control in the process, so
        ' touching a control from another thread no longer raises InvalidOperationException under
        ' the debugger.
        Control.CheckForIllegalCrossThreadCalls = False

        ' Turns off automatic scaling, so controls keep their designed pixel sizes whatever the
        ' system font or DPI.
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.None

        AppStartup.Initialize()

        Dim ms As Double
        Dim lld As Integer

        ' If the run-count check throws, the message is shown with "|" turned into line breaks and
        ' End stops the whole program at once, so nothing below runs.
        Try
            StartupCheck.RunCountCheck()
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(0).Replace("|", vbCr), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, ResourceStrings.Texts(1))
            End
        End Try

        'Form:
        Me.Visible = False              'Form unsichtbar machen:
        ParseConfig()
        FormTranslate(sender, e)
        FormIniSelfP(SelectedDay.ToString, DateStamp, sender, e)

        GetTextBox3.Text = StringLookup.GetString2(-118236842)

        ' Both flags stay False while the delay controls below are filled, and become True only
        ' once every field holds its value.
        _hasSessionChanges = False
        _isEnabled = False

        ' Caps the delay at 359,999,990 ms, which is 99 h 59 min 59 s 990 ms, the most the
        ' two-digit hour box can show.
        If Preferences.DelayMilliseconds > 3.5999999E+08 Then Preferences.DelayMilliseconds = 3.5999999E+08

        'Anzeige übernehmen:
        Me.SecondTextBox2.MaxLength = 2
        ' Whole hours, for example 5,025,500 ms gives 1.
        Me.SecondTextBox2.Text = Math.Floor(Preferences.DelayMilliseconds / (60 * 60 * 1000)).ToString

        ' Milliseconds left within the hour: 5,025,500 gives 1,425,500, so the minute box gets 23.
        ' CInt rounds any fraction to a whole number first.
        ms = CInt(Preferences.DelayMilliseconds Mod (60 * 60 * 1000))
        ComboBoxFiller.PopulateComboBox(Me.SixthComboBox, 0, 59, CInt(Math.Floor(ms / (60 * 1000))), 1, StringLookup.GetString2(-118234831), 2)

        ' What is left after whole minutes: 1,425,500 gives 45,500, so the second box gets 45.
        ms = ms Mod (60 * 1000)
        ComboBoxFiller.PopulateComboBox(Me.FifthComboBox, 0, 59, CInt(Math.Floor(ms / (1000))), 1, StringLookup.GetString2(-118234831), 2)

        ' Left over milliseconds: 45,500 gives 500. This box runs 0 to 999, the minute and second
        ' boxes 0 to 59.
        ms = ms Mod (1000)
        ComboBoxFiller.PopulateComboBox(Me.FourthComboBox, 0, 999, CInt(ms), 10, StringLookup.GetString2(-118234831), 3)
        Me.FourthComboBox.Text = PlaceholderA.CorrectSecondUnitsSuperMSCheckTime(Me.FourthComboBox.Text, StringLookup.GetString2(-118234831), 3, 1, 0)

        _hasSessionChanges = True
        _isEnabled = True

        ' The same split for the active entry. Delay() is read in milliseconds and ms1 holds whole
        ' seconds, for example 3,723,450 gives 3,723 s.
        Dim t As Long = ActiveEntry.Delay()
        Dim ms1 As Integer = CInt(Math.Floor(t / 1000))             'Zeit in Sekunden

        Dim ls1 As Integer
        Dim lm1 As Integer
        Dim lh1 As Integer

        ' 3,723 s gives 1 h, then 2 min, then 3 s, and lld gets the 450 ms remainder.
        lh1 = CInt(Math.Floor(ms1 / 60 / 60))
        lm1 = CInt(Math.Floor((ms1 - lh1 * 60 * 60) / 60))
        ls1 = ms1 - lh1 * 60 * 60 - lm1 * 60
        lld = CInt(t - ms1 * 1000)
        ' Unlike the box above, this hour box gets no two-character limit here.
        InputTextBox.Text = lh1.ToString
        ComboBoxFiller.PopulateComboBox(ThirdComboBox, 0, 59, lm1, 1, StringLookup.GetString2(-118234831), 2)
        ms = ms Mod 60000
        ComboBoxFiller.PopulateComboBox(SecondComboBox, 0, 59, ls1, 1, StringLookup.GetString2(-118234831), 2)
        ms = ms Mod 1000
        ComboBoxFiller.PopulateComboBox(FirstComboBox, 0, 999, lld, 10, StringLookup.GetString2(-118234831), 3)
        FirstComboBox.Text = PlaceholderA.CorrectSecondUnitsSuperMSCheckTime(FirstComboBox.Text, StringLookup.GetString2(-118234831), 3, 1, 0)

        RefreshComboRanges()
        ConfigureTabOrder()
        LoadPreviewImage()
        TabLogsDisplayListLogs()

        ' The tray icon starts hidden and reuses the form's own icon.
        TrayIcon.Visible = False
        TrayIcon.Icon = Me.Icon

        ' The form was hidden before the config was read, so the user sees it only after every
        ' field is filled.
        Me.Visible = True               'Form wieder anzeigen

        Me.Show()

        ' With an empty list, GetButton8 is greyed and disabled, since it has no item to act on.
        If GetItemList.Items.Count <= 0 Then
            GetButton8.BackColor = Color.LightGray
            GetButton8.Enabled = False
        End If

        ' Runs the selection handler once, so the controls that depend on the selection match the
        ' list as loaded.
        OnEntrySelectionChanged(sender, e)

        GetItemList.Focus()

        ' Set last, so it is True only after every step of the load has finished.
        _initialized = True

    End Sub

    Private Sub ApplyLocalizedText()
        ' A failing line, for example an index missing from ResourceStrings.Texts, is skipped and
        ' the next caption is still set. Errors raised inside the procedures called below are
        ' swallowed the same way.
        On Error Resume Next
        With Me
            ' The window title is a fixed lookup string followed by the localized part.
            .Text = StringLookup.GetString2(-118237672) & ResourceStrings.Texts(2)

            GetLabel3.Text = ResourceStrings.Texts(3)
            GetButton2.Text = ResourceStrings.Texts(4)
            GetButton1.Text = ResourceStrings.Texts(5)
            GetButton3.Text = ResourceStrings.Texts(6)
            GetButton5.Text = ResourceStrings.Texts(7)
            GetButton6.Text = ResourceStrings.Texts(8)
            GetButton4.Text = ResourceStrings.Texts(9)
            GetCheckBox1.Text = ResourceStrings.Texts(10)
            TwelfthOptionCheckBox.Text = ResourceStrings.Texts(11)
            EleventhOptionCheckBox.Text = ResourceStrings.Texts(12)
            ButtonTRLANGSort.Text = ResourceStrings.Texts(13)
            NinthOptionCheckBox.Text = ResourceStrings.Texts(14)

            NinthLabel2.Text = ResourceStrings.Texts(15)
            EighthLabel.Text = ResourceStrings.Texts(16)
            SeventhLabel2.Text = ResourceStrings.Texts(17)
            GetTabPage2.Text = ResourceStrings.Texts(18)
            GetTabPage3.Text = ResourceStrings.Texts(19)
            GetTabPage1.Text = ResourceStrings.Texts(20)
            lblLanguageFoundString.Text = ResourceStrings.Texts(21)
            GetTabPage35.Text = ResourceStrings.Texts(22)
            GetTabPage62.Text = ResourceStrings.Texts(23)
            GetTabPage47.Text = ResourceStrings.Texts(24)
            GetLabel18.Text = ResourceStrings.Texts(25)

            GetButton8.Text = ResourceStrings.Texts(26)
            GetLabel19.Text = ResourceStrings.Texts(27)

            ButtonSTRNGAddNewTranslationToList.Text = ResourceStrings.Texts(28)
            GetButton26.Text = ResourceStrings.Texts(29)
            ButtonSTRNGLoadTranlationsForString.Text = ResourceStrings.Texts(30)
            GetRadioButton25.Text = ResourceStrings.Texts(31)
            GetRadioButton13.Text = ResourceStrings.Texts(32)
            ButtonSTRNGSearchDuplicates.Text = ResourceStrings.Texts(33)
            GetButton16.Text = ResourceStrings.Texts(34)
            GetLabel21.Text = ResourceStrings.Texts(35)
            GetLabel12.Text = ResourceStrings.Texts(36)
            GetRadioButton30.Text = ResourceStrings.Texts(37)
            GetRadioButton29.Text = ResourceStrings.Texts(38)
            GetCheckBox31.Text = ResourceStrings.Texts(39)
            GetCheckBox32.Text = ResourceStrings.Texts(40)
            GetLabel11.Text = ResourceStrings.Texts(41)

            ' "|" in a localized text marks a line break and becomes CRLF here. The startup error
            ' message turns it into CR only.
            GetLabel7.Text = ResourceStrings.Texts(42).Replace("|", vbCrLf)
            GetLabel9.Text = ResourceStrings.Texts(43).Replace("|", vbCrLf)
            GetLabel10.Text = ResourceStrings.Texts(44)
            lblIntervalSets.Text = ResourceStrings.Texts(45)
            GetTimeLabel.Text = ResourceStrings.Texts(46)
            lblLanguageSetFromDBSelection.Text = ResourceStrings.Texts(47).Replace("|", vbCrLf)
            GetLabel8.Text = ResourceStrings.Texts(48).Replace("|", vbCrLf)
            GetLabel4.Text = ResourceStrings.Texts(49).Replace("|", vbCrLf)
            GetLabel20.Text = ResourceStrings.Texts(50)
            GetLabel6.Text = ResourceStrings.Texts(51)
            GetLabel5.Text = ResourceStrings.Texts(52)
            GetLabel27.Text = ResourceStrings.Texts(53)
            GetLabel42.Text = ResourceStrings.Texts(54)

            ButtonAddRSSDB.Text = StringLookup.GetString2(-118334599)
            TextboxAddRSSurl.Text = ResourceStrings.Texts(55)
            GetPathLabel.Text = ResourceStrings.Texts(56)
            FifthLabel2.Text = ResourceStrings.Texts(57)
            Label2.Text = ResourceStrings.Texts(58)
            Label3.Text = ResourceStrings.Texts(59)
            SecondLabel.Text = ResourceStrings.Texts(60)
            ' Here "|" is replaced with the same lookup string that the delay combo boxes use, not
            ' with a line break.
            FirstLabel.Text = ResourceStrings.Texts(61).Replace("|", StringLookup.GetString2(-118234831))
            GetDateLabel.Text = ResourceStrings.Texts(62)
            GetCheckBox2.Text = ResourceStrings.Texts(63)

            EighteenthLabel.Text = ResourceStrings.Texts(64)
            SeventeenthLabel.Text = ResourceStrings.Texts(65)

            SixteenthLabel.Text = ResourceStrings.Texts(66)
            ConfirmButton.Text = ResourceStrings.Texts(67)
            GetCheckBox4.Text = ResourceStrings.Texts(68)
            GetCheckBox3.Text = ResourceStrings.Texts(69)
            ButtonAddRSSSaverss2DB.Text = ResourceStrings.Texts(70)
            SecondOptionCheckBox.Text = ResourceStrings.Texts(71)
            ThirdOptionCheckBox.Text = ResourceStrings.Texts(72)
            GetButton9.Text = ResourceStrings.Texts(73)
            FirstCheckBox.Text = ResourceStrings.Texts(74)

            ' Shares index 72 with ThirdOptionCheckBox, so both show the same caption.
            FirstButton.Text = ResourceStrings.Texts(72)
            ThirdButton.Text = ResourceStrings.Texts(76)
            ButtonAddRSSStartApp.Text = ResourceStrings.Texts(77)

            TwelfthLabel.Text = ResourceStrings.Texts(78)
            ThirteenthLabel.Text = ResourceStrings.Texts(79)
            EleventhLabel2.Text = ResourceStrings.Texts(80)
            FourteenthLabel.Text = ResourceStrings.Texts(81)
            GetLabel2.Text = ResourceStrings.Texts(82)
            GetLabel1.Text = ResourceStrings.Texts(83)
            SecondLabel2.Text = ResourceStrings.Texts(84)
            CaptionLabel.Text = ResourceStrings.Texts(85)
            SeventhOptionCheckBox.Text = ResourceStrings.Texts(86)

            FourthLabel.Text = ResourceStrings.Texts(87)
            ThirdLabel.Text = ResourceStrings.Texts(88)
            Label17.Text = ResourceStrings.Texts(89)
            SixthLabel2.Text = ResourceStrings.Texts(90)

            FifthLabel.Text = ResourceStrings.Texts(91)
            TenthLabel.Text = ResourceStrings.Texts(92)
            NinthLabel.Text = ResourceStrings.Texts(93)
            EighthLabel2.Text = ResourceStrings.Texts(94)
            SeventhLabel.Text = ResourceStrings.Texts(95)

            BrowseButton.Text = ResourceStrings.Texts(96)
            SixthOptionCheckBox.Text = ResourceStrings.Texts(97)
            FifthOptionCheckBox.Text = ResourceStrings.Texts(98)
            FourthOptionCheckBox.Text = ResourceStrings.Texts(99)

            GetInfoLabel.Text = ResourceStrings.Texts(100)
            GetApplyButton.Text = ResourceStrings.Texts(101)
            GetCaptionLabel.Text = ResourceStrings.Texts(102)
            GetDeleteButton.Text = ResourceStrings.Texts(103)
            GetResetButton.Text = ResourceStrings.Texts(104)
            GetBrowseButton.Text = ResourceStrings.Texts(105)
            GetDescriptionLabel.Text = ResourceStrings.Texts(106)
            GetTotalLabel.Text = ResourceStrings.Texts(107)
            GetErrorLabel.Text = ResourceStrings.Texts(108)

            ' The six items must stay in the order 109 to 114, because the shown text maps the
            ' selected index back to Texts(109 + index).
            With GetComboBox36
                .Items.Clear()
                .Items.Add(ResourceStrings.Texts(109))
                .Items.Add(ResourceStrings.Texts(110))
                .Items.Add(ResourceStrings.Texts(111))
                .Items.Add(ResourceStrings.Texts(112))
                .Items.Add(ResourceStrings.Texts(113))
                .Items.Add(ResourceStrings.Texts(114))
                .Text = ResourceStrings.Texts(109 + .SelectedIndex)
            End With

            GetStatusLabel.Text = ResourceStrings.Texts(115)
            GetHintLabel.Text = ResourceStrings.Texts(116)
            GetNoteLabel.Text = String.Empty
            GetCountLabel.Text = ResourceStrings.Texts(117)
            GetUnitLabel.Text = ResourceStrings.Texts(118)
            GetLimitLabel.Text = String.Empty
            GetSizeLabel.Text = ResourceStrings.Texts(119)
            TextboxAddRSSBrowseDB.Text = StringLookup.GetString2(-118236842)
            GetCancelButton.Text = ResourceStrings.Texts(120)
            GetAddButton.Text = ResourceStrings.Texts(121)
            GetEditButton.Text = ResourceStrings.Texts(122)
            GetRangeLabel.Text = ResourceStrings.Texts(123).Replace("|", vbCrLf)

            GetLabel44.Text = ResourceStrings.Texts(127)
            GetLabel38.Text = ResourceStrings.Texts(124)
            GetLabel41.Text = ResourceStrings.Texts(125)

            GetLabel57.Text = ResourceStrings.Texts(128)
            GetLabel58.Text = ResourceStrings.Texts(124)
            GetLabel59.Text = ResourceStrings.Texts(125)

            GetLabel50.Text = ResourceStrings.Texts(129)
            GetLabel51.Text = ResourceStrings.Texts(124)
            GetLabel52.Text = ResourceStrings.Texts(125)

            GetTitleLabel.Text = ResourceStrings.Texts(130)
            GetNameLabel.Text = ResourceStrings.Texts(124)
            GetValueLabel.Text = ResourceStrings.Texts(125)

            GetLabel65.Text = ResourceStrings.Texts(131)
            GetLabel66.Text = ResourceStrings.Texts(124)
            GetLabel67.Text = ResourceStrings.Texts(125)

            GetButton43.Text = ResourceStrings.Texts(126)
            GetButton56.Text = ResourceStrings.Texts(126)
            GetButton49.Text = ResourceStrings.Texts(126)
            GetSaveButton.Text = ResourceStrings.Texts(126)
            GetButton64.Text = ResourceStrings.Texts(126)

            Label48.Text = ResourceStrings.Texts(132)

            ButtonExplorerSearch.Text = ResourceStrings.Texts(133)

            With ContextMenu
                MenuItemSeven.Text = ResourceStrings.Texts(209)
                MenuItemEight.Text = ResourceStrings.Texts(210)
                MenuItemTen.Text = ResourceStrings.Texts(211)
                MenuItemEleven.Text = ResourceStrings.Texts(212)
                MenuItemTwelve.Text = ResourceStrings.Texts(213)
                MenuItemThirteen.Text = ResourceStrings.Texts(214)
                SecondMenuItem.Text = ResourceStrings.Texts(215)
                ThirdMenuItem.Text = ResourceStrings.Texts(216)
                FourthMenuItem.Text = ResourceStrings.Texts(217)
                FifthMenuItem.Text = ResourceStrings.Texts(218)
                SeventhMenuItem.Text = ResourceStrings.Texts(219)
                EighthMenuItem.Text = ResourceStrings.Texts(220)
                TenthMenuItem.Text = ResourceStrings.Texts(221)
                SixthMenuItem.Text = ResourceStrings.Texts(246)
                EleventhMenuItem.Text = ResourceStrings.Texts(225)
            End With

            Headerurlfield.Text = ResourceStrings.Texts(222)
            Headername.Text = ResourceStrings.Texts(223)
            Headerlocation.Text = ResourceStrings.Texts(221)
            GetToolButton3.Text = ResourceStrings.Texts(221)
            Headerstartsitefield.Text = ResourceStrings.Texts(224)
            Headeruserfield.Text = ResourceStrings.Texts(225)
            GetToolButton4.Text = ResourceStrings.Texts(225)
            Headerpagefield.Text = ResourceStrings.Texts(226)
            GetToolButton6.Text = ResourceStrings.Texts(226)
            Headertypefield.Text = ResourceStrings.Texts(227)
            ' Headername was already set from Texts(223) above, and this later line wins.
            Headername.Text = ResourceStrings.Texts(228)
            Headerlasttime.Text = ResourceStrings.Texts(229)
            Headercountlog.Text = ResourceStrings.Texts(230)
            Headerpath.Text = ResourceStrings.Texts(231)
            Headerprev.Text = ResourceStrings.Texts(232)
            Headerfilesize.Text = ResourceStrings.Texts(233)
            COLNAME.Text = ResourceStrings.Texts(209)
            COLURLNAME.Text = ResourceStrings.Texts(210)
            COLINITIAL.Text = ResourceStrings.Texts(234)
            COLPAGENAME.Text = ResourceStrings.Texts(211)
            COLUSERNAME.Text = ResourceStrings.Texts(212)
            COLPROXYNAME.Text = ResourceStrings.Texts(213)
            COLLastChecktime.Text = ResourceStrings.Texts(214)
            COLFIRSTMSGTIME.Text = ResourceStrings.Texts(216)
            COLLASTMSGTIME.Text = ResourceStrings.Texts(217)
            COLSTARTSITE.Text = ResourceStrings.Texts(218)
            COLFEEDINFOTITLE.Text = ResourceStrings.Texts(235)
            COLFEEDINFOLINK.Text = ResourceStrings.Texts(220)
            COLINFO.Text = ResourceStrings.Texts(220)
            COLFEEDINFOLANG.Text = ResourceStrings.Texts(219)
            COLLANG.Text = ResourceStrings.Texts(219)
            COLDatePASTOLD.Text = ResourceStrings.Texts(236)
            COLDatePAST.Text = ResourceStrings.Texts(236)
            COLDATEASFOUND1.Text = ResourceStrings.Texts(237)
            COLDateLastFound.Text = ResourceStrings.Texts(238)
            COLDateLastFound2.Text = ResourceStrings.Texts(238)
            COLDATEASFOUND.Text = ResourceStrings.Texts(239)
            COLDateFirstFound.Text = ResourceStrings.Texts(239)

            _autoCheckNoneMenuItem.Text = ResourceStrings.Texts(635)
            _autoCheckWeeklyMenuItem.Text = ResourceStrings.Texts(636)
            _autoCheckMonthlyMenuItem.Text = ResourceStrings.Texts(637)
            _checkUpdatesButton.Text = ResourceStrings.Texts(639)
            _checkForUpdatesMenuItem.Text = ResourceStrings.Texts(639)
            _checkUpdatesMenuItem.Text = ResourceStrings.Texts(638)
            GetToolbarButton.Text = ResourceStrings.Texts(634)
            _visitHomepageMenuItem.Text = ResourceStrings.Texts(634)

            COLFeedurlstring.Text = ResourceStrings.Texts(240)
            TextBox1.Text = ResourceStrings.Texts(241)
            GetToolButton5.Text = ResourceStrings.Texts(241)
            GetButton7.Text = ResourceStrings.Texts(242)
            lblLanguageStartSite1.Text = ResourceStrings.Texts(243)
            Label38.Text = ResourceStrings.Texts(243)
            lblLanguageNotDB.Text = ResourceStrings.Texts(244)
            ToolbarButton.Text = ResourceStrings.Texts(244)
            lblLanguagePageURL.Text = ResourceStrings.Texts(245)
            lblLanguageGeneralFeedEMail.Text = ResourceStrings.Texts(246)

            Label14.Text = ResourceStrings.Texts(247)

            With SaveDialog
                ' The filter is a list of description and pattern pairs separated by "|". A "|"
                ' inside one of these localized texts would shift the pairs. XML is the first
                ' entry and the default extension.
                .Filter = ResourceStrings.Texts(264) & " (*.xml)|*.xml|" & ResourceStrings.Texts(265) & " (*.*)|*.*|" & ResourceStrings.Texts(266) & " (*.potentialrssfeeds)|*.potentialrssfeeds"
                ' Dialogs open in the folder of the running program.
                .InitialDirectory = My.Application.Info.DirectoryPath
                .DefaultExt = "xml"                         'Standard
                .FileName = String.Empty
            End With

            UpdateMenuState()
            LogcutDefinitionsDictionaryLoad()

        End With
    End Sub

End Class
