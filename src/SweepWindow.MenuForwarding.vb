Imports System.Text

Partial Friend NotInheritable Class SweepWindow
    Inherits Form

#Region "Methods"

    ''' <summary>
    ''' Relabels and enables the lookup and filter commands from the current selection in
    ''' RichTextBoxResultados. Each command exists as three controls that always receive the same text and
    ''' Enabled value. A change to one control of a triple therefore belongs in all three, and in
    ''' every branch below. There are four outcomes: an address, a host name, other text, or no
    ''' selection.
    ''' </summary>
    Private Sub RefreshSearchResults() Handles RichTextBoxResultados.SelectionChanged, EditorContextMenu.Opening, Item237.DropDownOpening
        ' Any statement that fails is skipped and the next one runs. One failing control keeps its
        ' old text and state while the rest are still updated, and the caller never sees an
        ' exception.
        On Error Resume Next
        Dim d As StringBuilder
        Dim sx = RichTextBoxResultados.SelectedText
        ' An empty selection takes text 137 here and the fixed, disabled labels in the last
        ' branch. The same length test is repeated below.
        If sx.Length > 0 Then
            LocalizeHostAddress.Text = ResourceStrings.Texts(136)
        Else
            LocalizeHostAddress.Text = ResourceStrings.Texts(137)
        End If
        If sx.Length > 0 Then

            ' The word is taken from the caret position in RichTextBoxResultados, not from the selection, so
            ' it may be wider or narrower than what is selected.
            Dim y2 As New CurrentWordInfo(RichTextBoxResultados)
            Dim sp = y2.GetWordStart()
            ' sl is the offset just past the word: a word starting at 10 with length 5 gives 15.
            Dim sl = y2.GetWordStart() + y2.GetWordLength()
            Dim sz = y2.GetWordLength()
            Dim eln = y2.GetWord()
            ' A selection that lies inside the word, compared without regard to case, replaces the
            ' word. Selecting part of a longer token therefore labels the commands with just that
            ' part. When the selection reaches past the word, the whole word is kept. Example:
            ' word "ab.cd" with selection "CD" gives eln = "CD", keeping the selection's own
            ' casing.
            If LCase(eln).Contains(LCase(RichTextBoxResultados.SelectedText)) Then eln = RichTextBoxResultados.SelectedText
            Dim cms = EditorContextMenu.Items
            ' The address test runs first, so text that matches both the address pattern and the
            ' host-name pattern gets the address labels. The second test compares the lowered word
            ' with one fixed string, so that value counts as an address in any letter case. Or
            ' evaluates both sides even when the first is already true.
            If TextPatterns.IpAddressPattern.IsMatch(eln) Or LCase(eln) = StringLookup.GetString2(-118236842) Then
                ' Each group below builds one label from a resource template by replacing every
                ' occurrence of the placeholder with eln. That label then goes to all three
                ' controls of the group.
                d = New StringBuilder
                d.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), eln))
                LocalIPAddressHostCmd.Text = d.ToString
                LocalIPAddressHostCmd.Enabled = True
                FirstPageButton.Text = d.ToString
                FirstPageButton.Enabled = True
                ActualSizeMenuItem.Text = d.ToString
                ActualSizeMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), eln))
                RemoteIPAddressHostCmd.Text = d.ToString
                RemoteIPAddressHostCmd.Enabled = True
                NewToolButton.Text = d.ToString
                NewToolButton.Enabled = True
                ZoomOutButton.Text = d.ToString
                ZoomOutButton.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), eln))
                WindowMenuItem.Text = d.ToString
                WindowMenuItem.Enabled = True
                LocalTCP_IPToolStripMenuItem.Text = d.ToString
                LocalTCP_IPToolStripMenuItem.Enabled = True
                RotateMenuItem.Text = d.ToString
                RotateMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), eln))
                NewWindowMenuItem.Text = d.ToString
                NewWindowMenuItem.Enabled = True
                SaveToolButton.Text = d.ToString
                SaveToolButton.Enabled = True
                FitMenuItem.Text = d.ToString
                FitMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), eln))
                CloseWindowMenuItem.Text = d.ToString
                CloseWindowMenuItem.Enabled = True
                PrintToolButton.Text = d.ToString
                PrintToolButton.Enabled = True
                ZoomInButton.Text = d.ToString
                ZoomInButton.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), eln))
                RemoteTCP_UDPCmd.Text = d.ToString
                RemoteTCP_UDPCmd.Enabled = True
                RemoteTCP_UDPToolStripMenuItem.Text = d.ToString
                RemoteTCP_UDPToolStripMenuItem.Enabled = True
                OpenRemoteTCP_UDPToolStripMenuItem.Text = d.ToString
                OpenRemoteTCP_UDPToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), eln))
                SortDescendingMenuItem.Text = d.ToString
                SortDescendingMenuItem.Enabled = True
                FullScreenButton.Text = d.ToString
                FullScreenButton.Enabled = True
                OpenTCP_36_ToolStripMenuItem.Text = d.ToString
                OpenTCP_36_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), eln))
                SelectAllMenuItem.Text = d.ToString
                SelectAllMenuItem.Enabled = True
                IP_DeterminationToolStripMenuItem.Text = d.ToString
                IP_DeterminationToolStripMenuItem.Enabled = True
                OpenIP_DeterminationToolStripMenuItem.Text = d.ToString
                OpenIP_DeterminationToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), eln))
                SortByNameMenuItem.Text = d.ToString
                SortByNameMenuItem.Enabled = True
                FTP_26_ToolStripMenuItem.Text = d.ToString
                FTP_26_ToolStripMenuItem.Enabled = True
                OpenFTP_26_ToolStripMenuItem.Text = d.ToString
                OpenFTP_26_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), eln))
                SortByDateMenuItem.Text = d.ToString
                SortByDateMenuItem.Enabled = True
                EMail_25_ToolStripMenuItem.Text = d.ToString
                EMail_25_ToolStripMenuItem.Enabled = True
                OpenEMail_25_ToolStripMenuItem.Text = d.ToString
                OpenEMail_25_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), eln))
                SortBySizeMenuItem.Text = d.ToString
                SortBySizeMenuItem.Enabled = True
                HTTP_80_ToolStripMenuItem.Text = d.ToString
                HTTP_80_ToolStripMenuItem.Enabled = True
                OpenHTTP_80_ToolStripMenuItem.Text = d.ToString
                OpenHTTP_80_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), eln))
                SortByTypeMenuItem.Text = d.ToString
                SortByTypeMenuItem.Enabled = True
                IMAP_SSL_993_ToolStripMenuItem.Text = d.ToString
                IMAP_SSL_993_ToolStripMenuItem.Enabled = True
                OpenIMAP_SSL_993_ToolStripMenuItem.Text = d.ToString
                OpenIMAP_SSL_993_ToolStripMenuItem.Enabled = True

                ' For an address the last three groups get their labels but stay disabled. Only
                ' the host-name branch enables them.
                d = New StringBuilder
                d.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), eln))
                ListViewMenuItem.Text = d.ToString
                ListViewMenuItem.Enabled = False
                SMTP_SSL_465_ToolStripMenuItem.Text = d.ToString
                SMTP_SSL_465_ToolStripMenuItem.Enabled = False
                OpenSMTP_SSL_465_ToolStripMenuItem.Text = d.ToString
                OpenSMTP_SSL_465_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), eln))
                ThumbViewMenuItem.Text = d.ToString
                ThumbViewMenuItem.Enabled = False
                LocalUDP_68_ToolStripMenuItem.Text = d.ToString
                LocalUDP_68_ToolStripMenuItem.Enabled = False
                OpenLocalUDP_68_ToolStripMenuItem.Text = d.ToString
                OpenLocalUDP_68_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), eln))
                DetailViewMenuItem.Text = d.ToString
                DetailViewMenuItem.Enabled = False
                RemoteUDP_123_ToolStripMenuItem.Text = d.ToString
                RemoteUDP_123_ToolStripMenuItem.Enabled = False
                OpenRemoteUDP_123_ToolStripMenuItem.Text = d.ToString
                OpenRemoteUDP_123_ToolStripMenuItem.Enabled = False
            ElseIf TextPatterns.HostNamePattern.IsMatch(eln) Then
                d = New StringBuilder
                d.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), eln))
                LocalIPAddressHostCmd.Text = d.ToString
                LocalIPAddressHostCmd.Enabled = True
                FirstPageButton.Text = d.ToString
                FirstPageButton.Enabled = True
                ActualSizeMenuItem.Text = d.ToString
                ActualSizeMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), eln))
                RemoteIPAddressHostCmd.Text = d.ToString
                RemoteIPAddressHostCmd.Enabled = True
                NewToolButton.Text = d.ToString
                NewToolButton.Enabled = True
                ZoomOutButton.Text = d.ToString
                ZoomOutButton.Enabled = True

                ' Host names use their own templates 153 and 154 for these two groups. The groups
                ' before and after them, up to the last three, share templates with the address
                ' branch.
                d = New StringBuilder
                d.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), eln))
                WindowMenuItem.Text = d.ToString
                WindowMenuItem.Enabled = True
                LocalTCP_IPToolStripMenuItem.Text = d.ToString
                LocalTCP_IPToolStripMenuItem.Enabled = True
                RotateMenuItem.Text = d.ToString
                RotateMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), eln))
                NewWindowMenuItem.Text = d.ToString
                NewWindowMenuItem.Enabled = True
                SaveToolButton.Text = d.ToString
                SaveToolButton.Enabled = True
                FitMenuItem.Text = d.ToString
                FitMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), eln))
                CloseWindowMenuItem.Text = d.ToString
                CloseWindowMenuItem.Enabled = True
                PrintToolButton.Text = d.ToString
                PrintToolButton.Enabled = True
                ZoomInButton.Text = d.ToString
                ZoomInButton.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), eln))
                RemoteTCP_UDPCmd.Text = d.ToString
                RemoteTCP_UDPCmd.Enabled = True
                RemoteTCP_UDPToolStripMenuItem.Text = d.ToString
                RemoteTCP_UDPToolStripMenuItem.Enabled = True
                OpenRemoteTCP_UDPToolStripMenuItem.Text = d.ToString
                OpenRemoteTCP_UDPToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), eln))
                SortDescendingMenuItem.Text = d.ToString
                SortDescendingMenuItem.Enabled = True
                FullScreenButton.Text = d.ToString
                FullScreenButton.Enabled = True
                OpenTCP_36_ToolStripMenuItem.Text = d.ToString
                OpenTCP_36_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), eln))
                SelectAllMenuItem.Text = d.ToString
                SelectAllMenuItem.Enabled = True
                IP_DeterminationToolStripMenuItem.Text = d.ToString
                IP_DeterminationToolStripMenuItem.Enabled = True
                OpenIP_DeterminationToolStripMenuItem.Text = d.ToString
                OpenIP_DeterminationToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), eln))
                SortByNameMenuItem.Text = d.ToString
                SortByNameMenuItem.Enabled = True
                FTP_26_ToolStripMenuItem.Text = d.ToString
                FTP_26_ToolStripMenuItem.Enabled = True
                OpenFTP_26_ToolStripMenuItem.Text = d.ToString
                OpenFTP_26_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), eln))
                SortByDateMenuItem.Text = d.ToString
                SortByDateMenuItem.Enabled = True
                EMail_25_ToolStripMenuItem.Text = d.ToString
                EMail_25_ToolStripMenuItem.Enabled = True
                OpenEMail_25_ToolStripMenuItem.Text = d.ToString
                OpenEMail_25_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), eln))
                SortBySizeMenuItem.Text = d.ToString
                SortBySizeMenuItem.Enabled = True
                HTTP_80_ToolStripMenuItem.Text = d.ToString
                HTTP_80_ToolStripMenuItem.Enabled = True
                OpenHTTP_80_ToolStripMenuItem.Text = d.ToString
                OpenHTTP_80_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), eln))
                SortByTypeMenuItem.Text = d.ToString
                SortByTypeMenuItem.Enabled = True
                IMAP_SSL_993_ToolStripMenuItem.Text = d.ToString
                IMAP_SSL_993_ToolStripMenuItem.Enabled = True
                OpenIMAP_SSL_993_ToolStripMenuItem.Text = d.ToString
                OpenIMAP_SSL_993_ToolStripMenuItem.Enabled = True

                ' These last three groups use templates 155 to 157 and are enabled only in this
                ' branch.
                d = New StringBuilder
                d.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), eln))
                ListViewMenuItem.Text = d.ToString
                ListViewMenuItem.Enabled = True
                SMTP_SSL_465_ToolStripMenuItem.Text = d.ToString
                SMTP_SSL_465_ToolStripMenuItem.Enabled = True
                OpenSMTP_SSL_465_ToolStripMenuItem.Text = d.ToString
                OpenSMTP_SSL_465_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), eln))
                ThumbViewMenuItem.Text = d.ToString
                ThumbViewMenuItem.Enabled = True
                LocalUDP_68_ToolStripMenuItem.Text = d.ToString
                LocalUDP_68_ToolStripMenuItem.Enabled = True
                OpenLocalUDP_68_ToolStripMenuItem.Text = d.ToString
                OpenLocalUDP_68_ToolStripMenuItem.Enabled = True

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), eln))
                DetailViewMenuItem.Text = d.ToString
                DetailViewMenuItem.Enabled = True
                RemoteUDP_123_ToolStripMenuItem.Text = d.ToString
                RemoteUDP_123_ToolStripMenuItem.Enabled = True
                OpenRemoteUDP_123_ToolStripMenuItem.Text = d.ToString
                OpenRemoteUDP_123_ToolStripMenuItem.Enabled = True
            Else
                ' Text that is neither an address nor a host name still shows eln in every label,
                ' but with templates 158 to 169 and every command disabled. The last three groups
                ' reuse templates 150 to 152 from the address branch.
                d = New StringBuilder
                d.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), eln))
                LocalIPAddressHostCmd.Text = d.ToString
                LocalIPAddressHostCmd.Enabled = False
                FirstPageButton.Text = d.ToString
                FirstPageButton.Enabled = False
                ActualSizeMenuItem.Text = d.ToString
                ActualSizeMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), eln))
                RemoteIPAddressHostCmd.Text = d.ToString
                RemoteIPAddressHostCmd.Enabled = False
                NewToolButton.Text = d.ToString
                NewToolButton.Enabled = False
                ZoomOutButton.Text = d.ToString
                ZoomOutButton.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), eln))
                WindowMenuItem.Text = d.ToString
                WindowMenuItem.Enabled = False
                LocalTCP_IPToolStripMenuItem.Text = d.ToString
                LocalTCP_IPToolStripMenuItem.Enabled = False
                RotateMenuItem.Text = d.ToString
                RotateMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), eln))
                NewWindowMenuItem.Text = d.ToString
                NewWindowMenuItem.Enabled = False
                SaveToolButton.Text = d.ToString
                SaveToolButton.Enabled = False
                FitMenuItem.Text = d.ToString
                FitMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), eln))
                CloseWindowMenuItem.Text = d.ToString
                CloseWindowMenuItem.Enabled = False
                PrintToolButton.Text = d.ToString
                PrintToolButton.Enabled = False
                ZoomInButton.Text = d.ToString
                ZoomInButton.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), eln))
                RemoteTCP_UDPCmd.Text = d.ToString
                RemoteTCP_UDPCmd.Enabled = False
                RemoteTCP_UDPToolStripMenuItem.Text = d.ToString
                RemoteTCP_UDPToolStripMenuItem.Enabled = False
                OpenRemoteTCP_UDPToolStripMenuItem.Text = d.ToString
                OpenRemoteTCP_UDPToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), eln))
                SortDescendingMenuItem.Text = d.ToString
                SortDescendingMenuItem.Enabled = False
                FullScreenButton.Text = d.ToString
                FullScreenButton.Enabled = False
                OpenTCP_36_ToolStripMenuItem.Text = d.ToString
                OpenTCP_36_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), eln))
                SelectAllMenuItem.Text = d.ToString
                SelectAllMenuItem.Enabled = False
                IP_DeterminationToolStripMenuItem.Text = d.ToString
                IP_DeterminationToolStripMenuItem.Enabled = False
                OpenIP_DeterminationToolStripMenuItem.Text = d.ToString
                OpenIP_DeterminationToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), eln))
                SortByNameMenuItem.Text = d.ToString
                SortByNameMenuItem.Enabled = False
                FTP_26_ToolStripMenuItem.Text = d.ToString
                FTP_26_ToolStripMenuItem.Enabled = False
                OpenFTP_26_ToolStripMenuItem.Text = d.ToString
                OpenFTP_26_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), eln))
                SortByDateMenuItem.Text = d.ToString
                SortByDateMenuItem.Enabled = False
                EMail_25_ToolStripMenuItem.Text = d.ToString
                EMail_25_ToolStripMenuItem.Enabled = False
                OpenEMail_25_ToolStripMenuItem.Text = d.ToString
                OpenEMail_25_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), eln))
                SortBySizeMenuItem.Text = d.ToString
                SortBySizeMenuItem.Enabled = False
                HTTP_80_ToolStripMenuItem.Text = d.ToString
                HTTP_80_ToolStripMenuItem.Enabled = False
                OpenHTTP_80_ToolStripMenuItem.Text = d.ToString
                OpenHTTP_80_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), eln))
                SortByTypeMenuItem.Text = d.ToString
                SortByTypeMenuItem.Enabled = False
                IMAP_SSL_993_ToolStripMenuItem.Text = d.ToString
                IMAP_SSL_993_ToolStripMenuItem.Enabled = False
                OpenIMAP_SSL_993_ToolStripMenuItem.Text = d.ToString
                OpenIMAP_SSL_993_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), eln))
                ListViewMenuItem.Text = d.ToString
                ListViewMenuItem.Enabled = False
                SMTP_SSL_465_ToolStripMenuItem.Text = d.ToString
                SMTP_SSL_465_ToolStripMenuItem.Enabled = False
                OpenSMTP_SSL_465_ToolStripMenuItem.Text = d.ToString
                OpenSMTP_SSL_465_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), eln))
                ThumbViewMenuItem.Text = d.ToString
                ThumbViewMenuItem.Enabled = False
                LocalUDP_68_ToolStripMenuItem.Text = d.ToString
                LocalUDP_68_ToolStripMenuItem.Enabled = False
                OpenLocalUDP_68_ToolStripMenuItem.Text = d.ToString
                OpenLocalUDP_68_ToolStripMenuItem.Enabled = False

                d = New StringBuilder
                d.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), eln))
                DetailViewMenuItem.Text = d.ToString
                DetailViewMenuItem.Enabled = False
                RemoteUDP_123_ToolStripMenuItem.Text = d.ToString
                RemoteUDP_123_ToolStripMenuItem.Enabled = False
                OpenRemoteUDP_123_ToolStripMenuItem.Text = d.ToString
                OpenRemoteUDP_123_ToolStripMenuItem.Enabled = False
            End If
            cms = Nothing
        Else
            ' With nothing selected, the labels are fixed texts 170 to 184 with no placeholder,
            ' and every command is disabled.
            Dim cms = EditorContextMenu.Items
            LocalIPAddressHostCmd.Text = ResourceStrings.Texts(170)
            LocalIPAddressHostCmd.Enabled = False
            FirstPageButton.Text = ResourceStrings.Texts(170)
            FirstPageButton.Enabled = False
            ActualSizeMenuItem.Text = ResourceStrings.Texts(170)
            ActualSizeMenuItem.Enabled = False

            RemoteIPAddressHostCmd.Text = ResourceStrings.Texts(171)
            RemoteIPAddressHostCmd.Enabled = False
            NewToolButton.Text = ResourceStrings.Texts(171)
            NewToolButton.Enabled = False
            ZoomOutButton.Text = ResourceStrings.Texts(171)
            ZoomOutButton.Enabled = False

            WindowMenuItem.Text = ResourceStrings.Texts(172)
            WindowMenuItem.Enabled = False
            LocalTCP_IPToolStripMenuItem.Text = ResourceStrings.Texts(172)
            LocalTCP_IPToolStripMenuItem.Enabled = False
            RotateMenuItem.Text = ResourceStrings.Texts(172)
            RotateMenuItem.Enabled = False

            NewWindowMenuItem.Text = ResourceStrings.Texts(173)
            NewWindowMenuItem.Enabled = False
            SaveToolButton.Text = ResourceStrings.Texts(173)
            SaveToolButton.Enabled = False
            FitMenuItem.Text = ResourceStrings.Texts(173)
            FitMenuItem.Enabled = False

            CloseWindowMenuItem.Text = ResourceStrings.Texts(174)
            CloseWindowMenuItem.Enabled = False
            PrintToolButton.Text = ResourceStrings.Texts(174)
            PrintToolButton.Enabled = False
            ZoomInButton.Text = ResourceStrings.Texts(174)
            ZoomInButton.Enabled = False

            RemoteTCP_UDPCmd.Text = ResourceStrings.Texts(175)
            RemoteTCP_UDPCmd.Enabled = False
            RemoteTCP_UDPToolStripMenuItem.Text = ResourceStrings.Texts(175)
            RemoteTCP_UDPToolStripMenuItem.Enabled = False
            OpenRemoteTCP_UDPToolStripMenuItem.Text = ResourceStrings.Texts(175)
            OpenRemoteTCP_UDPToolStripMenuItem.Enabled = False

            SortDescendingMenuItem.Text = ResourceStrings.Texts(176)
            SortDescendingMenuItem.Enabled = False
            FullScreenButton.Text = ResourceStrings.Texts(176)
            FullScreenButton.Enabled = False
            OpenTCP_36_ToolStripMenuItem.Text = ResourceStrings.Texts(176)
            OpenTCP_36_ToolStripMenuItem.Enabled = False

            SelectAllMenuItem.Text = ResourceStrings.Texts(177)
            SelectAllMenuItem.Enabled = False
            IP_DeterminationToolStripMenuItem.Text = ResourceStrings.Texts(177)
            IP_DeterminationToolStripMenuItem.Enabled = False
            OpenIP_DeterminationToolStripMenuItem.Text = ResourceStrings.Texts(177)
            OpenIP_DeterminationToolStripMenuItem.Enabled = False

            SortByNameMenuItem.Text = ResourceStrings.Texts(178)
            SortByNameMenuItem.Enabled = False
            FTP_26_ToolStripMenuItem.Text = ResourceStrings.Texts(178)
            FTP_26_ToolStripMenuItem.Enabled = False
            OpenFTP_26_ToolStripMenuItem.Text = ResourceStrings.Texts(178)
            OpenFTP_26_ToolStripMenuItem.Enabled = False

            SortByDateMenuItem.Text = ResourceStrings.Texts(179)
            SortByDateMenuItem.Enabled = False
            EMail_25_ToolStripMenuItem.Text = ResourceStrings.Texts(179)
            EMail_25_ToolStripMenuItem.Enabled = False
            OpenEMail_25_ToolStripMenuItem.Text = ResourceStrings.Texts(179)
            OpenEMail_25_ToolStripMenuItem.Enabled = False

            SortBySizeMenuItem.Text = ResourceStrings.Texts(180)
            SortBySizeMenuItem.Enabled = False
            HTTP_80_ToolStripMenuItem.Text = ResourceStrings.Texts(180)
            HTTP_80_ToolStripMenuItem.Enabled = False
            OpenHTTP_80_ToolStripMenuItem.Text = ResourceStrings.Texts(180)
            OpenHTTP_80_ToolStripMenuItem.Enabled = False

            SortByTypeMenuItem.Text = ResourceStrings.Texts(181)
            SortByTypeMenuItem.Enabled = False
            IMAP_SSL_993_ToolStripMenuItem.Text = ResourceStrings.Texts(181)
            IMAP_SSL_993_ToolStripMenuItem.Enabled = False
            OpenIMAP_SSL_993_ToolStripMenuItem.Text = ResourceStrings.Texts(181)
            OpenIMAP_SSL_993_ToolStripMenuItem.Enabled = False

            ListViewMenuItem.Text = ResourceStrings.Texts(182)
            ListViewMenuItem.Enabled = False
            SMTP_SSL_465_ToolStripMenuItem.Text = ResourceStrings.Texts(182)
            SMTP_SSL_465_ToolStripMenuItem.Enabled = False
            OpenSMTP_SSL_465_ToolStripMenuItem.Text = ResourceStrings.Texts(182)
            OpenSMTP_SSL_465_ToolStripMenuItem.Enabled = False

            ThumbViewMenuItem.Text = ResourceStrings.Texts(183)
            ThumbViewMenuItem.Enabled = False
            LocalUDP_68_ToolStripMenuItem.Text = ResourceStrings.Texts(183)
            LocalUDP_68_ToolStripMenuItem.Enabled = False
            OpenLocalUDP_68_ToolStripMenuItem.Text = ResourceStrings.Texts(183)
            OpenLocalUDP_68_ToolStripMenuItem.Enabled = False

            DetailViewMenuItem.Text = ResourceStrings.Texts(184)
            DetailViewMenuItem.Enabled = False
            RemoteUDP_123_ToolStripMenuItem.Text = ResourceStrings.Texts(184)
            RemoteUDP_123_ToolStripMenuItem.Enabled = False
            OpenRemoteUDP_123_ToolStripMenuItem.Text = ResourceStrings.Texts(184)
            OpenRemoteUDP_123_ToolStripMenuItem.Enabled = False
            cms = Nothing
        End If
        ' These conditions read the Enabled values just set in the branches above, so this block
        ' must stay after them. The sort menu and its companion command are enabled when any of
        ' the five groups they cover is enabled. For an address or a host name the
        ' SelectAllMenuItem group is enabled, so both turn on. For other text or no selection, all
        ' five are disabled and both turn off.
        If SelectAllMenuItem.Enabled Or SortByNameMenuItem.Enabled Or SortByDateMenuItem.Enabled Or SortBySizeMenuItem.Enabled Or SortByTypeMenuItem.Enabled Then
            SortMenuItem.Enabled = True
            OpenTCP_PromiscuousScServiceCmd.Enabled = True
        Else
            SortMenuItem.Enabled = False
            OpenTCP_PromiscuousScServiceCmd.Enabled = False
        End If
        ' The same rule applies to the view menu and its companion command. Their three groups are
        ' enabled only in the host-name branch, so these turn on only for a host name.
        If ListViewMenuItem.Enabled Or ThumbViewMenuItem.Enabled Or DetailViewMenuItem.Enabled Then
            ViewMenuItem.Enabled = True
            OpenRemote_SC_ServiceCmd.Enabled = True
        Else
            ViewMenuItem.Enabled = False
            OpenRemote_SC_ServiceCmd.Enabled = False
        End If
        ' This runs only after every text and Enabled value above is final.
        RebuildContextMenus()
    End Sub

    ''' <summary>
    ''' Each ForwardTo handler only passes its sender and arguments on. The error guard stops a
    ''' failure in the target handler from leaving the event.
    ''' </summary>
    Private Sub ForwardToStartSampling(sender As Object, e As EventArgs) Handles HelpToolButton.Click
        On Error Resume Next
        StartSampling(sender, e)
    End Sub

    Private Sub ForwardToTogglePause(sender As Object, e As EventArgs) Handles ToolStripButtonAbrir.Click
        On Error Resume Next
        TogglePause(sender, e)
    End Sub

    Private Sub ForwardToStopSampling(sender As Object, e As EventArgs) Handles ToolStripButtonParar.Click
        On Error Resume Next
        StopSampling(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedWord(sender As Object, e As EventArgs) Handles FirstPageButton.Click
        On Error Resume Next
        LookUpSelectedWord(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedPhrase(sender As Object, e As EventArgs) Handles NewToolButton.Click
        On Error Resume Next
        LookUpSelectedPhrase(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedCode(sender As Object, e As EventArgs) Handles LocalTCP_IPToolStripMenuItem.Click
        On Error Resume Next
        LookUpSelectedCode(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedAddress(sender As Object, e As EventArgs) Handles SaveToolButton.Click
        On Error Resume Next
        LookUpSelectedAddress(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedUser(sender As Object, e As EventArgs) Handles PrintToolButton.Click
        On Error Resume Next
        LookUpSelectedUser(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedHost(sender As Object, e As EventArgs) Handles RemoteTCP_UDPToolStripMenuItem.Click
        On Error Resume Next
        LookUpSelectedHost(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedDate(sender As Object, e As EventArgs) Handles FullScreenButton.Click
        On Error Resume Next
        LookUpSelectedDate(sender, e)
    End Sub

    Private Sub ForwardToFilterSelectedValue(sender As Object, e As EventArgs) Handles IP_DeterminationToolStripMenuItem.Click
        On Error Resume Next
        FilterSelectedValue(sender, e)
    End Sub

    Private Sub ForwardToFilterSelectedName(sender As Object, e As EventArgs) Handles FTP_26_ToolStripMenuItem.Click
        On Error Resume Next
        FilterSelectedName(sender, e)
    End Sub

    Private Sub ForwardToFilterSelectedKind(sender As Object, e As EventArgs) Handles EMail_25_ToolStripMenuItem.Click
        On Error Resume Next
        FilterSelectedKind(sender, e)
    End Sub

    Private Sub ForwardToFilterSelectedSource(sender As Object, e As EventArgs) Handles HTTP_80_ToolStripMenuItem.Click
        On Error Resume Next
        FilterSelectedSource(sender, e)
    End Sub

    Private Sub ForwardToFilterSelectedTarget(sender As Object, e As EventArgs) Handles IMAP_SSL_993_ToolStripMenuItem.Click
        On Error Resume Next
        FilterSelectedTarget(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedIp(sender As Object, e As EventArgs) Handles SMTP_SSL_465_ToolStripMenuItem.Click
        On Error Resume Next
        LookUpSelectedIp(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedSession(sender As Object, e As EventArgs) Handles LocalUDP_68_ToolStripMenuItem.Click
        On Error Resume Next
        LookUpSelectedSession(sender, e)
    End Sub

    Private Sub ForwardToLookUpSelectedUrl(sender As Object, e As EventArgs) Handles RemoteUDP_123_ToolStripMenuItem.Click
        On Error Resume Next
        LookUpSelectedUrl(sender, e)
    End Sub

    ''' <summary>
    ''' The factor steps down by whole units while it is above 1: 3 goes to 2, then to 1, and stops.
    ''' A fractional factor such as 1.5 still takes one more step, to 0.5.
    ''' </summary>
    Private Sub ZoomOut(sender As Object, e As EventArgs) Handles Item239.Click, EditMenuItem.Click
        On Error Resume Next
        If RichTextBoxResultados.ZoomFactor > 1.0F Then
            RichTextBoxResultados.ZoomFactor = RichTextBoxResultados.ZoomFactor - 1.0F
        End If
    End Sub

    ''' <summary>
    ''' The factor steps up by whole units while it is below 10: 9 goes to 10 and stops. A factor of
    ''' 9.5 still takes one more step, to 10.5.
    ''' </summary>
    Private Sub ZoomIn(sender As Object, e As EventArgs) Handles Item238A.Click, Item238B.Click
        On Error Resume Next
        If RichTextBoxResultados.ZoomFactor < 10.0F Then
            RichTextBoxResultados.ZoomFactor = RichTextBoxResultados.ZoomFactor + 1.0F
        End If
    End Sub

    ''' <summary>
    ''' Focus comes first so the selection is made in the active box. The selection runs from 0 to
    ''' TextLength, so empty text gives an empty selection.
    ''' </summary>
    Private Sub SelectAllText(sender As Object, e As EventArgs) Handles Item219B.Click
        On Error Resume Next
        RichTextBoxResultados.Focus()
        RichTextBoxResultados.SelectionStart = 0
        RichTextBoxResultados.SelectionLength = RichTextBoxResultados.TextLength
    End Sub

    ''' <summary>
    ''' Copies only what is currently selected in RichTextBoxResultados.
    ''' </summary>
    Private Sub CopyText(sender As Object, e As EventArgs) Handles Item220C.Click
        On Error Resume Next
        RichTextBoxResultados.Copy()
    End Sub

    ''' <summary>
    ''' Fills the search panel's box with the selection, or clears it when nothing is selected so an
    ''' earlier term is not carried over. It then shows the panel.
    ''' </summary>
    Private Sub SendSelectionToPanel(sender As Object, e As EventArgs) Handles PrintMenuItem.Click, Item236.Click
        On Error Resume Next
        RichTextBoxResultados.Focus()
        If RichTextBoxResultados.SelectedText <> String.Empty Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = RichTextBoxResultados.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If
        ' The Find dialog is given the text box to search and this form as its owner.
        My.Forms.FindDialog.AsignaRichtextBox(RichTextBoxResultados)
        My.Forms.FindDialog.AsignaForm(Me)
        RichTextBoxResultados.Focus()
        ' TopMost keeps the panel above this form once focus returns to it.
        My.Forms.FindDialog.TopMost = True
        My.Forms.FindDialog.Show()
        ' The search box takes focus only after Show, because a control on a hidden form cannot
        ' receive focus. Focus therefore ends in the panel, not in RichTextBoxResultados.
        My.Forms.FindDialog.TextBoxDescripcion.Focus()
    End Sub

    ''' <summary>
    ''' Calls SaveReportText without passing on sender or e.
    ''' </summary>
    Private Sub ForwardToSaveReportText(sender As Object, e As EventArgs) Handles Item221B.Click
        On Error Resume Next
        SaveReportText()
    End Sub

#End Region
End Class
