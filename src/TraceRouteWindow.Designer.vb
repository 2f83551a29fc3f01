Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FirstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ThirdRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FourthRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FirstPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SecondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecondPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FirstPanel As System.Windows.Forms.Panel
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents TenthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EleventhLabel As System.Windows.Forms.Label
    Friend WithEvents TwelfthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirteenthLabel As System.Windows.Forms.Label
    Friend WithEvents FourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents FifteenthLabel As System.Windows.Forms.Label
    Friend WithEvents SixteenthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SecondFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents ThirdPanel As System.Windows.Forms.Panel
    Friend WithEvents FourthPanel As System.Windows.Forms.Panel
    Friend WithEvents FifthPanel As System.Windows.Forms.Panel
    Friend WithEvents FifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventeenthLabel As System.Windows.Forms.Label
    Friend WithEvents EighteenthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents FirstToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThirdToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FourthToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FifthToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SixthToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeventhToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EighthToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstButtonToolStripItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondButtonToolStripItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents EleventhToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TwelfthToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SecondToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThirdToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FourthToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThirteenthToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FifthToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Creates the window's controls, puts them in their panels, menus and tool bar, and gives them
    ''' their fixed settings. Sizes and positions are set by OnFormLoad and ResizeLayout; captions by
    ''' ApplyLocalizedTexts and UpdateMenuItems.
    ''' </summary>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Me.MenuSeparador3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuSeleccionarTudo = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.pnlApplicationMenuContainer = New System.Windows.Forms.MenuStrip
        Me.FicheiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GravarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.SeleccionarTudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.LocalizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AmpliarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReduzirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AjudaSubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.FerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPlayStartHideTraceroute = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondButtonMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstButtonMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FourthPictureBox = New System.Windows.Forms.PictureBox
        Me.GravarGrafLinhasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GravarGrafQueijoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ImageSaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.ThirdPictureBox = New System.Windows.Forms.PictureBox
        Me.btnHideTraceroutePlayStart = New System.Windows.Forms.ToolStripMenuItem
        Me.PreverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BFSeparador8 = New System.Windows.Forms.ToolStripSeparator
        Me.BFSeparador9 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.BFSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.PopupMenuItem2 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem3 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem4 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PopupMenuItem1 = New System.Windows.Forms.ToolStripButton
        Me.MenuGravar = New System.Windows.Forms.ToolStripMenuItem
        Me.FourthCheckBox = New System.Windows.Forms.CheckBox
        Me.OptionsLastControl = New System.Windows.Forms.CheckBox
        Me.ResultsView = New BufferedListView
        Me.MenuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemGroup1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemGroup2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.BFSeparador2 = New System.Windows.Forms.ToolStripSeparator
        Me.PopupMenuItem7 = New System.Windows.Forms.ToolStripButton
        Me.BFSeparador3 = New System.Windows.Forms.ToolStripSeparator
        Me.PopupMenuItem8 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem9 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem10 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem11 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem12 = New System.Windows.Forms.ToolStripButton
        Me.BFSeparador4 = New System.Windows.Forms.ToolStripSeparator
        Me.PopupMenuItem13 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem14 = New System.Windows.Forms.ToolStripButton
        Me.PopupMenuItem15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItemGroup1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItemGroup2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.EditorDeTextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuImprimir = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PopupMenuItem6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparador4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.AcercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrackBarPanel = New System.Windows.Forms.Panel
        Me.MainTrackBar = New System.Windows.Forms.TrackBar
        Me.SystemTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.BFBotSystemTray = New System.Windows.Forms.ToolStripButton
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.FirstButton = New System.Windows.Forms.Button
        Me.SecondButton = New System.Windows.Forms.Button
        Me.ThirdButton = New System.Windows.Forms.Button
        Me.FirstLabel = New System.Windows.Forms.Label
        Me.SecondLabel = New System.Windows.Forms.Label
        Me.ThirdLabel = New System.Windows.Forms.Label
        Me.FourthLabel = New System.Windows.Forms.Label
        Me.FifthLabel = New System.Windows.Forms.Label
        Me.SixthLabel = New System.Windows.Forms.Label
        Me.FirstCheckBox = New System.Windows.Forms.CheckBox
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton
        Me.ThirdRadioButton = New System.Windows.Forms.RadioButton
        Me.FourthRadioButton = New System.Windows.Forms.RadioButton
        Me.FirstPictureBox = New System.Windows.Forms.PictureBox
        Me.SecondCheckBox = New System.Windows.Forms.CheckBox
        Me.ThirdCheckBox = New System.Windows.Forms.CheckBox
        Me.SecondPictureBox = New System.Windows.Forms.PictureBox
        Me.FirstPanel = New System.Windows.Forms.Panel
        Me.SeventhLabel = New System.Windows.Forms.Label
        Me.EighthLabel = New System.Windows.Forms.Label
        Me.NinthLabel = New System.Windows.Forms.Label
        Me.TenthLabel = New System.Windows.Forms.Label
        Me.FirstTextBox = New System.Windows.Forms.TextBox
        Me.SecondTextBox = New System.Windows.Forms.TextBox
        Me.ThirdTextBox = New System.Windows.Forms.TextBox
        Me.FourthTextBox = New System.Windows.Forms.TextBox
        Me.EleventhLabel = New System.Windows.Forms.Label
        Me.TwelfthLabel = New System.Windows.Forms.Label
        Me.ThirteenthLabel = New System.Windows.Forms.Label
        Me.FourteenthLabel = New System.Windows.Forms.Label
        Me.FifteenthLabel = New System.Windows.Forms.Label
        Me.SixteenthLabel = New System.Windows.Forms.Label
        Me.SecondPanel = New System.Windows.Forms.Panel
        Me.FirstFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.SecondFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.FourthButton = New System.Windows.Forms.Button
        Me.ThirdPanel = New System.Windows.Forms.Panel
        Me.FourthPanel = New System.Windows.Forms.Panel
        Me.FifthPanel = New System.Windows.Forms.Panel
        Me.FifthTextBox = New System.Windows.Forms.TextBox
        Me.SixthTextBox = New System.Windows.Forms.TextBox
        Me.SeventeenthLabel = New System.Windows.Forms.Label
        Me.EighteenthLabel = New System.Windows.Forms.Label
        Me.ThirdFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.FirstToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SecondToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ThirdToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FourthToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FifthToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SixthToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SeventhToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EighthToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FirstButtonToolStripItem = New System.Windows.Forms.ToolStripButton
        Me.SecondButtonToolStripItem = New System.Windows.Forms.ToolStripButton
        Me.EleventhToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TwelfthToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FirstToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SecondToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ThirdToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.FourthToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ThirteenthToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MainRichTextBox = New System.Windows.Forms.RichTextBox
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FifthToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        Me.pnlApplicationMenuContainer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FicheiroToolStripMenuItem, Me.EditarToolStripMenuItem, Me.VerToolStripMenuItem, Me.FerramentasToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.FicheiroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnHideTraceroutePlayStart, Me.GravarToolStripMenuItem, Me.GravarGrafLinhasToolStripMenuItem, Me.GravarGrafQueijoToolStripMenuItem, Me.ToolStripSeparator9, Me.PreverToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.ToolStripSeparator8, Me.SystemTrayToolStripMenuItem, Me.ToolStripSeparator4, Me.SairToolStripMenuItem})
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarToolStripMenuItem, Me.ToolStripSeparator10, Me.SeleccionarTudoToolStripMenuItem, Me.ToolStripSeparator11, Me.LocalizarToolStripMenuItem, Me.ToolStripSeparator2, Me.EditorDeTextoToolStripMenuItem})
        Me.VerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AmpliarToolStripMenuItem, Me.ReduzirToolStripMenuItem})
        Me.FerramentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPlayStartHideTraceroute, Me.SecondButtonMenuItem, Me.FirstButtonMenuItem, Me.ToolStripSeparator5, Me.ToolMenuItem1, Me.ToolMenuItem2, Me.ToolStripSeparator1, Me.ToolMenuItem3, Me.ToolMenuItem4, Me.ToolMenuItem5, Me.ToolStripSeparator3, Me.ToolMenuItem6, Me.ToolMenuItem7, Me.ToolMenuItemGroup1, Me.ToolMenuItemGroup2, Me.ToolStripSeparator13, Me.ToolsMenuItem})
        Me.ToolMenuItemGroup1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem8, Me.ToolMenuItem9, Me.ToolMenuItem10, Me.ToolMenuItem11, Me.ToolMenuItem12})
        Me.ToolMenuItemGroup2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem13, Me.ToolMenuItem14, Me.ToolMenuItem15})
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjudaSubToolStripMenuItem, Me.ToolStripSeparator17, Me.AcercaToolStripMenuItem})
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstMenuItem, Me.SecondMenuItem, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItemGroup1, Me.MenuItemGroup2, Me.MenuSeparador1, Me.ToolsContextItem, Me.FifthToolStripSeparator, Me.ThirdMenuItem, Me.MenuSeleccionarTudo, Me.MenuSeparador3, Me.SelectionMenuItem, Me.MenuSeparador4, Me.MenuGravar, Me.MenuImprimir})
        Me.MenuItemGroup1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItemGroup2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem13, Me.MenuItem14, Me.MenuItem15})
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EighthToolStripButton, Me.SecondButtonToolStripItem, Me.FirstButtonToolStripItem, Me.FirstToolStripSeparator, Me.FourthToolStripButton, Me.SixthToolStripButton, Me.ThirteenthToolStripButton, Me.SecondToolStripSeparator, Me.ThirdToolStripButton, Me.SeventhToolStripButton, Me.FifthToolStripButton, Me.SecondToolStripButton, Me.TwelfthToolStripButton, Me.ThirdToolStripSeparator, Me.PopupMenuItem1, Me.PopupMenuItem2, Me.PopupMenuItem3, Me.PopupMenuItem4, Me.PopupMenuItem5, Me.BFSeparador1, Me.PopupMenuItem6, Me.PopupMenuItem7, Me.BFSeparador2, Me.PopupMenuItem8, Me.BFSeparador3, Me.PopupMenuItem9, Me.PopupMenuItem10, Me.PopupMenuItem11, Me.PopupMenuItem12, Me.BFSeparador4, Me.PopupMenuItem13, Me.PopupMenuItem14, Me.PopupMenuItem15, Me.BFSeparador8, Me.BFBotSystemTray, Me.FourthToolStripSeparator, Me.FirstToolStripButton, Me.BFSeparador9, Me.EleventhToolStripButton})
        Me.ThirdPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.ThirdButton, Me.FirstButton, Me.SecondButton, Me.FourthButton})
        Me.FifthPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.EighthLabel, Me.SecondTextBox, Me.TenthLabel, Me.FourthTextBox, Me.NinthLabel, Me.ThirdTextBox, Me.SeventhLabel, Me.FirstTextBox, Me.OptionsLastControl})
        Me.FourthPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.FourthRadioButton, Me.ThirdRadioButton, Me.SecondRadioButton, Me.FirstRadioButton})
        Me.TrackBarPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.MainTrackBar})
        Me.ThirdFlowLayoutPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.ThirteenthLabel, Me.TwelfthLabel, Me.SixteenthLabel, Me.FourteenthLabel, Me.EleventhLabel, Me.ThirdLabel})
        Me.SecondFlowLayoutPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.FirstLabel, Me.FourthLabel, Me.FifteenthLabel, Me.FifthLabel, Me.SecondLabel, Me.SixthLabel})
        Me.FirstFlowLayoutPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.FirstCheckBox})
        Me.SecondPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.ThirdFlowLayoutPanel, Me.SecondFlowLayoutPanel, Me.FirstFlowLayoutPanel})
        ' The check boxes and save buttons lie over the charts, so they come first (in front).
        Me.FirstPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.SecondCheckBox, Me.FourthCheckBox, Me.ThirdPictureBox, Me.ThirdCheckBox, Me.FourthPictureBox, Me.EighteenthLabel, Me.SixthTextBox, Me.SeventeenthLabel, Me.FifthTextBox, Me.FourthPanel, Me.FirstPictureBox, Me.TrackBarPanel, Me.SecondPictureBox, Me.SecondPanel})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ResultsView, Me.MainRichTextBox, Me.FirstPanel, Me.FifthPanel, Me.ThirdPanel, Me.MainToolStrip, Me.pnlApplicationMenuContainer})
        Me.MainMenuStrip = Me.pnlApplicationMenuContainer
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ResultsView.HideSelection = False
        Me.MainRichTextBox.HideSelection = False
        Me.MainRichTextBox.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9)
        For Each label As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me.SeventhLabel, Me.EighthLabel, Me.NinthLabel, Me.TenthLabel}
            label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Next
        Me.OptionsLastControl.Width = 130
        Me.OptionsLastControl.Checked = True
        Me.ThirdPictureBox.BackColor = System.Drawing.Color.Silver
        Me.FourthPictureBox.BackColor = System.Drawing.Color.Silver
        Me.ThirdPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FourthPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MainTrackBar.AutoSize = False
        Me.MainTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.FirstPictureBox.BackColor = System.Drawing.Color.White
        Me.SecondPictureBox.BackColor = System.Drawing.Color.White
        Me.ImageSaveDialog.DefaultExt = "png"
        Me.PrintPreviewDialog.Document = Me.PrintDocument1
        Me.TrayIcon.Icon = System.Drawing.SystemIcons.Application
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(1190, 760)
        Me.Name = StringLookup.GetString2(-118236895)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
