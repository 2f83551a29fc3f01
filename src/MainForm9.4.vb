Imports System.Threading

Partial Friend NotInheritable Class MainForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the caption and enabled state of every lookup entry from the current selection.
    ''' Each lookup exists three times: once in the main menu and once in each of the two PopUp
    ''' items, with and without the trailing 1. Every block below sets all three. A new lookup
    ''' therefore needs lines in all four blocks and in the group checks at the end.
    ''' </summary>
    Private Sub UpdateMenuState()
        ' An error on any line is skipped and the next line runs. A failing resource or pattern
        ' lookup leaves the remaining items still being updated rather than stopping the method.
        On Error Resume Next

        Dim strResults As Text.StringBuilder
        Dim strSelText As String
        ' SelectedText gives an empty string when nothing is selected, so Length can be read
        ' directly.
        strSelText = NotesRichTextBox.SelectedText

        ' This caption depends only on whether anything is selected, not on the host checks below.
        If strSelText.Length > 0 Then
            NinthMenuItem.Text = ResourceStrings.Texts(136)
        Else
            NinthMenuItem.Text = ResourceStrings.Texts(137)
        End If

        ' With no selection every lookup is disabled, even when the caret sits on a word.
        If strSelText.Length > 0 Then
            Dim strHost As String
            Dim intStart As Integer
            Dim intEnd As Integer
            Dim intLen As Integer

            ' The word around the caret is the default host. It is read only when something is
            ' selected, and the selection may narrow it below.
            Dim wordInfo As New CurrentWordInfo(NotesRichTextBox)
            intStart = wordInfo.GetWordStart()
            intEnd = wordInfo.GetWordStart() + wordInfo.GetWordLength()
            intLen = wordInfo.GetWordLength()
            strHost = wordInfo.GetWord()

            ' Both sides are lowercased, so this test ignores case. If the selection lies inside
            ' the word under the caret, the selection is used and keeps its own case: word
            ' "abc-def" with selection "DEF" gives "DEF". A selection that is not part of that
            ' word leaves the whole word as the host.
            If LCase(strHost).Contains(LCase(NotesRichTextBox.SelectedText)) Then
                strHost = NotesRichTextBox.SelectedText
            End If

            With ContextMenu.Items
                ' The address pattern is tried before the host-name pattern, so text matching both
                ' gets the address captions. The second test compares the lowercased host with one
                ' fixed lookup string, so that string only matches if it is stored in lower case.
                ' Or, not OrElse, means both tests always run.
                If TextPatterns.IpAddressPattern.IsMatch(strHost) Or LCase(strHost) = StringLookup.GetString2(-118236842) Then
                    ' Every caption below is a resource template in which the token from
                    ' GetString2(-118242308) is replaced by the host. A template without that
                    ' token shows no host.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemOne.Text = strResults.ToString
                    MenuItemOne.Enabled = True
                    Me.PopUpDnsAllDataToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsAllDataToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsAllDataToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsAllDataToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTwo.Text = strResults.ToString
                    MenuItemTwo.Enabled = True
                    Me.PopUpDnsAToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsAToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsAToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsAToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemThree.Text = strResults.ToString
                    MenuItemThree.Enabled = True
                    Me.PopUpDnsCNAMEToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsCNAMEToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsCNAMEToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsCNAMEToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemFour.Text = strResults.ToString
                    MenuItemFour.Enabled = True
                    Me.PopUpDnsMHINFOToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMHINFOToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMHINFOToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMHINFOToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemFive.Text = strResults.ToString
                    MenuItemFive.Enabled = True
                    Me.PopUpDnsMBToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMBToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMBToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMBToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemSix.Text = strResults.ToString
                    MenuItemSix.Enabled = True
                    Me.PopUpDnsMDToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMDToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMDToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMDToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemSeven.Text = strResults.ToString
                    MenuItemSeven.Enabled = True
                    Me.PopUpDnsMFToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMFToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMFToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMFToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemNine.Text = strResults.ToString
                    MenuItemNine.Enabled = True
                    Me.PopUpDnsMINFOToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMINFOToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMINFOToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMINFOToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTen.Text = strResults.ToString
                    MenuItemTen.Enabled = True
                    Me.PopUpDnsMRToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMRToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMRToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMRToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemEleven.Text = strResults.ToString
                    MenuItemEleven.Enabled = True
                    Me.PopUpDnsNSToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsNSToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsNSToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsNSToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTwelve.Text = strResults.ToString
                    MenuItemTwelve.Enabled = True
                    Me.PopUpDnsPTRToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsPTRToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsPTRToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsPTRToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemThirteen.Text = strResults.ToString
                    MenuItemThirteen.Enabled = True
                    Me.PopUpDnsSOAToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsSOAToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsSOAToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsSOAToolStripMenuItem.Enabled = True

                    ' In this branch the last three lookups still get the host in their caption
                    ' but stay disabled.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), strHost))
                    ThirdMenuItem.Text = strResults.ToString
                    ThirdMenuItem.Enabled = False
                    Me.PopUpDnsTXTToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsTXTToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsTXTToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsTXTToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), strHost))
                    FourthMenuItem.Text = strResults.ToString
                    FourthMenuItem.Enabled = False
                    Me.PopUpDnsWKSToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsWKSToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsWKSToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsWKSToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), strHost))
                    FifthMenuItem.Text = strResults.ToString
                    FifthMenuItem.Enabled = False
                    Me.PopUpDnsX25ToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsX25ToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsX25ToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsX25ToolStripMenuItem.Enabled = False
                ElseIf TextPatterns.HostNamePattern.IsMatch(strHost) Then

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemOne.Text = strResults.ToString
                    MenuItemOne.Enabled = True
                    Me.PopUpDnsAllDataToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsAllDataToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsAllDataToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsAllDataToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTwo.Text = strResults.ToString
                    MenuItemTwo.Enabled = True
                    Me.PopUpDnsAToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsAToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsAToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsAToolStripMenuItem.Enabled = True

                    ' For a host name, CNAME and MHINFO use their own templates, 153 and 154. The
                    ' address branch uses 140 and 141 for the same items. The remaining items
                    ' share the address templates.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemThree.Text = strResults.ToString
                    MenuItemThree.Enabled = True
                    Me.PopUpDnsCNAMEToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsCNAMEToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsCNAMEToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsCNAMEToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemFour.Text = strResults.ToString
                    MenuItemFour.Enabled = True
                    Me.PopUpDnsMHINFOToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMHINFOToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMHINFOToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMHINFOToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemFive.Text = strResults.ToString
                    MenuItemFive.Enabled = True
                    Me.PopUpDnsMBToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMBToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMBToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMBToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemSix.Text = strResults.ToString
                    MenuItemSix.Enabled = True
                    Me.PopUpDnsMDToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMDToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMDToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMDToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemSeven.Text = strResults.ToString
                    MenuItemSeven.Enabled = True
                    Me.PopUpDnsMFToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMFToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMFToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMFToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemNine.Text = strResults.ToString
                    MenuItemNine.Enabled = True
                    Me.PopUpDnsMINFOToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMINFOToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMINFOToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMINFOToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTen.Text = strResults.ToString
                    MenuItemTen.Enabled = True
                    Me.PopUpDnsMRToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMRToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsMRToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMRToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemEleven.Text = strResults.ToString
                    MenuItemEleven.Enabled = True
                    Me.PopUpDnsNSToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsNSToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsNSToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsNSToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTwelve.Text = strResults.ToString
                    MenuItemTwelve.Enabled = True
                    Me.PopUpDnsPTRToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsPTRToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsPTRToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsPTRToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemThirteen.Text = strResults.ToString
                    MenuItemThirteen.Enabled = True
                    Me.PopUpDnsSOAToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsSOAToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsSOAToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsSOAToolStripMenuItem.Enabled = True

                    ' These three are enabled only in this branch, which is what turns
                    ' SecondMenuItem on in the group check below.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), strHost))
                    ThirdMenuItem.Text = strResults.ToString
                    ThirdMenuItem.Enabled = True
                    Me.PopUpDnsTXTToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsTXTToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsTXTToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsTXTToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), strHost))
                    FourthMenuItem.Text = strResults.ToString
                    FourthMenuItem.Enabled = True
                    Me.PopUpDnsWKSToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsWKSToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsWKSToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsWKSToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), strHost))
                    FifthMenuItem.Text = strResults.ToString
                    FifthMenuItem.Enabled = True
                    Me.PopUpDnsX25ToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsX25ToolStripMenuItem1.Enabled = True
                    Me.PopUpDnsX25ToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsX25ToolStripMenuItem.Enabled = True

                Else

                    ' Selected text that is neither an address nor a host name still appears in
                    ' every caption, through the disabled templates 158 to 169. The last three
                    ' reuse 150 to 152 from the address branch.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemOne.Text = strResults.ToString
                    MenuItemOne.Enabled = False
                    Me.PopUpDnsAllDataToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsAllDataToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsAllDataToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsAllDataToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTwo.Text = strResults.ToString
                    MenuItemTwo.Enabled = False
                    Me.PopUpDnsAToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsAToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsAToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsAToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemThree.Text = strResults.ToString
                    MenuItemThree.Enabled = False
                    Me.PopUpDnsCNAMEToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsCNAMEToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsCNAMEToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsCNAMEToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemFour.Text = strResults.ToString
                    MenuItemFour.Enabled = False
                    Me.PopUpDnsMHINFOToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMHINFOToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsMHINFOToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMHINFOToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemFive.Text = strResults.ToString
                    MenuItemFive.Enabled = False
                    Me.PopUpDnsMBToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMBToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsMBToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMBToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemSix.Text = strResults.ToString
                    MenuItemSix.Enabled = False
                    Me.PopUpDnsMDToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMDToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsMDToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMDToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemSeven.Text = strResults.ToString
                    MenuItemSeven.Enabled = False
                    Me.PopUpDnsMFToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMFToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsMFToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMFToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemNine.Text = strResults.ToString
                    MenuItemNine.Enabled = False
                    Me.PopUpDnsMINFOToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMINFOToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsMINFOToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMINFOToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTen.Text = strResults.ToString
                    MenuItemTen.Enabled = False
                    Me.PopUpDnsMRToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsMRToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsMRToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsMRToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemEleven.Text = strResults.ToString
                    MenuItemEleven.Enabled = False
                    Me.PopUpDnsNSToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsNSToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsNSToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsNSToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemTwelve.Text = strResults.ToString
                    MenuItemTwelve.Enabled = False
                    Me.PopUpDnsPTRToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsPTRToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsPTRToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsPTRToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuItemThirteen.Text = strResults.ToString
                    MenuItemThirteen.Enabled = False
                    Me.PopUpDnsSOAToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsSOAToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsSOAToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsSOAToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), strHost))
                    ThirdMenuItem.Text = strResults.ToString
                    ThirdMenuItem.Enabled = False
                    Me.PopUpDnsTXTToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsTXTToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsTXTToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsTXTToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), strHost))
                    FourthMenuItem.Text = strResults.ToString
                    FourthMenuItem.Enabled = False
                    Me.PopUpDnsWKSToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsWKSToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsWKSToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsWKSToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), strHost))
                    FifthMenuItem.Text = strResults.ToString
                    FifthMenuItem.Enabled = False
                    Me.PopUpDnsX25ToolStripMenuItem1.Text = strResults.ToString
                    Me.PopUpDnsX25ToolStripMenuItem1.Enabled = False
                    Me.PopUpDnsX25ToolStripMenuItem.Text = strResults.ToString
                    Me.PopUpDnsX25ToolStripMenuItem.Enabled = False
                End If
            End With
        Else
            ' Set all the menu options to inactive (grey)

            With ContextMenu.Items
                ' No host exists here, so templates 170 to 184 are shown as they are, without
                ' substitution.
                MenuItemOne.Text = ResourceStrings.Texts(170)
                MenuItemOne.Enabled = False
                PopUpDnsAllDataToolStripMenuItem1.Text = ResourceStrings.Texts(170)
                PopUpDnsAllDataToolStripMenuItem1.Enabled = False
                PopUpDnsAllDataToolStripMenuItem.Text = ResourceStrings.Texts(170)
                PopUpDnsAllDataToolStripMenuItem.Enabled = False
                MenuItemTwo.Text = ResourceStrings.Texts(171)
                MenuItemTwo.Enabled = False
                PopUpDnsAToolStripMenuItem1.Text = ResourceStrings.Texts(171)
                PopUpDnsAToolStripMenuItem1.Enabled = False
                PopUpDnsAToolStripMenuItem.Text = ResourceStrings.Texts(171)
                PopUpDnsAToolStripMenuItem.Enabled = False
                MenuItemThree.Text = ResourceStrings.Texts(172)
                MenuItemThree.Enabled = False
                PopUpDnsCNAMEToolStripMenuItem1.Text = ResourceStrings.Texts(172)
                PopUpDnsCNAMEToolStripMenuItem1.Enabled = False
                PopUpDnsCNAMEToolStripMenuItem.Text = ResourceStrings.Texts(172)
                PopUpDnsCNAMEToolStripMenuItem.Enabled = False
                MenuItemFour.Text = ResourceStrings.Texts(173)
                MenuItemFour.Enabled = False
                PopUpDnsMHINFOToolStripMenuItem1.Text = ResourceStrings.Texts(173)
                PopUpDnsMHINFOToolStripMenuItem1.Enabled = False
                PopUpDnsMHINFOToolStripMenuItem.Text = ResourceStrings.Texts(173)
                PopUpDnsMHINFOToolStripMenuItem.Enabled = False
                MenuItemFive.Text = ResourceStrings.Texts(174)
                MenuItemFive.Enabled = False
                PopUpDnsMBToolStripMenuItem1.Text = ResourceStrings.Texts(174)
                PopUpDnsMBToolStripMenuItem1.Enabled = False
                PopUpDnsMBToolStripMenuItem.Text = ResourceStrings.Texts(174)
                PopUpDnsMBToolStripMenuItem.Enabled = False
                MenuItemSix.Text = ResourceStrings.Texts(175)
                MenuItemSix.Enabled = False
                PopUpDnsMDToolStripMenuItem1.Text = ResourceStrings.Texts(175)
                PopUpDnsMDToolStripMenuItem1.Enabled = False
                PopUpDnsMDToolStripMenuItem.Text = ResourceStrings.Texts(175)
                PopUpDnsMDToolStripMenuItem.Enabled = False
                MenuItemSeven.Text = ResourceStrings.Texts(176)
                MenuItemSeven.Enabled = False
                PopUpDnsMFToolStripMenuItem1.Text = ResourceStrings.Texts(176)
                PopUpDnsMFToolStripMenuItem1.Enabled = False
                PopUpDnsMFToolStripMenuItem.Text = ResourceStrings.Texts(176)
                PopUpDnsMFToolStripMenuItem.Enabled = False
                MenuItemNine.Text = ResourceStrings.Texts(177)
                MenuItemNine.Enabled = False
                PopUpDnsMINFOToolStripMenuItem1.Text = ResourceStrings.Texts(177)
                PopUpDnsMINFOToolStripMenuItem1.Enabled = False
                PopUpDnsMINFOToolStripMenuItem.Text = ResourceStrings.Texts(177)
                PopUpDnsMINFOToolStripMenuItem.Enabled = False
                MenuItemTen.Text = ResourceStrings.Texts(178)
                MenuItemTen.Enabled = False
                PopUpDnsMRToolStripMenuItem1.Text = ResourceStrings.Texts(178)
                PopUpDnsMRToolStripMenuItem1.Enabled = False
                PopUpDnsMRToolStripMenuItem.Text = ResourceStrings.Texts(178)
                PopUpDnsMRToolStripMenuItem.Enabled = False
                MenuItemEleven.Text = ResourceStrings.Texts(179)
                MenuItemEleven.Enabled = False
                PopUpDnsNSToolStripMenuItem1.Text = ResourceStrings.Texts(179)
                PopUpDnsNSToolStripMenuItem1.Enabled = False
                PopUpDnsNSToolStripMenuItem.Text = ResourceStrings.Texts(179)
                PopUpDnsNSToolStripMenuItem.Enabled = False
                MenuItemTwelve.Text = ResourceStrings.Texts(180)
                MenuItemTwelve.Enabled = False
                PopUpDnsPTRToolStripMenuItem1.Text = ResourceStrings.Texts(180)
                PopUpDnsPTRToolStripMenuItem1.Enabled = False
                PopUpDnsPTRToolStripMenuItem.Text = ResourceStrings.Texts(180)
                PopUpDnsPTRToolStripMenuItem.Enabled = False
                MenuItemThirteen.Text = ResourceStrings.Texts(181)
                MenuItemThirteen.Enabled = False
                PopUpDnsSOAToolStripMenuItem1.Text = ResourceStrings.Texts(181)
                PopUpDnsSOAToolStripMenuItem1.Enabled = False
                PopUpDnsSOAToolStripMenuItem.Text = ResourceStrings.Texts(181)
                PopUpDnsSOAToolStripMenuItem.Enabled = False
                ThirdMenuItem.Text = ResourceStrings.Texts(182)
                ThirdMenuItem.Enabled = False
                PopUpDnsTXTToolStripMenuItem1.Text = ResourceStrings.Texts(182)
                PopUpDnsTXTToolStripMenuItem1.Enabled = False
                PopUpDnsTXTToolStripMenuItem.Text = ResourceStrings.Texts(182)
                PopUpDnsTXTToolStripMenuItem.Enabled = False
                FourthMenuItem.Text = ResourceStrings.Texts(183)
                FourthMenuItem.Enabled = False
                PopUpDnsWKSToolStripMenuItem1.Text = ResourceStrings.Texts(183)
                PopUpDnsWKSToolStripMenuItem1.Enabled = False
                PopUpDnsWKSToolStripMenuItem.Text = ResourceStrings.Texts(183)
                PopUpDnsWKSToolStripMenuItem.Enabled = False
                FifthMenuItem.Text = ResourceStrings.Texts(184)
                FifthMenuItem.Enabled = False
                PopUpDnsX25ToolStripMenuItem1.Text = ResourceStrings.Texts(184)
                PopUpDnsX25ToolStripMenuItem1.Enabled = False
                PopUpDnsX25ToolStripMenuItem.Text = ResourceStrings.Texts(184)
                PopUpDnsX25ToolStripMenuItem.Enabled = False
            End With
        End If

        ' Set the enables for the various sub menus
        If MenuItemNine.Enabled Or _
        MenuItemTen.Enabled Or _
        MenuItemEleven.Enabled Or _
        MenuItemTwelve.Enabled Or _
        MenuItemThirteen.Enabled Then
            ' A group parent follows its children: it is enabled when any of MenuItemNine to
            ' MenuItemThirteen is enabled. This reads the Enabled values set above, so it must run
            ' after all the branches.
            MenuItemEight.Enabled = True
            PopUpDnsGroupToolStripMenuItem.Enabled = True
        Else
            MenuItemEight.Enabled = False
            PopUpDnsGroupToolStripMenuItem.Enabled = False
        End If

        ' SecondMenuItem and its popup group follow Third, Fourth and Fifth. Only the host-name
        ' branch enables those three, so this group is enabled only for host names.
        If ThirdMenuItem.Enabled Or _
        FourthMenuItem.Enabled Or _
        FifthMenuItem.Enabled Then
            SecondMenuItem.Enabled = True
            PopUpDnsUnusedGroupToolStripMenuItem.Enabled = True
        Else
            SecondMenuItem.Enabled = False
            PopUpDnsUnusedGroupToolStripMenuItem.Enabled = False
        End If

        ' Runs last, once every caption and Enabled value is final.
        RebuildMenus()

    End Sub

    ''' <summary>
    ''' Menu handlers only forward to the Perform routines. With On Error Resume Next, an error
    ''' there is swallowed and the click has no further effect.
    ''' </summary>
    Private Sub OnUndoClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformUndo(sender, e)
    End Sub

    Private Sub OnRedoClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformRedo(sender, e)
    End Sub

    Private Sub OnCutClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformCut(sender, e)
    End Sub

    Private Sub OnPasteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformPaste(sender, e)
    End Sub

    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformDelete(sender, e)
    End Sub

    Private Sub OnFindClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformFind(sender, e)
    End Sub

    Private Sub OnReplaceClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformReplace(sender, e)
    End Sub

    Private Sub OnBookmarkClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformBookmark(sender, e)
    End Sub

    Private Sub OnWrapClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformWrap(sender, e)
    End Sub

    Private Sub OnPrintClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformPrint(sender, e)
    End Sub

    Private Sub OnPreviewClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformPreview(sender, e)
    End Sub

    Private Sub OnExportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformExport(sender, e)
    End Sub

    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformSave(sender, e)
    End Sub

    Private Sub OnOpenClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformOpen(sender, e)
    End Sub

    Private Sub OnNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformNew(sender, e)
    End Sub

    Private Sub ZoomOut(ByVal sender As Object, _
    ByVal e As System.EventArgs)
        On Error Resume Next

        ' Steps by whole units. Starting from the default of 1.0, the factor stays between 1 and
        ' 10. A fractional value set elsewhere, such as 1.5, would step out to 0.5, because only
        ' the starting value is checked.
        If NotesRichTextBox.ZoomFactor > 1.0F Then
            NotesRichTextBox.ZoomFactor = NotesRichTextBox.ZoomFactor - 1.0F
        End If

    End Sub

    Private Sub ZoomIn(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs)
        On Error Resume Next

        ' 10 is the upper stop. From 9.5, one more step still gives 10.5.
        If NotesRichTextBox.ZoomFactor < 10.0F Then
            NotesRichTextBox.ZoomFactor = NotesRichTextBox.ZoomFactor + 1.0F
        End If

    End Sub

    Private Sub SelectAll(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)
        On Error Resume Next

        ' Select all
        NotesRichTextBox.Focus()
        ' Focus comes first because, with the default HideSelection, a selection in an unfocused
        ' box is not drawn.
        NotesRichTextBox.SelectionStart = 0
        NotesRichTextBox.SelectionLength = NotesRichTextBox.TextLength
    End Sub

    Private Sub CopyText(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs)
        On Error Resume Next
        NotesRichTextBox.Copy()

    End Sub

    ' Find a phrase

    Private Sub SendToFindWindow(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs)
        On Error Resume Next

        NotesRichTextBox.Focus()

        ' The find box is cleared when nothing is selected, so text from an earlier search is not
        ' carried over.
        If NotesRichTextBox.SelectedText <> String.Empty Then
            MyInstances.GetForms().FindForm.FindTextBox.Text = NotesRichTextBox.SelectedText
        Else
            MyInstances.GetForms().FindForm.FindTextBox.Text = String.Empty
        End If

        MyInstances.GetForms().FindForm.SetParentControl(NotesRichTextBox)
        MyInstances.GetForms().FindForm.SetParentControl(Me)

        NotesRichTextBox.Focus()

        ' TopMost keeps the find window above this and other ordinary windows while the user moves
        ' between them.
        MyInstances.GetForms().FindForm.TopMost = True
        ' Show must come before focusing FindTextBox, because a control on a hidden form cannot
        ' take focus.
        MyInstances.GetForms().FindForm.Show()
        MyInstances.GetForms().FindForm.FindTextBox.Focus()

    End Sub


    ''' <summary>
    ''' Runs FindReplace and nothing else.
    ''' </summary>
    Private Sub RefreshView(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs)
        On Error Resume Next
        FindReplace()
    End Sub

    ''' <summary>
    ''' Copies the notes into a scratch box, hands the captured content to a new MainForm, builds
    ''' the file name, and runs the rest on a separate STA thread so this window stays responsive.
    ''' </summary>
    Private Sub ExportReport(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs)
        ' Any failing step is skipped and the next one runs, so the thread is started even if
        ' capture or name building fails.
        On Error Resume Next

        Dim exporter As New MainForm
        _renderBuffer = New PrintableRichTextBox
        Dim exportThread As Thread
        Dim worker As ReportExportWorker

        ' Only the font and the plain text are copied. The export therefore uses one font
        ' throughout and carries no colour or per-run formatting from the notes box.
        With _renderBuffer
            .Font = NotesRichTextBox.Font
            .Text = NotesRichTextBox.Text
        End With

        ' CaptureRtf must take everything it needs from the buffer before it returns, because the
        ' next block clears and disposes that buffer straight away.
        exporter.CaptureRtf(_renderBuffer)

        With _renderBuffer
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With

        ' The name is template 187 with its token replaced by three parts: the search box text, a
        ' fixed separator string, and the number parsed from FormatComboBox after it passes
        ' through PlaceholderA.FormatValue.
        exporter._fileName = ResourceStrings.Texts(187).Replace(StringLookup.GetString2(-118242308), SearchTextBox.Text & StringLookup.GetString2(-118242823) & PlaceholderA.FormatValue(IntegerParser.ParseInteger(FormatComboBox.Text).ToString(), StringLookup.GetString2(-118234831), 2, 1, 0))

        worker = New ReportExportWorker(worker)
        ' Target is assigned before Start, so it is already in place when Run begins on the new
        ' thread.
        worker.Target = exporter
        exportThread = New Thread(AddressOf worker.Run)
        ' New threads start in the multithreaded apartment, but Windows Forms objects and common
        ' dialogs need a single-threaded one. The apartment can only be set before Start, so this
        ' line must stay ahead of it.
        exportThread.SetApartmentState(ApartmentState.STA)
        ' IsBackground is left false, so the process does not exit while an export is still
        ' running, even after every window has closed.
        exportThread.Start()

    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        ' Close the window
        Me.Close()

    End Sub

    ''' <summary>
    ''' Toolbar handlers call the menu handlers, so toolbar and menu share one code path and one
    ''' error handling.
    ''' </summary>
    Private Sub OnUndoToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnUndoClick(sender, e)
    End Sub

    Private Sub OnRedoToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnRedoClick(sender, e)
    End Sub

    Private Sub OnCutToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnCutClick(sender, e)
    End Sub

    Private Sub OnPasteToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnPasteClick(sender, e)
    End Sub

    Private Sub OnDeleteToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        OnDeleteClick(sender, e)
    End Sub

    ''' <summary>
    ''' The report button goes straight to ExportReport, which starts its own thread and returns at
    ''' once.
    ''' </summary>
    Private Sub OnReportToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ExportReport(sender, e)
    End Sub

    Private Sub OnFindToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformFind(sender, e)
    End Sub

    Private Sub OnPreviewToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PerformReplace(sender, e)
    End Sub
End Class
