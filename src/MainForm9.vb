<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class MainForm9
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Inside this class Menu names this MenuStrip and hides the Menu property that Form inherits,
    ''' so code here that means the form's own Menu property has to reach it through MyBase.Menu.
    ''' </summary>
    Friend WithEvents Menu As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Any WithEvents field can be named in a Handles clause. Assigning a new object to the field
    ''' moves those handlers onto it, and assigning Nothing detaches them. Renaming a field or
    ''' changing its type means every Handles clause that names it has to change with it.
    ''' </summary>
    Friend WithEvents FicheiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NovoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditorDeTextoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GravarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PreverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FerramentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PingarHostToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolverDNSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisDominioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortScannerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueriesWMIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavegarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConectarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteDesktopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelnetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RloginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RawToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlexaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetArchiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotorDeBuscaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomizadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarTudoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LocalizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmpliarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReduzirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaSubToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AcercaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarraDeFerramentas As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The toolbar buttons, main menu items and context menu items repeat many of the same
    ''' commands. Each is a separate object with its own Click event, so a handler attached to one
    ''' does not fire for its counterparts.
    ''' </summary>
    Friend WithEvents BFBotPingarHost As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotTraceRoute As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotResolverDominio As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotWhoisDominio As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotPortScanner As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotWMIQuery As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotNavegar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotRemoteDesktop As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotSSH As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotTelnet As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotRlogin As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotRaw As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotAlexa As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotInternetArchive As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotMotorDeBusca As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotReduzir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotAmpliar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotSeleccionarTudo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotLocalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotEditarTexto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotAjuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBotSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents PainelFerramentas As System.Windows.Forms.Panel
    Friend WithEvents CheckAlterarTodos As System.Windows.Forms.CheckBox
    Friend WithEvents BoxTraceRoute As System.Windows.Forms.TextBox
    Friend WithEvents BotTraceRoute As System.Windows.Forms.Button
    Friend WithEvents BotPingar As System.Windows.Forms.Button
    Friend WithEvents BoxPingar As System.Windows.Forms.TextBox
    Friend WithEvents BoxResolver As System.Windows.Forms.TextBox
    Friend WithEvents BotPortScan As System.Windows.Forms.Button
    Friend WithEvents BotResolver As System.Windows.Forms.Button
    Friend WithEvents BoxPortScan As System.Windows.Forms.TextBox
    Friend WithEvents BoxQueriesWMI As System.Windows.Forms.TextBox
    Friend WithEvents BotWhois As System.Windows.Forms.Button
    Friend WithEvents BotQueriesWMI As System.Windows.Forms.Button
    Friend WithEvents BoxWhois As System.Windows.Forms.TextBox
    Friend WithEvents BotFecharJanelas As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting a TabPage's Visible property does not remove its header from the strip. A page
    ''' leaves the strip only when it is removed from TabPages, and that shifts the index of every
    ''' later page.
    ''' </summary>
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents PaginaTabOpcoes As System.Windows.Forms.TabPage
    Friend WithEvents LabComboPingsVermelhos As System.Windows.Forms.Label
    Friend WithEvents LabComboPingsLaranja As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while nothing is chosen, so reads from these
    ''' combo boxes need that case handled before the value is used as an index or a number.
    ''' </summary>
    Friend WithEvents ComboPingsVermelhos As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPingsLaranja As System.Windows.Forms.ComboBox
    Friend WithEvents LabTituloFerramentas As System.Windows.Forms.Label
    Friend WithEvents PaginaTabSessoes As System.Windows.Forms.TabPage
    Friend WithEvents LabSessoesCelulaEscolhida As System.Windows.Forms.Label
    Friend WithEvents BoxSessoesCelulaEscolhida As System.Windows.Forms.TextBox
    Friend WithEvents LabSessoesLinhaHeader As System.Windows.Forms.Label
    Friend WithEvents LabSessoesNomeCampoSecundario As System.Windows.Forms.Label
    Friend WithEvents LabSessoesNumForm As System.Windows.Forms.Label
    Friend WithEvents BotMassPingCelula As System.Windows.Forms.Button
    Friend WithEvents BoxSessoesColunaIP As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesLinhaHeader As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesNumTabelaSacar As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesNomeCampoSecundario As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesNomeCampoPrimario As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesNumForm As System.Windows.Forms.TextBox
    Friend WithEvents CheckSessoesActivoNoArranque As System.Windows.Forms.CheckBox
    Friend WithEvents LabSessoesColunaIP As System.Windows.Forms.Label
    Friend WithEvents LabSessoesNumTabelaSacar As System.Windows.Forms.Label
    Friend WithEvents LabSessoesNomeCampoPrimario As System.Windows.Forms.Label
    Friend WithEvents ListBoxSitesConfig As System.Windows.Forms.ListBox
    Friend WithEvents BoxSessoesProxy As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesEndereco As System.Windows.Forms.TextBox
    Friend WithEvents LabSessoesProxy As System.Windows.Forms.Label
    Friend WithEvents LabSessoesEndereco As System.Windows.Forms.Label
    Friend WithEvents PaginaTabInserirDados As System.Windows.Forms.TabPage
    Friend WithEvents BotColar As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged exactly as a click does, so handlers on
    ''' these check boxes also run while values are being written into them.
    ''' </summary>
    Friend WithEvents CheckAutoLimpar As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAutoColar As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Items accepts duplicates without complaint. When adding many rows, wrap the additions in
    ''' BeginUpdate and EndUpdate so the list repaints once rather than once per row.
    ''' </summary>
    Friend WithEvents ListBoxHosts As System.Windows.Forms.ListBox
    Friend WithEvents BotExtrairValores As System.Windows.Forms.Button
    Friend WithEvents CheckExtraccaoAutomatica As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSacarDominios As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSacarIPs As System.Windows.Forms.CheckBox
    Friend WithEvents BoxEditorDefinirHostCopyPaste As System.Windows.Forms.TextBox
    Friend WithEvents BoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents BotGuardarConfiguracao As System.Windows.Forms.Button
    Friend WithEvents CheckTabMostrarAlertasBrancos As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTabMostrarAlertasAmarelos As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTabMostrarAlertasVermelhos As System.Windows.Forms.CheckBox
    Friend WithEvents CheckImprimirLogo As System.Windows.Forms.CheckBox
    Friend WithEvents LabFicheiroLogoImpressao As System.Windows.Forms.Label
    Friend WithEvents BoxFicheiroLogoImpressao As System.Windows.Forms.TextBox
    Friend WithEvents LabFicheiroLogoPrincipal As System.Windows.Forms.Label
    Friend WithEvents BoxFicheiroLogoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents LabTempoVermelhoQueijo As System.Windows.Forms.Label
    ''' <summary>
    ''' These timing and limit fields are plain TextBoxes, so their Text can hold anything,
    ''' including an empty string. A numeric value read from them has to be parsed with a path for
    ''' failure.
    ''' </summary>
    Friend WithEvents BoxTempoVermelhoQueijo As System.Windows.Forms.TextBox
    Friend WithEvents LabTempoLaranjaQueijo As System.Windows.Forms.Label
    Friend WithEvents BoxTempoLaranjaQueijo As System.Windows.Forms.TextBox
    Friend WithEvents CheckResolverNomesPersistente As System.Windows.Forms.CheckBox
    Friend WithEvents LabTimeoutAberturaPaginas As System.Windows.Forms.Label
    ''' <summary>
    ''' As with the timing boxes above, this Text is free-form and may be empty or non-numeric.
    ''' </summary>
    Friend WithEvents BoxTimeoutAberturaPaginas As System.Windows.Forms.TextBox
    Friend WithEvents LabNumMaxThreads As System.Windows.Forms.Label
    Friend WithEvents BoxNumMaxThreads As System.Windows.Forms.TextBox
    Friend WithEvents PaginaTabIPCalculator As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Text and Rtf are two views of the same content, and assigning Text discards any formatting
    ''' held in Rtf.
    ''' </summary>
    Friend WithEvents BoxEditorDeTexto As System.Windows.Forms.RichTextBox
    Friend WithEvents BoxEnderecoIPCalc As System.Windows.Forms.TextBox
    Friend WithEvents ComboMasks As System.Windows.Forms.ComboBox
    Friend WithEvents CheckMostrarBinario As System.Windows.Forms.CheckBox
    Friend WithEvents CheckDividirHostsRedes As System.Windows.Forms.CheckBox
    Friend WithEvents LabIPBinario As System.Windows.Forms.Label
    Friend WithEvents LabIPLongo As System.Windows.Forms.Label
    Friend WithEvents LabIPDecimal As System.Windows.Forms.Label
    Friend WithEvents LabSetas2 As System.Windows.Forms.Label
    Friend WithEvents LabSetas1 As System.Windows.Forms.Label
    Friend WithEvents LabBarra As System.Windows.Forms.Label
    Friend WithEvents BoxLongToIP As System.Windows.Forms.TextBox
    Friend WithEvents BoxIpDecToLong As System.Windows.Forms.TextBox
    Friend WithEvents BoxIPBinToLong As System.Windows.Forms.TextBox
    Friend WithEvents CheckAutoSeleccionar As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAlterarTodosSubnets As System.Windows.Forms.CheckBox
    Friend WithEvents PainelIpToLong As System.Windows.Forms.Panel
    Friend WithEvents PainelSubnets As System.Windows.Forms.Panel
    ''' <summary>
    ''' When one strip is attached to several controls, its SourceControl property tells which
    ''' control opened it.
    ''' </summary>
    Friend WithEvents MenuDoEditor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuPingar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTraceroute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuResolverNomeDns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWhoisDominio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPortScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuQueriesWMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuNavegador As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuConectar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRemoteDesktop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSSH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTelnet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRlogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRaw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUtilidadesWeb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAlexa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuInternetArchive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMotorDeBusca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCustomizados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeleccionarTudo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCopiar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEditorDeTexto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGravar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuImprimir As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a name. On Cancel, FileName
    ''' keeps whatever it held before, so it must not be read as a fresh choice without checking the
    ''' result.
    ''' </summary>
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PainelConfigLogos As System.Windows.Forms.Panel
    Friend WithEvents PainelConfigMassPinger As System.Windows.Forms.Panel
    Friend WithEvents PainelConfigGraficos As System.Windows.Forms.Panel
    Friend WithEvents BoxSessoesDadosComunsHora As System.Windows.Forms.TextBox
    Friend WithEvents LabSessoesDadosComunsMsDefinidos As System.Windows.Forms.Label
    Friend WithEvents ComboSessoesDadosComunsMs As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSessoesDadosComunsSegundos As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSessoesDadosComunsMinutos As System.Windows.Forms.ComboBox
    Friend WithEvents LabSessoesDadosComunsMs As System.Windows.Forms.Label
    Friend WithEvents LabSessoesDadosComunsSegundos As System.Windows.Forms.Label
    Friend WithEvents LabSessoesDadosComunsMinutos As System.Windows.Forms.Label
    Friend WithEvents LabSessoesDadosComunsHora As System.Windows.Forms.Label
    Friend WithEvents BoxTimePingHoras As System.Windows.Forms.TextBox
    Friend WithEvents LabMilisegundosDoPing As System.Windows.Forms.Label
    Friend WithEvents ComboTempoPingsMs As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTempoPingsSegundos As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTempoPingsMinutos As System.Windows.Forms.ComboBox
    Friend WithEvents LabTimePingMs As System.Windows.Forms.Label
    Friend WithEvents LabTimePingSegundos As System.Windows.Forms.Label
    Friend WithEvents LabTimePingMinutos As System.Windows.Forms.Label
    Friend WithEvents LabTimePingHoras As System.Windows.Forms.Label
    Friend WithEvents LabConfigGraficos As System.Windows.Forms.Label
    Friend WithEvents LabTituloConfigMassPinger As System.Windows.Forms.Label
    Friend WithEvents LabConfigLogos As System.Windows.Forms.Label
    Friend WithEvents PainelTempoPingsEmMassa As System.Windows.Forms.Panel
    Friend WithEvents LabTempoPingsEmMassa As System.Windows.Forms.Label
    ''' <summary>
    ''' Value always stays within Minimum to Maximum, and assigning a value outside that range
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents TrackBarMascaras As System.Windows.Forms.TrackBar
    Friend WithEvents BoxDemoLogoPrincipal As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The icon stays in the notification area while Visible is True. Setting Visible to False or
    ''' disposing it before the form goes away keeps a stale icon from lingering there.
    ''' </summary>
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents BFBotSystemTray As System.Windows.Forms.ToolStripButton
    Friend WithEvents SystemTrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoxDemoLogoImpressao As System.Windows.Forms.PictureBox
    Friend WithEvents PainelDefinirHostsManualmente As System.Windows.Forms.Panel
    Friend WithEvents BoxDefHostIpParaMascara As System.Windows.Forms.TextBox
    Friend WithEvents ComboDefHostMascara As System.Windows.Forms.ComboBox
    Friend WithEvents LabDefHostBarra As System.Windows.Forms.Label
    Friend WithEvents BotDefHostExtrairValores As System.Windows.Forms.Button
    Friend WithEvents BoxDefHostIPFinal As System.Windows.Forms.TextBox
    Friend WithEvents BoxDefHostIPInicial As System.Windows.Forms.TextBox
    Friend WithEvents LabDefHostIpParaMascara As System.Windows.Forms.Label
    Friend WithEvents LabDefHostIPFinal As System.Windows.Forms.Label
    Friend WithEvents LabDefHostIPInicial As System.Windows.Forms.Label
    Friend WithEvents PainelDefinirHostsCopyPaste As System.Windows.Forms.Panel
    Friend WithEvents PainelListaHostsAPingar As System.Windows.Forms.Panel
    Friend WithEvents BotPingarHostsDaLista As System.Windows.Forms.Button
    Friend WithEvents BotCopiarParaAMemoria As System.Windows.Forms.Button
    Friend WithEvents CheckAutoCopiarParaMemoria As System.Windows.Forms.CheckBox
    Friend WithEvents LabIpInicialParaIPFinalSinal As System.Windows.Forms.Label
    Friend WithEvents PainelSessoesNavegacaoAutomatizada As System.Windows.Forms.Panel
    Friend WithEvents PainelSessoesRangeManual As System.Windows.Forms.Panel
    Friend WithEvents LabSessoesColocarMascara As System.Windows.Forms.Label
    Friend WithEvents LabSessoesIPFinal As System.Windows.Forms.Label
    Friend WithEvents LabSessoesIPInicial As System.Windows.Forms.Label
    Friend WithEvents BoxSessoesIPFinal As System.Windows.Forms.TextBox
    Friend WithEvents BoxSessoesIPInicial As System.Windows.Forms.TextBox
    Friend WithEvents BotSessoesNovaSessao As System.Windows.Forms.Button
    Friend WithEvents BoxSessoesEnderecoIPMascara As System.Windows.Forms.TextBox
    Friend WithEvents ComboSessoesMascaraMascara As System.Windows.Forms.ComboBox
    Friend WithEvents LabSessoesBarra As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons clear each other only among siblings in the same container. The panel each one
    ''' sits in decides which choices are mutually exclusive.
    ''' </summary>
    Friend WithEvents RadioSessoesIntervaloManual As System.Windows.Forms.RadioButton
    Friend WithEvents PainelSessoesLista As System.Windows.Forms.Panel
    Friend WithEvents PainelSessoesComandos As System.Windows.Forms.Panel
    Friend WithEvents BotSessoesCancelar As System.Windows.Forms.Button
    Friend WithEvents BotSessoesApagarSessao As System.Windows.Forms.Button
    Friend WithEvents LabTitSessoesLista As System.Windows.Forms.Label
    Friend WithEvents LabTitSessoesComandos As System.Windows.Forms.Label
    Friend WithEvents LabSessoesTitIntervaloManual As System.Windows.Forms.Label
    Friend WithEvents LabSessoesTitNavegacaoAutomatizada As System.Windows.Forms.Label
    Friend WithEvents BotSessoesGuardarSessao As System.Windows.Forms.Button
    Friend WithEvents PainelSessoesDadosComuns As System.Windows.Forms.Panel
    Friend WithEvents PainelSessoesAlterarGravar As System.Windows.Forms.Panel
    Friend WithEvents RadioSessoesAutoBrowsing As System.Windows.Forms.RadioButton
    Friend WithEvents BotSessoesModificarSessao As System.Windows.Forms.Button
    Friend WithEvents LabSessoesNumeroDeHosts As System.Windows.Forms.Label
    Friend WithEvents LabSessoesTitDadosComuns As System.Windows.Forms.Label
    Friend WithEvents RadioSessoesSemAutomacao As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSessoesComAutomacao As System.Windows.Forms.RadioButton
    Friend WithEvents CheckSessoesExtrairIPS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSessoesExtrairDominios As System.Windows.Forms.CheckBox
    Friend WithEvents PainelSessoesComAutoNavegacao As System.Windows.Forms.Panel
    Friend WithEvents PainelSessoesSemAutoNavegacao As System.Windows.Forms.Panel
    Friend WithEvents PaginaTabComandosCustomizados As System.Windows.Forms.TabPage
    Friend WithEvents ComboComandosPersonalizadosDadosVisibilidade As System.Windows.Forms.ComboBox
    Friend WithEvents PainelLigacoesRemotas As System.Windows.Forms.Panel
    Friend WithEvents LabLigacoesRemotasRDCComando As System.Windows.Forms.Label
    Friend WithEvents BoxLigacoesRemotasRDCParametros As System.Windows.Forms.TextBox
    Friend WithEvents BoxLigacoesRemotasRDCComando As System.Windows.Forms.TextBox
    Friend WithEvents LabLigacoesRemotasRDCParametros As System.Windows.Forms.Label
    Friend WithEvents PainelLigacoesRemotasRDC As System.Windows.Forms.Panel
    Friend WithEvents BotLigacoesRemotasRDCTestar As System.Windows.Forms.Button
    Friend WithEvents LabTitLigacoesRemotasRDC As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasAlerta As System.Windows.Forms.Label
    Friend WithEvents TabDasTabsDosCustomizados As System.Windows.Forms.TabControl
    Friend WithEvents PaginaTabComCustomLigRemotas As System.Windows.Forms.TabPage
    Friend WithEvents PainelLigacoesRemotasTelnet As System.Windows.Forms.Panel
    Friend WithEvents BotLigacoesRemotasTelnetTestar As System.Windows.Forms.Button
    Friend WithEvents LabTitLigacoesRemotasTelnet As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasTelnetComando As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasTelnetParametros As System.Windows.Forms.Label
    Friend WithEvents BoxLigacoesRemotasTelnetParametros As System.Windows.Forms.TextBox
    Friend WithEvents BoxLigacoesRemotasTelnetComando As System.Windows.Forms.TextBox
    Friend WithEvents PainelLigacoesRemotasSSH As System.Windows.Forms.Panel
    Friend WithEvents BotLigacoesRemotasSSHTestar As System.Windows.Forms.Button
    Friend WithEvents LabTitLigacoesRemotasSSH As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasSSHComando As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasSSHParametros As System.Windows.Forms.Label
    Friend WithEvents BoxLigacoesRemotasSSHParametros As System.Windows.Forms.TextBox
    Friend WithEvents BoxLigacoesRemotasSSHComando As System.Windows.Forms.TextBox
    Friend WithEvents PaginaTabComCustomComCustomizados As System.Windows.Forms.TabPage
    Friend WithEvents PainelLigacoesRemotasRaw As System.Windows.Forms.Panel
    Friend WithEvents BotLigacoesRemotasRAWTestar As System.Windows.Forms.Button
    Friend WithEvents LabTitLigacoesRemotasRAW As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasRAWComando As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasRAWParametros As System.Windows.Forms.Label
    Friend WithEvents BoxLigacoesRemotasRAWParametros As System.Windows.Forms.TextBox
    Friend WithEvents BoxLigacoesRemotasRAWComando As System.Windows.Forms.TextBox
    Friend WithEvents PainelLigacoesRemotasRLogin As System.Windows.Forms.Panel
    Friend WithEvents BotLigacoesRemotasRLoginTestar As System.Windows.Forms.Button
    Friend WithEvents LabTitLigacoesRemotasRLogin As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasRLoginComando As System.Windows.Forms.Label
    Friend WithEvents LabLigacoesRemotasRLoginParametros As System.Windows.Forms.Label
    Friend WithEvents BoxLigacoesRemotasRLoginParametros As System.Windows.Forms.TextBox
    Friend WithEvents BoxLigacoesRemotasRLoginComando As System.Windows.Forms.TextBox
    Friend WithEvents PainelComandosPersonalizadosDados As System.Windows.Forms.Panel
    Friend WithEvents BotComandosPersonalizadosComandosTestarComando As System.Windows.Forms.Button
    Friend WithEvents LabTitComandosPersonalizadosDados As System.Windows.Forms.Label
    Friend WithEvents LabComandosPersonalizadosDadosExecutavel As System.Windows.Forms.Label
    Friend WithEvents LabComandosPersonalizadosDadosParametros As System.Windows.Forms.Label
    Friend WithEvents BoxComandosPersonalizadosDadosParametros As System.Windows.Forms.TextBox
    Friend WithEvents BoxComandosPersonalizadosDadosExecutavel As System.Windows.Forms.TextBox
    Friend WithEvents LabComandosPersonalizadosDadosNome As System.Windows.Forms.Label
    Friend WithEvents LabComandosPersonalizadosDadosDescricao As System.Windows.Forms.Label
    Friend WithEvents LabComandosPersonalizadosDadosObservacao As System.Windows.Forms.Label
    Friend WithEvents BoxComandosPersonalizadosDadosNome As System.Windows.Forms.TextBox
    Friend WithEvents BoxComandosPersonalizadosDadosObservacao As System.Windows.Forms.TextBox
    Friend WithEvents LabComandosPersonalizadosDadosVisibilidade As System.Windows.Forms.Label
    Friend WithEvents BoxComandosPersonalizadosDadosDescricaoNoMenu As System.Windows.Forms.TextBox
    Friend WithEvents PainelComandosPersonalizadosLista As System.Windows.Forms.Panel
    Friend WithEvents LabTitComandosPersonalizadosLista As System.Windows.Forms.Label
    Friend WithEvents BotComandosPersonalizadosTestar As System.Windows.Forms.Button
    Friend WithEvents ListaComandosPersonalizados As System.Windows.Forms.ListBox
    Friend WithEvents PainelComandosPersonalizadosComandos As System.Windows.Forms.Panel
    Friend WithEvents LabTitComandosPersonalizadosComandos As System.Windows.Forms.Label
    Friend WithEvents BotComandosPersonalizadosComandosModificarComando As System.Windows.Forms.Button
    Friend WithEvents BotComandosPersonalizadosComandosApagarComando As System.Windows.Forms.Button
    Friend WithEvents BotComandosPersonalizadosComandosNovoComando As System.Windows.Forms.Button
    Friend WithEvents LabComandosPersonalizadosDadosDemoDescricao As System.Windows.Forms.Label
    Friend WithEvents LabComandosPersonalizadosAlerta As System.Windows.Forms.Label
    Friend WithEvents BotComandosPersonalizadosComandosGuardarComando As System.Windows.Forms.Button
    Friend WithEvents BotComandosPersonalizadosComandosCancelar As System.Windows.Forms.Button
    Friend WithEvents LabComandosPersonalizadosDadosDemoDoComando As System.Windows.Forms.Label
    Friend WithEvents BotLigacoesRemotasGuardarConfiguracao As System.Windows.Forms.Button
    Friend WithEvents BoxSessoesDadosComunsNomeSessao As System.Windows.Forms.TextBox
    Friend WithEvents LabSessoesDadosComunsNomeSessao As System.Windows.Forms.Label
    Friend WithEvents LabComandosPersonalizadosDadosTextoExemplo As System.Windows.Forms.Label
    Friend WithEvents BoxComandosPersonalizadosDadosTextoExemplo As System.Windows.Forms.TextBox
    Friend WithEvents LabSessoesDadosComunsNumeroPings As System.Windows.Forms.Label
    Friend WithEvents BoxSessoesDadosComunsNumeroPings As System.Windows.Forms.TextBox
    Friend WithEvents LabSessoesNomeDoCampo As System.Windows.Forms.Label
    Friend WithEvents BoxSessoesNomeDoCampo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Items in DropDownItems raise their own Click events, and the button's Click fires only for
    ''' the button itself.
    ''' </summary>
    Friend WithEvents BFBotLinguas As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Each language appears as two separate items, one named with the Linguas prefix and one
    ''' without. They are independent objects, so checking one does not check its counterpart.
    ''' </summary>
    Friend WithEvents LinguasPortuguesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasInglesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasEspanholToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasFrancesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasChinesTradicionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparadorLinguas As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MudarLinguasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EspanolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrancaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortuguesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChinesTradicionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasRussoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasAlemaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasChinesSimplificadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguasItalianoSimplificadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChinesSimplificadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlemaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RussoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFBotVisitHomepage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VisitHomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckUpdatesToolStripMenuItemMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStripMenuItem has no built-in radio grouping. CheckOnClick only toggles the clicked
    ''' item, so keeping exactly one of these three checked takes code.
    ''' </summary>
    Friend WithEvents AutomaticCheckNoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticCheckWeeklyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticCheckMonthlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFBotCheckUpdates As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' This flag starts False, as do all the Boolean fields below. The Integer fields start at 0
    ''' and the String fields at Nothing.
    ''' </summary>
    Private _initialized As Boolean
    ''' <summary>
    ''' VB checks Integer arithmetic by default, so counting past 2,147,483,647 throws
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Private _pendingCount As Integer
    ''' <summary>
    ''' Index 0 is the first tab page, so the starting value of this field and of _startupTabIndex
    ''' cannot stand for "not set".
    ''' </summary>
    Private _currentTabIndex As Integer
    Private _hostList As ImageSource
    ''' <summary>
    ''' An Image holds GDI+ resources. Replacing it without calling Dispose leaves the old one alive
    ''' until finalization.
    ''' </summary>
    Private _logoImage As System.Drawing.Image
    Private _isDirty As Boolean
    Private _isPinging As Boolean
    Private _isTracing As Boolean
    Private _isScanning As Boolean
    ''' <summary>
    ''' Nothing and "" compare equal with the VB = operator and with String.IsNullOrEmpty. Calling a
    ''' member such as Length on Nothing still throws NullReferenceException, which matters for
    ''' every String field here.
    ''' </summary>
    Private _lastFilePath As String
    Private _lastValidText As String
    Private _logoMainPath As String
    Private _savedSecondComboText As String
    Private _isAutoBrowsing As Boolean
    Private _pingTarget As String
    Private _savedEmailTwo As String
    Private _dnsTarget As String
    Private _savedEmailFour As String
    Private _portScanTarget As String
    Private _isCustomCommandEditing As Boolean
    Private _isSessionEditing As Boolean
    ''' <summary>
    ''' SelectedDay and DefaultDay both start at 0 and DateStamp at Nothing, so a comparison made
    ''' before they are set sees the two days as equal.
    ''' </summary>
    Private SelectedDay As Integer
    Private DateStamp As String
    Private _currentLanguage As String
    Private _isRemoteSessionOpen As Boolean
    Private _isUpdateChecking As Boolean
    Private _isClosing As Boolean
    Private _isLoadingSettings As Boolean
    Private _updateIntervalIndex As Integer
    Private _homepageUrl As String
    Private _startupTabIndex As Integer
    ''' <summary>
    ''' Until set this path is Nothing, and System.IO file methods throw ArgumentNullException when
    ''' given a Nothing path.
    ''' </summary>
    Private _configFilePath As String
End Class
