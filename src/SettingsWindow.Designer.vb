<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class SettingsWindow
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Inside this class Menu names this MenuStrip and hides the Menu property that Form inherits,
    ''' so code here that means the form's own Menu property has to reach it through MyBase.Menu.
    ''' </summary>
    Friend Shadows WithEvents Menu As System.Windows.Forms.MenuStrip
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
    ''' <summary>
    ''' Creates every control declared above, builds the menus, the toolbar, the context menu of
    ''' the text area and the tab pages, and places each control in its panel.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Menu = New System.Windows.Forms.MenuStrip()
        Me.FicheiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditorDeTextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GravarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PingarHostToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraceRouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResolverDNSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhoisDominioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortScannerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QueriesWMIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavegarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConectarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteDesktopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelnetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RloginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RawToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlexaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternetArchiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotorDeBuscaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.LocalizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmpliarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReduzirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaSubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraDeFerramentas = New System.Windows.Forms.ToolStrip()
        Me.BFBotPingarHost = New System.Windows.Forms.ToolStripButton()
        Me.BFBotTraceRoute = New System.Windows.Forms.ToolStripButton()
        Me.BFBotResolverDominio = New System.Windows.Forms.ToolStripButton()
        Me.BFBotWhoisDominio = New System.Windows.Forms.ToolStripButton()
        Me.BFBotPortScanner = New System.Windows.Forms.ToolStripButton()
        Me.BFBotWMIQuery = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotNavegar = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotRemoteDesktop = New System.Windows.Forms.ToolStripButton()
        Me.BFBotSSH = New System.Windows.Forms.ToolStripButton()
        Me.BFBotTelnet = New System.Windows.Forms.ToolStripButton()
        Me.BFBotRlogin = New System.Windows.Forms.ToolStripButton()
        Me.BFBotRaw = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotAlexa = New System.Windows.Forms.ToolStripButton()
        Me.BFBotInternetArchive = New System.Windows.Forms.ToolStripButton()
        Me.BFBotMotorDeBusca = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotReduzir = New System.Windows.Forms.ToolStripButton()
        Me.BFBotAmpliar = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotSeleccionarTudo = New System.Windows.Forms.ToolStripButton()
        Me.BFBotCopiar = New System.Windows.Forms.ToolStripButton()
        Me.BFBotLocalizar = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotEditarTexto = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotGuardar = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotImprimir = New System.Windows.Forms.ToolStripButton()
        Me.BFSeparador10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFBotAjuda = New System.Windows.Forms.ToolStripButton()
        Me.BFBotSair = New System.Windows.Forms.ToolStripButton()
        Me.PainelFerramentas = New System.Windows.Forms.Panel()
        Me.CheckAlterarTodos = New System.Windows.Forms.CheckBox()
        Me.BoxTraceRoute = New System.Windows.Forms.TextBox()
        Me.BotTraceRoute = New System.Windows.Forms.Button()
        Me.BotPingar = New System.Windows.Forms.Button()
        Me.BoxPingar = New System.Windows.Forms.TextBox()
        Me.BoxResolver = New System.Windows.Forms.TextBox()
        Me.BotPortScan = New System.Windows.Forms.Button()
        Me.BotResolver = New System.Windows.Forms.Button()
        Me.BoxPortScan = New System.Windows.Forms.TextBox()
        Me.BoxQueriesWMI = New System.Windows.Forms.TextBox()
        Me.BotWhois = New System.Windows.Forms.Button()
        Me.BotQueriesWMI = New System.Windows.Forms.Button()
        Me.BoxWhois = New System.Windows.Forms.TextBox()
        Me.BotFecharJanelas = New System.Windows.Forms.Button()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.PaginaTabOpcoes = New System.Windows.Forms.TabPage()
        Me.LabComboPingsVermelhos = New System.Windows.Forms.Label()
        Me.LabComboPingsLaranja = New System.Windows.Forms.Label()
        Me.ComboPingsVermelhos = New System.Windows.Forms.ComboBox()
        Me.ComboPingsLaranja = New System.Windows.Forms.ComboBox()
        Me.LabTituloFerramentas = New System.Windows.Forms.Label()
        Me.PaginaTabSessoes = New System.Windows.Forms.TabPage()
        Me.LabSessoesCelulaEscolhida = New System.Windows.Forms.Label()
        Me.BoxSessoesCelulaEscolhida = New System.Windows.Forms.TextBox()
        Me.LabSessoesLinhaHeader = New System.Windows.Forms.Label()
        Me.LabSessoesNomeCampoSecundario = New System.Windows.Forms.Label()
        Me.LabSessoesNumForm = New System.Windows.Forms.Label()
        Me.BotMassPingCelula = New System.Windows.Forms.Button()
        Me.BoxSessoesColunaIP = New System.Windows.Forms.TextBox()
        Me.BoxSessoesLinhaHeader = New System.Windows.Forms.TextBox()
        Me.BoxSessoesNumTabelaSacar = New System.Windows.Forms.TextBox()
        Me.BoxSessoesNomeCampoSecundario = New System.Windows.Forms.TextBox()
        Me.BoxSessoesNomeCampoPrimario = New System.Windows.Forms.TextBox()
        Me.BoxSessoesNumForm = New System.Windows.Forms.TextBox()
        Me.CheckSessoesActivoNoArranque = New System.Windows.Forms.CheckBox()
        Me.LabSessoesColunaIP = New System.Windows.Forms.Label()
        Me.LabSessoesNumTabelaSacar = New System.Windows.Forms.Label()
        Me.LabSessoesNomeCampoPrimario = New System.Windows.Forms.Label()
        Me.ListBoxSitesConfig = New System.Windows.Forms.ListBox()
        Me.BoxSessoesProxy = New System.Windows.Forms.TextBox()
        Me.BoxSessoesEndereco = New System.Windows.Forms.TextBox()
        Me.LabSessoesProxy = New System.Windows.Forms.Label()
        Me.LabSessoesEndereco = New System.Windows.Forms.Label()
        Me.PaginaTabInserirDados = New System.Windows.Forms.TabPage()
        Me.BotColar = New System.Windows.Forms.Button()
        Me.CheckAutoLimpar = New System.Windows.Forms.CheckBox()
        Me.CheckAutoColar = New System.Windows.Forms.CheckBox()
        Me.ListBoxHosts = New System.Windows.Forms.ListBox()
        Me.BotExtrairValores = New System.Windows.Forms.Button()
        Me.CheckExtraccaoAutomatica = New System.Windows.Forms.CheckBox()
        Me.CheckSacarDominios = New System.Windows.Forms.CheckBox()
        Me.CheckSacarIPs = New System.Windows.Forms.CheckBox()
        Me.BoxEditorDefinirHostCopyPaste = New System.Windows.Forms.TextBox()
        Me.BoxLogo = New System.Windows.Forms.PictureBox()
        Me.BotGuardarConfiguracao = New System.Windows.Forms.Button()
        Me.CheckTabMostrarAlertasBrancos = New System.Windows.Forms.CheckBox()
        Me.CheckTabMostrarAlertasAmarelos = New System.Windows.Forms.CheckBox()
        Me.CheckTabMostrarAlertasVermelhos = New System.Windows.Forms.CheckBox()
        Me.CheckImprimirLogo = New System.Windows.Forms.CheckBox()
        Me.LabFicheiroLogoImpressao = New System.Windows.Forms.Label()
        Me.BoxFicheiroLogoImpressao = New System.Windows.Forms.TextBox()
        Me.LabFicheiroLogoPrincipal = New System.Windows.Forms.Label()
        Me.BoxFicheiroLogoPrincipal = New System.Windows.Forms.TextBox()
        Me.LabTempoVermelhoQueijo = New System.Windows.Forms.Label()
        Me.BoxTempoVermelhoQueijo = New System.Windows.Forms.TextBox()
        Me.LabTempoLaranjaQueijo = New System.Windows.Forms.Label()
        Me.BoxTempoLaranjaQueijo = New System.Windows.Forms.TextBox()
        Me.CheckResolverNomesPersistente = New System.Windows.Forms.CheckBox()
        Me.LabTimeoutAberturaPaginas = New System.Windows.Forms.Label()
        Me.BoxTimeoutAberturaPaginas = New System.Windows.Forms.TextBox()
        Me.LabNumMaxThreads = New System.Windows.Forms.Label()
        Me.BoxNumMaxThreads = New System.Windows.Forms.TextBox()
        Me.PaginaTabIPCalculator = New System.Windows.Forms.TabPage()
        Me.BoxEditorDeTexto = New System.Windows.Forms.RichTextBox()
        Me.BoxEnderecoIPCalc = New System.Windows.Forms.TextBox()
        Me.ComboMasks = New System.Windows.Forms.ComboBox()
        Me.CheckMostrarBinario = New System.Windows.Forms.CheckBox()
        Me.CheckDividirHostsRedes = New System.Windows.Forms.CheckBox()
        Me.LabIPBinario = New System.Windows.Forms.Label()
        Me.LabIPLongo = New System.Windows.Forms.Label()
        Me.LabIPDecimal = New System.Windows.Forms.Label()
        Me.LabSetas2 = New System.Windows.Forms.Label()
        Me.LabSetas1 = New System.Windows.Forms.Label()
        Me.LabBarra = New System.Windows.Forms.Label()
        Me.BoxLongToIP = New System.Windows.Forms.TextBox()
        Me.BoxIpDecToLong = New System.Windows.Forms.TextBox()
        Me.BoxIPBinToLong = New System.Windows.Forms.TextBox()
        Me.CheckAutoSeleccionar = New System.Windows.Forms.CheckBox()
        Me.CheckAlterarTodosSubnets = New System.Windows.Forms.CheckBox()
        Me.PainelIpToLong = New System.Windows.Forms.Panel()
        Me.PainelSubnets = New System.Windows.Forms.Panel()
        Me.MenuDoEditor = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuPingar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTraceroute = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuResolverNomeDns = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWhoisDominio = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPortScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuQueriesWMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuNavegador = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparador4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuConectar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRemoteDesktop = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSSH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTelnet = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRlogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRaw = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUtilidadesWeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAlexa = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuInternetArchive = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMotorDeBusca = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCustomizados = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSeleccionarTudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEditorDeTexto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuGravar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PainelConfigLogos = New System.Windows.Forms.Panel()
        Me.PainelConfigMassPinger = New System.Windows.Forms.Panel()
        Me.PainelConfigGraficos = New System.Windows.Forms.Panel()
        Me.BoxSessoesDadosComunsHora = New System.Windows.Forms.TextBox()
        Me.LabSessoesDadosComunsMsDefinidos = New System.Windows.Forms.Label()
        Me.ComboSessoesDadosComunsMs = New System.Windows.Forms.ComboBox()
        Me.ComboSessoesDadosComunsSegundos = New System.Windows.Forms.ComboBox()
        Me.ComboSessoesDadosComunsMinutos = New System.Windows.Forms.ComboBox()
        Me.LabSessoesDadosComunsMs = New System.Windows.Forms.Label()
        Me.LabSessoesDadosComunsSegundos = New System.Windows.Forms.Label()
        Me.LabSessoesDadosComunsMinutos = New System.Windows.Forms.Label()
        Me.LabSessoesDadosComunsHora = New System.Windows.Forms.Label()
        Me.BoxTimePingHoras = New System.Windows.Forms.TextBox()
        Me.LabMilisegundosDoPing = New System.Windows.Forms.Label()
        Me.ComboTempoPingsMs = New System.Windows.Forms.ComboBox()
        Me.ComboTempoPingsSegundos = New System.Windows.Forms.ComboBox()
        Me.ComboTempoPingsMinutos = New System.Windows.Forms.ComboBox()
        Me.LabTimePingMs = New System.Windows.Forms.Label()
        Me.LabTimePingSegundos = New System.Windows.Forms.Label()
        Me.LabTimePingMinutos = New System.Windows.Forms.Label()
        Me.LabTimePingHoras = New System.Windows.Forms.Label()
        Me.LabConfigGraficos = New System.Windows.Forms.Label()
        Me.LabTituloConfigMassPinger = New System.Windows.Forms.Label()
        Me.LabConfigLogos = New System.Windows.Forms.Label()
        Me.PainelTempoPingsEmMassa = New System.Windows.Forms.Panel()
        Me.LabTempoPingsEmMassa = New System.Windows.Forms.Label()
        Me.TrackBarMascaras = New System.Windows.Forms.TrackBar()
        Me.BoxDemoLogoPrincipal = New System.Windows.Forms.PictureBox()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.BFBotSystemTray = New System.Windows.Forms.ToolStripButton()
        Me.SystemTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoxDemoLogoImpressao = New System.Windows.Forms.PictureBox()
        Me.PainelDefinirHostsManualmente = New System.Windows.Forms.Panel()
        Me.BoxDefHostIpParaMascara = New System.Windows.Forms.TextBox()
        Me.ComboDefHostMascara = New System.Windows.Forms.ComboBox()
        Me.LabDefHostBarra = New System.Windows.Forms.Label()
        Me.BotDefHostExtrairValores = New System.Windows.Forms.Button()
        Me.BoxDefHostIPFinal = New System.Windows.Forms.TextBox()
        Me.BoxDefHostIPInicial = New System.Windows.Forms.TextBox()
        Me.LabDefHostIpParaMascara = New System.Windows.Forms.Label()
        Me.LabDefHostIPFinal = New System.Windows.Forms.Label()
        Me.LabDefHostIPInicial = New System.Windows.Forms.Label()
        Me.PainelDefinirHostsCopyPaste = New System.Windows.Forms.Panel()
        Me.PainelListaHostsAPingar = New System.Windows.Forms.Panel()
        Me.BotPingarHostsDaLista = New System.Windows.Forms.Button()
        Me.BotCopiarParaAMemoria = New System.Windows.Forms.Button()
        Me.CheckAutoCopiarParaMemoria = New System.Windows.Forms.CheckBox()
        Me.LabIpInicialParaIPFinalSinal = New System.Windows.Forms.Label()
        Me.PainelSessoesNavegacaoAutomatizada = New System.Windows.Forms.Panel()
        Me.PainelSessoesRangeManual = New System.Windows.Forms.Panel()
        Me.LabSessoesColocarMascara = New System.Windows.Forms.Label()
        Me.LabSessoesIPFinal = New System.Windows.Forms.Label()
        Me.LabSessoesIPInicial = New System.Windows.Forms.Label()
        Me.BoxSessoesIPFinal = New System.Windows.Forms.TextBox()
        Me.BoxSessoesIPInicial = New System.Windows.Forms.TextBox()
        Me.BotSessoesNovaSessao = New System.Windows.Forms.Button()
        Me.BoxSessoesEnderecoIPMascara = New System.Windows.Forms.TextBox()
        Me.ComboSessoesMascaraMascara = New System.Windows.Forms.ComboBox()
        Me.LabSessoesBarra = New System.Windows.Forms.Label()
        Me.RadioSessoesIntervaloManual = New System.Windows.Forms.RadioButton()
        Me.PainelSessoesLista = New System.Windows.Forms.Panel()
        Me.PainelSessoesComandos = New System.Windows.Forms.Panel()
        Me.BotSessoesCancelar = New System.Windows.Forms.Button()
        Me.BotSessoesApagarSessao = New System.Windows.Forms.Button()
        Me.LabTitSessoesLista = New System.Windows.Forms.Label()
        Me.LabTitSessoesComandos = New System.Windows.Forms.Label()
        Me.LabSessoesTitIntervaloManual = New System.Windows.Forms.Label()
        Me.LabSessoesTitNavegacaoAutomatizada = New System.Windows.Forms.Label()
        Me.BotSessoesGuardarSessao = New System.Windows.Forms.Button()
        Me.PainelSessoesDadosComuns = New System.Windows.Forms.Panel()
        Me.PainelSessoesAlterarGravar = New System.Windows.Forms.Panel()
        Me.RadioSessoesAutoBrowsing = New System.Windows.Forms.RadioButton()
        Me.BotSessoesModificarSessao = New System.Windows.Forms.Button()
        Me.LabSessoesNumeroDeHosts = New System.Windows.Forms.Label()
        Me.LabSessoesTitDadosComuns = New System.Windows.Forms.Label()
        Me.RadioSessoesSemAutomacao = New System.Windows.Forms.RadioButton()
        Me.RadioSessoesComAutomacao = New System.Windows.Forms.RadioButton()
        Me.CheckSessoesExtrairIPS = New System.Windows.Forms.CheckBox()
        Me.CheckSessoesExtrairDominios = New System.Windows.Forms.CheckBox()
        Me.PainelSessoesComAutoNavegacao = New System.Windows.Forms.Panel()
        Me.PainelSessoesSemAutoNavegacao = New System.Windows.Forms.Panel()
        Me.PaginaTabComandosCustomizados = New System.Windows.Forms.TabPage()
        Me.ComboComandosPersonalizadosDadosVisibilidade = New System.Windows.Forms.ComboBox()
        Me.PainelLigacoesRemotas = New System.Windows.Forms.Panel()
        Me.LabLigacoesRemotasRDCComando = New System.Windows.Forms.Label()
        Me.BoxLigacoesRemotasRDCParametros = New System.Windows.Forms.TextBox()
        Me.BoxLigacoesRemotasRDCComando = New System.Windows.Forms.TextBox()
        Me.LabLigacoesRemotasRDCParametros = New System.Windows.Forms.Label()
        Me.PainelLigacoesRemotasRDC = New System.Windows.Forms.Panel()
        Me.BotLigacoesRemotasRDCTestar = New System.Windows.Forms.Button()
        Me.LabTitLigacoesRemotasRDC = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasAlerta = New System.Windows.Forms.Label()
        Me.TabDasTabsDosCustomizados = New System.Windows.Forms.TabControl()
        Me.PaginaTabComCustomLigRemotas = New System.Windows.Forms.TabPage()
        Me.PainelLigacoesRemotasTelnet = New System.Windows.Forms.Panel()
        Me.BotLigacoesRemotasTelnetTestar = New System.Windows.Forms.Button()
        Me.LabTitLigacoesRemotasTelnet = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasTelnetComando = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasTelnetParametros = New System.Windows.Forms.Label()
        Me.BoxLigacoesRemotasTelnetParametros = New System.Windows.Forms.TextBox()
        Me.BoxLigacoesRemotasTelnetComando = New System.Windows.Forms.TextBox()
        Me.PainelLigacoesRemotasSSH = New System.Windows.Forms.Panel()
        Me.BotLigacoesRemotasSSHTestar = New System.Windows.Forms.Button()
        Me.LabTitLigacoesRemotasSSH = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasSSHComando = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasSSHParametros = New System.Windows.Forms.Label()
        Me.BoxLigacoesRemotasSSHParametros = New System.Windows.Forms.TextBox()
        Me.BoxLigacoesRemotasSSHComando = New System.Windows.Forms.TextBox()
        Me.PaginaTabComCustomComCustomizados = New System.Windows.Forms.TabPage()
        Me.PainelLigacoesRemotasRaw = New System.Windows.Forms.Panel()
        Me.BotLigacoesRemotasRAWTestar = New System.Windows.Forms.Button()
        Me.LabTitLigacoesRemotasRAW = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasRAWComando = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasRAWParametros = New System.Windows.Forms.Label()
        Me.BoxLigacoesRemotasRAWParametros = New System.Windows.Forms.TextBox()
        Me.BoxLigacoesRemotasRAWComando = New System.Windows.Forms.TextBox()
        Me.PainelLigacoesRemotasRLogin = New System.Windows.Forms.Panel()
        Me.BotLigacoesRemotasRLoginTestar = New System.Windows.Forms.Button()
        Me.LabTitLigacoesRemotasRLogin = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasRLoginComando = New System.Windows.Forms.Label()
        Me.LabLigacoesRemotasRLoginParametros = New System.Windows.Forms.Label()
        Me.BoxLigacoesRemotasRLoginParametros = New System.Windows.Forms.TextBox()
        Me.BoxLigacoesRemotasRLoginComando = New System.Windows.Forms.TextBox()
        Me.PainelComandosPersonalizadosDados = New System.Windows.Forms.Panel()
        Me.BotComandosPersonalizadosComandosTestarComando = New System.Windows.Forms.Button()
        Me.LabTitComandosPersonalizadosDados = New System.Windows.Forms.Label()
        Me.LabComandosPersonalizadosDadosExecutavel = New System.Windows.Forms.Label()
        Me.LabComandosPersonalizadosDadosParametros = New System.Windows.Forms.Label()
        Me.BoxComandosPersonalizadosDadosParametros = New System.Windows.Forms.TextBox()
        Me.BoxComandosPersonalizadosDadosExecutavel = New System.Windows.Forms.TextBox()
        Me.LabComandosPersonalizadosDadosNome = New System.Windows.Forms.Label()
        Me.LabComandosPersonalizadosDadosDescricao = New System.Windows.Forms.Label()
        Me.LabComandosPersonalizadosDadosObservacao = New System.Windows.Forms.Label()
        Me.BoxComandosPersonalizadosDadosNome = New System.Windows.Forms.TextBox()
        Me.BoxComandosPersonalizadosDadosObservacao = New System.Windows.Forms.TextBox()
        Me.LabComandosPersonalizadosDadosVisibilidade = New System.Windows.Forms.Label()
        Me.BoxComandosPersonalizadosDadosDescricaoNoMenu = New System.Windows.Forms.TextBox()
        Me.PainelComandosPersonalizadosLista = New System.Windows.Forms.Panel()
        Me.LabTitComandosPersonalizadosLista = New System.Windows.Forms.Label()
        Me.BotComandosPersonalizadosTestar = New System.Windows.Forms.Button()
        Me.ListaComandosPersonalizados = New System.Windows.Forms.ListBox()
        Me.PainelComandosPersonalizadosComandos = New System.Windows.Forms.Panel()
        Me.LabTitComandosPersonalizadosComandos = New System.Windows.Forms.Label()
        Me.BotComandosPersonalizadosComandosModificarComando = New System.Windows.Forms.Button()
        Me.BotComandosPersonalizadosComandosApagarComando = New System.Windows.Forms.Button()
        Me.BotComandosPersonalizadosComandosNovoComando = New System.Windows.Forms.Button()
        Me.LabComandosPersonalizadosDadosDemoDescricao = New System.Windows.Forms.Label()
        Me.LabComandosPersonalizadosAlerta = New System.Windows.Forms.Label()
        Me.BotComandosPersonalizadosComandosGuardarComando = New System.Windows.Forms.Button()
        Me.BotComandosPersonalizadosComandosCancelar = New System.Windows.Forms.Button()
        Me.LabComandosPersonalizadosDadosDemoDoComando = New System.Windows.Forms.Label()
        Me.BotLigacoesRemotasGuardarConfiguracao = New System.Windows.Forms.Button()
        Me.BoxSessoesDadosComunsNomeSessao = New System.Windows.Forms.TextBox()
        Me.LabSessoesDadosComunsNomeSessao = New System.Windows.Forms.Label()
        Me.LabComandosPersonalizadosDadosTextoExemplo = New System.Windows.Forms.Label()
        Me.BoxComandosPersonalizadosDadosTextoExemplo = New System.Windows.Forms.TextBox()
        Me.LabSessoesDadosComunsNumeroPings = New System.Windows.Forms.Label()
        Me.BoxSessoesDadosComunsNumeroPings = New System.Windows.Forms.TextBox()
        Me.LabSessoesNomeDoCampo = New System.Windows.Forms.Label()
        Me.BoxSessoesNomeDoCampo = New System.Windows.Forms.TextBox()
        Me.BFBotLinguas = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LinguasPortuguesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasInglesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasEspanholToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasFrancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasChinesTradicionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorLinguas = New System.Windows.Forms.ToolStripSeparator()
        Me.MudarLinguasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspanolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrancaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortuguesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChinesTradicionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasRussoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasAlemaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasChinesSimplificadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguasItalianoSimplificadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChinesSimplificadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlemaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RussoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BFBotVisitHomepage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisitHomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckUpdatesToolStripMenuItemMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomaticCheckNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticCheckWeeklyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticCheckMonthlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BFBotCheckUpdates = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu.SuspendLayout()
        Me.BarraDeFerramentas.SuspendLayout()
        Me.MenuDoEditor.SuspendLayout()
        Me.SuspendLayout()
        '
        'Form
        '
        '
        'Menu
        '
        Me.Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FicheiroToolStripMenuItem, Me.EditarToolStripMenuItem, Me.VerToolStripMenuItem, Me.FerramentasToolStripMenuItem, Me.MudarLinguasToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.Menu.Name = "Menu"
        '
        'FicheiroToolStripMenuItem
        '
        Me.FicheiroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NovoToolStripMenuItem, Me.ToolStripSeparator2, Me.EditorDeTextoToolStripMenuItem, Me.GravarToolStripMenuItem, Me.ToolStripSeparator5, Me.PreverToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.ToolStripSeparator8, Me.SystemTrayToolStripMenuItem, Me.ToolStripSeparator3, Me.SairToolStripMenuItem})
        Me.FicheiroToolStripMenuItem.Name = "FicheiroToolStripMenuItem"
        '
        'FerramentasToolStripMenuItem
        '
        Me.FerramentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PingarHostToolStripMenuItem, Me.TraceRouteToolStripMenuItem, Me.ResolverDNSToolStripMenuItem, Me.WhoisDominioToolStripMenuItem, Me.PortScannerToolStripMenuItem, Me.QueriesWMIToolStripMenuItem, Me.ToolStripSeparator1, Me.NavegarToolStripMenuItem, Me.ConectarToolStripMenuItem, Me.UtilidadesWebToolStripMenuItem, Me.CustomizadosToolStripMenuItem})
        Me.FerramentasToolStripMenuItem.Name = "FerramentasToolStripMenuItem"
        '
        'ConectarToolStripMenuItem
        '
        Me.ConectarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoteDesktopToolStripMenuItem, Me.SSHToolStripMenuItem, Me.TelnetToolStripMenuItem, Me.RloginToolStripMenuItem, Me.RawToolStripMenuItem})
        Me.ConectarToolStripMenuItem.Name = "ConectarToolStripMenuItem"
        '
        'UtilidadesWebToolStripMenuItem
        '
        Me.UtilidadesWebToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlexaToolStripMenuItem, Me.InternetArchiveToolStripMenuItem, Me.MotorDeBuscaToolStripMenuItem})
        Me.UtilidadesWebToolStripMenuItem.Name = "UtilidadesWebToolStripMenuItem"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarToolStripMenuItem, Me.ToolStripSeparator10, Me.SeleccionarTudoToolStripMenuItem, Me.ToolStripSeparator11, Me.LocalizarToolStripMenuItem})
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        '
        'VerToolStripMenuItem
        '
        Me.VerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AmpliarToolStripMenuItem, Me.ReduzirToolStripMenuItem})
        Me.VerToolStripMenuItem.Name = "VerToolStripMenuItem"
        '
        'MudarLinguasToolStripMenuItem
        '
        Me.MudarLinguasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortuguesToolStripMenuItem, Me.EnglishToolStripMenuItem, Me.EspanolToolStripMenuItem, Me.FrancaisToolStripMenuItem, Me.ChinesTradicionalToolStripMenuItem, Me.ChinesSimplificadoToolStripMenuItem, Me.AlemaoToolStripMenuItem, Me.ItalianoToolStripMenuItem, Me.RussoToolStripMenuItem})
        Me.MudarLinguasToolStripMenuItem.Name = "MudarLinguasToolStripMenuItem"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjudaSubToolStripMenuItem, Me.ToolStripSeparator4, Me.VisitHomePageToolStripMenuItem, Me.CheckUpdatesToolStripMenuItemMenu, Me.ToolStripSeparator17, Me.AcercaToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        '
        'CheckUpdatesToolStripMenuItemMenu
        '
        Me.CheckUpdatesToolStripMenuItemMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdatesToolStripMenuItem, Me.ToolStripSeparator12, Me.AutomaticCheckNoneToolStripMenuItem, Me.AutomaticCheckWeeklyToolStripMenuItem, Me.AutomaticCheckMonthlyToolStripMenuItem})
        Me.CheckUpdatesToolStripMenuItemMenu.Name = "CheckUpdatesToolStripMenuItemMenu"
        '
        'BarraDeFerramentas
        '
        Me.BarraDeFerramentas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BFBotPingarHost, Me.BFBotTraceRoute, Me.BFBotResolverDominio, Me.BFBotWhoisDominio, Me.BFBotPortScanner, Me.BFBotWMIQuery, Me.BFSeparador2, Me.BFBotNavegar, Me.BFSeparador3, Me.BFBotRemoteDesktop, Me.BFBotSSH, Me.BFBotTelnet, Me.BFBotRlogin, Me.BFBotRaw, Me.BFSeparador4, Me.BFBotAlexa, Me.BFBotInternetArchive, Me.BFBotMotorDeBusca, Me.BFSeparador5, Me.BFBotReduzir, Me.BFBotAmpliar, Me.BFSeparador6, Me.BFBotSeleccionarTudo, Me.BFBotCopiar, Me.BFBotLocalizar, Me.BFSeparador7, Me.BFBotEditarTexto, Me.BFSeparador8, Me.BFBotGuardar, Me.BFSeparador9, Me.BFBotImprimir, Me.BFSeparador10, Me.BFBotLinguas, Me.ToolStripSeparator6, Me.BFBotVisitHomepage, Me.ToolStripSeparator7, Me.BFBotCheckUpdates, Me.ToolStripSeparator9, Me.BFBotSystemTray, Me.BFBotAjuda, Me.BFBotSair})
        Me.BarraDeFerramentas.Name = "BarraDeFerramentas"
        '
        'BFBotLinguas
        '
        Me.BFBotLinguas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinguasPortuguesToolStripMenuItem, Me.LinguasInglesToolStripMenuItem, Me.LinguasEspanholToolStripMenuItem, Me.LinguasFrancesToolStripMenuItem, Me.LinguasChinesTradicionalToolStripMenuItem, Me.SeparadorLinguas, Me.LinguasChinesSimplificadoToolStripMenuItem, Me.LinguasAlemaoToolStripMenuItem, Me.LinguasItalianoSimplificadoToolStripMenuItem, Me.LinguasRussoToolStripMenuItem})
        Me.BFBotLinguas.Name = "BFBotLinguas"
        '
        'MenuDoEditor
        '
        Me.MenuDoEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuPingar, Me.MenuTraceroute, Me.MenuResolverNomeDns, Me.MenuWhoisDominio, Me.MenuPortScan, Me.MenuQueriesWMI, Me.MenuSeparador1, Me.MenuNavegador, Me.MenuSeparador4, Me.MenuConectar, Me.MenuUtilidadesWeb, Me.MenuCustomizados, Me.MenuSeparador2, Me.MenuSeleccionarTudo, Me.MenuCopiar, Me.MenuSeparador3, Me.MenuEditorDeTexto, Me.MenuGravar, Me.MenuImprimir})
        Me.MenuDoEditor.Name = "MenuDoEditor"
        '
        'MenuConectar
        '
        Me.MenuConectar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRemoteDesktop, Me.MenuSSH, Me.MenuTelnet, Me.MenuRlogin, Me.MenuRaw})
        Me.MenuConectar.Name = "MenuConectar"
        '
        'MenuUtilidadesWeb
        '
        Me.MenuUtilidadesWeb.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAlexa, Me.MenuInternetArchive, Me.MenuMotorDeBusca})
        Me.MenuUtilidadesWeb.Name = "MenuUtilidadesWeb"
        '
        'PainelFerramentas
        '
        Me.PainelFerramentas.Controls.Add(Me.LabTituloFerramentas)
        Me.PainelFerramentas.Controls.Add(Me.BoxPingar)
        Me.PainelFerramentas.Controls.Add(Me.BotPingar)
        Me.PainelFerramentas.Controls.Add(Me.BoxTraceRoute)
        Me.PainelFerramentas.Controls.Add(Me.BotTraceRoute)
        Me.PainelFerramentas.Controls.Add(Me.BoxResolver)
        Me.PainelFerramentas.Controls.Add(Me.BotResolver)
        Me.PainelFerramentas.Controls.Add(Me.BoxWhois)
        Me.PainelFerramentas.Controls.Add(Me.BotWhois)
        Me.PainelFerramentas.Controls.Add(Me.BoxPortScan)
        Me.PainelFerramentas.Controls.Add(Me.BotPortScan)
        Me.PainelFerramentas.Controls.Add(Me.BoxQueriesWMI)
        Me.PainelFerramentas.Controls.Add(Me.BotQueriesWMI)
        Me.PainelFerramentas.Controls.Add(Me.CheckAlterarTodos)
        Me.PainelFerramentas.Controls.Add(Me.BotFecharJanelas)
        Me.PainelFerramentas.Name = "PainelFerramentas"
        '
        'Tabs
        '
        Me.Tabs.Controls.Add(Me.PaginaTabOpcoes)
        Me.Tabs.Controls.Add(Me.PaginaTabSessoes)
        Me.Tabs.Controls.Add(Me.PaginaTabInserirDados)
        Me.Tabs.Controls.Add(Me.PaginaTabIPCalculator)
        Me.Tabs.Controls.Add(Me.PaginaTabComandosCustomizados)
        Me.Tabs.Name = "Tabs"
        '
        'PaginaTabOpcoes
        '
        Me.PaginaTabOpcoes.Controls.Add(Me.PainelConfigGraficos)
        Me.PaginaTabOpcoes.Controls.Add(Me.PainelConfigLogos)
        Me.PaginaTabOpcoes.Controls.Add(Me.PainelConfigMassPinger)
        Me.PaginaTabOpcoes.Controls.Add(Me.BotGuardarConfiguracao)
        Me.PaginaTabOpcoes.Name = "PaginaTabOpcoes"
        Me.PaginaTabOpcoes.AutoScroll = True
        '
        'PainelConfigGraficos
        '
        Me.PainelConfigGraficos.Controls.Add(Me.LabConfigGraficos)
        Me.PainelConfigGraficos.Controls.Add(Me.LabComboPingsLaranja)
        Me.PainelConfigGraficos.Controls.Add(Me.ComboPingsLaranja)
        Me.PainelConfigGraficos.Controls.Add(Me.LabComboPingsVermelhos)
        Me.PainelConfigGraficos.Controls.Add(Me.ComboPingsVermelhos)
        Me.PainelConfigGraficos.Controls.Add(Me.LabTempoLaranjaQueijo)
        Me.PainelConfigGraficos.Controls.Add(Me.BoxTempoLaranjaQueijo)
        Me.PainelConfigGraficos.Controls.Add(Me.LabTempoVermelhoQueijo)
        Me.PainelConfigGraficos.Controls.Add(Me.BoxTempoVermelhoQueijo)
        Me.PainelConfigGraficos.Controls.Add(Me.CheckTabMostrarAlertasBrancos)
        Me.PainelConfigGraficos.Controls.Add(Me.CheckTabMostrarAlertasAmarelos)
        Me.PainelConfigGraficos.Controls.Add(Me.CheckTabMostrarAlertasVermelhos)
        Me.PainelConfigGraficos.Name = "PainelConfigGraficos"
        Me.PainelConfigGraficos.Location = New System.Drawing.Point(8, 8)
        Me.PainelConfigGraficos.Size = New System.Drawing.Size(380, 165)
        Me.PainelConfigGraficos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelConfigLogos
        '
        Me.PainelConfigLogos.Controls.Add(Me.LabConfigLogos)
        Me.PainelConfigLogos.Controls.Add(Me.LabFicheiroLogoPrincipal)
        Me.PainelConfigLogos.Controls.Add(Me.BoxFicheiroLogoPrincipal)
        Me.PainelConfigLogos.Controls.Add(Me.BoxDemoLogoPrincipal)
        Me.PainelConfigLogos.Controls.Add(Me.CheckImprimirLogo)
        Me.PainelConfigLogos.Controls.Add(Me.LabFicheiroLogoImpressao)
        Me.PainelConfigLogos.Controls.Add(Me.BoxFicheiroLogoImpressao)
        Me.PainelConfigLogos.Controls.Add(Me.BoxDemoLogoImpressao)
        Me.PainelConfigLogos.Controls.Add(Me.BoxLogo)
        Me.PainelConfigLogos.Name = "PainelConfigLogos"
        Me.PainelConfigLogos.Location = New System.Drawing.Point(394, 8)
        Me.PainelConfigLogos.Size = New System.Drawing.Size(380, 192)
        Me.PainelConfigLogos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelConfigMassPinger
        '
        Me.PainelConfigMassPinger.Controls.Add(Me.LabTituloConfigMassPinger)
        Me.PainelConfigMassPinger.Controls.Add(Me.CheckResolverNomesPersistente)
        Me.PainelConfigMassPinger.Controls.Add(Me.LabTimeoutAberturaPaginas)
        Me.PainelConfigMassPinger.Controls.Add(Me.BoxTimeoutAberturaPaginas)
        Me.PainelConfigMassPinger.Controls.Add(Me.LabNumMaxThreads)
        Me.PainelConfigMassPinger.Controls.Add(Me.BoxNumMaxThreads)
        Me.PainelConfigMassPinger.Controls.Add(Me.PainelTempoPingsEmMassa)
        Me.PainelConfigMassPinger.Name = "PainelConfigMassPinger"
        Me.PainelConfigMassPinger.Location = New System.Drawing.Point(8, 206)
        Me.PainelConfigMassPinger.Size = New System.Drawing.Size(380, 206)
        Me.PainelConfigMassPinger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelTempoPingsEmMassa
        '
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.LabTempoPingsEmMassa)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.LabTimePingHoras)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.BoxTimePingHoras)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.LabTimePingMinutos)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.ComboTempoPingsMinutos)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.LabTimePingSegundos)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.ComboTempoPingsSegundos)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.LabTimePingMs)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.ComboTempoPingsMs)
        Me.PainelTempoPingsEmMassa.Controls.Add(Me.LabMilisegundosDoPing)
        Me.PainelTempoPingsEmMassa.Name = "PainelTempoPingsEmMassa"
        Me.PainelTempoPingsEmMassa.Location = New System.Drawing.Point(8, 84)
        Me.PainelTempoPingsEmMassa.Size = New System.Drawing.Size(380, 114)
        Me.PainelTempoPingsEmMassa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PaginaTabSessoes
        '
        Me.PaginaTabSessoes.Controls.Add(Me.PainelSessoesLista)
        Me.PaginaTabSessoes.Controls.Add(Me.PainelSessoesComandos)
        Me.PaginaTabSessoes.Controls.Add(Me.PainelSessoesDadosComuns)
        Me.PaginaTabSessoes.Controls.Add(Me.PainelSessoesAlterarGravar)
        Me.PaginaTabSessoes.Controls.Add(Me.PainelSessoesRangeManual)
        Me.PaginaTabSessoes.Controls.Add(Me.PainelSessoesNavegacaoAutomatizada)
        Me.PaginaTabSessoes.Name = "PaginaTabSessoes"
        Me.PaginaTabSessoes.AutoScroll = True
        '
        'PainelSessoesLista
        '
        Me.PainelSessoesLista.Controls.Add(Me.LabTitSessoesLista)
        Me.PainelSessoesLista.Controls.Add(Me.ListBoxSitesConfig)
        Me.PainelSessoesLista.Name = "PainelSessoesLista"
        Me.PainelSessoesLista.Location = New System.Drawing.Point(8, 8)
        Me.PainelSessoesLista.Size = New System.Drawing.Size(380, 160)
        Me.PainelSessoesLista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesComandos
        '
        Me.PainelSessoesComandos.Controls.Add(Me.LabTitSessoesComandos)
        Me.PainelSessoesComandos.Controls.Add(Me.BotSessoesNovaSessao)
        Me.PainelSessoesComandos.Controls.Add(Me.BotSessoesModificarSessao)
        Me.PainelSessoesComandos.Controls.Add(Me.BotSessoesApagarSessao)
        Me.PainelSessoesComandos.Controls.Add(Me.BotSessoesGuardarSessao)
        Me.PainelSessoesComandos.Controls.Add(Me.BotSessoesCancelar)
        Me.PainelSessoesComandos.Controls.Add(Me.BotMassPingCelula)
        Me.PainelSessoesComandos.Name = "PainelSessoesComandos"
        Me.PainelSessoesComandos.Location = New System.Drawing.Point(394, 8)
        Me.PainelSessoesComandos.Size = New System.Drawing.Size(380, 96)
        Me.PainelSessoesComandos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesDadosComuns
        '
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesTitDadosComuns)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsNomeSessao)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.BoxSessoesDadosComunsNomeSessao)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsNumeroPings)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.BoxSessoesDadosComunsNumeroPings)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.CheckSessoesActivoNoArranque)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsHora)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.BoxSessoesDadosComunsHora)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsMinutos)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.ComboSessoesDadosComunsMinutos)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsSegundos)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.ComboSessoesDadosComunsSegundos)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsMs)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.ComboSessoesDadosComunsMs)
        Me.PainelSessoesDadosComuns.Controls.Add(Me.LabSessoesDadosComunsMsDefinidos)
        Me.PainelSessoesDadosComuns.Name = "PainelSessoesDadosComuns"
        Me.PainelSessoesDadosComuns.Location = New System.Drawing.Point(8, 174)
        Me.PainelSessoesDadosComuns.Size = New System.Drawing.Size(380, 166)
        Me.PainelSessoesDadosComuns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesAlterarGravar
        '
        Me.PainelSessoesAlterarGravar.Controls.Add(Me.RadioSessoesIntervaloManual)
        Me.PainelSessoesAlterarGravar.Controls.Add(Me.RadioSessoesAutoBrowsing)
        Me.PainelSessoesAlterarGravar.Name = "PainelSessoesAlterarGravar"
        Me.PainelSessoesAlterarGravar.Location = New System.Drawing.Point(394, 174)
        Me.PainelSessoesAlterarGravar.Size = New System.Drawing.Size(380, 62)
        Me.PainelSessoesAlterarGravar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesRangeManual
        '
        Me.PainelSessoesRangeManual.Controls.Add(Me.LabSessoesTitIntervaloManual)
        Me.PainelSessoesRangeManual.Controls.Add(Me.LabSessoesIPInicial)
        Me.PainelSessoesRangeManual.Controls.Add(Me.BoxSessoesIPInicial)
        Me.PainelSessoesRangeManual.Controls.Add(Me.LabSessoesIPFinal)
        Me.PainelSessoesRangeManual.Controls.Add(Me.BoxSessoesIPFinal)
        Me.PainelSessoesRangeManual.Controls.Add(Me.LabSessoesColocarMascara)
        Me.PainelSessoesRangeManual.Controls.Add(Me.BoxSessoesEnderecoIPMascara)
        Me.PainelSessoesRangeManual.Controls.Add(Me.LabSessoesBarra)
        Me.PainelSessoesRangeManual.Controls.Add(Me.ComboSessoesMascaraMascara)
        Me.PainelSessoesRangeManual.Controls.Add(Me.LabSessoesNumeroDeHosts)
        Me.PainelSessoesRangeManual.Name = "PainelSessoesRangeManual"
        Me.PainelSessoesRangeManual.Location = New System.Drawing.Point(8, 346)
        Me.PainelSessoesRangeManual.Size = New System.Drawing.Size(380, 113)
        Me.PainelSessoesRangeManual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesNavegacaoAutomatizada
        '
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.LabSessoesTitNavegacaoAutomatizada)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.LabSessoesEndereco)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.BoxSessoesEndereco)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.LabSessoesProxy)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.BoxSessoesProxy)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.RadioSessoesComAutomacao)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.RadioSessoesSemAutomacao)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.PainelSessoesComAutoNavegacao)
        Me.PainelSessoesNavegacaoAutomatizada.Controls.Add(Me.PainelSessoesSemAutoNavegacao)
        Me.PainelSessoesNavegacaoAutomatizada.Name = "PainelSessoesNavegacaoAutomatizada"
        Me.PainelSessoesNavegacaoAutomatizada.Location = New System.Drawing.Point(394, 346)
        Me.PainelSessoesNavegacaoAutomatizada.Size = New System.Drawing.Size(380, 352)
        Me.PainelSessoesNavegacaoAutomatizada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesComAutoNavegacao
        '
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesNumForm)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesNumForm)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesNomeCampoPrimario)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesNomeCampoPrimario)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesNomeCampoSecundario)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesNomeCampoSecundario)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesNomeDoCampo)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesNomeDoCampo)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesNumTabelaSacar)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesNumTabelaSacar)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesColunaIP)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesColunaIP)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesLinhaHeader)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesLinhaHeader)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.LabSessoesCelulaEscolhida)
        Me.PainelSessoesComAutoNavegacao.Controls.Add(Me.BoxSessoesCelulaEscolhida)
        Me.PainelSessoesComAutoNavegacao.Name = "PainelSessoesComAutoNavegacao"
        Me.PainelSessoesComAutoNavegacao.Location = New System.Drawing.Point(8, 110)
        Me.PainelSessoesComAutoNavegacao.Size = New System.Drawing.Size(380, 166)
        Me.PainelSessoesComAutoNavegacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelSessoesSemAutoNavegacao
        '
        Me.PainelSessoesSemAutoNavegacao.Controls.Add(Me.CheckSessoesExtrairIPS)
        Me.PainelSessoesSemAutoNavegacao.Controls.Add(Me.CheckSessoesExtrairDominios)
        Me.PainelSessoesSemAutoNavegacao.Name = "PainelSessoesSemAutoNavegacao"
        Me.PainelSessoesSemAutoNavegacao.Location = New System.Drawing.Point(8, 282)
        Me.PainelSessoesSemAutoNavegacao.Size = New System.Drawing.Size(380, 62)
        Me.PainelSessoesSemAutoNavegacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PaginaTabInserirDados
        '
        Me.PaginaTabInserirDados.Controls.Add(Me.PainelDefinirHostsManualmente)
        Me.PaginaTabInserirDados.Controls.Add(Me.PainelDefinirHostsCopyPaste)
        Me.PaginaTabInserirDados.Controls.Add(Me.PainelListaHostsAPingar)
        Me.PaginaTabInserirDados.Name = "PaginaTabInserirDados"
        Me.PaginaTabInserirDados.AutoScroll = True
        '
        'PainelDefinirHostsManualmente
        '
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.LabDefHostIPInicial)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.BoxDefHostIPInicial)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.LabIpInicialParaIPFinalSinal)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.LabDefHostIPFinal)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.BoxDefHostIPFinal)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.LabDefHostIpParaMascara)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.BoxDefHostIpParaMascara)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.LabDefHostBarra)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.ComboDefHostMascara)
        Me.PainelDefinirHostsManualmente.Controls.Add(Me.BotDefHostExtrairValores)
        Me.PainelDefinirHostsManualmente.Name = "PainelDefinirHostsManualmente"
        Me.PainelDefinirHostsManualmente.Location = New System.Drawing.Point(8, 8)
        Me.PainelDefinirHostsManualmente.Size = New System.Drawing.Size(380, 120)
        Me.PainelDefinirHostsManualmente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelDefinirHostsCopyPaste
        '
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.BotColar)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.CheckAutoLimpar)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.CheckAutoColar)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.BoxEditorDefinirHostCopyPaste)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.CheckSacarIPs)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.CheckSacarDominios)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.CheckExtraccaoAutomatica)
        Me.PainelDefinirHostsCopyPaste.Controls.Add(Me.BotExtrairValores)
        Me.PainelDefinirHostsCopyPaste.Name = "PainelDefinirHostsCopyPaste"
        Me.PainelDefinirHostsCopyPaste.Location = New System.Drawing.Point(394, 8)
        Me.PainelDefinirHostsCopyPaste.Size = New System.Drawing.Size(380, 276)
        Me.PainelDefinirHostsCopyPaste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelListaHostsAPingar
        '
        Me.PainelListaHostsAPingar.Controls.Add(Me.ListBoxHosts)
        Me.PainelListaHostsAPingar.Controls.Add(Me.BotPingarHostsDaLista)
        Me.PainelListaHostsAPingar.Controls.Add(Me.BotCopiarParaAMemoria)
        Me.PainelListaHostsAPingar.Controls.Add(Me.CheckAutoCopiarParaMemoria)
        Me.PainelListaHostsAPingar.Name = "PainelListaHostsAPingar"
        Me.PainelListaHostsAPingar.Location = New System.Drawing.Point(8, 290)
        Me.PainelListaHostsAPingar.Size = New System.Drawing.Size(380, 197)
        Me.PainelListaHostsAPingar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PaginaTabIPCalculator
        '
        Me.PaginaTabIPCalculator.Controls.Add(Me.PainelSubnets)
        Me.PaginaTabIPCalculator.Controls.Add(Me.PainelIpToLong)
        Me.PaginaTabIPCalculator.Controls.Add(Me.BoxEditorDeTexto)
        Me.PaginaTabIPCalculator.Name = "PaginaTabIPCalculator"
        Me.PaginaTabIPCalculator.AutoScroll = True
        '
        'PainelSubnets
        '
        Me.PainelSubnets.Controls.Add(Me.BoxEnderecoIPCalc)
        Me.PainelSubnets.Controls.Add(Me.LabBarra)
        Me.PainelSubnets.Controls.Add(Me.ComboMasks)
        Me.PainelSubnets.Controls.Add(Me.TrackBarMascaras)
        Me.PainelSubnets.Controls.Add(Me.CheckMostrarBinario)
        Me.PainelSubnets.Controls.Add(Me.CheckDividirHostsRedes)
        Me.PainelSubnets.Controls.Add(Me.CheckAutoSeleccionar)
        Me.PainelSubnets.Controls.Add(Me.CheckAlterarTodosSubnets)
        Me.PainelSubnets.Name = "PainelSubnets"
        Me.PainelSubnets.Location = New System.Drawing.Point(8, 8)
        Me.PainelSubnets.Size = New System.Drawing.Size(380, 192)
        Me.PainelSubnets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelIpToLong
        '
        Me.PainelIpToLong.Controls.Add(Me.LabIPDecimal)
        Me.PainelIpToLong.Controls.Add(Me.BoxIpDecToLong)
        Me.PainelIpToLong.Controls.Add(Me.LabSetas1)
        Me.PainelIpToLong.Controls.Add(Me.LabIPLongo)
        Me.PainelIpToLong.Controls.Add(Me.BoxLongToIP)
        Me.PainelIpToLong.Controls.Add(Me.LabSetas2)
        Me.PainelIpToLong.Controls.Add(Me.LabIPBinario)
        Me.PainelIpToLong.Controls.Add(Me.BoxIPBinToLong)
        Me.PainelIpToLong.Name = "PainelIpToLong"
        Me.PainelIpToLong.Location = New System.Drawing.Point(394, 8)
        Me.PainelIpToLong.Size = New System.Drawing.Size(380, 88)
        Me.PainelIpToLong.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PaginaTabComandosCustomizados
        '
        Me.PaginaTabComandosCustomizados.Controls.Add(Me.TabDasTabsDosCustomizados)
        Me.PaginaTabComandosCustomizados.Name = "PaginaTabComandosCustomizados"
        Me.PaginaTabComandosCustomizados.AutoScroll = True
        '
        'TabDasTabsDosCustomizados
        '
        Me.TabDasTabsDosCustomizados.Controls.Add(Me.PaginaTabComCustomLigRemotas)
        Me.TabDasTabsDosCustomizados.Controls.Add(Me.PaginaTabComCustomComCustomizados)
        Me.TabDasTabsDosCustomizados.Name = "TabDasTabsDosCustomizados"
        Me.TabDasTabsDosCustomizados.Location = New System.Drawing.Point(8, 14)
        Me.TabDasTabsDosCustomizados.Size = New System.Drawing.Size(830, 420)
        '
        'PaginaTabComCustomLigRemotas
        '
        Me.PaginaTabComCustomLigRemotas.Controls.Add(Me.PainelLigacoesRemotas)
        Me.PaginaTabComCustomLigRemotas.Name = "PaginaTabComCustomLigRemotas"
        Me.PaginaTabComCustomLigRemotas.AutoScroll = True
        '
        'PainelLigacoesRemotas
        '
        Me.PainelLigacoesRemotas.Controls.Add(Me.LabLigacoesRemotasAlerta)
        Me.PainelLigacoesRemotas.Controls.Add(Me.PainelLigacoesRemotasRDC)
        Me.PainelLigacoesRemotas.Controls.Add(Me.PainelLigacoesRemotasSSH)
        Me.PainelLigacoesRemotas.Controls.Add(Me.PainelLigacoesRemotasTelnet)
        Me.PainelLigacoesRemotas.Controls.Add(Me.PainelLigacoesRemotasRLogin)
        Me.PainelLigacoesRemotas.Controls.Add(Me.PainelLigacoesRemotasRaw)
        Me.PainelLigacoesRemotas.Controls.Add(Me.BotLigacoesRemotasGuardarConfiguracao)
        Me.PainelLigacoesRemotas.Name = "PainelLigacoesRemotas"
        Me.PainelLigacoesRemotas.Location = New System.Drawing.Point(8, 8)
        Me.PainelLigacoesRemotas.Size = New System.Drawing.Size(780, 519)
        Me.PainelLigacoesRemotas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelLigacoesRemotasRDC
        '
        Me.PainelLigacoesRemotasRDC.Controls.Add(Me.LabTitLigacoesRemotasRDC)
        Me.PainelLigacoesRemotasRDC.Controls.Add(Me.LabLigacoesRemotasRDCComando)
        Me.PainelLigacoesRemotasRDC.Controls.Add(Me.BoxLigacoesRemotasRDCComando)
        Me.PainelLigacoesRemotasRDC.Controls.Add(Me.LabLigacoesRemotasRDCParametros)
        Me.PainelLigacoesRemotasRDC.Controls.Add(Me.BoxLigacoesRemotasRDCParametros)
        Me.PainelLigacoesRemotasRDC.Controls.Add(Me.BotLigacoesRemotasRDCTestar)
        Me.PainelLigacoesRemotasRDC.Name = "PainelLigacoesRemotasRDC"
        Me.PainelLigacoesRemotasRDC.Location = New System.Drawing.Point(8, 32)
        Me.PainelLigacoesRemotasRDC.Size = New System.Drawing.Size(380, 91)
        Me.PainelLigacoesRemotasRDC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelLigacoesRemotasSSH
        '
        Me.PainelLigacoesRemotasSSH.Controls.Add(Me.LabTitLigacoesRemotasSSH)
        Me.PainelLigacoesRemotasSSH.Controls.Add(Me.LabLigacoesRemotasSSHComando)
        Me.PainelLigacoesRemotasSSH.Controls.Add(Me.BoxLigacoesRemotasSSHComando)
        Me.PainelLigacoesRemotasSSH.Controls.Add(Me.LabLigacoesRemotasSSHParametros)
        Me.PainelLigacoesRemotasSSH.Controls.Add(Me.BoxLigacoesRemotasSSHParametros)
        Me.PainelLigacoesRemotasSSH.Controls.Add(Me.BotLigacoesRemotasSSHTestar)
        Me.PainelLigacoesRemotasSSH.Name = "PainelLigacoesRemotasSSH"
        Me.PainelLigacoesRemotasSSH.Location = New System.Drawing.Point(8, 129)
        Me.PainelLigacoesRemotasSSH.Size = New System.Drawing.Size(380, 91)
        Me.PainelLigacoesRemotasSSH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelLigacoesRemotasTelnet
        '
        Me.PainelLigacoesRemotasTelnet.Controls.Add(Me.LabTitLigacoesRemotasTelnet)
        Me.PainelLigacoesRemotasTelnet.Controls.Add(Me.LabLigacoesRemotasTelnetComando)
        Me.PainelLigacoesRemotasTelnet.Controls.Add(Me.BoxLigacoesRemotasTelnetComando)
        Me.PainelLigacoesRemotasTelnet.Controls.Add(Me.LabLigacoesRemotasTelnetParametros)
        Me.PainelLigacoesRemotasTelnet.Controls.Add(Me.BoxLigacoesRemotasTelnetParametros)
        Me.PainelLigacoesRemotasTelnet.Controls.Add(Me.BotLigacoesRemotasTelnetTestar)
        Me.PainelLigacoesRemotasTelnet.Name = "PainelLigacoesRemotasTelnet"
        Me.PainelLigacoesRemotasTelnet.Location = New System.Drawing.Point(8, 226)
        Me.PainelLigacoesRemotasTelnet.Size = New System.Drawing.Size(380, 91)
        Me.PainelLigacoesRemotasTelnet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelLigacoesRemotasRLogin
        '
        Me.PainelLigacoesRemotasRLogin.Controls.Add(Me.LabTitLigacoesRemotasRLogin)
        Me.PainelLigacoesRemotasRLogin.Controls.Add(Me.LabLigacoesRemotasRLoginComando)
        Me.PainelLigacoesRemotasRLogin.Controls.Add(Me.BoxLigacoesRemotasRLoginComando)
        Me.PainelLigacoesRemotasRLogin.Controls.Add(Me.LabLigacoesRemotasRLoginParametros)
        Me.PainelLigacoesRemotasRLogin.Controls.Add(Me.BoxLigacoesRemotasRLoginParametros)
        Me.PainelLigacoesRemotasRLogin.Controls.Add(Me.BotLigacoesRemotasRLoginTestar)
        Me.PainelLigacoesRemotasRLogin.Name = "PainelLigacoesRemotasRLogin"
        Me.PainelLigacoesRemotasRLogin.Location = New System.Drawing.Point(8, 323)
        Me.PainelLigacoesRemotasRLogin.Size = New System.Drawing.Size(380, 91)
        Me.PainelLigacoesRemotasRLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelLigacoesRemotasRaw
        '
        Me.PainelLigacoesRemotasRaw.Controls.Add(Me.LabTitLigacoesRemotasRAW)
        Me.PainelLigacoesRemotasRaw.Controls.Add(Me.LabLigacoesRemotasRAWComando)
        Me.PainelLigacoesRemotasRaw.Controls.Add(Me.BoxLigacoesRemotasRAWComando)
        Me.PainelLigacoesRemotasRaw.Controls.Add(Me.LabLigacoesRemotasRAWParametros)
        Me.PainelLigacoesRemotasRaw.Controls.Add(Me.BoxLigacoesRemotasRAWParametros)
        Me.PainelLigacoesRemotasRaw.Controls.Add(Me.BotLigacoesRemotasRAWTestar)
        Me.PainelLigacoesRemotasRaw.Name = "PainelLigacoesRemotasRaw"
        Me.PainelLigacoesRemotasRaw.Location = New System.Drawing.Point(8, 420)
        Me.PainelLigacoesRemotasRaw.Size = New System.Drawing.Size(380, 91)
        Me.PainelLigacoesRemotasRaw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PaginaTabComCustomComCustomizados
        '
        Me.PaginaTabComCustomComCustomizados.Controls.Add(Me.PainelComandosPersonalizadosLista)
        Me.PaginaTabComCustomComCustomizados.Controls.Add(Me.PainelComandosPersonalizadosComandos)
        Me.PaginaTabComCustomComCustomizados.Controls.Add(Me.PainelComandosPersonalizadosDados)
        Me.PaginaTabComCustomComCustomizados.Controls.Add(Me.LabComandosPersonalizadosAlerta)
        Me.PaginaTabComCustomComCustomizados.Name = "PaginaTabComCustomComCustomizados"
        Me.PaginaTabComCustomComCustomizados.AutoScroll = True
        '
        'PainelComandosPersonalizadosLista
        '
        Me.PainelComandosPersonalizadosLista.Controls.Add(Me.LabTitComandosPersonalizadosLista)
        Me.PainelComandosPersonalizadosLista.Controls.Add(Me.ListaComandosPersonalizados)
        Me.PainelComandosPersonalizadosLista.Controls.Add(Me.BotComandosPersonalizadosTestar)
        Me.PainelComandosPersonalizadosLista.Name = "PainelComandosPersonalizadosLista"
        Me.PainelComandosPersonalizadosLista.Location = New System.Drawing.Point(8, 8)
        Me.PainelComandosPersonalizadosLista.Size = New System.Drawing.Size(380, 190)
        Me.PainelComandosPersonalizadosLista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelComandosPersonalizadosComandos
        '
        Me.PainelComandosPersonalizadosComandos.Controls.Add(Me.LabTitComandosPersonalizadosComandos)
        Me.PainelComandosPersonalizadosComandos.Controls.Add(Me.BotComandosPersonalizadosComandosNovoComando)
        Me.PainelComandosPersonalizadosComandos.Controls.Add(Me.BotComandosPersonalizadosComandosModificarComando)
        Me.PainelComandosPersonalizadosComandos.Controls.Add(Me.BotComandosPersonalizadosComandosApagarComando)
        Me.PainelComandosPersonalizadosComandos.Controls.Add(Me.BotComandosPersonalizadosComandosGuardarComando)
        Me.PainelComandosPersonalizadosComandos.Controls.Add(Me.BotComandosPersonalizadosComandosCancelar)
        Me.PainelComandosPersonalizadosComandos.Name = "PainelComandosPersonalizadosComandos"
        Me.PainelComandosPersonalizadosComandos.Location = New System.Drawing.Point(394, 8)
        Me.PainelComandosPersonalizadosComandos.Size = New System.Drawing.Size(380, 96)
        Me.PainelComandosPersonalizadosComandos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PainelComandosPersonalizadosDados
        '
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabTitComandosPersonalizadosDados)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosNome)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BoxComandosPersonalizadosDadosNome)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosDescricao)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BoxComandosPersonalizadosDadosDescricaoNoMenu)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosExecutavel)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BoxComandosPersonalizadosDadosExecutavel)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosParametros)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BoxComandosPersonalizadosDadosParametros)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosObservacao)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BoxComandosPersonalizadosDadosObservacao)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosVisibilidade)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.ComboComandosPersonalizadosDadosVisibilidade)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosTextoExemplo)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BoxComandosPersonalizadosDadosTextoExemplo)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosDemoDescricao)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.LabComandosPersonalizadosDadosDemoDoComando)
        Me.PainelComandosPersonalizadosDados.Controls.Add(Me.BotComandosPersonalizadosComandosTestarComando)
        Me.PainelComandosPersonalizadosDados.Name = "PainelComandosPersonalizadosDados"
        Me.PainelComandosPersonalizadosDados.Location = New System.Drawing.Point(8, 204)
        Me.PainelComandosPersonalizadosDados.Size = New System.Drawing.Size(380, 196)
        Me.PainelComandosPersonalizadosDados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'NovoToolStripMenuItem
        '
        Me.NovoToolStripMenuItem.Name = "NovoToolStripMenuItem"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'EditorDeTextoToolStripMenuItem
        '
        Me.EditorDeTextoToolStripMenuItem.Name = "EditorDeTextoToolStripMenuItem"
        '
        'GravarToolStripMenuItem
        '
        Me.GravarToolStripMenuItem.Name = "GravarToolStripMenuItem"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'PreverToolStripMenuItem
        '
        Me.PreverToolStripMenuItem.Name = "PreverToolStripMenuItem"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        '
        'PingarHostToolStripMenuItem
        '
        Me.PingarHostToolStripMenuItem.Name = "PingarHostToolStripMenuItem"
        '
        'TraceRouteToolStripMenuItem
        '
        Me.TraceRouteToolStripMenuItem.Name = "TraceRouteToolStripMenuItem"
        '
        'ResolverDNSToolStripMenuItem
        '
        Me.ResolverDNSToolStripMenuItem.Name = "ResolverDNSToolStripMenuItem"
        '
        'WhoisDominioToolStripMenuItem
        '
        Me.WhoisDominioToolStripMenuItem.Name = "WhoisDominioToolStripMenuItem"
        '
        'PortScannerToolStripMenuItem
        '
        Me.PortScannerToolStripMenuItem.Name = "PortScannerToolStripMenuItem"
        '
        'QueriesWMIToolStripMenuItem
        '
        Me.QueriesWMIToolStripMenuItem.Name = "QueriesWMIToolStripMenuItem"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'NavegarToolStripMenuItem
        '
        Me.NavegarToolStripMenuItem.Name = "NavegarToolStripMenuItem"
        '
        'RemoteDesktopToolStripMenuItem
        '
        Me.RemoteDesktopToolStripMenuItem.Name = "RemoteDesktopToolStripMenuItem"
        '
        'SSHToolStripMenuItem
        '
        Me.SSHToolStripMenuItem.Name = "SSHToolStripMenuItem"
        '
        'TelnetToolStripMenuItem
        '
        Me.TelnetToolStripMenuItem.Name = "TelnetToolStripMenuItem"
        '
        'RloginToolStripMenuItem
        '
        Me.RloginToolStripMenuItem.Name = "RloginToolStripMenuItem"
        '
        'RawToolStripMenuItem
        '
        Me.RawToolStripMenuItem.Name = "RawToolStripMenuItem"
        '
        'AlexaToolStripMenuItem
        '
        Me.AlexaToolStripMenuItem.Name = "AlexaToolStripMenuItem"
        '
        'InternetArchiveToolStripMenuItem
        '
        Me.InternetArchiveToolStripMenuItem.Name = "InternetArchiveToolStripMenuItem"
        '
        'MotorDeBuscaToolStripMenuItem
        '
        Me.MotorDeBuscaToolStripMenuItem.Name = "MotorDeBuscaToolStripMenuItem"
        '
        'CustomizadosToolStripMenuItem
        '
        Me.CustomizadosToolStripMenuItem.Name = "CustomizadosToolStripMenuItem"
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'SeleccionarTudoToolStripMenuItem
        '
        Me.SeleccionarTudoToolStripMenuItem.Name = "SeleccionarTudoToolStripMenuItem"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'LocalizarToolStripMenuItem
        '
        Me.LocalizarToolStripMenuItem.Name = "LocalizarToolStripMenuItem"
        '
        'AmpliarToolStripMenuItem
        '
        Me.AmpliarToolStripMenuItem.Name = "AmpliarToolStripMenuItem"
        '
        'ReduzirToolStripMenuItem
        '
        Me.ReduzirToolStripMenuItem.Name = "ReduzirToolStripMenuItem"
        '
        'AjudaSubToolStripMenuItem
        '
        Me.AjudaSubToolStripMenuItem.Name = "AjudaSubToolStripMenuItem"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'AcercaToolStripMenuItem
        '
        Me.AcercaToolStripMenuItem.Name = "AcercaToolStripMenuItem"
        '
        'BFBotPingarHost
        '
        Me.BFBotPingarHost.Name = "BFBotPingarHost"
        Me.BFBotPingarHost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotTraceRoute
        '
        Me.BFBotTraceRoute.Name = "BFBotTraceRoute"
        Me.BFBotTraceRoute.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotResolverDominio
        '
        Me.BFBotResolverDominio.Name = "BFBotResolverDominio"
        Me.BFBotResolverDominio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotWhoisDominio
        '
        Me.BFBotWhoisDominio.Name = "BFBotWhoisDominio"
        Me.BFBotWhoisDominio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotPortScanner
        '
        Me.BFBotPortScanner.Name = "BFBotPortScanner"
        Me.BFBotPortScanner.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotWMIQuery
        '
        Me.BFBotWMIQuery.Name = "BFBotWMIQuery"
        Me.BFBotWMIQuery.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador2
        '
        Me.BFSeparador2.Name = "BFSeparador2"
        '
        'BFBotNavegar
        '
        Me.BFBotNavegar.Name = "BFBotNavegar"
        Me.BFBotNavegar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador3
        '
        Me.BFSeparador3.Name = "BFSeparador3"
        '
        'BFBotRemoteDesktop
        '
        Me.BFBotRemoteDesktop.Name = "BFBotRemoteDesktop"
        Me.BFBotRemoteDesktop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotSSH
        '
        Me.BFBotSSH.Name = "BFBotSSH"
        Me.BFBotSSH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotTelnet
        '
        Me.BFBotTelnet.Name = "BFBotTelnet"
        Me.BFBotTelnet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotRlogin
        '
        Me.BFBotRlogin.Name = "BFBotRlogin"
        Me.BFBotRlogin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotRaw
        '
        Me.BFBotRaw.Name = "BFBotRaw"
        Me.BFBotRaw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador4
        '
        Me.BFSeparador4.Name = "BFSeparador4"
        '
        'BFBotAlexa
        '
        Me.BFBotAlexa.Name = "BFBotAlexa"
        Me.BFBotAlexa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotInternetArchive
        '
        Me.BFBotInternetArchive.Name = "BFBotInternetArchive"
        Me.BFBotInternetArchive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotMotorDeBusca
        '
        Me.BFBotMotorDeBusca.Name = "BFBotMotorDeBusca"
        Me.BFBotMotorDeBusca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador5
        '
        Me.BFSeparador5.Name = "BFSeparador5"
        '
        'BFBotReduzir
        '
        Me.BFBotReduzir.Name = "BFBotReduzir"
        Me.BFBotReduzir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotAmpliar
        '
        Me.BFBotAmpliar.Name = "BFBotAmpliar"
        Me.BFBotAmpliar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador6
        '
        Me.BFSeparador6.Name = "BFSeparador6"
        '
        'BFBotSeleccionarTudo
        '
        Me.BFBotSeleccionarTudo.Name = "BFBotSeleccionarTudo"
        Me.BFBotSeleccionarTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotCopiar
        '
        Me.BFBotCopiar.Name = "BFBotCopiar"
        Me.BFBotCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotLocalizar
        '
        Me.BFBotLocalizar.Name = "BFBotLocalizar"
        Me.BFBotLocalizar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador7
        '
        Me.BFSeparador7.Name = "BFSeparador7"
        '
        'BFBotEditarTexto
        '
        Me.BFBotEditarTexto.Name = "BFBotEditarTexto"
        Me.BFBotEditarTexto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador8
        '
        Me.BFSeparador8.Name = "BFSeparador8"
        '
        'BFBotGuardar
        '
        Me.BFBotGuardar.Name = "BFBotGuardar"
        Me.BFBotGuardar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador9
        '
        Me.BFSeparador9.Name = "BFSeparador9"
        '
        'BFBotImprimir
        '
        Me.BFBotImprimir.Name = "BFBotImprimir"
        Me.BFBotImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFSeparador10
        '
        Me.BFSeparador10.Name = "BFSeparador10"
        '
        'BFBotAjuda
        '
        Me.BFBotAjuda.Name = "BFBotAjuda"
        Me.BFBotAjuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'BFBotSair
        '
        Me.BFBotSair.Name = "BFBotSair"
        Me.BFBotSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'CheckAlterarTodos
        '
        Me.CheckAlterarTodos.Name = "CheckAlterarTodos"
        Me.CheckAlterarTodos.Location = New System.Drawing.Point(8, 380)
        Me.CheckAlterarTodos.Size = New System.Drawing.Size(200, 20)
        '
        'BoxTraceRoute
        '
        Me.BoxTraceRoute.Name = "BoxTraceRoute"
        Me.BoxTraceRoute.Location = New System.Drawing.Point(8, 95)
        Me.BoxTraceRoute.Size = New System.Drawing.Size(120, 20)
        '
        'BotTraceRoute
        '
        Me.BotTraceRoute.Name = "BotTraceRoute"
        Me.BotTraceRoute.Location = New System.Drawing.Point(8, 121)
        Me.BotTraceRoute.Size = New System.Drawing.Size(110, 25)
        '
        'BotPingar
        '
        Me.BotPingar.Name = "BotPingar"
        Me.BotPingar.Location = New System.Drawing.Point(8, 64)
        Me.BotPingar.Size = New System.Drawing.Size(110, 25)
        '
        'BoxPingar
        '
        Me.BoxPingar.Name = "BoxPingar"
        Me.BoxPingar.Location = New System.Drawing.Point(8, 38)
        Me.BoxPingar.Size = New System.Drawing.Size(120, 20)
        '
        'BoxResolver
        '
        Me.BoxResolver.Name = "BoxResolver"
        Me.BoxResolver.Location = New System.Drawing.Point(8, 152)
        Me.BoxResolver.Size = New System.Drawing.Size(120, 20)
        '
        'BotPortScan
        '
        Me.BotPortScan.Name = "BotPortScan"
        Me.BotPortScan.Location = New System.Drawing.Point(8, 292)
        Me.BotPortScan.Size = New System.Drawing.Size(110, 25)
        '
        'BotResolver
        '
        Me.BotResolver.Name = "BotResolver"
        Me.BotResolver.Location = New System.Drawing.Point(8, 178)
        Me.BotResolver.Size = New System.Drawing.Size(110, 25)
        '
        'BoxPortScan
        '
        Me.BoxPortScan.Name = "BoxPortScan"
        Me.BoxPortScan.Location = New System.Drawing.Point(8, 266)
        Me.BoxPortScan.Size = New System.Drawing.Size(120, 20)
        '
        'BoxQueriesWMI
        '
        Me.BoxQueriesWMI.Name = "BoxQueriesWMI"
        Me.BoxQueriesWMI.Location = New System.Drawing.Point(8, 323)
        Me.BoxQueriesWMI.Size = New System.Drawing.Size(120, 20)
        '
        'BotWhois
        '
        Me.BotWhois.Name = "BotWhois"
        Me.BotWhois.Location = New System.Drawing.Point(8, 235)
        Me.BotWhois.Size = New System.Drawing.Size(110, 25)
        '
        'BotQueriesWMI
        '
        Me.BotQueriesWMI.Name = "BotQueriesWMI"
        Me.BotQueriesWMI.Location = New System.Drawing.Point(8, 349)
        Me.BotQueriesWMI.Size = New System.Drawing.Size(110, 25)
        '
        'BoxWhois
        '
        Me.BoxWhois.Name = "BoxWhois"
        Me.BoxWhois.Location = New System.Drawing.Point(8, 209)
        Me.BoxWhois.Size = New System.Drawing.Size(120, 20)
        '
        'BotFecharJanelas
        '
        Me.BotFecharJanelas.Name = "BotFecharJanelas"
        Me.BotFecharJanelas.Location = New System.Drawing.Point(8, 406)
        Me.BotFecharJanelas.Size = New System.Drawing.Size(110, 25)
        '
        'LabComboPingsVermelhos
        '
        Me.LabComboPingsVermelhos.Name = "LabComboPingsVermelhos"
        Me.LabComboPingsVermelhos.Location = New System.Drawing.Point(190, 32)
        Me.LabComboPingsVermelhos.Size = New System.Drawing.Size(110, 18)
        '
        'LabComboPingsLaranja
        '
        Me.LabComboPingsLaranja.Name = "LabComboPingsLaranja"
        Me.LabComboPingsLaranja.Location = New System.Drawing.Point(8, 32)
        Me.LabComboPingsLaranja.Size = New System.Drawing.Size(110, 18)
        '
        'ComboPingsVermelhos
        '
        Me.ComboPingsVermelhos.Name = "ComboPingsVermelhos"
        Me.ComboPingsVermelhos.Location = New System.Drawing.Point(306, 32)
        Me.ComboPingsVermelhos.Size = New System.Drawing.Size(60, 21)
        '
        'ComboPingsLaranja
        '
        Me.ComboPingsLaranja.Name = "ComboPingsLaranja"
        Me.ComboPingsLaranja.Location = New System.Drawing.Point(124, 32)
        Me.ComboPingsLaranja.Size = New System.Drawing.Size(60, 21)
        '
        'LabTituloFerramentas
        '
        Me.LabTituloFerramentas.Name = "LabTituloFerramentas"
        Me.LabTituloFerramentas.Location = New System.Drawing.Point(8, 14)
        Me.LabTituloFerramentas.Size = New System.Drawing.Size(300, 18)
        '
        'LabSessoesCelulaEscolhida
        '
        Me.LabSessoesCelulaEscolhida.Name = "LabSessoesCelulaEscolhida"
        Me.LabSessoesCelulaEscolhida.Location = New System.Drawing.Point(250, 112)
        Me.LabSessoesCelulaEscolhida.Size = New System.Drawing.Size(110, 18)
        '
        'BoxSessoesCelulaEscolhida
        '
        Me.BoxSessoesCelulaEscolhida.Name = "BoxSessoesCelulaEscolhida"
        Me.BoxSessoesCelulaEscolhida.Location = New System.Drawing.Point(8, 138)
        Me.BoxSessoesCelulaEscolhida.Size = New System.Drawing.Size(120, 20)
        '
        'LabSessoesLinhaHeader
        '
        Me.LabSessoesLinhaHeader.Name = "LabSessoesLinhaHeader"
        Me.LabSessoesLinhaHeader.Location = New System.Drawing.Point(8, 112)
        Me.LabSessoesLinhaHeader.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesNomeCampoSecundario
        '
        Me.LabSessoesNomeCampoSecundario.Name = "LabSessoesNomeCampoSecundario"
        Me.LabSessoesNomeCampoSecundario.Location = New System.Drawing.Point(134, 34)
        Me.LabSessoesNomeCampoSecundario.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesNumForm
        '
        Me.LabSessoesNumForm.Name = "LabSessoesNumForm"
        Me.LabSessoesNumForm.Location = New System.Drawing.Point(8, 8)
        Me.LabSessoesNumForm.Size = New System.Drawing.Size(110, 18)
        '
        'BotMassPingCelula
        '
        Me.BotMassPingCelula.Name = "BotMassPingCelula"
        Me.BotMassPingCelula.Location = New System.Drawing.Point(240, 63)
        Me.BotMassPingCelula.Size = New System.Drawing.Size(110, 25)
        '
        'BoxSessoesColunaIP
        '
        Me.BoxSessoesColunaIP.Name = "BoxSessoesColunaIP"
        Me.BoxSessoesColunaIP.Location = New System.Drawing.Point(250, 86)
        Me.BoxSessoesColunaIP.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesLinhaHeader
        '
        Me.BoxSessoesLinhaHeader.Name = "BoxSessoesLinhaHeader"
        Me.BoxSessoesLinhaHeader.Location = New System.Drawing.Point(124, 112)
        Me.BoxSessoesLinhaHeader.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesNumTabelaSacar
        '
        Me.BoxSessoesNumTabelaSacar.Name = "BoxSessoesNumTabelaSacar"
        Me.BoxSessoesNumTabelaSacar.Location = New System.Drawing.Point(8, 86)
        Me.BoxSessoesNumTabelaSacar.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesNomeCampoSecundario
        '
        Me.BoxSessoesNomeCampoSecundario.Name = "BoxSessoesNomeCampoSecundario"
        Me.BoxSessoesNomeCampoSecundario.Location = New System.Drawing.Point(250, 34)
        Me.BoxSessoesNomeCampoSecundario.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesNomeCampoPrimario
        '
        Me.BoxSessoesNomeCampoPrimario.Name = "BoxSessoesNomeCampoPrimario"
        Me.BoxSessoesNomeCampoPrimario.Location = New System.Drawing.Point(8, 34)
        Me.BoxSessoesNomeCampoPrimario.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesNumForm
        '
        Me.BoxSessoesNumForm.Name = "BoxSessoesNumForm"
        Me.BoxSessoesNumForm.Location = New System.Drawing.Point(124, 8)
        Me.BoxSessoesNumForm.Size = New System.Drawing.Size(120, 20)
        '
        'CheckSessoesActivoNoArranque
        '
        Me.CheckSessoesActivoNoArranque.Name = "CheckSessoesActivoNoArranque"
        Me.CheckSessoesActivoNoArranque.Location = New System.Drawing.Point(134, 58)
        Me.CheckSessoesActivoNoArranque.Size = New System.Drawing.Size(200, 20)
        '
        'LabSessoesColunaIP
        '
        Me.LabSessoesColunaIP.Name = "LabSessoesColunaIP"
        Me.LabSessoesColunaIP.Location = New System.Drawing.Point(134, 86)
        Me.LabSessoesColunaIP.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesNumTabelaSacar
        '
        Me.LabSessoesNumTabelaSacar.Name = "LabSessoesNumTabelaSacar"
        Me.LabSessoesNumTabelaSacar.Location = New System.Drawing.Point(250, 60)
        Me.LabSessoesNumTabelaSacar.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesNomeCampoPrimario
        '
        Me.LabSessoesNomeCampoPrimario.Name = "LabSessoesNomeCampoPrimario"
        Me.LabSessoesNomeCampoPrimario.Location = New System.Drawing.Point(250, 8)
        Me.LabSessoesNomeCampoPrimario.Size = New System.Drawing.Size(110, 18)
        '
        'ListBoxSitesConfig
        '
        Me.ListBoxSitesConfig.Name = "ListBoxSitesConfig"
        Me.ListBoxSitesConfig.Location = New System.Drawing.Point(8, 32)
        Me.ListBoxSitesConfig.Size = New System.Drawing.Size(250, 120)
        '
        'BoxSessoesProxy
        '
        Me.BoxSessoesProxy.Name = "BoxSessoesProxy"
        Me.BoxSessoesProxy.Location = New System.Drawing.Point(8, 58)
        Me.BoxSessoesProxy.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesEndereco
        '
        Me.BoxSessoesEndereco.Name = "BoxSessoesEndereco"
        Me.BoxSessoesEndereco.Location = New System.Drawing.Point(124, 32)
        Me.BoxSessoesEndereco.Size = New System.Drawing.Size(120, 20)
        '
        'LabSessoesProxy
        '
        Me.LabSessoesProxy.Name = "LabSessoesProxy"
        Me.LabSessoesProxy.Location = New System.Drawing.Point(250, 32)
        Me.LabSessoesProxy.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesEndereco
        '
        Me.LabSessoesEndereco.Name = "LabSessoesEndereco"
        Me.LabSessoesEndereco.Location = New System.Drawing.Point(8, 32)
        Me.LabSessoesEndereco.Size = New System.Drawing.Size(110, 18)
        '
        'BotColar
        '
        Me.BotColar.Name = "BotColar"
        Me.BotColar.Location = New System.Drawing.Point(8, 8)
        Me.BotColar.Size = New System.Drawing.Size(110, 25)
        '
        'CheckAutoLimpar
        '
        Me.CheckAutoLimpar.Name = "CheckAutoLimpar"
        Me.CheckAutoLimpar.Location = New System.Drawing.Point(124, 8)
        Me.CheckAutoLimpar.Size = New System.Drawing.Size(200, 20)
        '
        'CheckAutoColar
        '
        Me.CheckAutoColar.Name = "CheckAutoColar"
        Me.CheckAutoColar.Location = New System.Drawing.Point(8, 39)
        Me.CheckAutoColar.Size = New System.Drawing.Size(200, 20)
        '
        'ListBoxHosts
        '
        Me.ListBoxHosts.Name = "ListBoxHosts"
        Me.ListBoxHosts.Location = New System.Drawing.Point(8, 8)
        Me.ListBoxHosts.Size = New System.Drawing.Size(200, 150)
        '
        'BotExtrairValores
        '
        Me.BotExtrairValores.Name = "BotExtrairValores"
        Me.BotExtrairValores.Location = New System.Drawing.Point(214, 243)
        Me.BotExtrairValores.Size = New System.Drawing.Size(110, 25)
        '
        'CheckExtraccaoAutomatica
        '
        Me.CheckExtraccaoAutomatica.Name = "CheckExtraccaoAutomatica"
        Me.CheckExtraccaoAutomatica.Location = New System.Drawing.Point(8, 243)
        Me.CheckExtraccaoAutomatica.Size = New System.Drawing.Size(200, 20)
        '
        'CheckSacarDominios
        '
        Me.CheckSacarDominios.Name = "CheckSacarDominios"
        Me.CheckSacarDominios.Location = New System.Drawing.Point(8, 217)
        Me.CheckSacarDominios.Size = New System.Drawing.Size(200, 20)
        '
        'CheckSacarIPs
        '
        Me.CheckSacarIPs.Name = "CheckSacarIPs"
        Me.CheckSacarIPs.Location = New System.Drawing.Point(8, 191)
        Me.CheckSacarIPs.Size = New System.Drawing.Size(200, 20)
        '
        'BoxEditorDefinirHostCopyPaste
        '
        Me.BoxEditorDefinirHostCopyPaste.Name = "BoxEditorDefinirHostCopyPaste"
        Me.BoxEditorDefinirHostCopyPaste.Location = New System.Drawing.Point(8, 65)
        Me.BoxEditorDefinirHostCopyPaste.Size = New System.Drawing.Size(300, 120)
        Me.BoxEditorDefinirHostCopyPaste.Multiline = True
        Me.BoxEditorDefinirHostCopyPaste.ScrollBars = System.Windows.Forms.ScrollBars.Both
        '
        'BoxLogo
        '
        Me.BoxLogo.Name = "BoxLogo"
        Me.BoxLogo.Location = New System.Drawing.Point(200, 124)
        Me.BoxLogo.Size = New System.Drawing.Size(60, 60)
        '
        'BotGuardarConfiguracao
        '
        Me.BotGuardarConfiguracao.Name = "BotGuardarConfiguracao"
        Me.BotGuardarConfiguracao.Location = New System.Drawing.Point(394, 206)
        Me.BotGuardarConfiguracao.Size = New System.Drawing.Size(110, 25)
        '
        'CheckTabMostrarAlertasBrancos
        '
        Me.CheckTabMostrarAlertasBrancos.Name = "CheckTabMostrarAlertasBrancos"
        Me.CheckTabMostrarAlertasBrancos.Location = New System.Drawing.Point(134, 85)
        Me.CheckTabMostrarAlertasBrancos.Size = New System.Drawing.Size(200, 20)
        '
        'CheckTabMostrarAlertasAmarelos
        '
        Me.CheckTabMostrarAlertasAmarelos.Name = "CheckTabMostrarAlertasAmarelos"
        Me.CheckTabMostrarAlertasAmarelos.Location = New System.Drawing.Point(8, 111)
        Me.CheckTabMostrarAlertasAmarelos.Size = New System.Drawing.Size(200, 20)
        '
        'CheckTabMostrarAlertasVermelhos
        '
        Me.CheckTabMostrarAlertasVermelhos.Name = "CheckTabMostrarAlertasVermelhos"
        Me.CheckTabMostrarAlertasVermelhos.Location = New System.Drawing.Point(8, 137)
        Me.CheckTabMostrarAlertasVermelhos.Size = New System.Drawing.Size(200, 20)
        '
        'CheckImprimirLogo
        '
        Me.CheckImprimirLogo.Name = "CheckImprimirLogo"
        Me.CheckImprimirLogo.Location = New System.Drawing.Point(8, 98)
        Me.CheckImprimirLogo.Size = New System.Drawing.Size(200, 20)
        '
        'LabFicheiroLogoImpressao
        '
        Me.LabFicheiroLogoImpressao.Name = "LabFicheiroLogoImpressao"
        Me.LabFicheiroLogoImpressao.Location = New System.Drawing.Point(214, 98)
        Me.LabFicheiroLogoImpressao.Size = New System.Drawing.Size(110, 18)
        '
        'BoxFicheiroLogoImpressao
        '
        Me.BoxFicheiroLogoImpressao.Name = "BoxFicheiroLogoImpressao"
        Me.BoxFicheiroLogoImpressao.Location = New System.Drawing.Point(8, 124)
        Me.BoxFicheiroLogoImpressao.Size = New System.Drawing.Size(120, 20)
        '
        'LabFicheiroLogoPrincipal
        '
        Me.LabFicheiroLogoPrincipal.Name = "LabFicheiroLogoPrincipal"
        Me.LabFicheiroLogoPrincipal.Location = New System.Drawing.Point(8, 32)
        Me.LabFicheiroLogoPrincipal.Size = New System.Drawing.Size(110, 18)
        '
        'BoxFicheiroLogoPrincipal
        '
        Me.BoxFicheiroLogoPrincipal.Name = "BoxFicheiroLogoPrincipal"
        Me.BoxFicheiroLogoPrincipal.Location = New System.Drawing.Point(124, 32)
        Me.BoxFicheiroLogoPrincipal.Size = New System.Drawing.Size(120, 20)
        '
        'LabTempoVermelhoQueijo
        '
        Me.LabTempoVermelhoQueijo.Name = "LabTempoVermelhoQueijo"
        Me.LabTempoVermelhoQueijo.Location = New System.Drawing.Point(250, 59)
        Me.LabTempoVermelhoQueijo.Size = New System.Drawing.Size(110, 18)
        '
        'BoxTempoVermelhoQueijo
        '
        Me.BoxTempoVermelhoQueijo.Name = "BoxTempoVermelhoQueijo"
        Me.BoxTempoVermelhoQueijo.Location = New System.Drawing.Point(8, 85)
        Me.BoxTempoVermelhoQueijo.Size = New System.Drawing.Size(120, 20)
        '
        'LabTempoLaranjaQueijo
        '
        Me.LabTempoLaranjaQueijo.Name = "LabTempoLaranjaQueijo"
        Me.LabTempoLaranjaQueijo.Location = New System.Drawing.Point(8, 59)
        Me.LabTempoLaranjaQueijo.Size = New System.Drawing.Size(110, 18)
        '
        'BoxTempoLaranjaQueijo
        '
        Me.BoxTempoLaranjaQueijo.Name = "BoxTempoLaranjaQueijo"
        Me.BoxTempoLaranjaQueijo.Location = New System.Drawing.Point(124, 59)
        Me.BoxTempoLaranjaQueijo.Size = New System.Drawing.Size(120, 20)
        '
        'CheckResolverNomesPersistente
        '
        Me.CheckResolverNomesPersistente.Name = "CheckResolverNomesPersistente"
        Me.CheckResolverNomesPersistente.Location = New System.Drawing.Point(8, 32)
        Me.CheckResolverNomesPersistente.Size = New System.Drawing.Size(200, 20)
        '
        'LabTimeoutAberturaPaginas
        '
        Me.LabTimeoutAberturaPaginas.Name = "LabTimeoutAberturaPaginas"
        Me.LabTimeoutAberturaPaginas.Location = New System.Drawing.Point(214, 32)
        Me.LabTimeoutAberturaPaginas.Size = New System.Drawing.Size(110, 18)
        '
        'BoxTimeoutAberturaPaginas
        '
        Me.BoxTimeoutAberturaPaginas.Name = "BoxTimeoutAberturaPaginas"
        Me.BoxTimeoutAberturaPaginas.Location = New System.Drawing.Point(8, 58)
        Me.BoxTimeoutAberturaPaginas.Size = New System.Drawing.Size(120, 20)
        '
        'LabNumMaxThreads
        '
        Me.LabNumMaxThreads.Name = "LabNumMaxThreads"
        Me.LabNumMaxThreads.Location = New System.Drawing.Point(134, 58)
        Me.LabNumMaxThreads.Size = New System.Drawing.Size(110, 18)
        '
        'BoxNumMaxThreads
        '
        Me.BoxNumMaxThreads.Name = "BoxNumMaxThreads"
        Me.BoxNumMaxThreads.Location = New System.Drawing.Point(250, 58)
        Me.BoxNumMaxThreads.Size = New System.Drawing.Size(120, 20)
        '
        'BoxEditorDeTexto
        '
        Me.BoxEditorDeTexto.Name = "BoxEditorDeTexto"
        Me.BoxEditorDeTexto.Location = New System.Drawing.Point(8, 205)
        Me.BoxEditorDeTexto.Size = New System.Drawing.Size(800, 380)
        Me.BoxEditorDeTexto.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BoxEditorDeTexto.ContextMenuStrip = Me.MenuDoEditor
        Me.BoxEditorDeTexto.HideSelection = False
        '
        'BoxEnderecoIPCalc
        '
        Me.BoxEnderecoIPCalc.Name = "BoxEnderecoIPCalc"
        Me.BoxEnderecoIPCalc.Location = New System.Drawing.Point(8, 8)
        Me.BoxEnderecoIPCalc.Size = New System.Drawing.Size(120, 20)
        '
        'ComboMasks
        '
        Me.ComboMasks.Name = "ComboMasks"
        Me.ComboMasks.Location = New System.Drawing.Point(250, 8)
        Me.ComboMasks.Size = New System.Drawing.Size(60, 21)
        '
        'CheckMostrarBinario
        '
        Me.CheckMostrarBinario.Name = "CheckMostrarBinario"
        Me.CheckMostrarBinario.Location = New System.Drawing.Point(8, 86)
        Me.CheckMostrarBinario.Size = New System.Drawing.Size(200, 20)
        '
        'CheckDividirHostsRedes
        '
        Me.CheckDividirHostsRedes.Name = "CheckDividirHostsRedes"
        Me.CheckDividirHostsRedes.Location = New System.Drawing.Point(8, 112)
        Me.CheckDividirHostsRedes.Size = New System.Drawing.Size(200, 20)
        '
        'LabIPBinario
        '
        Me.LabIPBinario.Name = "LabIPBinario"
        Me.LabIPBinario.Location = New System.Drawing.Point(8, 60)
        Me.LabIPBinario.Size = New System.Drawing.Size(110, 18)
        '
        'LabIPLongo
        '
        Me.LabIPLongo.Name = "LabIPLongo"
        Me.LabIPLongo.Location = New System.Drawing.Point(8, 34)
        Me.LabIPLongo.Size = New System.Drawing.Size(110, 18)
        '
        'LabIPDecimal
        '
        Me.LabIPDecimal.Name = "LabIPDecimal"
        Me.LabIPDecimal.Location = New System.Drawing.Point(8, 8)
        Me.LabIPDecimal.Size = New System.Drawing.Size(110, 18)
        '
        'LabSetas2
        '
        Me.LabSetas2.Name = "LabSetas2"
        Me.LabSetas2.Location = New System.Drawing.Point(250, 34)
        Me.LabSetas2.Size = New System.Drawing.Size(110, 18)
        Me.LabSetas2.Text = "<->"
        '
        'LabSetas1
        '
        Me.LabSetas1.Name = "LabSetas1"
        Me.LabSetas1.Location = New System.Drawing.Point(250, 8)
        Me.LabSetas1.Size = New System.Drawing.Size(110, 18)
        Me.LabSetas1.Text = "<->"
        '
        'LabBarra
        '
        Me.LabBarra.Name = "LabBarra"
        Me.LabBarra.Location = New System.Drawing.Point(134, 8)
        Me.LabBarra.Size = New System.Drawing.Size(110, 18)
        Me.LabBarra.Text = "/"
        Me.LabBarra.Size = New System.Drawing.Size(12, 18)
        '
        'BoxLongToIP
        '
        Me.BoxLongToIP.Name = "BoxLongToIP"
        Me.BoxLongToIP.Location = New System.Drawing.Point(124, 34)
        Me.BoxLongToIP.Size = New System.Drawing.Size(120, 20)
        '
        'BoxIpDecToLong
        '
        Me.BoxIpDecToLong.Name = "BoxIpDecToLong"
        Me.BoxIpDecToLong.Location = New System.Drawing.Point(124, 8)
        Me.BoxIpDecToLong.Size = New System.Drawing.Size(120, 20)
        '
        'BoxIPBinToLong
        '
        Me.BoxIPBinToLong.Name = "BoxIPBinToLong"
        Me.BoxIPBinToLong.Location = New System.Drawing.Point(124, 60)
        Me.BoxIPBinToLong.Size = New System.Drawing.Size(120, 20)
        '
        'CheckAutoSeleccionar
        '
        Me.CheckAutoSeleccionar.Name = "CheckAutoSeleccionar"
        Me.CheckAutoSeleccionar.Location = New System.Drawing.Point(8, 138)
        Me.CheckAutoSeleccionar.Size = New System.Drawing.Size(200, 20)
        '
        'CheckAlterarTodosSubnets
        '
        Me.CheckAlterarTodosSubnets.Name = "CheckAlterarTodosSubnets"
        Me.CheckAlterarTodosSubnets.Location = New System.Drawing.Point(8, 164)
        Me.CheckAlterarTodosSubnets.Size = New System.Drawing.Size(200, 20)
        '
        'MenuPingar
        '
        Me.MenuPingar.Name = "MenuPingar"
        '
        'MenuTraceroute
        '
        Me.MenuTraceroute.Name = "MenuTraceroute"
        '
        'MenuResolverNomeDns
        '
        Me.MenuResolverNomeDns.Name = "MenuResolverNomeDns"
        '
        'MenuWhoisDominio
        '
        Me.MenuWhoisDominio.Name = "MenuWhoisDominio"
        '
        'MenuPortScan
        '
        Me.MenuPortScan.Name = "MenuPortScan"
        '
        'MenuQueriesWMI
        '
        Me.MenuQueriesWMI.Name = "MenuQueriesWMI"
        '
        'MenuSeparador1
        '
        Me.MenuSeparador1.Name = "MenuSeparador1"
        '
        'MenuNavegador
        '
        Me.MenuNavegador.Name = "MenuNavegador"
        '
        'MenuSeparador4
        '
        Me.MenuSeparador4.Name = "MenuSeparador4"
        '
        'MenuRemoteDesktop
        '
        Me.MenuRemoteDesktop.Name = "MenuRemoteDesktop"
        '
        'MenuSSH
        '
        Me.MenuSSH.Name = "MenuSSH"
        '
        'MenuTelnet
        '
        Me.MenuTelnet.Name = "MenuTelnet"
        '
        'MenuRlogin
        '
        Me.MenuRlogin.Name = "MenuRlogin"
        '
        'MenuRaw
        '
        Me.MenuRaw.Name = "MenuRaw"
        '
        'MenuAlexa
        '
        Me.MenuAlexa.Name = "MenuAlexa"
        '
        'MenuInternetArchive
        '
        Me.MenuInternetArchive.Name = "MenuInternetArchive"
        '
        'MenuMotorDeBusca
        '
        Me.MenuMotorDeBusca.Name = "MenuMotorDeBusca"
        '
        'MenuCustomizados
        '
        Me.MenuCustomizados.Name = "MenuCustomizados"
        '
        'MenuSeparador2
        '
        Me.MenuSeparador2.Name = "MenuSeparador2"
        '
        'MenuSeleccionarTudo
        '
        Me.MenuSeleccionarTudo.Name = "MenuSeleccionarTudo"
        '
        'MenuCopiar
        '
        Me.MenuCopiar.Name = "MenuCopiar"
        '
        'MenuSeparador3
        '
        Me.MenuSeparador3.Name = "MenuSeparador3"
        '
        'MenuEditorDeTexto
        '
        Me.MenuEditorDeTexto.Name = "MenuEditorDeTexto"
        '
        'MenuGravar
        '
        Me.MenuGravar.Name = "MenuGravar"
        '
        'MenuImprimir
        '
        Me.MenuImprimir.Name = "MenuImprimir"
        '
        'SaveFileDialog
        '
        '
        'BoxSessoesDadosComunsHora
        '
        Me.BoxSessoesDadosComunsHora.Name = "BoxSessoesDadosComunsHora"
        Me.BoxSessoesDadosComunsHora.Location = New System.Drawing.Point(124, 84)
        Me.BoxSessoesDadosComunsHora.Size = New System.Drawing.Size(120, 20)
        '
        'LabSessoesDadosComunsMsDefinidos
        '
        Me.LabSessoesDadosComunsMsDefinidos.Name = "LabSessoesDadosComunsMsDefinidos"
        Me.LabSessoesDadosComunsMsDefinidos.Location = New System.Drawing.Point(74, 137)
        Me.LabSessoesDadosComunsMsDefinidos.Size = New System.Drawing.Size(110, 18)
        '
        'ComboSessoesDadosComunsMs
        '
        Me.ComboSessoesDadosComunsMs.Name = "ComboSessoesDadosComunsMs"
        Me.ComboSessoesDadosComunsMs.Location = New System.Drawing.Point(8, 137)
        Me.ComboSessoesDadosComunsMs.Size = New System.Drawing.Size(60, 21)
        '
        'ComboSessoesDadosComunsSegundos
        '
        Me.ComboSessoesDadosComunsSegundos.Name = "ComboSessoesDadosComunsSegundos"
        Me.ComboSessoesDadosComunsSegundos.Location = New System.Drawing.Point(190, 110)
        Me.ComboSessoesDadosComunsSegundos.Size = New System.Drawing.Size(60, 21)
        '
        'ComboSessoesDadosComunsMinutos
        '
        Me.ComboSessoesDadosComunsMinutos.Name = "ComboSessoesDadosComunsMinutos"
        Me.ComboSessoesDadosComunsMinutos.Location = New System.Drawing.Point(8, 110)
        Me.ComboSessoesDadosComunsMinutos.Size = New System.Drawing.Size(60, 21)
        '
        'LabSessoesDadosComunsMs
        '
        Me.LabSessoesDadosComunsMs.Name = "LabSessoesDadosComunsMs"
        Me.LabSessoesDadosComunsMs.Location = New System.Drawing.Point(256, 110)
        Me.LabSessoesDadosComunsMs.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesDadosComunsSegundos
        '
        Me.LabSessoesDadosComunsSegundos.Name = "LabSessoesDadosComunsSegundos"
        Me.LabSessoesDadosComunsSegundos.Location = New System.Drawing.Point(74, 110)
        Me.LabSessoesDadosComunsSegundos.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesDadosComunsMinutos
        '
        Me.LabSessoesDadosComunsMinutos.Name = "LabSessoesDadosComunsMinutos"
        Me.LabSessoesDadosComunsMinutos.Location = New System.Drawing.Point(250, 84)
        Me.LabSessoesDadosComunsMinutos.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesDadosComunsHora
        '
        Me.LabSessoesDadosComunsHora.Name = "LabSessoesDadosComunsHora"
        Me.LabSessoesDadosComunsHora.Location = New System.Drawing.Point(8, 84)
        Me.LabSessoesDadosComunsHora.Size = New System.Drawing.Size(110, 18)
        '
        'BoxTimePingHoras
        '
        Me.BoxTimePingHoras.Name = "BoxTimePingHoras"
        Me.BoxTimePingHoras.Location = New System.Drawing.Point(124, 32)
        Me.BoxTimePingHoras.Size = New System.Drawing.Size(120, 20)
        '
        'LabMilisegundosDoPing
        '
        Me.LabMilisegundosDoPing.Name = "LabMilisegundosDoPing"
        Me.LabMilisegundosDoPing.Location = New System.Drawing.Point(74, 85)
        Me.LabMilisegundosDoPing.Size = New System.Drawing.Size(110, 18)
        '
        'ComboTempoPingsMs
        '
        Me.ComboTempoPingsMs.Name = "ComboTempoPingsMs"
        Me.ComboTempoPingsMs.Location = New System.Drawing.Point(8, 85)
        Me.ComboTempoPingsMs.Size = New System.Drawing.Size(60, 21)
        '
        'ComboTempoPingsSegundos
        '
        Me.ComboTempoPingsSegundos.Name = "ComboTempoPingsSegundos"
        Me.ComboTempoPingsSegundos.Location = New System.Drawing.Point(190, 58)
        Me.ComboTempoPingsSegundos.Size = New System.Drawing.Size(60, 21)
        '
        'ComboTempoPingsMinutos
        '
        Me.ComboTempoPingsMinutos.Name = "ComboTempoPingsMinutos"
        Me.ComboTempoPingsMinutos.Location = New System.Drawing.Point(8, 58)
        Me.ComboTempoPingsMinutos.Size = New System.Drawing.Size(60, 21)
        '
        'LabTimePingMs
        '
        Me.LabTimePingMs.Name = "LabTimePingMs"
        Me.LabTimePingMs.Location = New System.Drawing.Point(256, 58)
        Me.LabTimePingMs.Size = New System.Drawing.Size(110, 18)
        '
        'LabTimePingSegundos
        '
        Me.LabTimePingSegundos.Name = "LabTimePingSegundos"
        Me.LabTimePingSegundos.Location = New System.Drawing.Point(74, 58)
        Me.LabTimePingSegundos.Size = New System.Drawing.Size(110, 18)
        '
        'LabTimePingMinutos
        '
        Me.LabTimePingMinutos.Name = "LabTimePingMinutos"
        Me.LabTimePingMinutos.Location = New System.Drawing.Point(250, 32)
        Me.LabTimePingMinutos.Size = New System.Drawing.Size(110, 18)
        '
        'LabTimePingHoras
        '
        Me.LabTimePingHoras.Name = "LabTimePingHoras"
        Me.LabTimePingHoras.Location = New System.Drawing.Point(8, 32)
        Me.LabTimePingHoras.Size = New System.Drawing.Size(110, 18)
        '
        'LabConfigGraficos
        '
        Me.LabConfigGraficos.Name = "LabConfigGraficos"
        Me.LabConfigGraficos.Location = New System.Drawing.Point(8, 8)
        Me.LabConfigGraficos.Size = New System.Drawing.Size(300, 18)
        '
        'LabTituloConfigMassPinger
        '
        Me.LabTituloConfigMassPinger.Name = "LabTituloConfigMassPinger"
        Me.LabTituloConfigMassPinger.Location = New System.Drawing.Point(8, 8)
        Me.LabTituloConfigMassPinger.Size = New System.Drawing.Size(300, 18)
        '
        'LabConfigLogos
        '
        Me.LabConfigLogos.Name = "LabConfigLogos"
        Me.LabConfigLogos.Location = New System.Drawing.Point(8, 8)
        Me.LabConfigLogos.Size = New System.Drawing.Size(300, 18)
        '
        'LabTempoPingsEmMassa
        '
        Me.LabTempoPingsEmMassa.Name = "LabTempoPingsEmMassa"
        Me.LabTempoPingsEmMassa.Location = New System.Drawing.Point(8, 8)
        Me.LabTempoPingsEmMassa.Size = New System.Drawing.Size(300, 18)
        '
        'TrackBarMascaras
        '
        Me.TrackBarMascaras.Name = "TrackBarMascaras"
        Me.TrackBarMascaras.Location = New System.Drawing.Point(8, 35)
        Me.TrackBarMascaras.Size = New System.Drawing.Size(200, 45)
        Me.TrackBarMascaras.Minimum = 1
        Me.TrackBarMascaras.Maximum = 32
        Me.TrackBarMascaras.Value = 24
        '
        'BoxDemoLogoPrincipal
        '
        Me.BoxDemoLogoPrincipal.Name = "BoxDemoLogoPrincipal"
        Me.BoxDemoLogoPrincipal.Location = New System.Drawing.Point(250, 32)
        Me.BoxDemoLogoPrincipal.Size = New System.Drawing.Size(60, 60)
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Visible = False
        '
        'BFBotSystemTray
        '
        Me.BFBotSystemTray.Name = "BFBotSystemTray"
        Me.BFBotSystemTray.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'SystemTrayToolStripMenuItem
        '
        Me.SystemTrayToolStripMenuItem.Name = "SystemTrayToolStripMenuItem"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'BoxDemoLogoImpressao
        '
        Me.BoxDemoLogoImpressao.Name = "BoxDemoLogoImpressao"
        Me.BoxDemoLogoImpressao.Location = New System.Drawing.Point(134, 124)
        Me.BoxDemoLogoImpressao.Size = New System.Drawing.Size(60, 60)
        '
        'BoxDefHostIpParaMascara
        '
        Me.BoxDefHostIpParaMascara.Name = "BoxDefHostIpParaMascara"
        Me.BoxDefHostIpParaMascara.Location = New System.Drawing.Point(8, 60)
        Me.BoxDefHostIpParaMascara.Size = New System.Drawing.Size(120, 20)
        '
        'ComboDefHostMascara
        '
        Me.ComboDefHostMascara.Name = "ComboDefHostMascara"
        Me.ComboDefHostMascara.Location = New System.Drawing.Point(250, 60)
        Me.ComboDefHostMascara.Size = New System.Drawing.Size(60, 21)
        '
        'LabDefHostBarra
        '
        Me.LabDefHostBarra.Name = "LabDefHostBarra"
        Me.LabDefHostBarra.Location = New System.Drawing.Point(134, 60)
        Me.LabDefHostBarra.Size = New System.Drawing.Size(110, 18)
        Me.LabDefHostBarra.Text = "/"
        Me.LabDefHostBarra.Size = New System.Drawing.Size(12, 18)
        '
        'BotDefHostExtrairValores
        '
        Me.BotDefHostExtrairValores.Name = "BotDefHostExtrairValores"
        Me.BotDefHostExtrairValores.Location = New System.Drawing.Point(8, 87)
        Me.BotDefHostExtrairValores.Size = New System.Drawing.Size(110, 25)
        '
        'BoxDefHostIPFinal
        '
        Me.BoxDefHostIPFinal.Name = "BoxDefHostIPFinal"
        Me.BoxDefHostIPFinal.Location = New System.Drawing.Point(124, 34)
        Me.BoxDefHostIPFinal.Size = New System.Drawing.Size(120, 20)
        '
        'BoxDefHostIPInicial
        '
        Me.BoxDefHostIPInicial.Name = "BoxDefHostIPInicial"
        Me.BoxDefHostIPInicial.Location = New System.Drawing.Point(124, 8)
        Me.BoxDefHostIPInicial.Size = New System.Drawing.Size(120, 20)
        '
        'LabDefHostIpParaMascara
        '
        Me.LabDefHostIpParaMascara.Name = "LabDefHostIpParaMascara"
        Me.LabDefHostIpParaMascara.Location = New System.Drawing.Point(250, 34)
        Me.LabDefHostIpParaMascara.Size = New System.Drawing.Size(110, 18)
        '
        'LabDefHostIPFinal
        '
        Me.LabDefHostIPFinal.Name = "LabDefHostIPFinal"
        Me.LabDefHostIPFinal.Location = New System.Drawing.Point(8, 34)
        Me.LabDefHostIPFinal.Size = New System.Drawing.Size(110, 18)
        '
        'LabDefHostIPInicial
        '
        Me.LabDefHostIPInicial.Name = "LabDefHostIPInicial"
        Me.LabDefHostIPInicial.Location = New System.Drawing.Point(8, 8)
        Me.LabDefHostIPInicial.Size = New System.Drawing.Size(110, 18)
        '
        'BotPingarHostsDaLista
        '
        Me.BotPingarHostsDaLista.Name = "BotPingarHostsDaLista"
        Me.BotPingarHostsDaLista.Location = New System.Drawing.Point(214, 8)
        Me.BotPingarHostsDaLista.Size = New System.Drawing.Size(110, 25)
        '
        'BotCopiarParaAMemoria
        '
        Me.BotCopiarParaAMemoria.Name = "BotCopiarParaAMemoria"
        Me.BotCopiarParaAMemoria.Location = New System.Drawing.Point(8, 164)
        Me.BotCopiarParaAMemoria.Size = New System.Drawing.Size(110, 25)
        '
        'CheckAutoCopiarParaMemoria
        '
        Me.CheckAutoCopiarParaMemoria.Name = "CheckAutoCopiarParaMemoria"
        Me.CheckAutoCopiarParaMemoria.Location = New System.Drawing.Point(124, 164)
        Me.CheckAutoCopiarParaMemoria.Size = New System.Drawing.Size(200, 20)
        '
        'LabIpInicialParaIPFinalSinal
        '
        Me.LabIpInicialParaIPFinalSinal.Name = "LabIpInicialParaIPFinalSinal"
        Me.LabIpInicialParaIPFinalSinal.Location = New System.Drawing.Point(250, 8)
        Me.LabIpInicialParaIPFinalSinal.Size = New System.Drawing.Size(110, 18)
        Me.LabIpInicialParaIPFinalSinal.Text = "-"
        '
        'LabSessoesColocarMascara
        '
        Me.LabSessoesColocarMascara.Name = "LabSessoesColocarMascara"
        Me.LabSessoesColocarMascara.Location = New System.Drawing.Point(134, 58)
        Me.LabSessoesColocarMascara.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesIPFinal
        '
        Me.LabSessoesIPFinal.Name = "LabSessoesIPFinal"
        Me.LabSessoesIPFinal.Location = New System.Drawing.Point(250, 32)
        Me.LabSessoesIPFinal.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesIPInicial
        '
        Me.LabSessoesIPInicial.Name = "LabSessoesIPInicial"
        Me.LabSessoesIPInicial.Location = New System.Drawing.Point(8, 32)
        Me.LabSessoesIPInicial.Size = New System.Drawing.Size(110, 18)
        '
        'BoxSessoesIPFinal
        '
        Me.BoxSessoesIPFinal.Name = "BoxSessoesIPFinal"
        Me.BoxSessoesIPFinal.Location = New System.Drawing.Point(8, 58)
        Me.BoxSessoesIPFinal.Size = New System.Drawing.Size(120, 20)
        '
        'BoxSessoesIPInicial
        '
        Me.BoxSessoesIPInicial.Name = "BoxSessoesIPInicial"
        Me.BoxSessoesIPInicial.Location = New System.Drawing.Point(124, 32)
        Me.BoxSessoesIPInicial.Size = New System.Drawing.Size(120, 20)
        '
        'BotSessoesNovaSessao
        '
        Me.BotSessoesNovaSessao.Name = "BotSessoesNovaSessao"
        Me.BotSessoesNovaSessao.Location = New System.Drawing.Point(8, 32)
        Me.BotSessoesNovaSessao.Size = New System.Drawing.Size(110, 25)
        '
        'BoxSessoesEnderecoIPMascara
        '
        Me.BoxSessoesEnderecoIPMascara.Name = "BoxSessoesEnderecoIPMascara"
        Me.BoxSessoesEnderecoIPMascara.Location = New System.Drawing.Point(250, 58)
        Me.BoxSessoesEnderecoIPMascara.Size = New System.Drawing.Size(120, 20)
        '
        'ComboSessoesMascaraMascara
        '
        Me.ComboSessoesMascaraMascara.Name = "ComboSessoesMascaraMascara"
        Me.ComboSessoesMascaraMascara.Location = New System.Drawing.Point(124, 84)
        Me.ComboSessoesMascaraMascara.Size = New System.Drawing.Size(60, 21)
        '
        'LabSessoesBarra
        '
        Me.LabSessoesBarra.Name = "LabSessoesBarra"
        Me.LabSessoesBarra.Location = New System.Drawing.Point(8, 84)
        Me.LabSessoesBarra.Size = New System.Drawing.Size(110, 18)
        Me.LabSessoesBarra.Text = "/"
        Me.LabSessoesBarra.Size = New System.Drawing.Size(12, 18)
        '
        'RadioSessoesIntervaloManual
        '
        Me.RadioSessoesIntervaloManual.Name = "RadioSessoesIntervaloManual"
        Me.RadioSessoesIntervaloManual.Location = New System.Drawing.Point(8, 8)
        Me.RadioSessoesIntervaloManual.Size = New System.Drawing.Size(200, 20)
        '
        'BotSessoesCancelar
        '
        Me.BotSessoesCancelar.Name = "BotSessoesCancelar"
        Me.BotSessoesCancelar.Location = New System.Drawing.Point(124, 63)
        Me.BotSessoesCancelar.Size = New System.Drawing.Size(110, 25)
        '
        'BotSessoesApagarSessao
        '
        Me.BotSessoesApagarSessao.Name = "BotSessoesApagarSessao"
        Me.BotSessoesApagarSessao.Location = New System.Drawing.Point(240, 32)
        Me.BotSessoesApagarSessao.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitSessoesLista
        '
        Me.LabTitSessoesLista.Name = "LabTitSessoesLista"
        Me.LabTitSessoesLista.Location = New System.Drawing.Point(8, 8)
        Me.LabTitSessoesLista.Size = New System.Drawing.Size(300, 18)
        '
        'LabTitSessoesComandos
        '
        Me.LabTitSessoesComandos.Name = "LabTitSessoesComandos"
        Me.LabTitSessoesComandos.Location = New System.Drawing.Point(8, 8)
        Me.LabTitSessoesComandos.Size = New System.Drawing.Size(300, 18)
        '
        'LabSessoesTitIntervaloManual
        '
        Me.LabSessoesTitIntervaloManual.Name = "LabSessoesTitIntervaloManual"
        Me.LabSessoesTitIntervaloManual.Location = New System.Drawing.Point(8, 8)
        Me.LabSessoesTitIntervaloManual.Size = New System.Drawing.Size(300, 18)
        '
        'LabSessoesTitNavegacaoAutomatizada
        '
        Me.LabSessoesTitNavegacaoAutomatizada.Name = "LabSessoesTitNavegacaoAutomatizada"
        Me.LabSessoesTitNavegacaoAutomatizada.Location = New System.Drawing.Point(8, 8)
        Me.LabSessoesTitNavegacaoAutomatizada.Size = New System.Drawing.Size(300, 18)
        '
        'BotSessoesGuardarSessao
        '
        Me.BotSessoesGuardarSessao.Name = "BotSessoesGuardarSessao"
        Me.BotSessoesGuardarSessao.Location = New System.Drawing.Point(8, 63)
        Me.BotSessoesGuardarSessao.Size = New System.Drawing.Size(110, 25)
        '
        'RadioSessoesAutoBrowsing
        '
        Me.RadioSessoesAutoBrowsing.Name = "RadioSessoesAutoBrowsing"
        Me.RadioSessoesAutoBrowsing.Location = New System.Drawing.Point(8, 34)
        Me.RadioSessoesAutoBrowsing.Size = New System.Drawing.Size(200, 20)
        '
        'BotSessoesModificarSessao
        '
        Me.BotSessoesModificarSessao.Name = "BotSessoesModificarSessao"
        Me.BotSessoesModificarSessao.Location = New System.Drawing.Point(124, 32)
        Me.BotSessoesModificarSessao.Size = New System.Drawing.Size(110, 25)
        '
        'LabSessoesNumeroDeHosts
        '
        Me.LabSessoesNumeroDeHosts.Name = "LabSessoesNumeroDeHosts"
        Me.LabSessoesNumeroDeHosts.Location = New System.Drawing.Point(190, 84)
        Me.LabSessoesNumeroDeHosts.Size = New System.Drawing.Size(110, 18)
        '
        'LabSessoesTitDadosComuns
        '
        Me.LabSessoesTitDadosComuns.Name = "LabSessoesTitDadosComuns"
        Me.LabSessoesTitDadosComuns.Location = New System.Drawing.Point(8, 8)
        Me.LabSessoesTitDadosComuns.Size = New System.Drawing.Size(300, 18)
        '
        'RadioSessoesSemAutomacao
        '
        Me.RadioSessoesSemAutomacao.Name = "RadioSessoesSemAutomacao"
        Me.RadioSessoesSemAutomacao.Location = New System.Drawing.Point(8, 84)
        Me.RadioSessoesSemAutomacao.Size = New System.Drawing.Size(200, 20)
        '
        'RadioSessoesComAutomacao
        '
        Me.RadioSessoesComAutomacao.Name = "RadioSessoesComAutomacao"
        Me.RadioSessoesComAutomacao.Location = New System.Drawing.Point(134, 58)
        Me.RadioSessoesComAutomacao.Size = New System.Drawing.Size(200, 20)
        '
        'CheckSessoesExtrairIPS
        '
        Me.CheckSessoesExtrairIPS.Name = "CheckSessoesExtrairIPS"
        Me.CheckSessoesExtrairIPS.Location = New System.Drawing.Point(8, 8)
        Me.CheckSessoesExtrairIPS.Size = New System.Drawing.Size(200, 20)
        '
        'CheckSessoesExtrairDominios
        '
        Me.CheckSessoesExtrairDominios.Name = "CheckSessoesExtrairDominios"
        Me.CheckSessoesExtrairDominios.Location = New System.Drawing.Point(8, 34)
        Me.CheckSessoesExtrairDominios.Size = New System.Drawing.Size(200, 20)
        '
        'ComboComandosPersonalizadosDadosVisibilidade
        '
        Me.ComboComandosPersonalizadosDadosVisibilidade.Name = "ComboComandosPersonalizadosDadosVisibilidade"
        Me.ComboComandosPersonalizadosDadosVisibilidade.Location = New System.Drawing.Point(250, 110)
        Me.ComboComandosPersonalizadosDadosVisibilidade.Size = New System.Drawing.Size(60, 21)
        '
        'LabLigacoesRemotasRDCComando
        '
        Me.LabLigacoesRemotasRDCComando.Name = "LabLigacoesRemotasRDCComando"
        Me.LabLigacoesRemotasRDCComando.Location = New System.Drawing.Point(8, 32)
        Me.LabLigacoesRemotasRDCComando.Size = New System.Drawing.Size(110, 18)
        '
        'BoxLigacoesRemotasRDCParametros
        '
        Me.BoxLigacoesRemotasRDCParametros.Name = "BoxLigacoesRemotasRDCParametros"
        Me.BoxLigacoesRemotasRDCParametros.Location = New System.Drawing.Point(8, 58)
        Me.BoxLigacoesRemotasRDCParametros.Size = New System.Drawing.Size(120, 20)
        '
        'BoxLigacoesRemotasRDCComando
        '
        Me.BoxLigacoesRemotasRDCComando.Name = "BoxLigacoesRemotasRDCComando"
        Me.BoxLigacoesRemotasRDCComando.Location = New System.Drawing.Point(124, 32)
        Me.BoxLigacoesRemotasRDCComando.Size = New System.Drawing.Size(120, 20)
        '
        'LabLigacoesRemotasRDCParametros
        '
        Me.LabLigacoesRemotasRDCParametros.Name = "LabLigacoesRemotasRDCParametros"
        Me.LabLigacoesRemotasRDCParametros.Location = New System.Drawing.Point(250, 32)
        Me.LabLigacoesRemotasRDCParametros.Size = New System.Drawing.Size(110, 18)
        '
        'BotLigacoesRemotasRDCTestar
        '
        Me.BotLigacoesRemotasRDCTestar.Name = "BotLigacoesRemotasRDCTestar"
        Me.BotLigacoesRemotasRDCTestar.Location = New System.Drawing.Point(134, 58)
        Me.BotLigacoesRemotasRDCTestar.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitLigacoesRemotasRDC
        '
        Me.LabTitLigacoesRemotasRDC.Name = "LabTitLigacoesRemotasRDC"
        Me.LabTitLigacoesRemotasRDC.Location = New System.Drawing.Point(8, 8)
        Me.LabTitLigacoesRemotasRDC.Size = New System.Drawing.Size(300, 18)
        '
        'LabLigacoesRemotasAlerta
        '
        Me.LabLigacoesRemotasAlerta.Name = "LabLigacoesRemotasAlerta"
        Me.LabLigacoesRemotasAlerta.Location = New System.Drawing.Point(8, 8)
        Me.LabLigacoesRemotasAlerta.Size = New System.Drawing.Size(300, 18)
        '
        'BotLigacoesRemotasTelnetTestar
        '
        Me.BotLigacoesRemotasTelnetTestar.Name = "BotLigacoesRemotasTelnetTestar"
        Me.BotLigacoesRemotasTelnetTestar.Location = New System.Drawing.Point(134, 58)
        Me.BotLigacoesRemotasTelnetTestar.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitLigacoesRemotasTelnet
        '
        Me.LabTitLigacoesRemotasTelnet.Name = "LabTitLigacoesRemotasTelnet"
        Me.LabTitLigacoesRemotasTelnet.Location = New System.Drawing.Point(8, 8)
        Me.LabTitLigacoesRemotasTelnet.Size = New System.Drawing.Size(300, 18)
        '
        'LabLigacoesRemotasTelnetComando
        '
        Me.LabLigacoesRemotasTelnetComando.Name = "LabLigacoesRemotasTelnetComando"
        Me.LabLigacoesRemotasTelnetComando.Location = New System.Drawing.Point(8, 32)
        Me.LabLigacoesRemotasTelnetComando.Size = New System.Drawing.Size(110, 18)
        '
        'LabLigacoesRemotasTelnetParametros
        '
        Me.LabLigacoesRemotasTelnetParametros.Name = "LabLigacoesRemotasTelnetParametros"
        Me.LabLigacoesRemotasTelnetParametros.Location = New System.Drawing.Point(250, 32)
        Me.LabLigacoesRemotasTelnetParametros.Size = New System.Drawing.Size(110, 18)
        '
        'BoxLigacoesRemotasTelnetParametros
        '
        Me.BoxLigacoesRemotasTelnetParametros.Name = "BoxLigacoesRemotasTelnetParametros"
        Me.BoxLigacoesRemotasTelnetParametros.Location = New System.Drawing.Point(8, 58)
        Me.BoxLigacoesRemotasTelnetParametros.Size = New System.Drawing.Size(120, 20)
        '
        'BoxLigacoesRemotasTelnetComando
        '
        Me.BoxLigacoesRemotasTelnetComando.Name = "BoxLigacoesRemotasTelnetComando"
        Me.BoxLigacoesRemotasTelnetComando.Location = New System.Drawing.Point(124, 32)
        Me.BoxLigacoesRemotasTelnetComando.Size = New System.Drawing.Size(120, 20)
        '
        'BotLigacoesRemotasSSHTestar
        '
        Me.BotLigacoesRemotasSSHTestar.Name = "BotLigacoesRemotasSSHTestar"
        Me.BotLigacoesRemotasSSHTestar.Location = New System.Drawing.Point(134, 58)
        Me.BotLigacoesRemotasSSHTestar.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitLigacoesRemotasSSH
        '
        Me.LabTitLigacoesRemotasSSH.Name = "LabTitLigacoesRemotasSSH"
        Me.LabTitLigacoesRemotasSSH.Location = New System.Drawing.Point(8, 8)
        Me.LabTitLigacoesRemotasSSH.Size = New System.Drawing.Size(300, 18)
        '
        'LabLigacoesRemotasSSHComando
        '
        Me.LabLigacoesRemotasSSHComando.Name = "LabLigacoesRemotasSSHComando"
        Me.LabLigacoesRemotasSSHComando.Location = New System.Drawing.Point(8, 32)
        Me.LabLigacoesRemotasSSHComando.Size = New System.Drawing.Size(110, 18)
        '
        'LabLigacoesRemotasSSHParametros
        '
        Me.LabLigacoesRemotasSSHParametros.Name = "LabLigacoesRemotasSSHParametros"
        Me.LabLigacoesRemotasSSHParametros.Location = New System.Drawing.Point(250, 32)
        Me.LabLigacoesRemotasSSHParametros.Size = New System.Drawing.Size(110, 18)
        '
        'BoxLigacoesRemotasSSHParametros
        '
        Me.BoxLigacoesRemotasSSHParametros.Name = "BoxLigacoesRemotasSSHParametros"
        Me.BoxLigacoesRemotasSSHParametros.Location = New System.Drawing.Point(8, 58)
        Me.BoxLigacoesRemotasSSHParametros.Size = New System.Drawing.Size(120, 20)
        '
        'BoxLigacoesRemotasSSHComando
        '
        Me.BoxLigacoesRemotasSSHComando.Name = "BoxLigacoesRemotasSSHComando"
        Me.BoxLigacoesRemotasSSHComando.Location = New System.Drawing.Point(124, 32)
        Me.BoxLigacoesRemotasSSHComando.Size = New System.Drawing.Size(120, 20)
        '
        'BotLigacoesRemotasRAWTestar
        '
        Me.BotLigacoesRemotasRAWTestar.Name = "BotLigacoesRemotasRAWTestar"
        Me.BotLigacoesRemotasRAWTestar.Location = New System.Drawing.Point(134, 58)
        Me.BotLigacoesRemotasRAWTestar.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitLigacoesRemotasRAW
        '
        Me.LabTitLigacoesRemotasRAW.Name = "LabTitLigacoesRemotasRAW"
        Me.LabTitLigacoesRemotasRAW.Location = New System.Drawing.Point(8, 8)
        Me.LabTitLigacoesRemotasRAW.Size = New System.Drawing.Size(300, 18)
        '
        'LabLigacoesRemotasRAWComando
        '
        Me.LabLigacoesRemotasRAWComando.Name = "LabLigacoesRemotasRAWComando"
        Me.LabLigacoesRemotasRAWComando.Location = New System.Drawing.Point(8, 32)
        Me.LabLigacoesRemotasRAWComando.Size = New System.Drawing.Size(110, 18)
        '
        'LabLigacoesRemotasRAWParametros
        '
        Me.LabLigacoesRemotasRAWParametros.Name = "LabLigacoesRemotasRAWParametros"
        Me.LabLigacoesRemotasRAWParametros.Location = New System.Drawing.Point(250, 32)
        Me.LabLigacoesRemotasRAWParametros.Size = New System.Drawing.Size(110, 18)
        '
        'BoxLigacoesRemotasRAWParametros
        '
        Me.BoxLigacoesRemotasRAWParametros.Name = "BoxLigacoesRemotasRAWParametros"
        Me.BoxLigacoesRemotasRAWParametros.Location = New System.Drawing.Point(8, 58)
        Me.BoxLigacoesRemotasRAWParametros.Size = New System.Drawing.Size(120, 20)
        '
        'BoxLigacoesRemotasRAWComando
        '
        Me.BoxLigacoesRemotasRAWComando.Name = "BoxLigacoesRemotasRAWComando"
        Me.BoxLigacoesRemotasRAWComando.Location = New System.Drawing.Point(124, 32)
        Me.BoxLigacoesRemotasRAWComando.Size = New System.Drawing.Size(120, 20)
        '
        'BotLigacoesRemotasRLoginTestar
        '
        Me.BotLigacoesRemotasRLoginTestar.Name = "BotLigacoesRemotasRLoginTestar"
        Me.BotLigacoesRemotasRLoginTestar.Location = New System.Drawing.Point(134, 58)
        Me.BotLigacoesRemotasRLoginTestar.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitLigacoesRemotasRLogin
        '
        Me.LabTitLigacoesRemotasRLogin.Name = "LabTitLigacoesRemotasRLogin"
        Me.LabTitLigacoesRemotasRLogin.Location = New System.Drawing.Point(8, 8)
        Me.LabTitLigacoesRemotasRLogin.Size = New System.Drawing.Size(300, 18)
        '
        'LabLigacoesRemotasRLoginComando
        '
        Me.LabLigacoesRemotasRLoginComando.Name = "LabLigacoesRemotasRLoginComando"
        Me.LabLigacoesRemotasRLoginComando.Location = New System.Drawing.Point(8, 32)
        Me.LabLigacoesRemotasRLoginComando.Size = New System.Drawing.Size(110, 18)
        '
        'LabLigacoesRemotasRLoginParametros
        '
        Me.LabLigacoesRemotasRLoginParametros.Name = "LabLigacoesRemotasRLoginParametros"
        Me.LabLigacoesRemotasRLoginParametros.Location = New System.Drawing.Point(250, 32)
        Me.LabLigacoesRemotasRLoginParametros.Size = New System.Drawing.Size(110, 18)
        '
        'BoxLigacoesRemotasRLoginParametros
        '
        Me.BoxLigacoesRemotasRLoginParametros.Name = "BoxLigacoesRemotasRLoginParametros"
        Me.BoxLigacoesRemotasRLoginParametros.Location = New System.Drawing.Point(8, 58)
        Me.BoxLigacoesRemotasRLoginParametros.Size = New System.Drawing.Size(120, 20)
        '
        'BoxLigacoesRemotasRLoginComando
        '
        Me.BoxLigacoesRemotasRLoginComando.Name = "BoxLigacoesRemotasRLoginComando"
        Me.BoxLigacoesRemotasRLoginComando.Location = New System.Drawing.Point(124, 32)
        Me.BoxLigacoesRemotasRLoginComando.Size = New System.Drawing.Size(120, 20)
        '
        'BotComandosPersonalizadosComandosTestarComando
        '
        Me.BotComandosPersonalizadosComandosTestarComando.Name = "BotComandosPersonalizadosComandosTestarComando"
        Me.BotComandosPersonalizadosComandosTestarComando.Location = New System.Drawing.Point(124, 163)
        Me.BotComandosPersonalizadosComandosTestarComando.Size = New System.Drawing.Size(110, 25)
        '
        'LabTitComandosPersonalizadosDados
        '
        Me.LabTitComandosPersonalizadosDados.Name = "LabTitComandosPersonalizadosDados"
        Me.LabTitComandosPersonalizadosDados.Location = New System.Drawing.Point(8, 8)
        Me.LabTitComandosPersonalizadosDados.Size = New System.Drawing.Size(300, 18)
        '
        'LabComandosPersonalizadosDadosExecutavel
        '
        Me.LabComandosPersonalizadosDadosExecutavel.Name = "LabComandosPersonalizadosDadosExecutavel"
        Me.LabComandosPersonalizadosDadosExecutavel.Location = New System.Drawing.Point(134, 58)
        Me.LabComandosPersonalizadosDadosExecutavel.Size = New System.Drawing.Size(110, 18)
        '
        'LabComandosPersonalizadosDadosParametros
        '
        Me.LabComandosPersonalizadosDadosParametros.Name = "LabComandosPersonalizadosDadosParametros"
        Me.LabComandosPersonalizadosDadosParametros.Location = New System.Drawing.Point(8, 84)
        Me.LabComandosPersonalizadosDadosParametros.Size = New System.Drawing.Size(110, 18)
        '
        'BoxComandosPersonalizadosDadosParametros
        '
        Me.BoxComandosPersonalizadosDadosParametros.Name = "BoxComandosPersonalizadosDadosParametros"
        Me.BoxComandosPersonalizadosDadosParametros.Location = New System.Drawing.Point(124, 84)
        Me.BoxComandosPersonalizadosDadosParametros.Size = New System.Drawing.Size(120, 20)
        '
        'BoxComandosPersonalizadosDadosExecutavel
        '
        Me.BoxComandosPersonalizadosDadosExecutavel.Name = "BoxComandosPersonalizadosDadosExecutavel"
        Me.BoxComandosPersonalizadosDadosExecutavel.Location = New System.Drawing.Point(250, 58)
        Me.BoxComandosPersonalizadosDadosExecutavel.Size = New System.Drawing.Size(120, 20)
        '
        'LabComandosPersonalizadosDadosNome
        '
        Me.LabComandosPersonalizadosDadosNome.Name = "LabComandosPersonalizadosDadosNome"
        Me.LabComandosPersonalizadosDadosNome.Location = New System.Drawing.Point(8, 32)
        Me.LabComandosPersonalizadosDadosNome.Size = New System.Drawing.Size(110, 18)
        '
        'LabComandosPersonalizadosDadosDescricao
        '
        Me.LabComandosPersonalizadosDadosDescricao.Name = "LabComandosPersonalizadosDadosDescricao"
        Me.LabComandosPersonalizadosDadosDescricao.Location = New System.Drawing.Point(250, 32)
        Me.LabComandosPersonalizadosDadosDescricao.Size = New System.Drawing.Size(110, 18)
        '
        'LabComandosPersonalizadosDadosObservacao
        '
        Me.LabComandosPersonalizadosDadosObservacao.Name = "LabComandosPersonalizadosDadosObservacao"
        Me.LabComandosPersonalizadosDadosObservacao.Location = New System.Drawing.Point(250, 84)
        Me.LabComandosPersonalizadosDadosObservacao.Size = New System.Drawing.Size(110, 18)
        '
        'BoxComandosPersonalizadosDadosNome
        '
        Me.BoxComandosPersonalizadosDadosNome.Name = "BoxComandosPersonalizadosDadosNome"
        Me.BoxComandosPersonalizadosDadosNome.Location = New System.Drawing.Point(124, 32)
        Me.BoxComandosPersonalizadosDadosNome.Size = New System.Drawing.Size(120, 20)
        '
        'BoxComandosPersonalizadosDadosObservacao
        '
        Me.BoxComandosPersonalizadosDadosObservacao.Name = "BoxComandosPersonalizadosDadosObservacao"
        Me.BoxComandosPersonalizadosDadosObservacao.Location = New System.Drawing.Point(8, 110)
        Me.BoxComandosPersonalizadosDadosObservacao.Size = New System.Drawing.Size(120, 20)
        '
        'LabComandosPersonalizadosDadosVisibilidade
        '
        Me.LabComandosPersonalizadosDadosVisibilidade.Name = "LabComandosPersonalizadosDadosVisibilidade"
        Me.LabComandosPersonalizadosDadosVisibilidade.Location = New System.Drawing.Point(134, 110)
        Me.LabComandosPersonalizadosDadosVisibilidade.Size = New System.Drawing.Size(110, 18)
        '
        'BoxComandosPersonalizadosDadosDescricaoNoMenu
        '
        Me.BoxComandosPersonalizadosDadosDescricaoNoMenu.Name = "BoxComandosPersonalizadosDadosDescricaoNoMenu"
        Me.BoxComandosPersonalizadosDadosDescricaoNoMenu.Location = New System.Drawing.Point(8, 58)
        Me.BoxComandosPersonalizadosDadosDescricaoNoMenu.Size = New System.Drawing.Size(120, 20)
        '
        'LabTitComandosPersonalizadosLista
        '
        Me.LabTitComandosPersonalizadosLista.Name = "LabTitComandosPersonalizadosLista"
        Me.LabTitComandosPersonalizadosLista.Location = New System.Drawing.Point(8, 8)
        Me.LabTitComandosPersonalizadosLista.Size = New System.Drawing.Size(300, 18)
        '
        'BotComandosPersonalizadosTestar
        '
        Me.BotComandosPersonalizadosTestar.Name = "BotComandosPersonalizadosTestar"
        Me.BotComandosPersonalizadosTestar.Location = New System.Drawing.Point(214, 32)
        Me.BotComandosPersonalizadosTestar.Size = New System.Drawing.Size(110, 25)
        '
        'ListaComandosPersonalizados
        '
        Me.ListaComandosPersonalizados.Name = "ListaComandosPersonalizados"
        Me.ListaComandosPersonalizados.Location = New System.Drawing.Point(8, 32)
        Me.ListaComandosPersonalizados.Size = New System.Drawing.Size(200, 150)
        '
        'LabTitComandosPersonalizadosComandos
        '
        Me.LabTitComandosPersonalizadosComandos.Name = "LabTitComandosPersonalizadosComandos"
        Me.LabTitComandosPersonalizadosComandos.Location = New System.Drawing.Point(8, 8)
        Me.LabTitComandosPersonalizadosComandos.Size = New System.Drawing.Size(300, 18)
        '
        'BotComandosPersonalizadosComandosModificarComando
        '
        Me.BotComandosPersonalizadosComandosModificarComando.Name = "BotComandosPersonalizadosComandosModificarComando"
        Me.BotComandosPersonalizadosComandosModificarComando.Location = New System.Drawing.Point(124, 32)
        Me.BotComandosPersonalizadosComandosModificarComando.Size = New System.Drawing.Size(110, 25)
        '
        'BotComandosPersonalizadosComandosApagarComando
        '
        Me.BotComandosPersonalizadosComandosApagarComando.Name = "BotComandosPersonalizadosComandosApagarComando"
        Me.BotComandosPersonalizadosComandosApagarComando.Location = New System.Drawing.Point(240, 32)
        Me.BotComandosPersonalizadosComandosApagarComando.Size = New System.Drawing.Size(110, 25)
        '
        'BotComandosPersonalizadosComandosNovoComando
        '
        Me.BotComandosPersonalizadosComandosNovoComando.Name = "BotComandosPersonalizadosComandosNovoComando"
        Me.BotComandosPersonalizadosComandosNovoComando.Location = New System.Drawing.Point(8, 32)
        Me.BotComandosPersonalizadosComandosNovoComando.Size = New System.Drawing.Size(110, 25)
        '
        'LabComandosPersonalizadosDadosDemoDescricao
        '
        Me.LabComandosPersonalizadosDadosDemoDescricao.Name = "LabComandosPersonalizadosDadosDemoDescricao"
        Me.LabComandosPersonalizadosDadosDemoDescricao.Location = New System.Drawing.Point(250, 137)
        Me.LabComandosPersonalizadosDadosDemoDescricao.Size = New System.Drawing.Size(110, 18)
        '
        'LabComandosPersonalizadosAlerta
        '
        Me.LabComandosPersonalizadosAlerta.Name = "LabComandosPersonalizadosAlerta"
        Me.LabComandosPersonalizadosAlerta.Location = New System.Drawing.Point(8, 406)
        Me.LabComandosPersonalizadosAlerta.Size = New System.Drawing.Size(300, 18)
        '
        'BotComandosPersonalizadosComandosGuardarComando
        '
        Me.BotComandosPersonalizadosComandosGuardarComando.Name = "BotComandosPersonalizadosComandosGuardarComando"
        Me.BotComandosPersonalizadosComandosGuardarComando.Location = New System.Drawing.Point(8, 63)
        Me.BotComandosPersonalizadosComandosGuardarComando.Size = New System.Drawing.Size(110, 25)
        '
        'BotComandosPersonalizadosComandosCancelar
        '
        Me.BotComandosPersonalizadosComandosCancelar.Name = "BotComandosPersonalizadosComandosCancelar"
        Me.BotComandosPersonalizadosComandosCancelar.Location = New System.Drawing.Point(124, 63)
        Me.BotComandosPersonalizadosComandosCancelar.Size = New System.Drawing.Size(110, 25)
        '
        'LabComandosPersonalizadosDadosDemoDoComando
        '
        Me.LabComandosPersonalizadosDadosDemoDoComando.Name = "LabComandosPersonalizadosDadosDemoDoComando"
        Me.LabComandosPersonalizadosDadosDemoDoComando.Location = New System.Drawing.Point(8, 163)
        Me.LabComandosPersonalizadosDadosDemoDoComando.Size = New System.Drawing.Size(110, 18)
        '
        'BotLigacoesRemotasGuardarConfiguracao
        '
        Me.BotLigacoesRemotasGuardarConfiguracao.Name = "BotLigacoesRemotasGuardarConfiguracao"
        Me.BotLigacoesRemotasGuardarConfiguracao.Location = New System.Drawing.Point(394, 420)
        Me.BotLigacoesRemotasGuardarConfiguracao.Size = New System.Drawing.Size(110, 25)
        '
        'BoxSessoesDadosComunsNomeSessao
        '
        Me.BoxSessoesDadosComunsNomeSessao.Name = "BoxSessoesDadosComunsNomeSessao"
        Me.BoxSessoesDadosComunsNomeSessao.Location = New System.Drawing.Point(124, 32)
        Me.BoxSessoesDadosComunsNomeSessao.Size = New System.Drawing.Size(120, 20)
        '
        'LabSessoesDadosComunsNomeSessao
        '
        Me.LabSessoesDadosComunsNomeSessao.Name = "LabSessoesDadosComunsNomeSessao"
        Me.LabSessoesDadosComunsNomeSessao.Location = New System.Drawing.Point(8, 32)
        Me.LabSessoesDadosComunsNomeSessao.Size = New System.Drawing.Size(110, 18)
        '
        'LabComandosPersonalizadosDadosTextoExemplo
        '
        Me.LabComandosPersonalizadosDadosTextoExemplo.Name = "LabComandosPersonalizadosDadosTextoExemplo"
        Me.LabComandosPersonalizadosDadosTextoExemplo.Location = New System.Drawing.Point(8, 137)
        Me.LabComandosPersonalizadosDadosTextoExemplo.Size = New System.Drawing.Size(110, 18)
        '
        'BoxComandosPersonalizadosDadosTextoExemplo
        '
        Me.BoxComandosPersonalizadosDadosTextoExemplo.Name = "BoxComandosPersonalizadosDadosTextoExemplo"
        Me.BoxComandosPersonalizadosDadosTextoExemplo.Location = New System.Drawing.Point(124, 137)
        Me.BoxComandosPersonalizadosDadosTextoExemplo.Size = New System.Drawing.Size(120, 20)
        '
        'LabSessoesDadosComunsNumeroPings
        '
        Me.LabSessoesDadosComunsNumeroPings.Name = "LabSessoesDadosComunsNumeroPings"
        Me.LabSessoesDadosComunsNumeroPings.Location = New System.Drawing.Point(250, 32)
        Me.LabSessoesDadosComunsNumeroPings.Size = New System.Drawing.Size(110, 18)
        '
        'BoxSessoesDadosComunsNumeroPings
        '
        Me.BoxSessoesDadosComunsNumeroPings.Name = "BoxSessoesDadosComunsNumeroPings"
        Me.BoxSessoesDadosComunsNumeroPings.Location = New System.Drawing.Point(8, 58)
        Me.BoxSessoesDadosComunsNumeroPings.Size = New System.Drawing.Size(120, 20)
        '
        'LabSessoesNomeDoCampo
        '
        Me.LabSessoesNomeDoCampo.Name = "LabSessoesNomeDoCampo"
        Me.LabSessoesNomeDoCampo.Location = New System.Drawing.Point(8, 60)
        Me.LabSessoesNomeDoCampo.Size = New System.Drawing.Size(110, 18)
        '
        'BoxSessoesNomeDoCampo
        '
        Me.BoxSessoesNomeDoCampo.Name = "BoxSessoesNomeDoCampo"
        Me.BoxSessoesNomeDoCampo.Location = New System.Drawing.Point(124, 60)
        Me.BoxSessoesNomeDoCampo.Size = New System.Drawing.Size(120, 20)
        '
        'LinguasPortuguesToolStripMenuItem
        '
        Me.LinguasPortuguesToolStripMenuItem.Name = "LinguasPortuguesToolStripMenuItem"
        '
        'LinguasInglesToolStripMenuItem
        '
        Me.LinguasInglesToolStripMenuItem.Name = "LinguasInglesToolStripMenuItem"
        '
        'LinguasEspanholToolStripMenuItem
        '
        Me.LinguasEspanholToolStripMenuItem.Name = "LinguasEspanholToolStripMenuItem"
        '
        'LinguasFrancesToolStripMenuItem
        '
        Me.LinguasFrancesToolStripMenuItem.Name = "LinguasFrancesToolStripMenuItem"
        '
        'LinguasChinesTradicionalToolStripMenuItem
        '
        Me.LinguasChinesTradicionalToolStripMenuItem.Name = "LinguasChinesTradicionalToolStripMenuItem"
        '
        'SeparadorLinguas
        '
        Me.SeparadorLinguas.Name = "SeparadorLinguas"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        '
        'EspanolToolStripMenuItem
        '
        Me.EspanolToolStripMenuItem.Name = "EspanolToolStripMenuItem"
        '
        'FrancaisToolStripMenuItem
        '
        Me.FrancaisToolStripMenuItem.Name = "FrancaisToolStripMenuItem"
        '
        'PortuguesToolStripMenuItem
        '
        Me.PortuguesToolStripMenuItem.Name = "PortuguesToolStripMenuItem"
        '
        'ChinesTradicionalToolStripMenuItem
        '
        Me.ChinesTradicionalToolStripMenuItem.Name = "ChinesTradicionalToolStripMenuItem"
        '
        'LinguasRussoToolStripMenuItem
        '
        Me.LinguasRussoToolStripMenuItem.Name = "LinguasRussoToolStripMenuItem"
        '
        'LinguasAlemaoToolStripMenuItem
        '
        Me.LinguasAlemaoToolStripMenuItem.Name = "LinguasAlemaoToolStripMenuItem"
        '
        'LinguasChinesSimplificadoToolStripMenuItem
        '
        Me.LinguasChinesSimplificadoToolStripMenuItem.Name = "LinguasChinesSimplificadoToolStripMenuItem"
        '
        'LinguasItalianoSimplificadoToolStripMenuItem
        '
        Me.LinguasItalianoSimplificadoToolStripMenuItem.Name = "LinguasItalianoSimplificadoToolStripMenuItem"
        '
        'ChinesSimplificadoToolStripMenuItem
        '
        Me.ChinesSimplificadoToolStripMenuItem.Name = "ChinesSimplificadoToolStripMenuItem"
        '
        'AlemaoToolStripMenuItem
        '
        Me.AlemaoToolStripMenuItem.Name = "AlemaoToolStripMenuItem"
        '
        'ItalianoToolStripMenuItem
        '
        Me.ItalianoToolStripMenuItem.Name = "ItalianoToolStripMenuItem"
        '
        'RussoToolStripMenuItem
        '
        Me.RussoToolStripMenuItem.Name = "RussoToolStripMenuItem"
        '
        'BFBotVisitHomepage
        '
        Me.BFBotVisitHomepage.Name = "BFBotVisitHomepage"
        Me.BFBotVisitHomepage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'VisitHomePageToolStripMenuItem
        '
        Me.VisitHomePageToolStripMenuItem.Name = "VisitHomePageToolStripMenuItem"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'AutomaticCheckNoneToolStripMenuItem
        '
        Me.AutomaticCheckNoneToolStripMenuItem.Name = "AutomaticCheckNoneToolStripMenuItem"
        '
        'AutomaticCheckWeeklyToolStripMenuItem
        '
        Me.AutomaticCheckWeeklyToolStripMenuItem.Name = "AutomaticCheckWeeklyToolStripMenuItem"
        '
        'AutomaticCheckMonthlyToolStripMenuItem
        '
        Me.AutomaticCheckMonthlyToolStripMenuItem.Name = "AutomaticCheckMonthlyToolStripMenuItem"
        '
        'BFBotCheckUpdates
        '
        Me.BFBotCheckUpdates.Name = "BFBotCheckUpdates"
        Me.BFBotCheckUpdates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'Tabs
        '
        Me.Tabs.Location = New System.Drawing.Point(250, 52)
        Me.Tabs.Size = New System.Drawing.Size(844, 640)
        Me.Tabs.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabDasTabsDosCustomizados.Location = New System.Drawing.Point(0, 0)
        Me.TabDasTabsDosCustomizados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PainelFerramentas.Location = New System.Drawing.Point(0, 52)
        Me.PainelFerramentas.Size = New System.Drawing.Size(246, 640)
        Me.PainelFerramentas.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        '
        'SettingsWindow
        '
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.Tabs)
        Me.Controls.Add(Me.PainelFerramentas)
        Me.Controls.Add(Me.BarraDeFerramentas)
        Me.Controls.Add(Me.Menu)
        Me.MainMenuStrip = Me.Menu
        Me.Name = "MainForm9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Menu.ResumeLayout(False)
        Me.Menu.PerformLayout()
        Me.BarraDeFerramentas.ResumeLayout(False)
        Me.BarraDeFerramentas.PerformLayout()
        Me.MenuDoEditor.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
