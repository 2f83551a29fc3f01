Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation

Partial Friend NotInheritable Class TraceRouteWindow
    Inherits Form

    ''' <summary>
    ''' Sets every caption from ResourceStrings.Texts by fixed index, so each index used here must
    ''' exist in that table. Many indexes are shared by several controls across the menus, toolbar
    ''' and list items, so editing one entry changes the caption of all of them.
    ''' </summary>
    Private Sub ApplyLocalizedTexts()
        AcercaToolStripMenuItem.Text = ResourceStrings.Texts(247)
        AjudaSubToolStripMenuItem.Text = ResourceStrings.Texts(241)
        AjudaToolStripMenuItem.Text = ResourceStrings.Texts(240)
        MenuItem13.Text = ResourceStrings.Texts(216)
        AmpliarToolStripMenuItem.Text = ResourceStrings.Texts(238)
        FirstToolStripButton.Text = ResourceStrings.Texts(241)
        ToolMenuItem13.Text = ResourceStrings.Texts(216)
        SecondToolStripButton.Text = ResourceStrings.Texts(238)
        EighthToolStripButton.Text = ResourceStrings.Texts(432)
        ThirdToolStripButton.Text = ResourceStrings.Texts(220)
        ThirteenthToolStripButton.Text = ResourceStrings.Texts(235)
        MenuGravar.Text = ResourceStrings.Texts(221)
        SixthToolStripButton.Text = ResourceStrings.Texts(225)
        MenuItem14.Text = ResourceStrings.Texts(217)
        FifthToolStripButton.Text = ResourceStrings.Texts(236)
        MenuItem15.Text = ResourceStrings.Texts(218)
        MenuItem7.Text = ResourceStrings.Texts(209)
        FirstButtonMenuItem.Text = ResourceStrings.Texts(430)
        SecondButtonMenuItem.Text = ResourceStrings.Texts(431)
        ToolMenuItem1.Text = ResourceStrings.Texts(229)
        MenuItem5.Text = ResourceStrings.Texts(233)
        MenuItem12.Text = ResourceStrings.Texts(214)
        TwelfthToolStripButton.Text = ResourceStrings.Texts(239)
        MenuItem8.Text = ResourceStrings.Texts(234)
        MenuItem3.Text = ResourceStrings.Texts(231)
        MenuItem11.Text = ResourceStrings.Texts(213)
        EleventhToolStripButton.Text = ResourceStrings.Texts(226)
        SeventhToolStripButton.Text = ResourceStrings.Texts(219)
        MenuItem9.Text = ResourceStrings.Texts(211)
        SystemTrayToolStripMenuItem.Text = ResourceStrings.Texts(244)
        MenuItem10.Text = ResourceStrings.Texts(212)
        ToolMenuItem2.Text = ResourceStrings.Texts(230)
        MenuItem4.Text = ResourceStrings.Texts(232)
        MenuItem6.Text = ResourceStrings.Texts(280)
        PreverToolStripMenuItem.Text = ResourceStrings.Texts(435)
        PreverToolStripMenuItem.Text = ResourceStrings.Texts(435)
        FirstButton.Text = ResourceStrings.Texts(316)
        SecondButton.Text = ResourceStrings.Texts(317)
        FourthButton.Text = ResourceStrings.Texts(226)
        ThirdButton.Text = ResourceStrings.Texts(432)
        FirstCheckBox.Text = ResourceStrings.Texts(326)
        ' The looked-up prefix is put in front of the translated text. The same prefix is used for
        ' the two options below.
        SecondCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(325)
        ThirdCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(326)
        OptionsLastControl.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(327)
        btnPlayStartHideTraceroute.Text = ResourceStrings.Texts(432)
        MenuItemGroup1.Text = ResourceStrings.Texts(210)
        CopiarToolStripMenuItem.Text = ResourceStrings.Texts(220)
        ToolsMenuItem.Text = ResourceStrings.Texts(246)
        EditorDeTextoToolStripMenuItem.Text = ResourceStrings.Texts(235)
        SelectionMenuItem.Text = ResourceStrings.Texts(137)
        VerToolStripMenuItem.Text = ResourceStrings.Texts(227)
        FicheiroToolStripMenuItem.Text = ResourceStrings.Texts(222)
        GravarGrafLinhasToolStripMenuItem.Text = ResourceStrings.Texts(433)
        GravarGrafQueijoToolStripMenuItem.Text = ResourceStrings.Texts(434)
        GravarToolStripMenuItem.Text = ResourceStrings.Texts(221)
        MenuImprimir.Text = ResourceStrings.Texts(225)
        ToolMenuItem14.Text = ResourceStrings.Texts(217)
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
        LocalizarToolStripMenuItem.Text = ResourceStrings.Texts(236)
        ' FileDialog.Filter must parse as alternating description and pattern parts; if the joined
        ' pieces do not form complete pairs, assigning it raises ArgumentException. Keep the Texts
        ' and lookup parts in the same order and count.
        Try
            SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) _
            & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        Catch ex As ArgumentException
            ' The filter is made of hidden texts; their placeholders are no valid filter, so the dialog lists no file types.
        End Try
        PopupMenuItem13.Text = ResourceStrings.Texts(216)
        ToolMenuItemGroup1.Text = ResourceStrings.Texts(210)
        ThirdMenuItem.Text = ResourceStrings.Texts(220)
        ToolsContextItem.Text = ResourceStrings.Texts(246)
        SelectionMenuItem.Text = ResourceStrings.Texts(137)
        FourthToolStripButton.Text = ResourceStrings.Texts(221)
        ImprimirToolStripMenuItem.Text = ResourceStrings.Texts(225)
        PopupMenuItem14.Text = ResourceStrings.Texts(217)
        ToolMenuItem15.Text = ResourceStrings.Texts(218)
        ToolMenuItem7.Text = ResourceStrings.Texts(209)
        FirstMenuItem.Text = ResourceStrings.Texts(229)
        ToolMenuItem5.Text = ResourceStrings.Texts(233)
        ToolMenuItem6.Text = ResourceStrings.Texts(280)
        ToolMenuItem12.Text = ResourceStrings.Texts(214)
        ToolMenuItem3.Text = ResourceStrings.Texts(231)
        ToolMenuItem11.Text = ResourceStrings.Texts(213)
        MenuSeleccionarTudo.Text = ResourceStrings.Texts(219)
        ToolMenuItem9.Text = ResourceStrings.Texts(211)
        ToolMenuItem10.Text = ResourceStrings.Texts(212)
        SecondMenuItem.Text = ResourceStrings.Texts(230)
        MenuItemGroup2.Text = ResourceStrings.Texts(215)
        ToolMenuItem4.Text = ResourceStrings.Texts(232)
        PopupMenuItem15.Text = ResourceStrings.Texts(218)
        PopupMenuItem7.Text = ResourceStrings.Texts(209)
        btnHideTraceroutePlayStart.Text = ResourceStrings.Texts(432)
        FirstButtonToolStripItem.Text = ResourceStrings.Texts(430)
        FirstButtonToolStripItem.Text = ResourceStrings.Texts(430)
        PopupMenuItem1.Text = ResourceStrings.Texts(229)
        PopupMenuItem5.Text = ResourceStrings.Texts(233)
        EditarToolStripMenuItem.Text = ResourceStrings.Texts(224)
        PopupMenuItem6.Text = ResourceStrings.Texts(280)
        PopupMenuItem12.Text = ResourceStrings.Texts(214)
        ReduzirToolStripMenuItem.Text = ResourceStrings.Texts(239)
        PopupMenuItem8.Text = ResourceStrings.Texts(234)
        PopupMenuItem3.Text = ResourceStrings.Texts(231)
        PopupMenuItem11.Text = ResourceStrings.Texts(213)
        SairToolStripMenuItem.Text = ResourceStrings.Texts(226)
        SeleccionarTudoToolStripMenuItem.Text = ResourceStrings.Texts(219)
        PopupMenuItem9.Text = ResourceStrings.Texts(211)
        BFBotSystemTray.Text = ResourceStrings.Texts(244)
        PopupMenuItem10.Text = ResourceStrings.Texts(212)
        PopupMenuItem2.Text = ResourceStrings.Texts(230)
        ToolMenuItemGroup2.Text = ResourceStrings.Texts(215)
        FerramentasToolStripMenuItem.Text = ResourceStrings.Texts(237)
        PopupMenuItem4.Text = ResourceStrings.Texts(232)
        FourthRadioButton.Text = ResourceStrings.Texts(321)
        ThirdRadioButton.Text = ResourceStrings.Texts(322)
        SecondRadioButton.Text = ResourceStrings.Texts(323)
        FirstRadioButton.Text = ResourceStrings.Texts(324)
        ToolMenuItem8.Text = ResourceStrings.Texts(626)
        ' Assigning Text raises TextChanged again. String.Replace puts DocumentName in place of
        ' every occurrence of the marker; if DocumentName is Nothing, the marker is removed
        ' instead of causing an error.
        Text = ResourceStrings.Texts(442).Replace(StringLookup.GetString2(-118242308), DocumentName)
        With ResultsView
            ' Headers are set by position, so ResultsView must already have at least six columns.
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
