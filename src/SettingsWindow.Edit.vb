Imports System.Threading

Partial Friend NotInheritable Class SettingsWindow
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
        strSelText = BoxEditorDeTexto.SelectedText

        ' This caption depends only on whether anything is selected, not on the host checks below.
        If strSelText.Length > 0 Then
            MenuEditorDeTexto.Text = ResourceStrings.Texts(136)
        Else
            MenuEditorDeTexto.Text = ResourceStrings.Texts(137)
        End If

        ' With no selection every lookup is disabled, even when the caret sits on a word.
        If strSelText.Length > 0 Then
            Dim strHost As String
            Dim intStart As Integer
            Dim intEnd As Integer
            Dim intLen As Integer

            ' The word around the caret is the default host. It is read only when something is
            ' selected, and the selection may narrow it below.
            Dim wordInfo As New CurrentWordInfo(BoxEditorDeTexto)
            intStart = wordInfo.GetWordStart()
            intEnd = wordInfo.GetWordStart() + wordInfo.GetWordLength()
            intLen = wordInfo.GetWordLength()
            strHost = wordInfo.GetWord()

            ' Both sides are lowercased, so this test ignores case. If the selection lies inside
            ' the word under the caret, the selection is used and keeps its own case: word
            ' "abc-def" with selection "DEF" gives "DEF". A selection that is not part of that
            ' word leaves the whole word as the host.
            If LCase(strHost).Contains(LCase(BoxEditorDeTexto.SelectedText)) Then
                strHost = BoxEditorDeTexto.SelectedText
            End If

            With MenuDoEditor.Items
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
                    MenuPingar.Text = strResults.ToString
                    MenuPingar.Enabled = True
                    Me.BFBotPingarHost.Text = strResults.ToString
                    Me.BFBotPingarHost.Enabled = True
                    Me.PingarHostToolStripMenuItem.Text = strResults.ToString
                    Me.PingarHostToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuTraceroute.Text = strResults.ToString
                    MenuTraceroute.Enabled = True
                    Me.BFBotTraceRoute.Text = strResults.ToString
                    Me.BFBotTraceRoute.Enabled = True
                    Me.TraceRouteToolStripMenuItem.Text = strResults.ToString
                    Me.TraceRouteToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuResolverNomeDns.Text = strResults.ToString
                    MenuResolverNomeDns.Enabled = True
                    Me.BFBotResolverDominio.Text = strResults.ToString
                    Me.BFBotResolverDominio.Enabled = True
                    Me.ResolverDNSToolStripMenuItem.Text = strResults.ToString
                    Me.ResolverDNSToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuWhoisDominio.Text = strResults.ToString
                    MenuWhoisDominio.Enabled = True
                    Me.BFBotWhoisDominio.Text = strResults.ToString
                    Me.BFBotWhoisDominio.Enabled = True
                    Me.WhoisDominioToolStripMenuItem.Text = strResults.ToString
                    Me.WhoisDominioToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuPortScan.Text = strResults.ToString
                    MenuPortScan.Enabled = True
                    Me.BFBotPortScanner.Text = strResults.ToString
                    Me.BFBotPortScanner.Enabled = True
                    Me.PortScannerToolStripMenuItem.Text = strResults.ToString
                    Me.PortScannerToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuQueriesWMI.Text = strResults.ToString
                    MenuQueriesWMI.Enabled = True
                    Me.BFBotWMIQuery.Text = strResults.ToString
                    Me.BFBotWMIQuery.Enabled = True
                    Me.QueriesWMIToolStripMenuItem.Text = strResults.ToString
                    Me.QueriesWMIToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuNavegador.Text = strResults.ToString
                    MenuNavegador.Enabled = True
                    Me.BFBotNavegar.Text = strResults.ToString
                    Me.BFBotNavegar.Enabled = True
                    Me.NavegarToolStripMenuItem.Text = strResults.ToString
                    Me.NavegarToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRemoteDesktop.Text = strResults.ToString
                    MenuRemoteDesktop.Enabled = True
                    Me.BFBotRemoteDesktop.Text = strResults.ToString
                    Me.BFBotRemoteDesktop.Enabled = True
                    Me.RemoteDesktopToolStripMenuItem.Text = strResults.ToString
                    Me.RemoteDesktopToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuSSH.Text = strResults.ToString
                    MenuSSH.Enabled = True
                    Me.BFBotSSH.Text = strResults.ToString
                    Me.BFBotSSH.Enabled = True
                    Me.SSHToolStripMenuItem.Text = strResults.ToString
                    Me.SSHToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuTelnet.Text = strResults.ToString
                    MenuTelnet.Enabled = True
                    Me.BFBotTelnet.Text = strResults.ToString
                    Me.BFBotTelnet.Enabled = True
                    Me.TelnetToolStripMenuItem.Text = strResults.ToString
                    Me.TelnetToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRlogin.Text = strResults.ToString
                    MenuRlogin.Enabled = True
                    Me.BFBotRlogin.Text = strResults.ToString
                    Me.BFBotRlogin.Enabled = True
                    Me.RloginToolStripMenuItem.Text = strResults.ToString
                    Me.RloginToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRaw.Text = strResults.ToString
                    MenuRaw.Enabled = True
                    Me.BFBotRaw.Text = strResults.ToString
                    Me.BFBotRaw.Enabled = True
                    Me.RawToolStripMenuItem.Text = strResults.ToString
                    Me.RawToolStripMenuItem.Enabled = True

                    ' In this branch the last three lookups still get the host in their caption
                    ' but stay disabled.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuAlexa.Text = strResults.ToString
                    MenuAlexa.Enabled = False
                    Me.BFBotAlexa.Text = strResults.ToString
                    Me.BFBotAlexa.Enabled = False
                    Me.AlexaToolStripMenuItem.Text = strResults.ToString
                    Me.AlexaToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuInternetArchive.Text = strResults.ToString
                    MenuInternetArchive.Enabled = False
                    Me.BFBotInternetArchive.Text = strResults.ToString
                    Me.BFBotInternetArchive.Enabled = False
                    Me.InternetArchiveToolStripMenuItem.Text = strResults.ToString
                    Me.InternetArchiveToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuMotorDeBusca.Text = strResults.ToString
                    MenuMotorDeBusca.Enabled = False
                    Me.BFBotMotorDeBusca.Text = strResults.ToString
                    Me.BFBotMotorDeBusca.Enabled = False
                    Me.MotorDeBuscaToolStripMenuItem.Text = strResults.ToString
                    Me.MotorDeBuscaToolStripMenuItem.Enabled = False
                ElseIf TextPatterns.HostNamePattern.IsMatch(strHost) Then

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuPingar.Text = strResults.ToString
                    MenuPingar.Enabled = True
                    Me.BFBotPingarHost.Text = strResults.ToString
                    Me.BFBotPingarHost.Enabled = True
                    Me.PingarHostToolStripMenuItem.Text = strResults.ToString
                    Me.PingarHostToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuTraceroute.Text = strResults.ToString
                    MenuTraceroute.Enabled = True
                    Me.BFBotTraceRoute.Text = strResults.ToString
                    Me.BFBotTraceRoute.Enabled = True
                    Me.TraceRouteToolStripMenuItem.Text = strResults.ToString
                    Me.TraceRouteToolStripMenuItem.Enabled = True

                    ' For a host name, CNAME and MHINFO use their own templates, 153 and 154. The
                    ' address branch uses 140 and 141 for the same items. The remaining items
                    ' share the address templates.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuResolverNomeDns.Text = strResults.ToString
                    MenuResolverNomeDns.Enabled = True
                    Me.BFBotResolverDominio.Text = strResults.ToString
                    Me.BFBotResolverDominio.Enabled = True
                    Me.ResolverDNSToolStripMenuItem.Text = strResults.ToString
                    Me.ResolverDNSToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuWhoisDominio.Text = strResults.ToString
                    MenuWhoisDominio.Enabled = True
                    Me.BFBotWhoisDominio.Text = strResults.ToString
                    Me.BFBotWhoisDominio.Enabled = True
                    Me.WhoisDominioToolStripMenuItem.Text = strResults.ToString
                    Me.WhoisDominioToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuPortScan.Text = strResults.ToString
                    MenuPortScan.Enabled = True
                    Me.BFBotPortScanner.Text = strResults.ToString
                    Me.BFBotPortScanner.Enabled = True
                    Me.PortScannerToolStripMenuItem.Text = strResults.ToString
                    Me.PortScannerToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuQueriesWMI.Text = strResults.ToString
                    MenuQueriesWMI.Enabled = True
                    Me.BFBotWMIQuery.Text = strResults.ToString
                    Me.BFBotWMIQuery.Enabled = True
                    Me.QueriesWMIToolStripMenuItem.Text = strResults.ToString
                    Me.QueriesWMIToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuNavegador.Text = strResults.ToString
                    MenuNavegador.Enabled = True
                    Me.BFBotNavegar.Text = strResults.ToString
                    Me.BFBotNavegar.Enabled = True
                    Me.NavegarToolStripMenuItem.Text = strResults.ToString
                    Me.NavegarToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRemoteDesktop.Text = strResults.ToString
                    MenuRemoteDesktop.Enabled = True
                    Me.BFBotRemoteDesktop.Text = strResults.ToString
                    Me.BFBotRemoteDesktop.Enabled = True
                    Me.RemoteDesktopToolStripMenuItem.Text = strResults.ToString
                    Me.RemoteDesktopToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuSSH.Text = strResults.ToString
                    MenuSSH.Enabled = True
                    Me.BFBotSSH.Text = strResults.ToString
                    Me.BFBotSSH.Enabled = True
                    Me.SSHToolStripMenuItem.Text = strResults.ToString
                    Me.SSHToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuTelnet.Text = strResults.ToString
                    MenuTelnet.Enabled = True
                    Me.BFBotTelnet.Text = strResults.ToString
                    Me.BFBotTelnet.Enabled = True
                    Me.TelnetToolStripMenuItem.Text = strResults.ToString
                    Me.TelnetToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRlogin.Text = strResults.ToString
                    MenuRlogin.Enabled = True
                    Me.BFBotRlogin.Text = strResults.ToString
                    Me.BFBotRlogin.Enabled = True
                    Me.RloginToolStripMenuItem.Text = strResults.ToString
                    Me.RloginToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRaw.Text = strResults.ToString
                    MenuRaw.Enabled = True
                    Me.BFBotRaw.Text = strResults.ToString
                    Me.BFBotRaw.Enabled = True
                    Me.RawToolStripMenuItem.Text = strResults.ToString
                    Me.RawToolStripMenuItem.Enabled = True

                    ' These three are enabled only in this branch, which is what turns
                    ' SecondMenuItem on in the group check below.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuAlexa.Text = strResults.ToString
                    MenuAlexa.Enabled = True
                    Me.BFBotAlexa.Text = strResults.ToString
                    Me.BFBotAlexa.Enabled = True
                    Me.AlexaToolStripMenuItem.Text = strResults.ToString
                    Me.AlexaToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuInternetArchive.Text = strResults.ToString
                    MenuInternetArchive.Enabled = True
                    Me.BFBotInternetArchive.Text = strResults.ToString
                    Me.BFBotInternetArchive.Enabled = True
                    Me.InternetArchiveToolStripMenuItem.Text = strResults.ToString
                    Me.InternetArchiveToolStripMenuItem.Enabled = True

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuMotorDeBusca.Text = strResults.ToString
                    MenuMotorDeBusca.Enabled = True
                    Me.BFBotMotorDeBusca.Text = strResults.ToString
                    Me.BFBotMotorDeBusca.Enabled = True
                    Me.MotorDeBuscaToolStripMenuItem.Text = strResults.ToString
                    Me.MotorDeBuscaToolStripMenuItem.Enabled = True

                Else

                    ' Selected text that is neither an address nor a host name still appears in
                    ' every caption, through the disabled templates 158 to 169. The last three
                    ' reuse 150 to 152 from the address branch.
                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuPingar.Text = strResults.ToString
                    MenuPingar.Enabled = False
                    Me.BFBotPingarHost.Text = strResults.ToString
                    Me.BFBotPingarHost.Enabled = False
                    Me.PingarHostToolStripMenuItem.Text = strResults.ToString
                    Me.PingarHostToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuTraceroute.Text = strResults.ToString
                    MenuTraceroute.Enabled = False
                    Me.BFBotTraceRoute.Text = strResults.ToString
                    Me.BFBotTraceRoute.Enabled = False
                    Me.TraceRouteToolStripMenuItem.Text = strResults.ToString
                    Me.TraceRouteToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuResolverNomeDns.Text = strResults.ToString
                    MenuResolverNomeDns.Enabled = False
                    Me.BFBotResolverDominio.Text = strResults.ToString
                    Me.BFBotResolverDominio.Enabled = False
                    Me.ResolverDNSToolStripMenuItem.Text = strResults.ToString
                    Me.ResolverDNSToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuWhoisDominio.Text = strResults.ToString
                    MenuWhoisDominio.Enabled = False
                    Me.BFBotWhoisDominio.Text = strResults.ToString
                    Me.BFBotWhoisDominio.Enabled = False
                    Me.WhoisDominioToolStripMenuItem.Text = strResults.ToString
                    Me.WhoisDominioToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuPortScan.Text = strResults.ToString
                    MenuPortScan.Enabled = False
                    Me.BFBotPortScanner.Text = strResults.ToString
                    Me.BFBotPortScanner.Enabled = False
                    Me.PortScannerToolStripMenuItem.Text = strResults.ToString
                    Me.PortScannerToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuQueriesWMI.Text = strResults.ToString
                    MenuQueriesWMI.Enabled = False
                    Me.BFBotWMIQuery.Text = strResults.ToString
                    Me.BFBotWMIQuery.Enabled = False
                    Me.QueriesWMIToolStripMenuItem.Text = strResults.ToString
                    Me.QueriesWMIToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuNavegador.Text = strResults.ToString
                    MenuNavegador.Enabled = False
                    Me.BFBotNavegar.Text = strResults.ToString
                    Me.BFBotNavegar.Enabled = False
                    Me.NavegarToolStripMenuItem.Text = strResults.ToString
                    Me.NavegarToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRemoteDesktop.Text = strResults.ToString
                    MenuRemoteDesktop.Enabled = False
                    Me.BFBotRemoteDesktop.Text = strResults.ToString
                    Me.BFBotRemoteDesktop.Enabled = False
                    Me.RemoteDesktopToolStripMenuItem.Text = strResults.ToString
                    Me.RemoteDesktopToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuSSH.Text = strResults.ToString
                    MenuSSH.Enabled = False
                    Me.BFBotSSH.Text = strResults.ToString
                    Me.BFBotSSH.Enabled = False
                    Me.SSHToolStripMenuItem.Text = strResults.ToString
                    Me.SSHToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuTelnet.Text = strResults.ToString
                    MenuTelnet.Enabled = False
                    Me.BFBotTelnet.Text = strResults.ToString
                    Me.BFBotTelnet.Enabled = False
                    Me.TelnetToolStripMenuItem.Text = strResults.ToString
                    Me.TelnetToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRlogin.Text = strResults.ToString
                    MenuRlogin.Enabled = False
                    Me.BFBotRlogin.Text = strResults.ToString
                    Me.BFBotRlogin.Enabled = False
                    Me.RloginToolStripMenuItem.Text = strResults.ToString
                    Me.RloginToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuRaw.Text = strResults.ToString
                    MenuRaw.Enabled = False
                    Me.BFBotRaw.Text = strResults.ToString
                    Me.BFBotRaw.Enabled = False
                    Me.RawToolStripMenuItem.Text = strResults.ToString
                    Me.RawToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuAlexa.Text = strResults.ToString
                    MenuAlexa.Enabled = False
                    Me.BFBotAlexa.Text = strResults.ToString
                    Me.BFBotAlexa.Enabled = False
                    Me.AlexaToolStripMenuItem.Text = strResults.ToString
                    Me.AlexaToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuInternetArchive.Text = strResults.ToString
                    MenuInternetArchive.Enabled = False
                    Me.BFBotInternetArchive.Text = strResults.ToString
                    Me.BFBotInternetArchive.Enabled = False
                    Me.InternetArchiveToolStripMenuItem.Text = strResults.ToString
                    Me.InternetArchiveToolStripMenuItem.Enabled = False

                    strResults = New Text.StringBuilder
                    strResults.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), strHost))
                    MenuMotorDeBusca.Text = strResults.ToString
                    MenuMotorDeBusca.Enabled = False
                    Me.BFBotMotorDeBusca.Text = strResults.ToString
                    Me.BFBotMotorDeBusca.Enabled = False
                    Me.MotorDeBuscaToolStripMenuItem.Text = strResults.ToString
                    Me.MotorDeBuscaToolStripMenuItem.Enabled = False
                End If
            End With
        Else
            ' Set all the menu options to inactive (grey)

            With MenuDoEditor.Items
                ' No host exists here, so templates 170 to 184 are shown as they are, without
                ' substitution.
                MenuPingar.Text = ResourceStrings.Texts(170)
                MenuPingar.Enabled = False
                BFBotPingarHost.Text = ResourceStrings.Texts(170)
                BFBotPingarHost.Enabled = False
                PingarHostToolStripMenuItem.Text = ResourceStrings.Texts(170)
                PingarHostToolStripMenuItem.Enabled = False
                MenuTraceroute.Text = ResourceStrings.Texts(171)
                MenuTraceroute.Enabled = False
                BFBotTraceRoute.Text = ResourceStrings.Texts(171)
                BFBotTraceRoute.Enabled = False
                TraceRouteToolStripMenuItem.Text = ResourceStrings.Texts(171)
                TraceRouteToolStripMenuItem.Enabled = False
                MenuResolverNomeDns.Text = ResourceStrings.Texts(172)
                MenuResolverNomeDns.Enabled = False
                BFBotResolverDominio.Text = ResourceStrings.Texts(172)
                BFBotResolverDominio.Enabled = False
                ResolverDNSToolStripMenuItem.Text = ResourceStrings.Texts(172)
                ResolverDNSToolStripMenuItem.Enabled = False
                MenuWhoisDominio.Text = ResourceStrings.Texts(173)
                MenuWhoisDominio.Enabled = False
                BFBotWhoisDominio.Text = ResourceStrings.Texts(173)
                BFBotWhoisDominio.Enabled = False
                WhoisDominioToolStripMenuItem.Text = ResourceStrings.Texts(173)
                WhoisDominioToolStripMenuItem.Enabled = False
                MenuPortScan.Text = ResourceStrings.Texts(174)
                MenuPortScan.Enabled = False
                BFBotPortScanner.Text = ResourceStrings.Texts(174)
                BFBotPortScanner.Enabled = False
                PortScannerToolStripMenuItem.Text = ResourceStrings.Texts(174)
                PortScannerToolStripMenuItem.Enabled = False
                MenuQueriesWMI.Text = ResourceStrings.Texts(175)
                MenuQueriesWMI.Enabled = False
                BFBotWMIQuery.Text = ResourceStrings.Texts(175)
                BFBotWMIQuery.Enabled = False
                QueriesWMIToolStripMenuItem.Text = ResourceStrings.Texts(175)
                QueriesWMIToolStripMenuItem.Enabled = False
                MenuNavegador.Text = ResourceStrings.Texts(176)
                MenuNavegador.Enabled = False
                BFBotNavegar.Text = ResourceStrings.Texts(176)
                BFBotNavegar.Enabled = False
                NavegarToolStripMenuItem.Text = ResourceStrings.Texts(176)
                NavegarToolStripMenuItem.Enabled = False
                MenuRemoteDesktop.Text = ResourceStrings.Texts(177)
                MenuRemoteDesktop.Enabled = False
                BFBotRemoteDesktop.Text = ResourceStrings.Texts(177)
                BFBotRemoteDesktop.Enabled = False
                RemoteDesktopToolStripMenuItem.Text = ResourceStrings.Texts(177)
                RemoteDesktopToolStripMenuItem.Enabled = False
                MenuSSH.Text = ResourceStrings.Texts(178)
                MenuSSH.Enabled = False
                BFBotSSH.Text = ResourceStrings.Texts(178)
                BFBotSSH.Enabled = False
                SSHToolStripMenuItem.Text = ResourceStrings.Texts(178)
                SSHToolStripMenuItem.Enabled = False
                MenuTelnet.Text = ResourceStrings.Texts(179)
                MenuTelnet.Enabled = False
                BFBotTelnet.Text = ResourceStrings.Texts(179)
                BFBotTelnet.Enabled = False
                TelnetToolStripMenuItem.Text = ResourceStrings.Texts(179)
                TelnetToolStripMenuItem.Enabled = False
                MenuRlogin.Text = ResourceStrings.Texts(180)
                MenuRlogin.Enabled = False
                BFBotRlogin.Text = ResourceStrings.Texts(180)
                BFBotRlogin.Enabled = False
                RloginToolStripMenuItem.Text = ResourceStrings.Texts(180)
                RloginToolStripMenuItem.Enabled = False
                MenuRaw.Text = ResourceStrings.Texts(181)
                MenuRaw.Enabled = False
                BFBotRaw.Text = ResourceStrings.Texts(181)
                BFBotRaw.Enabled = False
                RawToolStripMenuItem.Text = ResourceStrings.Texts(181)
                RawToolStripMenuItem.Enabled = False
                MenuAlexa.Text = ResourceStrings.Texts(182)
                MenuAlexa.Enabled = False
                BFBotAlexa.Text = ResourceStrings.Texts(182)
                BFBotAlexa.Enabled = False
                AlexaToolStripMenuItem.Text = ResourceStrings.Texts(182)
                AlexaToolStripMenuItem.Enabled = False
                MenuInternetArchive.Text = ResourceStrings.Texts(183)
                MenuInternetArchive.Enabled = False
                BFBotInternetArchive.Text = ResourceStrings.Texts(183)
                BFBotInternetArchive.Enabled = False
                InternetArchiveToolStripMenuItem.Text = ResourceStrings.Texts(183)
                InternetArchiveToolStripMenuItem.Enabled = False
                MenuMotorDeBusca.Text = ResourceStrings.Texts(184)
                MenuMotorDeBusca.Enabled = False
                BFBotMotorDeBusca.Text = ResourceStrings.Texts(184)
                BFBotMotorDeBusca.Enabled = False
                MotorDeBuscaToolStripMenuItem.Text = ResourceStrings.Texts(184)
                MotorDeBuscaToolStripMenuItem.Enabled = False
            End With
        End If

        ' Set the enables for the various sub menus
        If MenuRemoteDesktop.Enabled Or _
        MenuSSH.Enabled Or _
        MenuTelnet.Enabled Or _
        MenuRlogin.Enabled Or _
        MenuRaw.Enabled Then
            ' A group parent follows its children: it is enabled when any of MenuItemNine to
            ' MenuItemThirteen is enabled. This reads the Enabled values set above, so it must run
            ' after all the branches.
            MenuConectar.Enabled = True
            ConectarToolStripMenuItem.Enabled = True
        Else
            MenuConectar.Enabled = False
            ConectarToolStripMenuItem.Enabled = False
        End If

        ' SecondMenuItem and its popup group follow Third, Fourth and Fifth. Only the host-name
        ' branch enables those three, so this group is enabled only for host names.
        If MenuAlexa.Enabled Or _
        MenuInternetArchive.Enabled Or _
        MenuMotorDeBusca.Enabled Then
            MenuUtilidadesWeb.Enabled = True
            UtilidadesWebToolStripMenuItem.Enabled = True
        Else
            MenuUtilidadesWeb.Enabled = False
            UtilidadesWebToolStripMenuItem.Enabled = False
        End If

        ' Runs last, once every caption and Enabled value is final.
        RebuildMenus()

    End Sub

    ''' <summary>
    ''' Menu handlers only forward to the text area's own routines. With On Error Resume Next, an
    ''' error there is swallowed and the click has no further effect.
    ''' </summary>
    Private Sub OnUndoClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        BoxEditorDeTexto.Undo()
    End Sub

    Private Sub OnRedoClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        BoxEditorDeTexto.Redo()
    End Sub

    Private Sub OnCutClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        BoxEditorDeTexto.Cut()
    End Sub

    Private Sub OnPasteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        BoxEditorDeTexto.Paste()
    End Sub

    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        BoxEditorDeTexto.SelectedText = String.Empty
    End Sub

    Private Sub OnFindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalizarToolStripMenuItem.Click
        On Error Resume Next
        SendToFindWindow(sender, e)
    End Sub

    Private Sub OnReplaceClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        SendToFindWindow(sender, e)
    End Sub

    Private Sub OnWrapClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        BoxEditorDeTexto.WordWrap = Not BoxEditorDeTexto.WordWrap
    End Sub

    Private Sub OnPrintClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripMenuItem.Click, BFBotImprimir.Click, MenuImprimir.Click
        On Error Resume Next
        PrintText(sender, e)
    End Sub

    Private Sub OnPreviewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreverToolStripMenuItem.Click
        On Error Resume Next
        PreviewText(sender, e)
    End Sub

    Private Sub OnExportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ExportReport(sender, e)
    End Sub

    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        SaveText()
    End Sub

    Private Sub OnOpenClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ExportReport(sender, e)
    End Sub

    Private Sub OnNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NovoToolStripMenuItem.Click
        On Error Resume Next
        BoxEditorDeTexto.Clear()
    End Sub

    Private Sub ZoomOut(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles ReduzirToolStripMenuItem.Click, BFBotReduzir.Click
        On Error Resume Next

        ' Steps by whole units. Starting from the default of 1.0, the factor stays between 1 and
        ' 10. A fractional value set elsewhere, such as 1.5, would step out to 0.5, because only
        ' the starting value is checked.
        If BoxEditorDeTexto.ZoomFactor > 1.0F Then
            BoxEditorDeTexto.ZoomFactor = BoxEditorDeTexto.ZoomFactor - 1.0F
        End If

    End Sub

    Private Sub ZoomIn(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles AmpliarToolStripMenuItem.Click, BFBotAmpliar.Click
        On Error Resume Next

        ' 10 is the upper stop. From 9.5, one more step still gives 10.5.
        If BoxEditorDeTexto.ZoomFactor < 10.0F Then
            BoxEditorDeTexto.ZoomFactor = BoxEditorDeTexto.ZoomFactor + 1.0F
        End If

    End Sub

    Private Sub SelectAll(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles SeleccionarTudoToolStripMenuItem.Click, BFBotSeleccionarTudo.Click, MenuSeleccionarTudo.Click
        On Error Resume Next

        ' Select all
        BoxEditorDeTexto.Focus()
        ' Focus comes first because, with the default HideSelection, a selection in an unfocused
        ' box is not drawn.
        BoxEditorDeTexto.SelectionStart = 0
        BoxEditorDeTexto.SelectionLength = BoxEditorDeTexto.TextLength
    End Sub

    Private Sub CopyText(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles CopiarToolStripMenuItem.Click, BFBotCopiar.Click, MenuCopiar.Click
        On Error Resume Next
        BoxEditorDeTexto.Copy()

    End Sub

    ' Find a phrase

    Private Sub SendToFindWindow(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs)
        On Error Resume Next

        BoxEditorDeTexto.Focus()

        ' The find box is cleared when nothing is selected, so text from an earlier search is not
        ' carried over.
        If BoxEditorDeTexto.SelectedText <> String.Empty Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = BoxEditorDeTexto.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If

        My.Forms.FindDialog.AsignaRichtextBox(BoxEditorDeTexto)
        My.Forms.FindDialog.AsignaForm(Me)

        BoxEditorDeTexto.Focus()

        ' TopMost keeps the find window above this and other ordinary windows while the user moves
        ' between them.
        My.Forms.FindDialog.TopMost = True
        ' Show must come before focusing FindTextBox, because a control on a hidden form cannot
        ' take focus.
        My.Forms.FindDialog.Show()
        My.Forms.FindDialog.TextBoxDescripcion.Focus()

    End Sub


    ''' <summary>
    ''' Runs SaveText and nothing else.
    ''' </summary>
    Private Sub OnSaveMenuClick(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles GravarToolStripMenuItem.Click, BFBotGuardar.Click, MenuGravar.Click
        On Error Resume Next
        SaveText()
    End Sub

    ''' <summary>
    ''' Copies the notes into a scratch box, hands the captured content to a new EditorWindow, builds
    ''' the file name, and runs the rest on a separate STA thread so this window stays responsive.
    ''' </summary>
    Private Sub ExportReport(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs)
        ' Any failing step is skipped and the next one runs, so the thread is started even if
        ' capture or name building fails.
        On Error Resume Next

        Dim exporter As New EditorWindow
        _renderBuffer = New PrintableRichTextBox
        Dim exportThread As Thread
        Dim worker As PublishWorker

        ' Only the font and the plain text are copied. The export therefore uses one font
        ' throughout and carries no colour or per-run formatting from the notes box.
        With _renderBuffer
            .Font = BoxEditorDeTexto.Font
            .Text = BoxEditorDeTexto.Text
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
        ' through TextPadding.PadText.
        exporter._fileName = ResourceStrings.Texts(187).Replace(StringLookup.GetString2(-118242308), BoxEnderecoIPCalc.Text & StringLookup.GetString2(-118242823) & TextPadding.PadText(IntegerParser.ParseInteger(ComboMasks.Text).ToString(), StringLookup.GetString2(-118234831), 2, 1, 0))

        worker = New PublishWorker(worker)
        ' _dialog is assigned before Start, so it is already in place when OpenDialog begins on
        ' the new thread.
        worker._dialog = exporter
        exportThread = New Thread(AddressOf worker.OpenDialog)
        ' New threads start in the multithreaded apartment, but Windows Forms objects and common
        ' dialogs need a single-threaded one. The apartment can only be set before Start, so this
        ' line must stay ahead of it.
        exportThread.SetApartmentState(ApartmentState.STA)
        ' IsBackground is left false, so the process does not exit while an export is still
        ' running, even after every window has closed.
        exportThread.Start()

    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click, BFBotSair.Click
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

    Private Sub OnFindToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFBotLocalizar.Click
        On Error Resume Next
        SendToFindWindow(sender, e)
    End Sub

    Private Sub OnPreviewToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        PreviewText(sender, e)
    End Sub

    ''' <summary>
    ''' The host the tools act on: the word around the selection, or the selection alone when it
    ''' lies inside that word, as UpdateMenuState captions it. Empty with nothing selected.
    ''' </summary>
    Private Function SelectedHost() As String
        If BoxEditorDeTexto.SelectedText.Length = 0 Then Return String.Empty
        Dim host As String = New CurrentWordInfo(BoxEditorDeTexto).GetWord()
        If LCase(host).Contains(LCase(BoxEditorDeTexto.SelectedText)) Then host = BoxEditorDeTexto.SelectedText
        Return host
    End Function

    ''' <summary>
    ''' Rebuilds the Custom submenus of the Tools menu and of the context menu from the saved
    ''' commands, each captioned with the host in place of its placeholder and enabled by its kind.
    ''' </summary>
    Private Sub RebuildMenus()
        On Error Resume Next

        Dim host As String = SelectedHost()
        Dim kind As Integer
        If host = String.Empty Then
            kind = 0
        ElseIf TextPatterns.IpAddressPattern.IsMatch(host) Or LCase(host) = StringLookup.GetString2(-118236842) Then
            kind = 1
        ElseIf TextPatterns.HostNamePattern.IsMatch(host) Then
            kind = 2
        Else
            kind = 3
        End If

        CustomizadosToolStripMenuItem.DropDownItems.Clear()
        MenuCustomizados.DropDownItems.Clear()
        Dim index As Integer = 0
        For Each item As SavedItem In SharedState2._itemsByName.Values
            Dim caption As String = TextReplacer.ReplaceIgnoreCase(item.Arguments, StringLookup.GetString2(-118242994), host)
            Dim enable As Boolean
            Select Case item.Kind
                Case SavedItem.ItemKind.Always : enable = True
                Case SavedItem.ItemKind.Disabled : enable = False
                Case SavedItem.ItemKind.AnyText : enable = (kind > 0)
                Case SavedItem.ItemKind.IpOrHost : enable = (kind = 1 Or kind = 2)
                Case SavedItem.ItemKind.IpAddress : enable = (kind = 1)
                Case SavedItem.ItemKind.HostName : enable = (kind = 2)
            End Select
            For Each menu As ToolStripMenuItem In New ToolStripMenuItem() {CustomizadosToolStripMenuItem, MenuCustomizados}
                Dim entry As New ToolStripMenuItem(caption, Nothing, AddressOf RunSavedEntry)
                entry.Tag = index
                entry.Enabled = enable
                menu.DropDownItems.Add(entry)
            Next
            index += 1
        Next
    End Sub

    Private Sub RunSavedEntry(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, ToolStripMenuItem).Tag), SelectedHost())
    End Sub

    ''' <summary>
    ''' Saves the text area to the file chosen in the save dialog, as rich text when the name ends
    ''' in .rtf and as plain text otherwise.
    ''' </summary>
    Private Sub SaveText()
        If SaveFileDialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        If SaveFileDialog.FileName.ToLower.EndsWith(".rtf") Then
            BoxEditorDeTexto.SaveFile(SaveFileDialog.FileName, RichTextBoxStreamType.RichText)
        Else
            BoxEditorDeTexto.SaveFile(SaveFileDialog.FileName, RichTextBoxStreamType.PlainText)
        End If
    End Sub

    ''' <summary>
    ''' Character of the text area where the next printed page starts.
    ''' </summary>
    Private _printPosition As Integer

    Private Function NewTextDocument() As Drawing.Printing.PrintDocument
        Dim document As New Drawing.Printing.PrintDocument
        AddHandler document.PrintPage, AddressOf DrawTextPage
        _printPosition = 0
        Return document
    End Function

    Private Sub PrintText(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As New PrintDialog
        dialog.Document = NewTextDocument()
        If dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then dialog.Document.Print()
    End Sub

    Private Sub PreviewText(ByVal sender As Object, ByVal e As EventArgs)
        Dim preview As New PrintPreviewDialog
        preview.Document = NewTextDocument()
        PrintFromToolBar(preview)
        preview.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Draws as much of the text area as fits within the margins, and asks for another page while
    ''' text is left.
    ''' </summary>
    Private Sub DrawTextPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim rest As String = BoxEditorDeTexto.Text.Substring(_printPosition)
        Dim chars, lines As Integer
        e.Graphics.MeasureString(rest, BoxEditorDeTexto.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, chars, lines)
        e.Graphics.DrawString(rest.Substring(0, chars), BoxEditorDeTexto.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        _printPosition += chars
        e.HasMorePages = chars > 0 And _printPosition < BoxEditorDeTexto.TextLength
        If Not e.HasMorePages Then _printPosition = 0
    End Sub

    ''' <summary>
    ''' Captions and enables the host tools for the current selection whenever it changes and
    ''' whenever the context menu or the Tools menu opens.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BoxEditorDeTexto.SelectionChanged, MenuDoEditor.Opening, FerramentasToolStripMenuItem.DropDownOpening
        UpdateMenuState()
    End Sub

    ''' <summary>
    ''' Opens the selection in the editor window, or the whole text through ExportReport when
    ''' nothing is selected.
    ''' </summary>
    Private Sub OpenInEditor(ByVal sender As Object, ByVal e As EventArgs) Handles EditorDeTextoToolStripMenuItem.Click, BFBotEditarTexto.Click, MenuEditorDeTexto.Click
        On Error Resume Next
        If BoxEditorDeTexto.SelectedText <> String.Empty Then
            ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), BoxEditorDeTexto.SelectedText)
        Else
            ExportReport(sender, e)
        End If
    End Sub

    Private Sub OnPingHostClick(ByVal sender As Object, ByVal e As EventArgs) Handles PingarHostToolStripMenuItem.Click, BFBotPingarHost.Click, MenuPingar.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), SelectedHost())
    End Sub

    Private Sub OnTraceRouteClick(ByVal sender As Object, ByVal e As EventArgs) Handles TraceRouteToolStripMenuItem.Click, BFBotTraceRoute.Click, MenuTraceroute.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), SelectedHost())
    End Sub

    Private Sub OnResolveClick(ByVal sender As Object, ByVal e As EventArgs) Handles ResolverDNSToolStripMenuItem.Click, BFBotResolverDominio.Click, MenuResolverNomeDns.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), SelectedHost())
    End Sub

    Private Sub OnWhoisClick(ByVal sender As Object, ByVal e As EventArgs) Handles WhoisDominioToolStripMenuItem.Click, BFBotWhoisDominio.Click, MenuWhoisDominio.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), SelectedHost())
    End Sub

    Private Sub OnPortScanClick(ByVal sender As Object, ByVal e As EventArgs) Handles PortScannerToolStripMenuItem.Click, BFBotPortScanner.Click, MenuPortScan.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), SelectedHost())
    End Sub

    Private Sub OnWmiClick(ByVal sender As Object, ByVal e As EventArgs) Handles QueriesWMIToolStripMenuItem.Click, BFBotWMIQuery.Click, MenuQueriesWMI.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), SelectedHost())
    End Sub

    Private Sub OnBrowseClick(ByVal sender As Object, ByVal e As EventArgs) Handles NavegarToolStripMenuItem.Click, BFBotNavegar.Click, MenuNavegador.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), SelectedHost())
    End Sub

    Private Sub OnRemoteDesktopClick(ByVal sender As Object, ByVal e As EventArgs) Handles RemoteDesktopToolStripMenuItem.Click, BFBotRemoteDesktop.Click, MenuRemoteDesktop.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), SelectedHost())
    End Sub

    Private Sub OnSshClick(ByVal sender As Object, ByVal e As EventArgs) Handles SSHToolStripMenuItem.Click, BFBotSSH.Click, MenuSSH.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), SelectedHost())
    End Sub

    Private Sub OnTelnetClick(ByVal sender As Object, ByVal e As EventArgs) Handles TelnetToolStripMenuItem.Click, BFBotTelnet.Click, MenuTelnet.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), SelectedHost())
    End Sub

    Private Sub OnRloginClick(ByVal sender As Object, ByVal e As EventArgs) Handles RloginToolStripMenuItem.Click, BFBotRlogin.Click, MenuRlogin.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), SelectedHost())
    End Sub

    Private Sub OnRawClick(ByVal sender As Object, ByVal e As EventArgs) Handles RawToolStripMenuItem.Click, BFBotRaw.Click, MenuRaw.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), SelectedHost())
    End Sub

    Private Sub OnAlexaClick(ByVal sender As Object, ByVal e As EventArgs) Handles AlexaToolStripMenuItem.Click, BFBotAlexa.Click, MenuAlexa.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), SelectedHost())
    End Sub

    Private Sub OnInternetArchiveClick(ByVal sender As Object, ByVal e As EventArgs) Handles InternetArchiveToolStripMenuItem.Click, BFBotInternetArchive.Click, MenuInternetArchive.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), SelectedHost())
    End Sub

    Private Sub OnSearchEngineClick(ByVal sender As Object, ByVal e As EventArgs) Handles MotorDeBuscaToolStripMenuItem.Click, BFBotMotorDeBusca.Click, MenuMotorDeBusca.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), SelectedHost())
    End Sub

    ''' <summary>
    ''' The tools panel: each button runs its tool on the text of the box beside it.
    ''' </summary>
    Private Sub OnPanelPingClick(ByVal sender As Object, ByVal e As EventArgs) Handles BotPingar.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), BoxPingar.Text)
    End Sub

    Private Sub OnPanelTraceRouteClick(ByVal sender As Object, ByVal e As EventArgs) Handles BotTraceRoute.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), BoxTraceRoute.Text)
    End Sub

    Private Sub OnPanelResolveClick(ByVal sender As Object, ByVal e As EventArgs) Handles BotResolver.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), BoxResolver.Text)
    End Sub

    Private Sub OnPanelWhoisClick(ByVal sender As Object, ByVal e As EventArgs) Handles BotWhois.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), BoxWhois.Text)
    End Sub

    Private Sub OnPanelPortScanClick(ByVal sender As Object, ByVal e As EventArgs) Handles BotPortScan.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), BoxPortScan.Text)
    End Sub

    Private Sub OnPanelWmiClick(ByVal sender As Object, ByVal e As EventArgs) Handles BotQueriesWMI.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), BoxQueriesWMI.Text)
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles AjudaSubToolStripMenuItem.Click, BFBotAjuda.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

    Private Sub OnAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles AcercaToolStripMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub

    ''' <summary>
    ''' The homepage opens as the main window's homepage button opens it.
    ''' </summary>
    Private Sub OnVisitHomepageClick(ByVal sender As Object, ByVal e As EventArgs) Handles VisitHomePageToolStripMenuItem.Click, BFBotVisitHomepage.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

    ''' <summary>
    ''' Hides the window behind its tray icon; a click on the icon brings it back.
    ''' </summary>
    Private Sub HideToTray(ByVal sender As Object, ByVal e As EventArgs) Handles BFBotSystemTray.Click, SystemTrayToolStripMenuItem.Click
        On Error Resume Next
        NotifyIcon.Text = Me.Text
        NotifyIcon.Visible = True
        Me.Hide()
    End Sub

    Private Sub OnTrayIconClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon.MouseClick
        On Error Resume Next
        NotifyIcon.Visible = False
        Me.Show()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Closes every tool window, leaving this window and the program's main window (MainWindow) open.
    ''' </summary>
    Private Sub CloseToolWindows(ByVal sender As Object, ByVal e As EventArgs) Handles BotFecharJanelas.Click
        On Error Resume Next
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If openForm IsNot Me AndAlso Not TypeOf openForm Is MainWindow Then openForm.Close()
        Next
    End Sub
End Class
