Partial Friend NotInheritable Class SettingsWindow
    Inherits System.Windows.Forms.Form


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

        BoxPingar.Text = StringLookup.GetString2(-118236842)

        ' Both flags stay False while the delay controls below are filled, and become True only
        ' once every field holds its value.
        _hasSessionChanges = False
        _isEnabled = False

        ' Caps the delay at 359,999,990 ms, which is 99 h 59 min 59 s 990 ms, the most the
        ' two-digit hour box can show.
        If Preferences.DelayMilliseconds > 3.5999999E+08 Then Preferences.DelayMilliseconds = 3.5999999E+08

        'Anzeige übernehmen:
        Me.BoxTimePingHoras.MaxLength = 2
        ' Whole hours, for example 5,025,500 ms gives 1.
        Me.BoxTimePingHoras.Text = Math.Floor(Preferences.DelayMilliseconds / (60 * 60 * 1000)).ToString

        ' Milliseconds left within the hour: 5,025,500 gives 1,425,500, so the minute box gets 23.
        ' CInt rounds any fraction to a whole number first.
        ms = CInt(Preferences.DelayMilliseconds Mod (60 * 60 * 1000))
        ComboBoxFiller.PopulateComboBox(Me.ComboTempoPingsMinutos, 0, 59, CInt(Math.Floor(ms / (60 * 1000))), 1, StringLookup.GetString2(-118234831), 2)

        ' What is left after whole minutes: 1,425,500 gives 45,500, so the second box gets 45.
        ms = ms Mod (60 * 1000)
        ComboBoxFiller.PopulateComboBox(Me.ComboTempoPingsSegundos, 0, 59, CInt(Math.Floor(ms / (1000))), 1, StringLookup.GetString2(-118234831), 2)

        ' Left over milliseconds: 45,500 gives 500. This box runs 0 to 999, the minute and second
        ' boxes 0 to 59.
        ms = ms Mod (1000)
        ComboBoxFiller.PopulateComboBox(Me.ComboTempoPingsMs, 0, 999, CInt(ms), 10, StringLookup.GetString2(-118234831), 3)
        Me.ComboTempoPingsMs.Text = TextPadding.PadText(Me.ComboTempoPingsMs.Text, StringLookup.GetString2(-118234831), 3, 1, 0)

        _hasSessionChanges = True
        _isEnabled = True

        ' The same split for the active entry. Delay() is read in milliseconds and ms1 holds whole
        ' seconds, for example 3,723,450 gives 3,723 s.
        Dim t As Long = ActiveEntry.Delay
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
        BoxSessoesDadosComunsHora.Text = lh1.ToString
        ComboBoxFiller.PopulateComboBox(ComboSessoesDadosComunsMinutos, 0, 59, lm1, 1, StringLookup.GetString2(-118234831), 2)
        ms = ms Mod 60000
        ComboBoxFiller.PopulateComboBox(ComboSessoesDadosComunsSegundos, 0, 59, ls1, 1, StringLookup.GetString2(-118234831), 2)
        ms = ms Mod 1000
        ComboBoxFiller.PopulateComboBox(ComboSessoesDadosComunsMs, 0, 999, lld, 10, StringLookup.GetString2(-118234831), 3)
        ComboSessoesDadosComunsMs.Text = TextPadding.PadText(ComboSessoesDadosComunsMs.Text, StringLookup.GetString2(-118234831), 3, 1, 0)

        RefreshComboRanges()
        ConfigureTabOrder()
        LoadPreviewImage()
        RefreshEntryList()

        ' The tray icon starts hidden and reuses the form's own icon.
        NotifyIcon.Visible = False
        NotifyIcon.Icon = Me.Icon

        ' The form was hidden before the config was read, so the user sees it only after every
        ' field is filled.
        Me.Visible = True               'Form wieder anzeigen

        Me.Show()

        ' With an empty list, GetButton8 is greyed and disabled, since it has no item to act on.
        If ListBoxSitesConfig.Items.Count <= 0 Then
            BotSessoesApagarSessao.BackColor = Color.LightGray
            BotSessoesApagarSessao.Enabled = False
        End If

        ' Runs the selection handler once, so the controls that depend on the selection match the
        ' list as loaded.
        LoadSelectedEntry(sender, e)

        ListBoxSitesConfig.Focus()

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

            LabTituloFerramentas.Text = ResourceStrings.Texts(3)
            BotPingar.Text = ResourceStrings.Texts(4)
            BotTraceRoute.Text = ResourceStrings.Texts(5)
            BotResolver.Text = ResourceStrings.Texts(6)
            BotWhois.Text = ResourceStrings.Texts(7)
            BotPortScan.Text = ResourceStrings.Texts(8)
            BotQueriesWMI.Text = ResourceStrings.Texts(9)
            CheckAlterarTodos.Text = ResourceStrings.Texts(10)
            CheckMostrarBinario.Text = ResourceStrings.Texts(11)
            CheckDividirHostsRedes.Text = ResourceStrings.Texts(12)
            CheckAutoSeleccionar.Text = ResourceStrings.Texts(13)
            CheckAlterarTodosSubnets.Text = ResourceStrings.Texts(14)

            LabIPDecimal.Text = ResourceStrings.Texts(15)
            LabIPLongo.Text = ResourceStrings.Texts(16)
            LabIPBinario.Text = ResourceStrings.Texts(17)
            PaginaTabOpcoes.Text = ResourceStrings.Texts(18)
            PaginaTabSessoes.Text = ResourceStrings.Texts(19)
            PaginaTabInserirDados.Text = ResourceStrings.Texts(20)
            PaginaTabIPCalculator.Text = ResourceStrings.Texts(21)
            PaginaTabComandosCustomizados.Text = ResourceStrings.Texts(22)
            PaginaTabComCustomLigRemotas.Text = ResourceStrings.Texts(23)
            PaginaTabComCustomComCustomizados.Text = ResourceStrings.Texts(24)
            LabTitSessoesLista.Text = ResourceStrings.Texts(25)

            BotSessoesApagarSessao.Text = ResourceStrings.Texts(26)
            LabTitSessoesComandos.Text = ResourceStrings.Texts(27)

            BotSessoesNovaSessao.Text = ResourceStrings.Texts(28)
            BotSessoesModificarSessao.Text = ResourceStrings.Texts(29)
            BotSessoesGuardarSessao.Text = ResourceStrings.Texts(30)
            RadioSessoesAutoBrowsing.Text = ResourceStrings.Texts(31)
            RadioSessoesIntervaloManual.Text = ResourceStrings.Texts(32)
            BotMassPingCelula.Text = ResourceStrings.Texts(33)
            BotSessoesCancelar.Text = ResourceStrings.Texts(34)
            LabSessoesTitIntervaloManual.Text = ResourceStrings.Texts(35)
            LabSessoesTitNavegacaoAutomatizada.Text = ResourceStrings.Texts(36)
            RadioSessoesComAutomacao.Text = ResourceStrings.Texts(37)
            RadioSessoesSemAutomacao.Text = ResourceStrings.Texts(38)
            CheckSessoesExtrairIPS.Text = ResourceStrings.Texts(39)
            CheckSessoesExtrairDominios.Text = ResourceStrings.Texts(40)
            LabSessoesEndereco.Text = ResourceStrings.Texts(41)

            ' "|" in a localized text marks a line break and becomes CRLF here. The startup error
            ' message turns it into CR only.
            LabSessoesNumTabelaSacar.Text = ResourceStrings.Texts(42).Replace("|", vbCrLf)
            LabSessoesNumForm.Text = ResourceStrings.Texts(43).Replace("|", vbCrLf)
            LabSessoesNomeCampoPrimario.Text = ResourceStrings.Texts(44)
            LabSessoesNomeCampoSecundario.Text = ResourceStrings.Texts(45)
            LabSessoesNomeDoCampo.Text = ResourceStrings.Texts(46)
            LabSessoesLinhaHeader.Text = ResourceStrings.Texts(47).Replace("|", vbCrLf)
            LabSessoesColunaIP.Text = ResourceStrings.Texts(48).Replace("|", vbCrLf)
            LabSessoesCelulaEscolhida.Text = ResourceStrings.Texts(49).Replace("|", vbCrLf)
            LabSessoesProxy.Text = ResourceStrings.Texts(50)
            LabSessoesIPInicial.Text = ResourceStrings.Texts(51)
            LabSessoesIPFinal.Text = ResourceStrings.Texts(52)
            LabSessoesColocarMascara.Text = ResourceStrings.Texts(53)
            LabSessoesNumeroDeHosts.Text = ResourceStrings.Texts(54)

            ComboSessoesMascaraMascara.Text = StringLookup.GetString2(-118334599)
            LabSessoesTitDadosComuns.Text = ResourceStrings.Texts(55)
            LabSessoesDadosComunsNomeSessao.Text = ResourceStrings.Texts(56)
            LabSessoesDadosComunsHora.Text = ResourceStrings.Texts(57)
            LabSessoesDadosComunsMinutos.Text = ResourceStrings.Texts(58)
            LabSessoesDadosComunsSegundos.Text = ResourceStrings.Texts(59)
            LabSessoesDadosComunsMs.Text = ResourceStrings.Texts(60)
            ' Here "|" is replaced with the same lookup string that the delay combo boxes use, not
            ' with a line break.
            LabSessoesDadosComunsMsDefinidos.Text = ResourceStrings.Texts(61).Replace("|", StringLookup.GetString2(-118234831))
            LabSessoesDadosComunsNumeroPings.Text = ResourceStrings.Texts(62)
            CheckSessoesActivoNoArranque.Text = ResourceStrings.Texts(63)

            LabDefHostIPInicial.Text = ResourceStrings.Texts(64)
            LabDefHostIPFinal.Text = ResourceStrings.Texts(65)

            LabDefHostIpParaMascara.Text = ResourceStrings.Texts(66)
            BotColar.Text = ResourceStrings.Texts(67)
            CheckAutoLimpar.Text = ResourceStrings.Texts(68)
            CheckAutoColar.Text = ResourceStrings.Texts(69)
            BotExtrairValores.Text = ResourceStrings.Texts(70)
            CheckSacarIPs.Text = ResourceStrings.Texts(71)
            CheckSacarDominios.Text = ResourceStrings.Texts(72)
            BotCopiarParaAMemoria.Text = ResourceStrings.Texts(73)
            CheckAutoCopiarParaMemoria.Text = ResourceStrings.Texts(74)

            BotDefHostExtrairValores.Text = ResourceStrings.Texts(75)
            BotCopiarParaAMemoria.Text = ResourceStrings.Texts(76)
            BotPingarHostsDaLista.Text = ResourceStrings.Texts(77)

            LabTituloConfigMassPinger.Text = ResourceStrings.Texts(78)
            LabConfigLogos.Text = ResourceStrings.Texts(79)
            LabConfigGraficos.Text = ResourceStrings.Texts(80)
            LabTempoPingsEmMassa.Text = ResourceStrings.Texts(81)
            LabFicheiroLogoPrincipal.Text = ResourceStrings.Texts(82)
            LabFicheiroLogoImpressao.Text = ResourceStrings.Texts(83)
            LabTempoLaranjaQueijo.Text = ResourceStrings.Texts(84)
            LabTempoVermelhoQueijo.Text = ResourceStrings.Texts(85)
            CheckImprimirLogo.Text = ResourceStrings.Texts(86)

            LabComboPingsVermelhos.Text = ResourceStrings.Texts(87)
            LabComboPingsLaranja.Text = ResourceStrings.Texts(88)
            LabTimeoutAberturaPaginas.Text = ResourceStrings.Texts(89)
            LabNumMaxThreads.Text = ResourceStrings.Texts(90)

            LabMilisegundosDoPing.Text = ResourceStrings.Texts(91)
            LabTimePingHoras.Text = ResourceStrings.Texts(92)
            LabTimePingMinutos.Text = ResourceStrings.Texts(93)
            LabTimePingSegundos.Text = ResourceStrings.Texts(94)
            LabTimePingMs.Text = ResourceStrings.Texts(95)

            BotGuardarConfiguracao.Text = ResourceStrings.Texts(96)
            CheckTabMostrarAlertasVermelhos.Text = ResourceStrings.Texts(97)
            CheckTabMostrarAlertasAmarelos.Text = ResourceStrings.Texts(98)
            CheckTabMostrarAlertasBrancos.Text = ResourceStrings.Texts(99)

            LabTitComandosPersonalizadosLista.Text = ResourceStrings.Texts(100)
            BotComandosPersonalizadosTestar.Text = ResourceStrings.Texts(101)
            LabTitComandosPersonalizadosComandos.Text = ResourceStrings.Texts(102)
            BotComandosPersonalizadosComandosApagarComando.Text = ResourceStrings.Texts(103)
            BotComandosPersonalizadosComandosModificarComando.Text = ResourceStrings.Texts(104)
            BotComandosPersonalizadosComandosNovoComando.Text = ResourceStrings.Texts(105)
            LabTitComandosPersonalizadosDados.Text = ResourceStrings.Texts(106)
            LabComandosPersonalizadosDadosNome.Text = ResourceStrings.Texts(107)
            LabComandosPersonalizadosDadosVisibilidade.Text = ResourceStrings.Texts(108)

            ' The six items must stay in the order 109 to 114, because the shown text maps the
            ' selected index back to Texts(109 + index).
            With ComboComandosPersonalizadosDadosVisibilidade
                .Items.Clear()
                .Items.Add(ResourceStrings.Texts(109))
                .Items.Add(ResourceStrings.Texts(110))
                .Items.Add(ResourceStrings.Texts(111))
                .Items.Add(ResourceStrings.Texts(112))
                .Items.Add(ResourceStrings.Texts(113))
                .Items.Add(ResourceStrings.Texts(114))
                .Text = ResourceStrings.Texts(109 + .SelectedIndex)
            End With

            LabComandosPersonalizadosDadosDescricao.Text = ResourceStrings.Texts(115)
            LabComandosPersonalizadosDadosExecutavel.Text = ResourceStrings.Texts(116)
            LabComandosPersonalizadosDadosDemoDescricao.Text = String.Empty
            LabComandosPersonalizadosDadosParametros.Text = ResourceStrings.Texts(117)
            LabComandosPersonalizadosDadosObservacao.Text = ResourceStrings.Texts(118)
            LabComandosPersonalizadosDadosDemoDoComando.Text = String.Empty
            LabComandosPersonalizadosDadosTextoExemplo.Text = ResourceStrings.Texts(119)
            BoxComandosPersonalizadosDadosTextoExemplo.Text = StringLookup.GetString2(-118236842)
            BotComandosPersonalizadosComandosCancelar.Text = ResourceStrings.Texts(120)
            BotComandosPersonalizadosComandosGuardarComando.Text = ResourceStrings.Texts(121)
            BotComandosPersonalizadosComandosTestarComando.Text = ResourceStrings.Texts(122)
            LabComandosPersonalizadosAlerta.Text = ResourceStrings.Texts(123).Replace("|", vbCrLf)

            LabTitLigacoesRemotasRDC.Text = ResourceStrings.Texts(127)
            LabLigacoesRemotasRDCComando.Text = ResourceStrings.Texts(124)
            LabLigacoesRemotasRDCParametros.Text = ResourceStrings.Texts(125)

            LabTitLigacoesRemotasSSH.Text = ResourceStrings.Texts(128)
            LabLigacoesRemotasSSHComando.Text = ResourceStrings.Texts(124)
            LabLigacoesRemotasSSHParametros.Text = ResourceStrings.Texts(125)

            LabTitLigacoesRemotasTelnet.Text = ResourceStrings.Texts(129)
            LabLigacoesRemotasTelnetComando.Text = ResourceStrings.Texts(124)
            LabLigacoesRemotasTelnetParametros.Text = ResourceStrings.Texts(125)

            LabTitLigacoesRemotasRLogin.Text = ResourceStrings.Texts(130)
            LabLigacoesRemotasRLoginComando.Text = ResourceStrings.Texts(124)
            LabLigacoesRemotasRLoginParametros.Text = ResourceStrings.Texts(125)

            LabTitLigacoesRemotasRAW.Text = ResourceStrings.Texts(131)
            LabLigacoesRemotasRAWComando.Text = ResourceStrings.Texts(124)
            LabLigacoesRemotasRAWParametros.Text = ResourceStrings.Texts(125)

            BotLigacoesRemotasRDCTestar.Text = ResourceStrings.Texts(126)
            BotLigacoesRemotasSSHTestar.Text = ResourceStrings.Texts(126)
            BotLigacoesRemotasTelnetTestar.Text = ResourceStrings.Texts(126)
            BotLigacoesRemotasRLoginTestar.Text = ResourceStrings.Texts(126)
            BotLigacoesRemotasRAWTestar.Text = ResourceStrings.Texts(126)

            LabLigacoesRemotasAlerta.Text = ResourceStrings.Texts(132)

            BotLigacoesRemotasGuardarConfiguracao.Text = ResourceStrings.Texts(133)

            With MenuDoEditor
                MenuNavegador.Text = ResourceStrings.Texts(209)
                MenuConectar.Text = ResourceStrings.Texts(210)
                MenuSSH.Text = ResourceStrings.Texts(211)
                MenuTelnet.Text = ResourceStrings.Texts(212)
                MenuRlogin.Text = ResourceStrings.Texts(213)
                MenuRaw.Text = ResourceStrings.Texts(214)
                MenuUtilidadesWeb.Text = ResourceStrings.Texts(215)
                MenuAlexa.Text = ResourceStrings.Texts(216)
                MenuInternetArchive.Text = ResourceStrings.Texts(217)
                MenuMotorDeBusca.Text = ResourceStrings.Texts(218)
                MenuSeleccionarTudo.Text = ResourceStrings.Texts(219)
                MenuCopiar.Text = ResourceStrings.Texts(220)
                MenuGravar.Text = ResourceStrings.Texts(221)
                MenuCustomizados.Text = ResourceStrings.Texts(246)
                MenuImprimir.Text = ResourceStrings.Texts(225)
            End With

            FicheiroToolStripMenuItem.Text = ResourceStrings.Texts(222)
            NovoToolStripMenuItem.Text = ResourceStrings.Texts(223)
            GravarToolStripMenuItem.Text = ResourceStrings.Texts(221)
            BFBotGuardar.Text = ResourceStrings.Texts(221)
            FerramentasToolStripMenuItem.Text = ResourceStrings.Texts(224)
            ImprimirToolStripMenuItem.Text = ResourceStrings.Texts(225)
            BFBotImprimir.Text = ResourceStrings.Texts(225)
            SairToolStripMenuItem.Text = ResourceStrings.Texts(226)
            BFBotSair.Text = ResourceStrings.Texts(226)
            EditarToolStripMenuItem.Text = ResourceStrings.Texts(227)
            PreverToolStripMenuItem.Text = ResourceStrings.Texts(228)
            PingarHostToolStripMenuItem.Text = ResourceStrings.Texts(229)
            TraceRouteToolStripMenuItem.Text = ResourceStrings.Texts(230)
            ResolverDNSToolStripMenuItem.Text = ResourceStrings.Texts(231)
            WhoisDominioToolStripMenuItem.Text = ResourceStrings.Texts(232)
            PortScannerToolStripMenuItem.Text = ResourceStrings.Texts(233)
            NavegarToolStripMenuItem.Text = ResourceStrings.Texts(209)
            ConectarToolStripMenuItem.Text = ResourceStrings.Texts(210)
            RemoteDesktopToolStripMenuItem.Text = ResourceStrings.Texts(234)
            SSHToolStripMenuItem.Text = ResourceStrings.Texts(211)
            TelnetToolStripMenuItem.Text = ResourceStrings.Texts(212)
            RloginToolStripMenuItem.Text = ResourceStrings.Texts(213)
            RawToolStripMenuItem.Text = ResourceStrings.Texts(214)
            AlexaToolStripMenuItem.Text = ResourceStrings.Texts(216)
            InternetArchiveToolStripMenuItem.Text = ResourceStrings.Texts(217)
            MotorDeBuscaToolStripMenuItem.Text = ResourceStrings.Texts(218)
            EditorDeTextoToolStripMenuItem.Text = ResourceStrings.Texts(235)
            CopiarToolStripMenuItem.Text = ResourceStrings.Texts(220)
            BFBotCopiar.Text = ResourceStrings.Texts(220)
            SeleccionarTudoToolStripMenuItem.Text = ResourceStrings.Texts(219)
            BFBotSeleccionarTudo.Text = ResourceStrings.Texts(219)
            LocalizarToolStripMenuItem.Text = ResourceStrings.Texts(236)
            BFBotLocalizar.Text = ResourceStrings.Texts(236)
            VerToolStripMenuItem.Text = ResourceStrings.Texts(237)
            AmpliarToolStripMenuItem.Text = ResourceStrings.Texts(238)
            BFBotAmpliar.Text = ResourceStrings.Texts(238)
            ReduzirToolStripMenuItem.Text = ResourceStrings.Texts(239)
            BFBotReduzir.Text = ResourceStrings.Texts(239)

            AutomaticCheckNoneToolStripMenuItem.Text = ResourceStrings.Texts(635)
            AutomaticCheckWeeklyToolStripMenuItem.Text = ResourceStrings.Texts(636)
            AutomaticCheckMonthlyToolStripMenuItem.Text = ResourceStrings.Texts(637)
            BFBotCheckUpdates.Text = ResourceStrings.Texts(639)
            CheckForUpdatesToolStripMenuItem.Text = ResourceStrings.Texts(639)
            CheckUpdatesToolStripMenuItemMenu.Text = ResourceStrings.Texts(638)
            BFBotVisitHomepage.Text = ResourceStrings.Texts(634)
            VisitHomePageToolStripMenuItem.Text = ResourceStrings.Texts(634)

            AjudaToolStripMenuItem.Text = ResourceStrings.Texts(240)
            AjudaSubToolStripMenuItem.Text = ResourceStrings.Texts(241)
            BFBotAjuda.Text = ResourceStrings.Texts(241)
            BotFecharJanelas.Text = ResourceStrings.Texts(242)
            MudarLinguasToolStripMenuItem.Text = ResourceStrings.Texts(243)
            BFBotLinguas.Text = ResourceStrings.Texts(243)
            SystemTrayToolStripMenuItem.Text = ResourceStrings.Texts(244)
            BFBotSystemTray.Text = ResourceStrings.Texts(244)
            BFBotEditarTexto.Text = ResourceStrings.Texts(245)
            CustomizadosToolStripMenuItem.Text = ResourceStrings.Texts(246)

            AcercaToolStripMenuItem.Text = ResourceStrings.Texts(247)

            With SaveFileDialog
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

    ''' <summary>
    ''' The configuration read: decrypts the settings file that BuildSettingsReport wrote, gives
    ''' every labelled line back to its Preferences field or check box, rebuilds the sessions and
    ''' the saved commands from their records, and shows the values in the options tab. Without a
    ''' file the defaults stay and the automatic check is monthly.
    ''' </summary>
    Private Sub ParseConfig()
        On Error Resume Next

        Dim separator As String = StringLookup.GetString2(-118243313)
        _configFilePath = StringLookup.GetString2(-118242847)
        SelectedDay = DefaultDay
        DateStamp = String.Empty

        If IO.File.Exists(_configFilePath) Then
            Dim content As String = New TripleDesCipher().Decrypt(IO.File.ReadAllText(_configFilePath))
            SharedState2._handlersByName.Clear()
            SharedState2._itemsByName.Clear()
            For Each line As String In Split(content, separator)
                If line.Contains(ControlChars.Tab) Then
                    ReadRecord(line.Split(ControlChars.Tab))
                Else
                    ReadSetting(line)
                End If
            Next
            ' The key the windows' saved-command menus are built for: a new file content makes
            ' them build their items again for the selected address.
            SharedState2._currentKey = Md5Hasher.ComputeMd5Hash(content)
        End If

        CheckTabMostrarAlertasVermelhos.Checked = Preferences.OptionEnabledA
        CheckTabMostrarAlertasAmarelos.Checked = Preferences.OptionEnabledB
        CheckTabMostrarAlertasBrancos.Checked = Preferences.OptionEnabledC
        BoxFicheiroLogoPrincipal.Text = Preferences.PrimaryHost
        BoxFicheiroLogoImpressao.Text = Preferences.SecondaryHost
        CheckImprimirLogo.Checked = Preferences.OptionEnabledD
        CheckResolverNomesPersistente.Checked = Not Preferences.SkipValidation
        BoxTempoLaranjaQueijo.Text = Preferences.LowThreshold.ToString
        BoxTempoVermelhoQueijo.Text = Preferences.HighThreshold.ToString
        BoxNumMaxThreads.Text = Preferences.BatchSize.ToString
        BoxTimeoutAberturaPaginas.Text = Preferences.TimeoutSeconds.ToString
    End Sub

    ''' <summary>
    ''' One "label value" line of the settings file. The labels are the texts BuildSettingsReport
    ''' writes before each value, in the same order.
    ''' </summary>
    Private Sub ReadSetting(ByVal line As String)
        On Error Resume Next

        Dim labels() As Integer = {-118236257, -118236553, -118236561, -118236604, -118236613, -118236647, -118236431, -118236446, -118236473, -118236503, -118236536, -118235809, -118235858, -118235654, -118235703, -118235753, -118235770, -118236055, -118236094, -118236100, -118236143, -118236150, -118235928}
        For index As Integer = 0 To labels.Length - 1
            Dim label As String = StringLookup.GetString2(labels(index))
            If line.StartsWith(label) Then
                Dim value As String = line.Substring(label.Length)
                Select Case index
                    Case 0 : SelectedDay = IntegerParser.ParseInteger(value)
                    Case 1 : DateStamp = value
                    Case 2 : CheckAutoLimpar.Checked = CBool(value)
                    Case 3 : CheckAutoColar.Checked = CBool(value)
                    Case 4 : CheckExtraccaoAutomatica.Checked = CBool(value)
                    Case 5 : CheckSacarIPs.Checked = CBool(value)
                    Case 6 : CheckSacarDominios.Checked = CBool(value)
                    Case 7 : Preferences.OptionEnabledA = CBool(value)
                    Case 8 : Preferences.OptionEnabledB = CBool(value)
                    Case 9 : Preferences.OptionEnabledC = CBool(value)
                    Case 10 : Preferences.PrimaryHost = value
                    Case 11 : Preferences.SecondaryHost = value
                    Case 12 : Preferences.OptionEnabledD = CBool(value)
                    Case 13 : Preferences.LowThreshold = IntegerParser.ParseInteger(value)
                    Case 14 : Preferences.HighThreshold = IntegerParser.ParseInteger(value)
                    Case 15 : Preferences.DelayMilliseconds = CDbl(value)
                    Case 16 : Preferences.SkipValidation = Not CBool(value)
                    Case 17 : Preferences.IntervalSeconds = IntegerParser.ParseInteger(value)
                    Case 18 : Preferences.RetryCount = IntegerParser.ParseInteger(value)
                    Case 19 : Preferences.BatchLimit = IntegerParser.ParseInteger(value)
                    Case 20 : Preferences.BatchSize = IntegerParser.ParseInteger(value)
                    Case 21 : Preferences.TimeoutSeconds = CLng(value)
                    Case 22 : ResourceStrings.LogType = IntegerParser.ParseInteger(value)
                End Select
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' A record of the settings file: a session (GeneratorOptions.ToRecordString, 22 fields) or a
    ''' saved command (SavedItem.ToRecordString: kind, then the command line, which names it).
    ''' </summary>
    Private Sub ReadRecord(ByVal fields() As String)
        On Error Resume Next

        If fields.Length = 2 Then
            Dim item As New SavedItem
            item.Kind = CType(IntegerParser.ParseInteger(fields(0)), SavedItem.ItemKind)
            item.Arguments = fields(1)
            SharedState2._itemsByName(item.Arguments) = item
        ElseIf fields.Length >= 22 Then
            Dim entry As New GeneratorOptions
            With entry
                .Title = fields(0) : .Caption = fields(1) : .Tooltip = fields(2) : .Prefix = fields(3) : .Suffix = fields(4)
                .Separator = fields(5) : .Header = fields(6) : .Footer = fields(7) : .Body = fields(8) : .Note = fields(9)
                .Locked = CBool(fields(10)) : .Hidden = CBool(fields(11)) : .ReadOnly = CBool(fields(12))
                .IsDefault = CBool(fields(13)) : .Enabled = CBool(fields(14))
                .Offset = CInt(fields(15)) : .Spacing = CInt(fields(16)) : .Columns = CInt(fields(17)) : .Rows = CInt(fields(18))
                .MaxLength = CInt(fields(19)) : .Padding = CInt(fields(20)) : .Delay = CLng(fields(21))
            End With
            SharedState2._handlersByName(entry.Title) = entry
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen language: every caption of the window is read again from the language
    ''' table.
    ''' </summary>
    Private Sub FormTranslate(ByVal sender As Object, ByVal e As EventArgs)
        ApplyLocalizedText()
    End Sub

    ''' <summary>
    ''' The automatic update check at start: day is the interval in days (0 none, 7 weekly, 30
    ''' monthly) and stamp the date of the last check. The check runs once the interval has passed
    ''' since the stamp, or when no check was ever made, without the "not newer" messages.
    ''' </summary>
    Private Sub FormIniSelfP(ByVal day As String, ByVal stamp As String, ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        AutomaticCheckNoneToolStripMenuItem.Checked = (SelectedDay = 0)
        AutomaticCheckWeeklyToolStripMenuItem.Checked = (SelectedDay = 7)
        AutomaticCheckMonthlyToolStripMenuItem.Checked = (SelectedDay = 30)

        If IntegerParser.ParseInteger(day) <= 0 Then Exit Sub

        Dim parts() As String = Split(stamp, StringLookup.GetString2(-118243149))
        If parts.Length = 3 Then
            Dim lastCheck As New Date(CInt(parts(0)), CInt(parts(1)), CInt(parts(2)))
            If Date.Today.Subtract(lastCheck).TotalDays < IntegerParser.ParseInteger(day) Then Exit Sub
        End If

        RunUpdateCheck(False)
    End Sub

    ''' <summary>
    ''' Shows the update check dialog; with showDialogs every outcome is reported. The dialog writes
    ''' the settings file with the new stamp, which is kept here for the next save.
    ''' </summary>
    Private Sub RunUpdateCheck(ByVal showDialogs As Boolean)
        Dim checkForm As New UpdateCheckForm
        checkForm.SetShowDialogs(showDialogs)
        checkForm.SetKeyNumber(SelectedDay)
        checkForm.SetDateStamp(DateStamp)
        checkForm.ShowDialog()
        DateStamp = checkForm.GetDateStamp()
        checkForm.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the choice lists: lost pings for the orange and red states, and the masks of the
    ''' sessions, host definition and calculator tabs.
    ''' </summary>
    Private Sub RefreshComboRanges()
        On Error Resume Next

        ComboBoxFiller.PopulateComboBox(ComboPingsLaranja, 1, 100, Preferences.RetryCount, 1, StringLookup.GetString2(-118234831), 1)
        ComboBoxFiller.PopulateComboBox(ComboPingsVermelhos, 1, 100, Preferences.IntervalSeconds, 1, StringLookup.GetString2(-118234831), 1)
        ComboBoxFiller.PopulateComboBox(ComboSessoesMascaraMascara, 16, 30, 24, 1, StringLookup.GetString2(-118234831), 1)
        ComboBoxFiller.PopulateComboBox(ComboDefHostMascara, 16, 30, 24, 1, StringLookup.GetString2(-118234831), 1)
        ComboBoxFiller.PopulateComboBox(ComboMasks, 1, 32, 24, 1, StringLookup.GetString2(-118234831), 1)
    End Sub

    ''' <summary>
    ''' Opens the window on the tab it starts on.
    ''' </summary>
    Private Sub ConfigureTabOrder()
        On Error Resume Next
        Tabs.SelectedIndex = _startupTabIndex
        _currentTabIndex = _startupTabIndex
    End Sub

    ''' <summary>
    ''' Shows the two logo files of the options tab, where they exist.
    ''' </summary>
    Private Sub LoadPreviewImage()
        On Error Resume Next

        BoxDemoLogoPrincipal.SizeMode = PictureBoxSizeMode.Zoom
        BoxDemoLogoImpressao.SizeMode = PictureBoxSizeMode.Zoom
        BoxDemoLogoPrincipal.Image = Nothing
        BoxDemoLogoImpressao.Image = Nothing
        If IO.File.Exists(Preferences.PrimaryHost) Then BoxDemoLogoPrincipal.Image = Image.FromFile(Preferences.PrimaryHost)
        If IO.File.Exists(Preferences.SecondaryHost) Then BoxDemoLogoImpressao.Image = Image.FromFile(Preferences.SecondaryHost)
    End Sub

    ''' <summary>
    ''' Lists the saved custom commands in the custom commands tab.
    ''' </summary>
    Private Sub LogcutDefinitionsDictionaryLoad()
        On Error Resume Next

        ListaComandosPersonalizados.Items.Clear()
        For Each key As String In SharedState2._itemsByName.Keys
            ListaComandosPersonalizados.Items.Add(key)
        Next
    End Sub

    ''' <summary>
    ''' Saves the options: the module settings are read from the tab, the mass-ping interval from
    ''' its four boxes, and the settings file is written.
    ''' </summary>
    Private Sub SaveOptions(ByVal sender As Object, ByVal e As EventArgs) Handles BotGuardarConfiguracao.Click
        On Error Resume Next
        Preferences.LoadSettingsFromForm()
        Preferences.DelayMilliseconds = CDbl(IntegerParser.ParseInteger(BoxTimePingHoras.Text)) * 3600000 + ReadPaddedNumber(ComboTempoPingsMinutos.Text) * 60000 + ReadPaddedNumber(ComboTempoPingsSegundos.Text) * 1000 + ReadPaddedNumber(ComboTempoPingsMs.Text)
        ExportEntries()
        LoadPreviewImage()
    End Sub

    Private Sub OnCheckForUpdatesClick(ByVal sender As Object, ByVal e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click, BFBotCheckUpdates.Click
        On Error Resume Next
        RunUpdateCheck(True)
    End Sub

    ''' <summary>
    ''' The interval of the automatic check: none, weekly (7 days) or monthly (30 days), kept in
    ''' the settings file.
    ''' </summary>
    Private Sub OnAutomaticCheckClick(ByVal sender As Object, ByVal e As EventArgs) Handles AutomaticCheckNoneToolStripMenuItem.Click, AutomaticCheckWeeklyToolStripMenuItem.Click, AutomaticCheckMonthlyToolStripMenuItem.Click
        On Error Resume Next
        If sender Is AutomaticCheckNoneToolStripMenuItem Then SelectedDay = 0
        If sender Is AutomaticCheckWeeklyToolStripMenuItem Then SelectedDay = 7
        If sender Is AutomaticCheckMonthlyToolStripMenuItem Then SelectedDay = 30
        AutomaticCheckNoneToolStripMenuItem.Checked = (SelectedDay = 0)
        AutomaticCheckWeeklyToolStripMenuItem.Checked = (SelectedDay = 7)
        AutomaticCheckMonthlyToolStripMenuItem.Checked = (SelectedDay = 30)
        ExportEntries()
    End Sub
End Class
