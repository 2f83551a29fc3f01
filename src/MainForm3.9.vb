Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation

Partial Friend NotInheritable Class MainForm3
    Inherits Form

    ''' <summary>
    ''' Sets every caption from ResourceStrings.Texts by fixed index, so each index used here must
    ''' exist in that table. Many indexes are shared by several controls across the menus, toolbar
    ''' and list items, so editing one entry changes the caption of all of them.
    ''' </summary>
    Private Sub ApplyLocalizedTexts()
        menuHeader.Text = ResourceStrings.Texts(247)
        contextmenuHost_Copy.Text = ResourceStrings.Texts(241)
        contextmenuHost_PingOnce.Text = ResourceStrings.Texts(240)
        contextmenuHost_PingContinuously.Text = ResourceStrings.Texts(216)
        contextmenuHost_Delete.Text = ResourceStrings.Texts(238)
        contextmenuHost_Ping.Text = ResourceStrings.Texts(241)
        contextmenuHost_EditProperties.Text = ResourceStrings.Texts(216)
        SecondToolStripButton.Text = ResourceStrings.Texts(238)
        EighthToolStripButton.Text = ResourceStrings.Texts(432)
        ThirdToolStripButton.Text = ResourceStrings.Texts(220)
        ThirteenthToolStripButton.Text = ResourceStrings.Texts(235)
        contextmenuHost_SearchSubnetContinuously.Text = ResourceStrings.Texts(221)
        SixthToolStripButton.Text = ResourceStrings.Texts(225)
        contextmenuHost_Rescan.Text = ResourceStrings.Texts(217)
        FifthToolStripButton.Text = ResourceStrings.Texts(236)
        contextmenuHost_Telnet.Text = ResourceStrings.Texts(218)
        contextmenuHost_EditFavourite.Text = ResourceStrings.Texts(209)
        contextmenuHost_PingFavourite.Text = ResourceStrings.Texts(430)
        contextmenuHost_DeleteFavourite.Text = ResourceStrings.Texts(431)
        menuTrayNotification.Text = ResourceStrings.Texts(229)
        menuRdp.Text = ResourceStrings.Texts(233)
        menuStatistics.Text = ResourceStrings.Texts(214)
        TwelfthToolStripButton.Text = ResourceStrings.Texts(239)
        menuWakeUpOnLan.Text = ResourceStrings.Texts(234)
        menuHttpMonitor.Text = ResourceStrings.Texts(231)
        menuHttpMonitorHTML.Text = ResourceStrings.Texts(213)
        EleventhToolStripButton.Text = ResourceStrings.Texts(226)
        SeventhToolStripButton.Text = ResourceStrings.Texts(219)
        menuChangeIp.Text = ResourceStrings.Texts(211)
        menuLogging.Text = ResourceStrings.Texts(244)
        menuEachResultReport.Text = ResourceStrings.Texts(212)
        menuAlwaysOntop.Text = ResourceStrings.Texts(230)
        menuOptions.Text = ResourceStrings.Texts(232)
        liFromFile.Text = ResourceStrings.Texts(280)
        miFile.Text = ResourceStrings.Texts(435)
        miFile1.Text = ResourceStrings.Texts(435)
        FirstButton.Text = ResourceStrings.Texts(316)
        SecondButton.Text = ResourceStrings.Texts(317)
        FourthButton.Text = ResourceStrings.Texts(226)
        ThirdButton.Text = ResourceStrings.Texts(432)
        FirstCheckBox.Text = ResourceStrings.Texts(326)
        ' The looked-up prefix is put in front of the translated text. The same prefix is used for
        ' the two options below.
        SecondCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(325)
        ThirdCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(326)
        miNewsletter1.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(327)
        miFeedback.Text = ResourceStrings.Texts(432)
        miContents.Text = ResourceStrings.Texts(210)
        ToolStripMenuItem1.Text = ResourceStrings.Texts(220)
        liRDP.Text = ResourceStrings.Texts(246)
        liWakeUp.Text = ResourceStrings.Texts(235)
        liSettings.Text = ResourceStrings.Texts(137)
        liSearchSubnet.Text = ResourceStrings.Texts(227)
        liShowInNotificationArea.Text = ResourceStrings.Texts(222)
        liShowStatistics.Text = ResourceStrings.Texts(433)
        liShowCommandWindow.Text = ResourceStrings.Texts(434)
        liSearchSubnetWPing.Text = ResourceStrings.Texts(221)
        liWakeUpOnLan.Text = ResourceStrings.Texts(225)
        liTelnet.Text = ResourceStrings.Texts(217)
        ThirteenthLabel.Text = ResourceStrings.Texts(295)
        ' The looked-up suffix is added after the translated label text. Other labels below use
        ' different suffixes.
        TenthLabel.Text = ResourceStrings.Texts(426) & StringLookup.GetString2(-118227757)
        EighteenthLabel.Text = ResourceStrings.Texts(436)
        SeventeenthLabel.Text = ResourceStrings.Texts(437)
        EighthLabel.Text = ResourceStrings.Texts(428) & StringLookup.GetString2(-118227757)
        FifteenthLabel.Text = ResourceStrings.Texts(298)
        SecondLabel.Text = ResourceStrings.Texts(299)
        FirstLabel.Text = ResourceStrings.Texts(297)
        EleventhLabel.Text = ResourceStrings.Texts(441)
        NinthLabel.Text = ResourceStrings.Texts(427) & StringLookup.GetString2(-118227965)
        SeventhLabel.Text = ResourceStrings.Texts(429) & StringLookup.GetString2(-118227716)
        SixteenthLabel.Text = ResourceStrings.Texts(440)
        liTerminalServices.Text = ResourceStrings.Texts(236)
        ' FileDialog.Filter must parse as alternating description and pattern parts; if the joined
        ' pieces do not form complete pairs, assigning it raises ArgumentException. Keep the Texts
        ' and lookup parts in the same order and count.
        SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) _
            & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        cbRestoreOnStartup.Text = ResourceStrings.Texts(216)
        cbAddToFavourites.Text = ResourceStrings.Texts(210)
        cbMinimizeToTray.Text = ResourceStrings.Texts(220)
        liShowAllResults.Text = ResourceStrings.Texts(246)
        liHttpMonitor.Text = ResourceStrings.Texts(137)
        liSearchSubnetWOPing.Text = ResourceStrings.Texts(221)
        liSearchSubnetContinuously.Text = ResourceStrings.Texts(225)
        liContinuously.Text = ResourceStrings.Texts(217)
        liStatistics.Text = ResourceStrings.Texts(218)
        liEditFavourite.Text = ResourceStrings.Texts(209)
        FirstMenuItem.Text = ResourceStrings.Texts(229)
        liTrayExit.Text = ResourceStrings.Texts(233)
        ioTelnet.Text = ResourceStrings.Texts(280)
        ioTraceRoute.Text = ResourceStrings.Texts(214)
        ioSearchSubnet.Text = ResourceStrings.Texts(231)
        ioScanRDP.Text = ResourceStrings.Texts(213)
        ioRescan.Text = ResourceStrings.Texts(219)
        ioShowAllResults.Text = ResourceStrings.Texts(211)
        ioPingContinuously.Text = ResourceStrings.Texts(212)
        SecondMenuItem.Text = ResourceStrings.Texts(230)
        ioPingAllConnected.Text = ResourceStrings.Texts(215)
        ioCopyToClipboard.Text = ResourceStrings.Texts(232)
        toolbarTelnet.Text = ResourceStrings.Texts(218)
        toolbarEditFavourite.Text = ResourceStrings.Texts(209)
        toolbarResolveHostname.Text = ResourceStrings.Texts(432)
        toolbarPingFavourite.Text = ResourceStrings.Texts(430)
        toolbarPingFavouriteMenu.Text = ResourceStrings.Texts(430)
        toolbarTrayNotification.Text = ResourceStrings.Texts(229)
        toolbarRdp.Text = ResourceStrings.Texts(233)
        toolbarSettings.Text = ResourceStrings.Texts(224)
        toolbarFromFile.Text = ResourceStrings.Texts(280)
        ioWakeUpOnLan.Text = ResourceStrings.Texts(214)
        toolbarCommand.Text = ResourceStrings.Texts(239)
        toolbarWakeUpOnLan.Text = ResourceStrings.Texts(234)
        toolbarHttpMonitor.Text = ResourceStrings.Texts(231)
        toolbarHttpMonitorHTML.Text = ResourceStrings.Texts(213)
        ioSearchSubnetContinuously.Text = ResourceStrings.Texts(226)
        toolbarDocumentLog.Text = ResourceStrings.Texts(219)
        toolbarChangeIp.Text = ResourceStrings.Texts(211)
        ioStatistics.Text = ResourceStrings.Texts(244)
        toolbarEachResultReport.Text = ResourceStrings.Texts(212)
        toolbarAlwaysOntop.Text = ResourceStrings.Texts(230)
        toolbarPingAll.Text = ResourceStrings.Texts(215)
        ioEditProperties.Text = ResourceStrings.Texts(237)
        toolbarOptions.Text = ResourceStrings.Texts(232)
        FourthRadioButton.Text = ResourceStrings.Texts(321)
        ThirdRadioButton.Text = ResourceStrings.Texts(322)
        SecondRadioButton.Text = ResourceStrings.Texts(323)
        FirstRadioButton.Text = ResourceStrings.Texts(324)
        DefaultToolStripMenuItem.Text = ResourceStrings.Texts(626)
        ' Assigning Text raises TextChanged again. String.Replace puts DocumentName in place of
        ' every occurrence of the marker; if DocumentName is Nothing, the marker is removed
        ' instead of causing an error.
        Text = ResourceStrings.Texts(442).Replace(StringLookup.GetString2(-118242308), DocumentName)
        With lvHosts
            ' Headers are set by position, so lvHosts must already have at least six columns.
            ' Reordering the columns changes which header each one gets.
            .Columns(0).Text = ResourceStrings.Texts(446)
            .Columns(1).Text = ResourceStrings.Texts(447)
            .Columns(2).Text = ResourceStrings.Texts(448)
            .Columns(3).Text = ResourceStrings.Texts(449)
            .Columns(4).Text = ResourceStrings.Texts(450)
            .Columns(5).Text = ResourceStrings.Texts(451)
        End With
    End Sub

    ''' <summary>
    ''' Handles TextChanged, so it fires on every title change, not only at load. Setting Text
    ''' inside ApplyLocalizedTexts re-enters this handler; the nested call does nothing unless the
    ''' new title also equals Texts(627).
    ''' </summary>
    Private Sub OnFormLoad2(sender As Object, e As EventArgs) Handles Me.TextChanged
        If Text = ResourceStrings.Texts(627) Then
            ApplyLocalizedTexts()
            ' Captions are applied first so the chart and layout steps run with the new texts
            ' already in place.
            RenderChart()
            BuildChartImage()
            ' Passes the TextChanged sender and arguments straight through to the layout routine.
            ResizeLayout(sender, e)
        End If
    End Sub

End Class
