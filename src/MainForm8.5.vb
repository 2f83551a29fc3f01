Partial Friend NotInheritable Class MainForm8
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
    Private Sub ApplyFilter(ByVal address As String)
        On Error Resume Next

        ' The plural copy label is used only when more than one row is selected. Zero or one
        ' selected rows get the singular text.
        If ResultsListView.SelectedItems.Count > 1 Then
            CopyRowsMenuItem.Text = ResourceStrings.Texts(185)
        Else
            CopyRowsMenuItem.Text = ResourceStrings.Texts(186)
        End If

        ' An empty address skips substitution entirely. Every command then gets a fixed text from
        ' 170 to 184 and is disabled.
        If address.Length > 0 Then

            Dim lefItemCollection As ToolStripItemCollection = ResultsContextMenu.Items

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
                ContextMenuItem01.Text = SB.ToString
                ContextMenuItem01.Enabled = True
                FourthToolbarButton.Text = SB.ToString
                FourthToolbarButton.Enabled = True
                FileMenuItemTen.Text = SB.ToString
                FileMenuItemTen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem02.Text = SB.ToString
                ContextMenuItem02.Enabled = True
                FifthToolbarButton.Text = SB.ToString
                FifthToolbarButton.Enabled = True
                FileMenuItemEleven.Text = SB.ToString
                FileMenuItemEleven.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), address))
                ' Items 03 and 04 use texts 140 and 141 here but 153 and 154 for host names. Items
                ' 05 to 13 use the same texts 142 to 149 in both branches.
                ContextMenuItem03.Text = SB.ToString
                ContextMenuItem03.Enabled = True
                SixthToolbarButton.Text = SB.ToString
                SixthToolbarButton.Enabled = True
                FileMenuItemTwelve.Text = SB.ToString
                FileMenuItemTwelve.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem04.Text = SB.ToString
                ContextMenuItem04.Enabled = True
                SeventhToolbarButton.Text = SB.ToString
                SeventhToolbarButton.Enabled = True
                FileMenuItemThirteen.Text = SB.ToString
                FileMenuItemThirteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem05.Text = SB.ToString
                ContextMenuItem05.Enabled = True
                EighthToolbarButton.Text = SB.ToString
                EighthToolbarButton.Enabled = True
                FileMenuItemFourteen.Text = SB.ToString
                FileMenuItemFourteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem06.Text = SB.ToString
                ContextMenuItem06.Enabled = True
                GetToolButton02.Text = SB.ToString
                GetToolButton02.Enabled = True
                FileMenuItemFifteen.Text = SB.ToString
                FileMenuItemFifteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem07.Text = SB.ToString
                ContextMenuItem07.Enabled = True
                GetToolButton03.Text = SB.ToString
                GetToolButton03.Enabled = True
                FileMenuItemSixteen.Text = SB.ToString
                FileMenuItemSixteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem09.Text = SB.ToString
                ContextMenuItem09.Enabled = True
                GetToolButton04.Text = SB.ToString
                GetToolButton04.Enabled = True
                FileMenuItemEighteen.Text = SB.ToString
                FileMenuItemEighteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem10.Text = SB.ToString
                ContextMenuItem10.Enabled = True
                GetToolButton05.Text = SB.ToString
                GetToolButton05.Enabled = True
                FileMenuItemNineteen.Text = SB.ToString
                FileMenuItemNineteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem11.Text = SB.ToString
                ContextMenuItem11.Enabled = True
                GetToolButton06.Text = SB.ToString
                GetToolButton06.Enabled = True
                FileMenuItemTwenty.Text = SB.ToString
                FileMenuItemTwenty.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem12.Text = SB.ToString
                ContextMenuItem12.Enabled = True
                GetToolButton07.Text = SB.ToString
                GetToolButton07.Enabled = True
                FileMenuItemTwentyOne.Text = SB.ToString
                FileMenuItemTwentyOne.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem13.Text = SB.ToString
                ContextMenuItem13.Enabled = True
                GetToolButton08.Text = SB.ToString
                GetToolButton08.Enabled = True
                FileMenuItemTwentyTwo.Text = SB.ToString
                FileMenuItemTwentyTwo.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), address))
                ' Items 15 to 17 stay disabled for an IP and use texts 150 to 152, the same as the
                ' invalid branch. Only host names enable them, with texts 155 to 157.
                ContextMenuItem15.Text = SB.ToString
                ContextMenuItem15.Enabled = False
                GetToolButton09.Text = SB.ToString
                GetToolButton09.Enabled = False
                FileMenuItemTwentyFour.Text = SB.ToString
                FileMenuItemTwentyFour.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem16.Text = SB.ToString
                ContextMenuItem16.Enabled = False
                GetToolButton10.Text = SB.ToString
                GetToolButton10.Enabled = False
                FileMenuItemTwentyFive.Text = SB.ToString
                FileMenuItemTwentyFive.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem17.Text = SB.ToString
                ContextMenuItem17.Enabled = False
                GetToolButton11.Text = SB.ToString
                GetToolButton11.Enabled = False
                FileMenuItemTwentySix.Text = SB.ToString
                FileMenuItemTwentySix.Enabled = False


            ElseIf TextPatterns.HostNamePattern.IsMatch(address) Then
                'Setting Enabled Menus
                SB = New System.Text.StringBuilder
                ' Host names enable every command, including 15 to 17.
                SB.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem01.Text = SB.ToString
                ContextMenuItem01.Enabled = True
                FourthToolbarButton.Text = SB.ToString
                FourthToolbarButton.Enabled = True
                FileMenuItemTen.Text = SB.ToString
                FileMenuItemTen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem02.Text = SB.ToString
                ContextMenuItem02.Enabled = True
                FifthToolbarButton.Text = SB.ToString
                FifthToolbarButton.Enabled = True
                FileMenuItemEleven.Text = SB.ToString
                FileMenuItemEleven.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem03.Text = SB.ToString
                ContextMenuItem03.Enabled = True
                SixthToolbarButton.Text = SB.ToString
                SixthToolbarButton.Enabled = True
                FileMenuItemTwelve.Text = SB.ToString
                FileMenuItemTwelve.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem04.Text = SB.ToString
                ContextMenuItem04.Enabled = True
                SeventhToolbarButton.Text = SB.ToString
                SeventhToolbarButton.Enabled = True
                FileMenuItemThirteen.Text = SB.ToString
                FileMenuItemThirteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem05.Text = SB.ToString
                ContextMenuItem05.Enabled = True
                EighthToolbarButton.Text = SB.ToString
                EighthToolbarButton.Enabled = True
                FileMenuItemFourteen.Text = SB.ToString
                FileMenuItemFourteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem06.Text = SB.ToString
                ContextMenuItem06.Enabled = True
                GetToolButton02.Text = SB.ToString
                GetToolButton02.Enabled = True
                FileMenuItemFifteen.Text = SB.ToString
                FileMenuItemFifteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem07.Text = SB.ToString
                ContextMenuItem07.Enabled = True
                GetToolButton03.Text = SB.ToString
                GetToolButton03.Enabled = True
                FileMenuItemSixteen.Text = SB.ToString
                FileMenuItemSixteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem09.Text = SB.ToString
                ContextMenuItem09.Enabled = True
                GetToolButton04.Text = SB.ToString
                GetToolButton04.Enabled = True
                FileMenuItemEighteen.Text = SB.ToString
                FileMenuItemEighteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem10.Text = SB.ToString
                ContextMenuItem10.Enabled = True
                GetToolButton05.Text = SB.ToString
                GetToolButton05.Enabled = True
                FileMenuItemNineteen.Text = SB.ToString
                FileMenuItemNineteen.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem11.Text = SB.ToString
                ContextMenuItem11.Enabled = True
                GetToolButton06.Text = SB.ToString
                GetToolButton06.Enabled = True
                FileMenuItemTwenty.Text = SB.ToString
                FileMenuItemTwenty.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem12.Text = SB.ToString
                ContextMenuItem12.Enabled = True
                GetToolButton07.Text = SB.ToString
                GetToolButton07.Enabled = True
                FileMenuItemTwentyOne.Text = SB.ToString
                FileMenuItemTwentyOne.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem13.Text = SB.ToString
                ContextMenuItem13.Enabled = True
                GetToolButton08.Text = SB.ToString
                GetToolButton08.Enabled = True
                FileMenuItemTwentyTwo.Text = SB.ToString
                FileMenuItemTwentyTwo.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem15.Text = SB.ToString
                ContextMenuItem15.Enabled = True
                GetToolButton09.Text = SB.ToString
                GetToolButton09.Enabled = True
                FileMenuItemTwentyFour.Text = SB.ToString
                FileMenuItemTwentyFour.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem16.Text = SB.ToString
                ContextMenuItem16.Enabled = True
                GetToolButton10.Text = SB.ToString
                GetToolButton10.Enabled = True
                FileMenuItemTwentyFive.Text = SB.ToString
                FileMenuItemTwentyFive.Enabled = True

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem17.Text = SB.ToString
                ContextMenuItem17.Enabled = True
                GetToolButton11.Text = SB.ToString
                GetToolButton11.Enabled = True
                FileMenuItemTwentySix.Text = SB.ToString
                FileMenuItemTwentySix.Enabled = True

            Else

                'Setting Disabled Menus
                SB = New System.Text.StringBuilder
                ' Neither pattern matched. Texts 158 to 169 still carry the address, but every
                ' command is disabled.
                SB.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem01.Text = SB.ToString
                ContextMenuItem01.Enabled = False
                FourthToolbarButton.Text = SB.ToString
                FourthToolbarButton.Enabled = False
                FileMenuItemTen.Text = SB.ToString
                FileMenuItemTen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem02.Text = SB.ToString
                ContextMenuItem02.Enabled = False
                FifthToolbarButton.Text = SB.ToString
                FifthToolbarButton.Enabled = False
                FileMenuItemEleven.Text = SB.ToString
                FileMenuItemEleven.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem03.Text = SB.ToString
                ContextMenuItem03.Enabled = False
                SixthToolbarButton.Text = SB.ToString
                SixthToolbarButton.Enabled = False
                FileMenuItemTwelve.Text = SB.ToString
                FileMenuItemTwelve.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem04.Text = SB.ToString
                ContextMenuItem04.Enabled = False
                SeventhToolbarButton.Text = SB.ToString
                SeventhToolbarButton.Enabled = False
                FileMenuItemThirteen.Text = SB.ToString
                FileMenuItemThirteen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem05.Text = SB.ToString
                ContextMenuItem05.Enabled = False
                EighthToolbarButton.Text = SB.ToString
                EighthToolbarButton.Enabled = False
                FileMenuItemFourteen.Text = SB.ToString
                FileMenuItemFourteen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem06.Text = SB.ToString
                ContextMenuItem06.Enabled = False
                GetToolButton02.Text = SB.ToString
                GetToolButton02.Enabled = False
                FileMenuItemFifteen.Text = SB.ToString
                FileMenuItemFifteen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem07.Text = SB.ToString
                ContextMenuItem07.Enabled = False
                GetToolButton03.Text = SB.ToString
                GetToolButton03.Enabled = False
                FileMenuItemSixteen.Text = SB.ToString
                FileMenuItemSixteen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem09.Text = SB.ToString
                ContextMenuItem09.Enabled = False
                GetToolButton04.Text = SB.ToString
                GetToolButton04.Enabled = False
                FileMenuItemEighteen.Text = SB.ToString
                FileMenuItemEighteen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem10.Text = SB.ToString
                ContextMenuItem10.Enabled = False
                GetToolButton05.Text = SB.ToString
                GetToolButton05.Enabled = False
                FileMenuItemNineteen.Text = SB.ToString
                FileMenuItemNineteen.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem11.Text = SB.ToString
                ContextMenuItem11.Enabled = False
                GetToolButton06.Text = SB.ToString
                GetToolButton06.Enabled = False
                FileMenuItemTwenty.Text = SB.ToString
                FileMenuItemTwenty.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem12.Text = SB.ToString
                ContextMenuItem12.Enabled = False
                GetToolButton07.Text = SB.ToString
                GetToolButton07.Enabled = False
                FileMenuItemTwentyOne.Text = SB.ToString
                FileMenuItemTwentyOne.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem13.Text = SB.ToString
                ContextMenuItem13.Enabled = False
                GetToolButton08.Text = SB.ToString
                GetToolButton08.Enabled = False
                FileMenuItemTwentyTwo.Text = SB.ToString
                FileMenuItemTwentyTwo.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem15.Text = SB.ToString
                ContextMenuItem15.Enabled = False
                GetToolButton09.Text = SB.ToString
                GetToolButton09.Enabled = False
                FileMenuItemTwentyFour.Text = SB.ToString
                FileMenuItemTwentyFour.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem16.Text = SB.ToString
                ContextMenuItem16.Enabled = False
                GetToolButton10.Text = SB.ToString
                GetToolButton10.Enabled = False
                FileMenuItemTwentyFive.Text = SB.ToString
                FileMenuItemTwentyFive.Enabled = False

                SB = New System.Text.StringBuilder
                SB.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), address))
                ContextMenuItem17.Text = SB.ToString
                ContextMenuItem17.Enabled = False
                GetToolButton11.Text = SB.ToString
                GetToolButton11.Enabled = False
                FileMenuItemTwentySix.Text = SB.ToString
                FileMenuItemTwentySix.Enabled = False

            End If
            lefItemCollection = Nothing

        Else

            'Setting Disabled Menus
            Dim RouteDrawerMenuItemCollection As ToolStripItemCollection = ResultsContextMenu.Items

            ContextMenuItem01.Text = ResourceStrings.Texts(170)
            ContextMenuItem01.Enabled = False
            FourthToolbarButton.Text = ResourceStrings.Texts(170)
            FourthToolbarButton.Enabled = False
            FileMenuItemTen.Text = ResourceStrings.Texts(170)
            FileMenuItemTen.Enabled = False

            ContextMenuItem02.Text = ResourceStrings.Texts(171)
            ContextMenuItem02.Enabled = False
            FifthToolbarButton.Text = ResourceStrings.Texts(171)
            FifthToolbarButton.Enabled = False
            FileMenuItemEleven.Text = ResourceStrings.Texts(171)
            FileMenuItemEleven.Enabled = False

            ContextMenuItem03.Text = ResourceStrings.Texts(172)
            ContextMenuItem03.Enabled = False
            SixthToolbarButton.Text = ResourceStrings.Texts(172)
            SixthToolbarButton.Enabled = False
            FileMenuItemTwelve.Text = ResourceStrings.Texts(172)
            FileMenuItemTwelve.Enabled = False

            ContextMenuItem04.Text = ResourceStrings.Texts(173)
            ContextMenuItem04.Enabled = False
            SeventhToolbarButton.Text = ResourceStrings.Texts(173)
            SeventhToolbarButton.Enabled = False
            FileMenuItemThirteen.Text = ResourceStrings.Texts(173)
            FileMenuItemThirteen.Enabled = False

            ContextMenuItem05.Text = ResourceStrings.Texts(174)
            ContextMenuItem05.Enabled = False
            EighthToolbarButton.Text = ResourceStrings.Texts(174)
            EighthToolbarButton.Enabled = False
            FileMenuItemFourteen.Text = ResourceStrings.Texts(174)
            FileMenuItemFourteen.Enabled = False

            ContextMenuItem06.Text = ResourceStrings.Texts(175)
            ContextMenuItem06.Enabled = False
            GetToolButton02.Text = ResourceStrings.Texts(175)
            GetToolButton02.Enabled = False
            FileMenuItemFifteen.Text = ResourceStrings.Texts(175)
            FileMenuItemFifteen.Enabled = False

            ContextMenuItem07.Text = ResourceStrings.Texts(176)
            ContextMenuItem07.Enabled = False
            GetToolButton03.Text = ResourceStrings.Texts(176)
            GetToolButton03.Enabled = False
            FileMenuItemSixteen.Text = ResourceStrings.Texts(176)
            FileMenuItemSixteen.Enabled = False

            ContextMenuItem09.Text = ResourceStrings.Texts(177)
            ContextMenuItem09.Enabled = False
            GetToolButton04.Text = ResourceStrings.Texts(177)
            GetToolButton04.Enabled = False
            FileMenuItemEighteen.Text = ResourceStrings.Texts(177)
            FileMenuItemEighteen.Enabled = False

            ContextMenuItem10.Text = ResourceStrings.Texts(178)
            ContextMenuItem10.Enabled = False
            GetToolButton05.Text = ResourceStrings.Texts(178)
            GetToolButton05.Enabled = False
            FileMenuItemNineteen.Text = ResourceStrings.Texts(178)
            FileMenuItemNineteen.Enabled = False

            ContextMenuItem11.Text = ResourceStrings.Texts(179)
            ContextMenuItem11.Enabled = False
            GetToolButton06.Text = ResourceStrings.Texts(179)
            GetToolButton06.Enabled = False
            FileMenuItemTwenty.Text = ResourceStrings.Texts(179)
            FileMenuItemTwenty.Enabled = False

            ContextMenuItem12.Text = ResourceStrings.Texts(180)
            ContextMenuItem12.Enabled = False
            GetToolButton07.Text = ResourceStrings.Texts(180)
            GetToolButton07.Enabled = False
            FileMenuItemTwentyOne.Text = ResourceStrings.Texts(180)
            FileMenuItemTwentyOne.Enabled = False

            ContextMenuItem13.Text = ResourceStrings.Texts(181)
            ContextMenuItem13.Enabled = False
            GetToolButton08.Text = ResourceStrings.Texts(181)
            GetToolButton08.Enabled = False
            FileMenuItemTwentyTwo.Text = ResourceStrings.Texts(181)
            FileMenuItemTwentyTwo.Enabled = False

            ContextMenuItem15.Text = ResourceStrings.Texts(182)
            ContextMenuItem15.Enabled = False
            GetToolButton09.Text = ResourceStrings.Texts(182)
            GetToolButton09.Enabled = False
            FileMenuItemTwentyFour.Text = ResourceStrings.Texts(182)
            FileMenuItemTwentyFour.Enabled = False

            ContextMenuItem16.Text = ResourceStrings.Texts(183)
            ContextMenuItem16.Enabled = False
            GetToolButton10.Text = ResourceStrings.Texts(183)
            GetToolButton10.Enabled = False
            FileMenuItemTwentyFive.Text = ResourceStrings.Texts(183)
            FileMenuItemTwentyFive.Enabled = False

            ContextMenuItem17.Text = ResourceStrings.Texts(184)
            ContextMenuItem17.Enabled = False
            GetToolButton11.Text = ResourceStrings.Texts(184)
            GetToolButton11.Enabled = False
            FileMenuItemTwentySix.Text = ResourceStrings.Texts(184)
            FileMenuItemTwentySix.Enabled = False

            RouteDrawerMenuItemCollection = Nothing

        End If

        'Determines When To Enable Or Disable The First Group's Parent Menu-Items
        If ContextMenuItem09.Enabled = True Or ContextMenuItem10.Enabled = True Or ContextMenuItem11.Enabled = True Or ContextMenuItem12.Enabled = True Or ContextMenuItem13.Enabled = True Then
            ' These parent states are derived from the children's Enabled values, so this must
            ' stay after the branches that set them.
            ContextMenuItem08.Enabled = True
            FileMenuItemSeventeen.Enabled = True
        Else
            ContextMenuItem08.Enabled = False
            FileMenuItemSeventeen.Enabled = False
        End If

        'Determines When To Enable Or Disable The Second Group's Parent Menu-Items
        If ContextMenuItem15.Enabled = True Or ContextMenuItem16.Enabled = True Or ContextMenuItem17.Enabled = True Then
            ' Worked outcomes: an IP turns group one on and group two off. A host name turns both
            ' on. An invalid or empty address turns both off.
            ContextMenuItem14.Enabled = True
            FileMenuItemTwentyThree.Enabled = True
        Else
            ContextMenuItem14.Enabled = False
            FileMenuItemTwentyThree.Enabled = False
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
        Dim ipAddress As String = ResultsListView.SelectedItems(0).SubItems(0).Text
        ' With no selection, the read above fails and is skipped, leaving ipAddress as Nothing.
        ' VB's = treats Nothing as equal to String.Empty, so the handler exits in that case too.
        If ipAddress = String.Empty Then Exit Sub

        'Launches The Saved Entry Whose Index Is The Menu-Item's Name
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, System.Windows.Forms.ToolStripMenuItem).Name), ipAddress)

    End Sub

    ''' <summary>
    ''' Fills ContextMenuItem18 and FileMenuItemTwentySeven with one item per saved entry, in key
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
            If Not _currentLabel = SharedState2._currentKey Or Not SharedState2._itemsByName.Count = ContextMenuItem18.DropDownItems.Count Then
                _isUpdatingCharts = False
                ' Both lists are cleared because the loop starts menuIndex at 0 and addresses
                ' items by that index. Leftover items would shift every index.
                ContextMenuItem18.DropDownItems.Clear()
                FileMenuItemTwentySeven.DropDownItems.Clear()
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

            ' This is the same classification as in ApplyFilter, and the two must stay in step. 0
            ' means an empty address, 1 an IP or the GetString2(-118236842) match, 2 a host name,
            ' and 3 neither.
            If address.Length > 0 Then

                AddressToLookup = address
                If LCase(AddressToLookup).Contains(LCase(address)) Then AddressToLookup = address

                'Function To Determine AddressToLookup Type
                Dim RouteDrawerMenuItemCollection As ToolStripItemCollection = ResultsContextMenu.Items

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
                ContextMenuItem18.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(DeviceObjectX.Arguments, StringLookup.GetString2(-118242994), AddressToLookup).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf OnMenuItemClick, menuIndex.ToString()))
                ' Both menus get identical text. The text is Arguments with the
                ' GetString2(-118242994) placeholder replaced case-insensitively by the address,
                ' and then the GetString2(-118236818) and GetString2(-118237532) strings removed.
                ' With an empty address, the placeholder is replaced by an empty string.
                FileMenuItemTwentySeven.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(DeviceObjectX.Arguments, StringLookup.GetString2(-118242994), AddressToLookup).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf OnMenuItemClick, menuIndex.ToString()))

                ' Always is enabled even with no address, and Disabled never is. AnyAddress needs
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
                        If DeviceObjectX.Kind = SavedItem.ItemKind.AnyAddress Then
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
                ContextMenuItem18.DropDownItems.Item(menuIndex).Enabled = DrawerState
                ' Indexing by menuIndex assumes each item was just added at that position. This
                ' holds only because the lists were cleared before the loop.
                FileMenuItemTwentySeven.DropDownItems.Item(menuIndex).Enabled = DrawerState

                If DrawerState Then enabledMenus += 1
                menuIndex += 1
            Next

            'Determins When The Menus Are To Be Active / Inactive
            If enabledMenus > 0 Then
                ' The parent items are enabled only when at least one child is. With no saved
                ' entries, both stay disabled.
                ContextMenuItem18.Enabled = True
                FileMenuItemTwentySeven.Enabled = True
            Else
                ContextMenuItem18.Enabled = False
                FileMenuItemTwentySeven.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the column headers and the selected rows to the clipboard as tab-separated text.
    ''' Every field, including the last, is followed by a tab, and each line ends with the
    ''' GetString2(-118243313) string. For columns A and B and one selected row x, y, the result is
    ''' "A&lt;tab&gt;B&lt;tab&gt;", a line end, "x&lt;tab&gt;y&lt;tab&gt;", and another line end.
    ''' </summary>
    Private Sub CopySelectedRows(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim selectedData As New System.Text.StringBuilder

        Dim LoopX2 As Integer
        Dim LoopX As Integer
        Dim LoopY As Integer

        'Copy Column-Headers
        With ResultsListView
            For LoopX = 0 To ResultsListView.Columns.Count - 1
                selectedData.Append(.Columns.Item(LoopX).Text) : selectedData.Append(Chr(9))
            Next
        End With
        selectedData.Append(StringLookup.GetString2(-118243313))

        ' With nothing selected, the clipboard is left untouched, even though the header text was
        ' already built.
        If ResultsListView.SelectedItems.Count > 0 Then
            'Row-By-Row
            For LoopX2 = 0 To ResultsListView.Items.Count - 1
                ' The loop walks Items rather than SelectedItems, so rows come out in the order of
                ' Items.
                If ResultsListView.Items.Item(LoopX2).Selected = True Then
                    With ResultsListView.Items.Item(LoopX2)
                        'Column-By-Column
                        For LoopY = 0 To ResultsListView.Columns.Count - 1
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
    Private Sub SelectAllItems(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim LoopX As Integer
        For LoopX = 0 To ResultsListView.Items.Count - 1
            ResultsListView.Items.Item(LoopX).Selected = True
        Next

    End Sub

    Private Sub ForwardClick(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Errors raised inside OnMenuStart are caught by this handler and ignored.
        OnMenuStart(sender, e)
    End Sub

    ''' <summary>
    ''' Uses only the first selected row's first column, and any other selected rows are ignored.
    ''' The three OpenSelected handlers differ only in the lookup string passed as the first
    ''' argument.
    ''' </summary>
    Private Sub OpenSelectedFirst(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        'Determins Addressed To Lookup
        If ResultsListView.SelectedItems.Count < 1 Then Exit Sub
        Dim ipAddress As String = ResultsListView.SelectedItems(0).SubItems(0).Text
        If ipAddress = String.Empty Then Exit Sub

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), ipAddress)

    End Sub

    Private Sub OpenSelectedSecond(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        'Determins Addressed To Lookup
        If ResultsListView.SelectedItems.Count < 1 Then Exit Sub
        Dim ipAddress As String = ResultsListView.SelectedItems(0).SubItems(0).Text
        If ipAddress = String.Empty Then Exit Sub

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), ipAddress)

    End Sub

    Private Sub OpenSelectedThird(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        'Determins Addressed To Lookup
        If ResultsListView.SelectedItems.Count < 1 Then Exit Sub
        Dim ipAddress As String = ResultsListView.SelectedItems(0).SubItems(0).Text
        If ipAddress = String.Empty Then Exit Sub

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), ipAddress)

    End Sub


#End Region

End Class
