Partial Friend NotInheritable Class SweepWindow
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents EditorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Item222 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item221A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item225A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item244A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item226A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item220A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item238A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item239 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item237 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualSizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomInButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenRemoteTCP_UDPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenTCP_36_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenTCP_PromiscuousScServiceCmd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenIP_DeterminationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFTP_26_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenEMail_25_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenHTTP_80_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenIMAP_SSL_993_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenRemote_SC_ServiceCmd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenSMTP_SSL_465_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLocalUDP_68_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenRemoteUDP_123_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item247 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocalIPAddressHostCmd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteIPAddressHostCmd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseWindowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteTCP_UDPCmd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortDescendingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortBySizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByTypeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThumbViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandsContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item219B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item220C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocalizeHostAddress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item221B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item225C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item595B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item226C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonParar As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstPageButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LocalTCP_IPToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RemoteTCP_UDPToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents FullScreenButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents IP_DeterminationToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents FTP_26_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents EMail_25_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents HTTP_80_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents IMAP_SSL_993_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents SMTP_SSL_465_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents LocalUDP_68_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents RemoteUDP_123_ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item238B As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item219A As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item220B As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item236 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item235 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LastPageButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item225B As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogoPicture As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item241 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item244B As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item226B As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HostNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HostStatusTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    Friend WithEvents ItemList As System.Windows.Forms.ListView
    Friend WithEvents IndexColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddressColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HostColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DetailColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemImages As System.Windows.Forms.ImageList
    Friend WithEvents RichTextBoxResultados As System.Windows.Forms.RichTextBox
    Friend WithEvents LoadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents Item582 As System.Windows.Forms.Label
    Friend WithEvents Item583 As System.Windows.Forms.Label
    Friend WithEvents Item584 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents Item597 As System.Windows.Forms.Label
    Friend WithEvents Item598 As System.Windows.Forms.Label
    Friend WithEvents Item599 As System.Windows.Forms.Label
    Friend WithEvents Item429 As System.Windows.Forms.Label
    Friend WithEvents Item297 As System.Windows.Forms.Label
    Friend WithEvents Item298 As System.Windows.Forms.Label
    Friend WithEvents ProcessedCountLabel As System.Windows.Forms.Label
    Friend WithEvents PassedCountLabel As System.Windows.Forms.Label
    Friend WithEvents FailedCountLabel As System.Windows.Forms.Label
    Friend WithEvents SkippedCountLabel As System.Windows.Forms.Label
    Friend WithEvents MinResultLabel As System.Windows.Forms.Label
    Friend WithEvents MaxResultLabel As System.Windows.Forms.Label
    Friend WithEvents Item316 As System.Windows.Forms.Label
    Friend WithEvents Item317 As System.Windows.Forms.Label
    Friend WithEvents ZoomLabel As System.Windows.Forms.Label
    Friend WithEvents Item326 As System.Windows.Forms.GroupBox
    Friend WithEvents CountersOption As System.Windows.Forms.CheckBox
    Friend WithEvents SignalQualityOption As System.Windows.Forms.CheckBox
    Friend WithEvents HostCountOption As System.Windows.Forms.CheckBox
    Friend WithEvents Item321 As System.Windows.Forms.RadioButton
    Friend WithEvents Item322 As System.Windows.Forms.RadioButton
    Friend WithEvents Item323 As System.Windows.Forms.RadioButton
    Friend WithEvents Item324 As System.Windows.Forms.RadioButton
    Friend WithEvents TrackBarMaxResults As System.Windows.Forms.TrackBar
    Friend WithEvents ChartPicture As System.Windows.Forms.PictureBox
    Friend WithEvents HistogramPicture As System.Windows.Forms.PictureBox
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog

    Friend Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal e As Boolean)
        If e AndAlso Me._components IsNot Nothing Then
            Me._components.Dispose()
        End If
        MyBase.Dispose(e)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.ToolBar = New System.Windows.Forms.ToolStrip
        Me.EditorContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.Item222 = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Item221A = New System.Windows.Forms.ToolStripMenuItem
        Me.Item225A = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewPicture = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Item244A = New System.Windows.Forms.ToolStripMenuItem
        Me.Item226A = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Item220A = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Item238A = New System.Windows.Forms.ToolStripMenuItem
        Me.Item239 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item237 = New System.Windows.Forms.ToolStripMenuItem
        Me.ActualSizeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomOutButton = New System.Windows.Forms.ToolStripMenuItem
        Me.RotateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomInButton = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenRemoteTCP_UDPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenTCP_36_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenTCP_PromiscuousScServiceCmd = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenIP_DeterminationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFTP_26_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenEMail_25_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenHTTP_80_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenIMAP_SSL_993_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenRemote_SC_ServiceCmd = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenSMTP_SSL_465_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLocalUDP_68_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenRemoteUDP_123_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommandsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Item247 = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalIPAddressHostCmd = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoteIPAddressHostCmd = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewWindowMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseWindowMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoteTCP_UDPCmd = New System.Windows.Forms.ToolStripMenuItem
        Me.SortDescendingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortByNameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortByDateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortBySizeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortByTypeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThumbViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommandsContextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Item219B = New System.Windows.Forms.ToolStripMenuItem
        Me.Item220C = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalizeHostAddress = New System.Windows.Forms.ToolStripMenuItem
        Me.Item221B = New System.Windows.Forms.ToolStripMenuItem
        Me.Item225C = New System.Windows.Forms.ToolStripMenuItem
        Me.Item595B = New System.Windows.Forms.ToolStripMenuItem
        Me.Item226C = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonAbrir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonParar = New System.Windows.Forms.ToolStripButton
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripButton
        Me.FirstPageButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolButton = New System.Windows.Forms.ToolStripButton
        Me.LocalTCP_IPToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.SaveToolButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolButton = New System.Windows.Forms.ToolStripButton
        Me.RemoteTCP_UDPToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.FullScreenButton = New System.Windows.Forms.ToolStripButton
        Me.IP_DeterminationToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.FTP_26_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.EMail_25_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.HTTP_80_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.IMAP_SSL_993_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.SMTP_SSL_465_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.LocalUDP_68_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.RemoteUDP_123_ToolStripMenuItem = New System.Windows.Forms.ToolStripButton
        Me.EditMenuItem = New System.Windows.Forms.ToolStripButton
        Me.Item238B = New System.Windows.Forms.ToolStripButton
        Me.Item219A = New System.Windows.Forms.ToolStripButton
        Me.Item220B = New System.Windows.Forms.ToolStripButton
        Me.Item236 = New System.Windows.Forms.ToolStripButton
        Me.Item235 = New System.Windows.Forms.ToolStripButton
        Me.LastPageButton = New System.Windows.Forms.ToolStripButton
        Me.Item225B = New System.Windows.Forms.ToolStripButton
        Me.LogoPicture = New System.Windows.Forms.ToolStripButton
        Me.Item241 = New System.Windows.Forms.ToolStripButton
        Me.Item244B = New System.Windows.Forms.ToolStripButton
        Me.Item226B = New System.Windows.Forms.ToolStripButton
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator6 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator7 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator8 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator9 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator11 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator12 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator14 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator15 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator16 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator17 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator18 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator19 = New System.Windows.Forms.ToolStripSeparator
        Me.Separator20 = New System.Windows.Forms.ToolStripSeparator
        Me.HostNameTextBox = New System.Windows.Forms.TextBox
        Me.HostStatusTextBox = New System.Windows.Forms.TextBox
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnConfig = New System.Windows.Forms.Button
        Me.ItemList = New System.Windows.Forms.ListView
        Me.IndexColumn = New System.Windows.Forms.ColumnHeader
        Me.AddressColumn = New System.Windows.Forms.ColumnHeader
        Me.HostColumn = New System.Windows.Forms.ColumnHeader
        Me.DetailColumn = New System.Windows.Forms.ColumnHeader
        Me.ItemImages = New System.Windows.Forms.ImageList(Me._components)
        Me.RichTextBoxResultados = New System.Windows.Forms.RichTextBox
        Me.LoadProgress = New System.Windows.Forms.ProgressBar
        Me.Item582 = New System.Windows.Forms.Label
        Me.Item583 = New System.Windows.Forms.Label
        Me.Item584 = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.Item597 = New System.Windows.Forms.Label
        Me.Item598 = New System.Windows.Forms.Label
        Me.Item599 = New System.Windows.Forms.Label
        Me.Item429 = New System.Windows.Forms.Label
        Me.Item297 = New System.Windows.Forms.Label
        Me.Item298 = New System.Windows.Forms.Label
        Me.ProcessedCountLabel = New System.Windows.Forms.Label
        Me.PassedCountLabel = New System.Windows.Forms.Label
        Me.FailedCountLabel = New System.Windows.Forms.Label
        Me.SkippedCountLabel = New System.Windows.Forms.Label
        Me.MinResultLabel = New System.Windows.Forms.Label
        Me.MaxResultLabel = New System.Windows.Forms.Label
        Me.Item316 = New System.Windows.Forms.Label
        Me.Item317 = New System.Windows.Forms.Label
        Me.ZoomLabel = New System.Windows.Forms.Label
        Me.Item326 = New System.Windows.Forms.GroupBox
        Me.CountersOption = New System.Windows.Forms.CheckBox
        Me.SignalQualityOption = New System.Windows.Forms.CheckBox
        Me.HostCountOption = New System.Windows.Forms.CheckBox
        Me.Item321 = New System.Windows.Forms.RadioButton
        Me.Item322 = New System.Windows.Forms.RadioButton
        Me.Item323 = New System.Windows.Forms.RadioButton
        Me.Item324 = New System.Windows.Forms.RadioButton
        Me.TrackBarMaxResults = New System.Windows.Forms.TrackBar
        Me.ChartPicture = New System.Windows.Forms.PictureBox
        Me.HistogramPicture = New System.Windows.Forms.PictureBox
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.pd = New System.Drawing.Printing.PrintDocument
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainMenu.SuspendLayout()
        Me.ToolBar.SuspendLayout()
        Me.EditorContextMenu.SuspendLayout()
        Me.Item326.SuspendLayout()
        CType(Me.TrackBarMaxResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistogramPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Item222, Me.AboutMenuItem, Me.CutMenuItem, Me.Item237, Me.UndoMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(990, 24)
        Me.MainMenu.TabIndex = 0
        Me.Item222.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem, Me.DeleteMenuItem, Me.PasteMenuItem, Me.CopyMenuItem, Me.Separator1, Me.NewFileMenuItem, Me.Item221A, Me.Separator2, Me.Item225A, Me.PreviewPicture, Me.Separator3, Me.ToolsMenuItem, Me.OptionsMenuItem, Me.Separator4, Me.Item244A, Me.Separator5, Me.Item226A})
        Me.AboutMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Item220A, Me.SaveFileMenuItem, Me.Separator6, Me.PrintMenuItem})
        Me.CutMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Item238A, Me.Item239})
        Me.Item237.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualSizeMenuItem, Me.ZoomOutButton, Me.RotateMenuItem, Me.FitMenuItem, Me.ZoomInButton, Me.OpenRemoteTCP_UDPToolStripMenuItem, Me.Separator7, Me.OpenTCP_36_ToolStripMenuItem, Me.OpenTCP_PromiscuousScServiceCmd, Me.OpenRemote_SC_ServiceCmd, Me.CommandsMenuItem})
        Me.UndoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RedoMenuItem, Me.Separator8, Me.Item247})
        Me.OpenTCP_PromiscuousScServiceCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenIP_DeterminationToolStripMenuItem, Me.OpenFTP_26_ToolStripMenuItem, Me.OpenEMail_25_ToolStripMenuItem, Me.OpenHTTP_80_ToolStripMenuItem, Me.OpenIMAP_SSL_993_ToolStripMenuItem})
        Me.OpenRemote_SC_ServiceCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenSMTP_SSL_465_ToolStripMenuItem, Me.OpenLocalUDP_68_ToolStripMenuItem, Me.OpenRemoteUDP_123_ToolStripMenuItem})
        Me.SortMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllMenuItem, Me.SortByNameMenuItem, Me.SortByDateMenuItem, Me.SortBySizeMenuItem, Me.SortByTypeMenuItem})
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListViewMenuItem, Me.ThumbViewMenuItem, Me.DetailViewMenuItem})
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolButton, Me.ToolStripButtonAbrir, Me.ToolStripButtonParar, Me.HelpMenuItem, Me.Separator9, Me.FirstPageButton, Me.NewToolButton, Me.LocalTCP_IPToolStripMenuItem, Me.SaveToolButton, Me.PrintToolButton, Me.RemoteTCP_UDPToolStripMenuItem, Me.Separator10, Me.FullScreenButton, Me.Separator11, Me.IP_DeterminationToolStripMenuItem, Me.FTP_26_ToolStripMenuItem, Me.EMail_25_ToolStripMenuItem, Me.HTTP_80_ToolStripMenuItem, Me.IMAP_SSL_993_ToolStripMenuItem, Me.Separator12, Me.SMTP_SSL_465_ToolStripMenuItem, Me.LocalUDP_68_ToolStripMenuItem, Me.RemoteUDP_123_ToolStripMenuItem, Me.Separator13, Me.EditMenuItem, Me.Item238B, Me.Separator14, Me.Item219A, Me.Item220B, Me.Item236, Me.Separator15, Me.Item235, Me.LastPageButton, Me.Item225B, Me.LogoPicture, Me.Separator16, Me.Item241, Me.Item244B, Me.Item226B})
        Me.ToolBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolBar.Location = New System.Drawing.Point(0, 24)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(990, 25)
        Me.ToolBar.TabIndex = 1
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HelpToolButton.Name = "HelpToolButton"
        Me.ToolStripButtonAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonAbrir.Name = "ToolStripButtonAbrir"
        Me.ToolStripButtonParar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonParar.Name = "ToolStripButtonParar"
        Me.HelpMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.FirstPageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FirstPageButton.Name = "FirstPageButton"
        Me.NewToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NewToolButton.Name = "NewToolButton"
        Me.LocalTCP_IPToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LocalTCP_IPToolStripMenuItem.Name = "LocalTCP_IPToolStripMenuItem"
        Me.SaveToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SaveToolButton.Name = "SaveToolButton"
        Me.PrintToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PrintToolButton.Name = "PrintToolButton"
        Me.RemoteTCP_UDPToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RemoteTCP_UDPToolStripMenuItem.Name = "RemoteTCP_UDPToolStripMenuItem"
        Me.FullScreenButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FullScreenButton.Name = "FullScreenButton"
        Me.IP_DeterminationToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.IP_DeterminationToolStripMenuItem.Name = "IP_DeterminationToolStripMenuItem"
        Me.FTP_26_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FTP_26_ToolStripMenuItem.Name = "FTP_26_ToolStripMenuItem"
        Me.EMail_25_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.EMail_25_ToolStripMenuItem.Name = "EMail_25_ToolStripMenuItem"
        Me.HTTP_80_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HTTP_80_ToolStripMenuItem.Name = "HTTP_80_ToolStripMenuItem"
        Me.IMAP_SSL_993_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.IMAP_SSL_993_ToolStripMenuItem.Name = "IMAP_SSL_993_ToolStripMenuItem"
        Me.SMTP_SSL_465_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SMTP_SSL_465_ToolStripMenuItem.Name = "SMTP_SSL_465_ToolStripMenuItem"
        Me.LocalUDP_68_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LocalUDP_68_ToolStripMenuItem.Name = "LocalUDP_68_ToolStripMenuItem"
        Me.RemoteUDP_123_ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RemoteUDP_123_ToolStripMenuItem.Name = "RemoteUDP_123_ToolStripMenuItem"
        Me.EditMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.Item238B.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item238B.Name = "Item238B"
        Me.Item219A.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item219A.Name = "Item219A"
        Me.Item220B.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item220B.Name = "Item220B"
        Me.Item236.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item236.Name = "Item236"
        Me.Item235.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item235.Name = "Item235"
        Me.LastPageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LastPageButton.Name = "LastPageButton"
        Me.Item225B.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item225B.Name = "Item225B"
        Me.LogoPicture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LogoPicture.Name = "LogoPicture"
        Me.Item241.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item241.Name = "Item241"
        Me.Item244B.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item244B.Name = "Item244B"
        Me.Item226B.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Item226B.Name = "Item226B"
        '
        'EditorContextMenu
        '
        Me.EditorContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocalIPAddressHostCmd, Me.RemoteIPAddressHostCmd, Me.WindowMenuItem, Me.NewWindowMenuItem, Me.CloseWindowMenuItem, Me.RemoteTCP_UDPCmd, Me.Separator17, Me.SortDescendingMenuItem, Me.SortMenuItem, Me.ViewMenuItem, Me.CommandsContextMenuItem, Me.Separator18, Me.Item219B, Me.Item220C, Me.Separator19, Me.LocalizeHostAddress, Me.Item221B, Me.Item225C, Me.Item595B, Me.Separator20, Me.Item226C})
        Me.EditorContextMenu.Name = "EditorContextMenu"
        Me.Item222.Name = "Item222"
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.NewFileMenuItem.Name = "NewFileMenuItem"
        Me.Item221A.Name = "Item221A"
        Me.Item225A.Name = "Item225A"
        Me.PreviewPicture.Name = "PreviewPicture"
        Me.ToolsMenuItem.Name = "ToolsMenuItem"
        Me.OptionsMenuItem.Name = "OptionsMenuItem"
        Me.Item244A.Name = "Item244A"
        Me.Item226A.Name = "Item226A"
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.Item220A.Name = "Item220A"
        Me.SaveFileMenuItem.Name = "SaveFileMenuItem"
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.CutMenuItem.Name = "CutMenuItem"
        Me.Item238A.Name = "Item238A"
        Me.Item239.Name = "Item239"
        Me.Item237.Name = "Item237"
        Me.ActualSizeMenuItem.Name = "ActualSizeMenuItem"
        Me.ZoomOutButton.Name = "ZoomOutButton"
        Me.RotateMenuItem.Name = "RotateMenuItem"
        Me.FitMenuItem.Name = "FitMenuItem"
        Me.ZoomInButton.Name = "ZoomInButton"
        Me.OpenRemoteTCP_UDPToolStripMenuItem.Name = "OpenRemoteTCP_UDPToolStripMenuItem"
        Me.OpenTCP_36_ToolStripMenuItem.Name = "OpenTCP_36_ToolStripMenuItem"
        Me.OpenTCP_PromiscuousScServiceCmd.Name = "OpenTCP_PromiscuousScServiceCmd"
        Me.OpenIP_DeterminationToolStripMenuItem.Name = "OpenIP_DeterminationToolStripMenuItem"
        Me.OpenFTP_26_ToolStripMenuItem.Name = "OpenFTP_26_ToolStripMenuItem"
        Me.OpenEMail_25_ToolStripMenuItem.Name = "OpenEMail_25_ToolStripMenuItem"
        Me.OpenHTTP_80_ToolStripMenuItem.Name = "OpenHTTP_80_ToolStripMenuItem"
        Me.OpenIMAP_SSL_993_ToolStripMenuItem.Name = "OpenIMAP_SSL_993_ToolStripMenuItem"
        Me.OpenRemote_SC_ServiceCmd.Name = "OpenRemote_SC_ServiceCmd"
        Me.OpenSMTP_SSL_465_ToolStripMenuItem.Name = "OpenSMTP_SSL_465_ToolStripMenuItem"
        Me.OpenLocalUDP_68_ToolStripMenuItem.Name = "OpenLocalUDP_68_ToolStripMenuItem"
        Me.OpenRemoteUDP_123_ToolStripMenuItem.Name = "OpenRemoteUDP_123_ToolStripMenuItem"
        Me.CommandsMenuItem.Name = "CommandsMenuItem"
        Me.UndoMenuItem.Name = "UndoMenuItem"
        Me.RedoMenuItem.Name = "RedoMenuItem"
        Me.Item247.Name = "Item247"
        Me.LocalIPAddressHostCmd.Name = "LocalIPAddressHostCmd"
        Me.RemoteIPAddressHostCmd.Name = "RemoteIPAddressHostCmd"
        Me.WindowMenuItem.Name = "WindowMenuItem"
        Me.NewWindowMenuItem.Name = "NewWindowMenuItem"
        Me.CloseWindowMenuItem.Name = "CloseWindowMenuItem"
        Me.RemoteTCP_UDPCmd.Name = "RemoteTCP_UDPCmd"
        Me.SortDescendingMenuItem.Name = "SortDescendingMenuItem"
        Me.SortMenuItem.Name = "SortMenuItem"
        Me.SelectAllMenuItem.Name = "SelectAllMenuItem"
        Me.SortByNameMenuItem.Name = "SortByNameMenuItem"
        Me.SortByDateMenuItem.Name = "SortByDateMenuItem"
        Me.SortBySizeMenuItem.Name = "SortBySizeMenuItem"
        Me.SortByTypeMenuItem.Name = "SortByTypeMenuItem"
        Me.ViewMenuItem.Name = "ViewMenuItem"
        Me.ListViewMenuItem.Name = "ListViewMenuItem"
        Me.ThumbViewMenuItem.Name = "ThumbViewMenuItem"
        Me.DetailViewMenuItem.Name = "DetailViewMenuItem"
        Me.CommandsContextMenuItem.Name = "CommandsContextMenuItem"
        Me.Item219B.Name = "Item219B"
        Me.Item220C.Name = "Item220C"
        Me.LocalizeHostAddress.Name = "LocalizeHostAddress"
        Me.Item221B.Name = "Item221B"
        Me.Item225C.Name = "Item225C"
        Me.Item595B.Name = "Item595B"
        Me.Item226C.Name = "Item226C"
        Me.ToolStripButtonAbrir.Text = ResourceStrings.Texts(593)
        Me.ToolStripButtonParar.Text = ResourceStrings.Texts(578)
        Me.HelpMenuItem.Text = ResourceStrings.Texts(595)
        Me.DeleteMenuItem.Enabled = False
        Me.PasteMenuItem.Enabled = False
        Me.ToolStripButtonAbrir.Enabled = False
        Me.ToolStripButtonParar.Enabled = False
        '
        'Item582
        '
        Me.Item582.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Item582.Location = New System.Drawing.Point(5, 58)
        Me.Item582.Name = "Item582"
        Me.Item582.Size = New System.Drawing.Size(45, 20)
        Me.Item582.TabIndex = 3
        '
        'HostNameTextBox
        '
        Me.HostNameTextBox.Location = New System.Drawing.Point(52, 57)
        Me.HostNameTextBox.Name = "HostNameTextBox"
        Me.HostNameTextBox.Size = New System.Drawing.Size(130, 20)
        Me.HostNameTextBox.TabIndex = 4
        '
        'Item583
        '
        Me.Item583.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Item583.Location = New System.Drawing.Point(185, 58)
        Me.Item583.Name = "Item583"
        Me.Item583.Size = New System.Drawing.Size(45, 20)
        Me.Item583.TabIndex = 5
        '
        'HostStatusTextBox
        '
        Me.HostStatusTextBox.Location = New System.Drawing.Point(232, 57)
        Me.HostStatusTextBox.Name = "HostStatusTextBox"
        Me.HostStatusTextBox.Size = New System.Drawing.Size(130, 20)
        Me.HostStatusTextBox.TabIndex = 6
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.GreenYellow
        Me.btnStart.Text = ResourceStrings.Texts(592)
        Me.btnStart.Location = New System.Drawing.Point(370, 54)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 26)
        Me.btnStart.TabIndex = 7
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGray
        Me.btnSave.Enabled = False
        Me.btnSave.Text = ResourceStrings.Texts(593)
        Me.btnSave.Location = New System.Drawing.Point(450, 54)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.TabIndex = 8
        '
        'btnStop
        '
        Me.btnStop.BackColor = System.Drawing.Color.LightGray
        Me.btnStop.Enabled = False
        Me.btnStop.Text = ResourceStrings.Texts(578)
        Me.btnStop.Location = New System.Drawing.Point(530, 54)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 26)
        Me.btnStop.TabIndex = 9
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.GreenYellow
        Me.btnReset.Text = ResourceStrings.Texts(595)
        Me.btnReset.Location = New System.Drawing.Point(610, 54)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 26)
        Me.btnReset.TabIndex = 10
        '
        'btnConfig
        '
        Me.btnConfig.Location = New System.Drawing.Point(690, 54)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(75, 26)
        Me.btnConfig.TabIndex = 11
        '
        'ItemList
        '
        Me.ItemList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.IndexColumn, Me.AddressColumn, Me.HostColumn, Me.DetailColumn})
        Me.ItemList.FullRowSelect = True
        Me.ItemList.HideSelection = False
        Me.ItemList.MultiSelect = False
        Me.ItemList.SmallImageList = Me.ItemImages
        Me.ItemList.UseCompatibleStateImageBehavior = False
        Me.ItemList.View = System.Windows.Forms.View.Details
        Me.ItemList.Location = New System.Drawing.Point(5, 85)
        Me.ItemList.Name = "ItemList"
        Me.ItemList.Size = New System.Drawing.Size(560, 250)
        Me.ItemList.TabIndex = 12
        Me.IndexColumn.Width = 60
        Me.AddressColumn.Width = 170
        Me.HostColumn.Width = 170
        Me.DetailColumn.Width = 150
        '
        'ItemImages
        '
        Me.ItemImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.ItemImages.Images.Add(StringLookup.GetString2(-118259485), New System.Drawing.Bitmap(16, 16))
        '
        'RichTextBoxResultados
        '
        Me.RichTextBoxResultados.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxResultados.ContextMenuStrip = Me.EditorContextMenu
        Me.RichTextBoxResultados.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxResultados.HideSelection = False
        Me.RichTextBoxResultados.WordWrap = False
        Me.RichTextBoxResultados.Location = New System.Drawing.Point(5, 340)
        Me.RichTextBoxResultados.Name = "RichTextBoxResultados"
        Me.RichTextBoxResultados.Size = New System.Drawing.Size(560, 368)
        Me.RichTextBoxResultados.TabIndex = 13
        '
        'Item584
        '
        Me.Item584.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Item584.Location = New System.Drawing.Point(5, 713)
        Me.Item584.Name = "Item584"
        Me.Item584.Size = New System.Drawing.Size(70, 20)
        Me.Item584.TabIndex = 14
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Location = New System.Drawing.Point(80, 713)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(200, 20)
        Me.StatusLabel.TabIndex = 15
        '
        'LoadProgress
        '
        Me.LoadProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LoadProgress.Visible = False
        Me.LoadProgress.Location = New System.Drawing.Point(285, 713)
        Me.LoadProgress.Name = "LoadProgress"
        Me.LoadProgress.Size = New System.Drawing.Size(280, 18)
        Me.LoadProgress.TabIndex = 16
        '
        'Item597
        '
        Me.Item597.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item597.Location = New System.Drawing.Point(575, 85)
        Me.Item597.Name = "Item597"
        Me.Item597.Size = New System.Drawing.Size(120, 22)
        Me.Item597.TabIndex = 17
        '
        'ProcessedCountLabel
        '
        Me.ProcessedCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProcessedCountLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ProcessedCountLabel.Text = "0"
        Me.ProcessedCountLabel.Location = New System.Drawing.Point(697, 85)
        Me.ProcessedCountLabel.Name = "ProcessedCountLabel"
        Me.ProcessedCountLabel.Size = New System.Drawing.Size(75, 22)
        Me.ProcessedCountLabel.TabIndex = 18
        '
        'Item598
        '
        Me.Item598.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item598.Location = New System.Drawing.Point(780, 85)
        Me.Item598.Name = "Item598"
        Me.Item598.Size = New System.Drawing.Size(120, 22)
        Me.Item598.TabIndex = 19
        '
        'PassedCountLabel
        '
        Me.PassedCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PassedCountLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PassedCountLabel.Text = "0"
        Me.PassedCountLabel.Location = New System.Drawing.Point(902, 85)
        Me.PassedCountLabel.Name = "PassedCountLabel"
        Me.PassedCountLabel.Size = New System.Drawing.Size(75, 22)
        Me.PassedCountLabel.TabIndex = 20
        '
        'Item599
        '
        Me.Item599.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item599.Location = New System.Drawing.Point(575, 111)
        Me.Item599.Name = "Item599"
        Me.Item599.Size = New System.Drawing.Size(120, 22)
        Me.Item599.TabIndex = 21
        '
        'FailedCountLabel
        '
        Me.FailedCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FailedCountLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FailedCountLabel.Text = "0"
        Me.FailedCountLabel.Location = New System.Drawing.Point(697, 111)
        Me.FailedCountLabel.Name = "FailedCountLabel"
        Me.FailedCountLabel.Size = New System.Drawing.Size(75, 22)
        Me.FailedCountLabel.TabIndex = 22
        '
        'Item429
        '
        Me.Item429.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item429.Location = New System.Drawing.Point(780, 111)
        Me.Item429.Name = "Item429"
        Me.Item429.Size = New System.Drawing.Size(120, 22)
        Me.Item429.TabIndex = 23
        '
        'SkippedCountLabel
        '
        Me.SkippedCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SkippedCountLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SkippedCountLabel.Text = "0"
        Me.SkippedCountLabel.Location = New System.Drawing.Point(902, 111)
        Me.SkippedCountLabel.Name = "SkippedCountLabel"
        Me.SkippedCountLabel.Size = New System.Drawing.Size(75, 22)
        Me.SkippedCountLabel.TabIndex = 24
        '
        'Item297
        '
        Me.Item297.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item297.Location = New System.Drawing.Point(575, 137)
        Me.Item297.Name = "Item297"
        Me.Item297.Size = New System.Drawing.Size(120, 22)
        Me.Item297.TabIndex = 25
        '
        'MinResultLabel
        '
        Me.MinResultLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MinResultLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MinResultLabel.Text = "0"
        Me.MinResultLabel.Location = New System.Drawing.Point(697, 137)
        Me.MinResultLabel.Name = "MinResultLabel"
        Me.MinResultLabel.Size = New System.Drawing.Size(75, 22)
        Me.MinResultLabel.TabIndex = 26
        '
        'Item298
        '
        Me.Item298.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item298.Location = New System.Drawing.Point(780, 137)
        Me.Item298.Name = "Item298"
        Me.Item298.Size = New System.Drawing.Size(120, 22)
        Me.Item298.TabIndex = 27
        '
        'MaxResultLabel
        '
        Me.MaxResultLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaxResultLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MaxResultLabel.Text = "0"
        Me.MaxResultLabel.Location = New System.Drawing.Point(902, 137)
        Me.MaxResultLabel.Name = "MaxResultLabel"
        Me.MaxResultLabel.Size = New System.Drawing.Size(75, 22)
        Me.MaxResultLabel.TabIndex = 28
        '
        'Item326
        '
        Me.Item326.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item326.Location = New System.Drawing.Point(575, 165)
        Me.Item326.Name = "Item326"
        Me.Item326.Size = New System.Drawing.Size(405, 45)
        Me.Item326.TabIndex = 29
        '
        'CountersOption
        '
        Me.CountersOption.Checked = True
        Me.CountersOption.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CountersOption.Location = New System.Drawing.Point(8, 17)
        Me.CountersOption.Name = "CountersOption"
        Me.CountersOption.Size = New System.Drawing.Size(128, 22)
        Me.CountersOption.TabIndex = 30
        '
        'SignalQualityOption
        '
        Me.SignalQualityOption.Checked = True
        Me.SignalQualityOption.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SignalQualityOption.Location = New System.Drawing.Point(140, 17)
        Me.SignalQualityOption.Name = "SignalQualityOption"
        Me.SignalQualityOption.Size = New System.Drawing.Size(128, 22)
        Me.SignalQualityOption.TabIndex = 31
        '
        'HostCountOption
        '
        Me.HostCountOption.Checked = True
        Me.HostCountOption.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HostCountOption.Location = New System.Drawing.Point(272, 17)
        Me.HostCountOption.Name = "HostCountOption"
        Me.HostCountOption.Size = New System.Drawing.Size(128, 22)
        Me.HostCountOption.TabIndex = 32
        Me.Item326.Controls.Add(Me.CountersOption)
        Me.Item326.Controls.Add(Me.SignalQualityOption)
        Me.Item326.Controls.Add(Me.HostCountOption)
        '
        'Item317
        '
        Me.Item317.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item317.Location = New System.Drawing.Point(575, 215)
        Me.Item317.Name = "Item317"
        Me.Item317.Size = New System.Drawing.Size(350, 18)
        Me.Item317.TabIndex = 33
        '
        'ChartPicture
        '
        Me.ChartPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartPicture.BackColor = System.Drawing.Color.White
        Me.ChartPicture.Location = New System.Drawing.Point(575, 235)
        Me.ChartPicture.Name = "ChartPicture"
        Me.ChartPicture.Size = New System.Drawing.Size(350, 252)
        Me.ChartPicture.TabIndex = 34
        '
        'Item316
        '
        Me.Item316.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item316.Location = New System.Drawing.Point(575, 492)
        Me.Item316.Name = "Item316"
        Me.Item316.Size = New System.Drawing.Size(350, 18)
        Me.Item316.TabIndex = 35
        '
        'HistogramPicture
        '
        Me.HistogramPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HistogramPicture.BackColor = System.Drawing.Color.White
        Me.HistogramPicture.Location = New System.Drawing.Point(575, 512)
        Me.HistogramPicture.Name = "HistogramPicture"
        Me.HistogramPicture.Size = New System.Drawing.Size(350, 160)
        Me.HistogramPicture.TabIndex = 36
        '
        'Item321
        '
        Me.Item321.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item321.Location = New System.Drawing.Point(930, 512)
        Me.Item321.Name = "Item321"
        Me.Item321.Size = New System.Drawing.Size(55, 22)
        Me.Item321.TabIndex = 37
        '
        'Item322
        '
        Me.Item322.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item322.Location = New System.Drawing.Point(930, 536)
        Me.Item322.Name = "Item322"
        Me.Item322.Size = New System.Drawing.Size(55, 22)
        Me.Item322.TabIndex = 38
        '
        'Item323
        '
        Me.Item323.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item323.Location = New System.Drawing.Point(930, 560)
        Me.Item323.Name = "Item323"
        Me.Item323.Size = New System.Drawing.Size(55, 22)
        Me.Item323.TabIndex = 39
        '
        'Item324
        '
        Me.Item324.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Item324.Checked = True
        Me.Item324.Location = New System.Drawing.Point(930, 584)
        Me.Item324.Name = "Item324"
        Me.Item324.Size = New System.Drawing.Size(55, 22)
        Me.Item324.TabIndex = 40
        '
        'ZoomLabel
        '
        Me.ZoomLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomLabel.Location = New System.Drawing.Point(575, 680)
        Me.ZoomLabel.Name = "ZoomLabel"
        Me.ZoomLabel.Size = New System.Drawing.Size(70, 20)
        Me.ZoomLabel.TabIndex = 41
        '
        'TrackBarMaxResults
        '
        Me.TrackBarMaxResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBarMaxResults.AutoSize = False
        Me.TrackBarMaxResults.Maximum = 50
        Me.TrackBarMaxResults.Minimum = 1
        Me.TrackBarMaxResults.TickFrequency = 5
        Me.TrackBarMaxResults.Value = 10
        Me.TrackBarMaxResults.Location = New System.Drawing.Point(650, 676)
        Me.TrackBarMaxResults.Name = "TrackBarMaxResults"
        Me.TrackBarMaxResults.Size = New System.Drawing.Size(275, 30)
        Me.TrackBarMaxResults.TabIndex = 42
        '
        'TrayIcon
        '
        Me.TrayIcon.Icon = System.Drawing.SystemIcons.Application
        Me.TrayIcon.ContextMenuStrip = Me.EditorContextMenu
        '
        'SaveDialog
        '
        Me.SaveDialog.DefaultExt = "txt"
        '
        'SweepWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(990, 738)
        Me.Controls.Add(Me.Item582)
        Me.Controls.Add(Me.HostNameTextBox)
        Me.Controls.Add(Me.Item583)
        Me.Controls.Add(Me.HostStatusTextBox)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnConfig)
        Me.Controls.Add(Me.ItemList)
        Me.Controls.Add(Me.RichTextBoxResultados)
        Me.Controls.Add(Me.Item584)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.LoadProgress)
        Me.Controls.Add(Me.Item597)
        Me.Controls.Add(Me.ProcessedCountLabel)
        Me.Controls.Add(Me.Item598)
        Me.Controls.Add(Me.PassedCountLabel)
        Me.Controls.Add(Me.Item599)
        Me.Controls.Add(Me.FailedCountLabel)
        Me.Controls.Add(Me.Item429)
        Me.Controls.Add(Me.SkippedCountLabel)
        Me.Controls.Add(Me.Item297)
        Me.Controls.Add(Me.MinResultLabel)
        Me.Controls.Add(Me.Item298)
        Me.Controls.Add(Me.MaxResultLabel)
        Me.Controls.Add(Me.Item326)
        Me.Controls.Add(Me.Item317)
        Me.Controls.Add(Me.ChartPicture)
        Me.Controls.Add(Me.Item316)
        Me.Controls.Add(Me.HistogramPicture)
        Me.Controls.Add(Me.Item321)
        Me.Controls.Add(Me.Item322)
        Me.Controls.Add(Me.Item323)
        Me.Controls.Add(Me.Item324)
        Me.Controls.Add(Me.ZoomLabel)
        Me.Controls.Add(Me.TrackBarMaxResults)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = StringLookup.GetString2(-118236700)
        Me.Text = ResourceStrings.Texts(627)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.EditorContextMenu.ResumeLayout(False)
        Me.Item326.ResumeLayout(False)
        CType(Me.TrackBarMaxResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistogramPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
