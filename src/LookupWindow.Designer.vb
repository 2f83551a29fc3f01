Partial NotInheritable Class LookupWindow
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LookupWindow))
        Me.LabelAddress = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.TextEditor = New System.Windows.Forms.RichTextBox()
        Me.ImageSaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.ResolveButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PingHostButton = New System.Windows.Forms.ToolStripButton()
        Me.TraceRouteButton = New System.Windows.Forms.ToolStripButton()
        Me.ResolveDomainButton = New System.Windows.Forms.ToolStripButton()
        Me.WhoisDomainButton = New System.Windows.Forms.ToolStripButton()
        Me.PortScanButton = New System.Windows.Forms.ToolStripButton()
        Me.WmiQueryButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavigateButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoteDesktopButton = New System.Windows.Forms.ToolStripButton()
        Me.SshButton = New System.Windows.Forms.ToolStripButton()
        Me.TelnetButton = New System.Windows.Forms.ToolStripButton()
        Me.RloginButton = New System.Windows.Forms.ToolStripButton()
        Me.RawButton = New System.Windows.Forms.ToolStripButton()
        Me.BotSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlexaButton = New System.Windows.Forms.ToolStripButton()
        Me.InternetArchiveButton = New System.Windows.Forms.ToolStripButton()
        Me.SearchEngineButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReduceButton = New System.Windows.Forms.ToolStripButton()
        Me.ExpandButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllButton = New System.Windows.Forms.ToolStripButton()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.FindButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditTextButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveOutputButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton()
        Me.BotSystemTrayButton = New System.Windows.Forms.ToolStripButton()
        Me.ExitButton = New System.Windows.Forms.ToolStripButton()
        Me.ppd1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.sfd_ExportRange = New System.Windows.Forms.SaveFileDialog()
        Me.rcmenu_main = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.PingHostContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraceRouteContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResolveDomainContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhoisDomainContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortScanContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WmiQueriesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavigateContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteDesktopContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SshContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelnetContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RloginContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RawContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebUtilitiesContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlexaContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternetArchiveContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchEngineContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TextEditorMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveOutputContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TextEditorItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveOutputItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintPreviewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SystemTrayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PingHostItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraceRouteItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResolveDomainItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhoisDomainItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortScanItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WmiQueriesItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavigateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteDesktopMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SshMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelnetMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RloginMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RawMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebUtilitiesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlexaMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternetArchiveMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchEngineMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReduceItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSubMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DomainNameLabel = New System.Windows.Forms.Label()
        Me.DomainExtensionLabel = New System.Windows.Forms.Label()
        Me.IpAddressLabel = New System.Windows.Forms.Label()
        Me.DotLabel = New System.Windows.Forms.Label()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.ToolBar.SuspendLayout()
        Me.rcmenu_main.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelAddress
        '
        Me.LabelAddress.Location = New System.Drawing.Point(12, 62)
        Me.LabelAddress.Name = StringLookup.GetString2(-118299566)
        Me.LabelAddress.Size = New System.Drawing.Size(141, 13)
        Me.LabelAddress.TabIndex = 0
        Me.LabelAddress.Text = StringLookup.GetString2(-118299578)
        Me.LabelAddress.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'AddressBox
        '
        Me.AddressBox.Location = New System.Drawing.Point(156, 59)
        Me.AddressBox.Name = StringLookup.GetString2(-118371473)
        Me.AddressBox.Size = New System.Drawing.Size(280, 20)
        Me.AddressBox.TabIndex = 1
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(441, 56)
        Me.SearchButton.Name = StringLookup.GetString2(-118299618)
        Me.SearchButton.Size = New System.Drawing.Size(89, 24)
        Me.SearchButton.TabIndex = 2
        Me.SearchButton.Text = StringLookup.GetString2(-118371519)
        '
        'TextEditor
        '
        Me.TextEditor.BackColor = System.Drawing.Color.Black
        Me.TextEditor.DetectUrls = False
        Me.TextEditor.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextEditor.ForeColor = System.Drawing.Color.White
        Me.TextEditor.Location = New System.Drawing.Point(8, 86)
        Me.TextEditor.Name = StringLookup.GetString2(-118237617)
        Me.TextEditor.ReadOnly = True
        Me.TextEditor.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextEditor.Size = New System.Drawing.Size(523, 292)
        Me.TextEditor.TabIndex = 4
        Me.TextEditor.Text = String.Empty
        Me.TextEditor.WordWrap = False
        '
        'ImageSaveDialog
        '
        Me.ImageSaveDialog.AddExtension = False
        Me.ImageSaveDialog.DefaultExt = StringLookup.GetString2(-118229254)
        Try
            Me.ImageSaveDialog.Filter = StringLookup.GetString2(-118229276)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        '
        'ToolBar
        '
        Me.ToolBar.AutoSize = False
        Me.ToolBar.BackColor = System.Drawing.Color.White
        Me.ToolBar.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolBar.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResolveButton, Me.ToolBarSeparator1, Me.PingHostButton, Me.TraceRouteButton, Me.ResolveDomainButton, Me.WhoisDomainButton, Me.PortScanButton, Me.WmiQueryButton, Me.ToolBarSeparator2, Me.NavigateButton, Me.ToolBarSeparator3, Me.RemoteDesktopButton, Me.SshButton, Me.TelnetButton, Me.RloginButton, Me.RawButton, Me.BotSeparator4, Me.AlexaButton, Me.InternetArchiveButton, Me.SearchEngineButton, Me.ToolBarSeparator5, Me.ReduceButton, Me.ExpandButton, Me.ToolBarSeparator6, Me.SelectAllButton, Me.CopyButton, Me.FindButton, Me.ToolBarSeparator7, Me.EditTextButton, Me.ToolBarSeparator8, Me.SaveOutputButton, Me.ToolBarSeparator9, Me.PrintButton, Me.ToolBarSeparator10, Me.HelpToolButton, Me.BotSystemTrayButton, Me.ExitButton})
        Me.ToolBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolBar.Location = New System.Drawing.Point(0, 22)
        Me.ToolBar.Name = StringLookup.GetString2(-118240953)
        Me.ToolBar.Size = New System.Drawing.Size(877, 34)
        Me.ToolBar.TabIndex = 45
        Me.ToolBar.Text = StringLookup.GetString2(-118230162)
        '
        'ResolveButton
        '
        Me.ResolveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ResolveButton.Enabled = False
        Me.ResolveButton.Image = ImageResources.GetBitmap28()
        Me.ResolveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResolveButton.Name = StringLookup.GetString2(-118371535)
        Me.ResolveButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator1
        '
        Me.ToolBarSeparator1.Name = StringLookup.GetString2(-118230251)
        Me.ToolBarSeparator1.Size = New System.Drawing.Size(6, 34)
        '
        'PingHostButton
        '
        Me.PingHostButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PingHostButton.Enabled = False
        Me.PingHostButton.Image = ImageResources.GetBitmap08()
        Me.PingHostButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PingHostButton.Name = StringLookup.GetString2(-118230266)
        Me.PingHostButton.Size = New System.Drawing.Size(29, 31)
        '
        'TraceRouteButton
        '
        Me.TraceRouteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TraceRouteButton.Enabled = False
        Me.TraceRouteButton.Image = ImageResources.GetBitmap57()
        Me.TraceRouteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TraceRouteButton.Name = StringLookup.GetString2(-118230020)
        Me.TraceRouteButton.Size = New System.Drawing.Size(29, 31)
        '
        'ResolveDomainButton
        '
        Me.ResolveDomainButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ResolveDomainButton.Enabled = False
        Me.ResolveDomainButton.Image = ImageResources.GetBitmap28()
        Me.ResolveDomainButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResolveDomainButton.Name = StringLookup.GetString2(-118230062)
        Me.ResolveDomainButton.Size = New System.Drawing.Size(29, 31)
        '
        'WhoisDomainButton
        '
        Me.WhoisDomainButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WhoisDomainButton.Enabled = False
        Me.WhoisDomainButton.Image = ImageResources.GetBitmap29()
        Me.WhoisDomainButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WhoisDomainButton.Name = StringLookup.GetString2(-118230065)
        Me.WhoisDomainButton.Size = New System.Drawing.Size(29, 31)
        '
        'PortScanButton
        '
        Me.PortScanButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PortScanButton.Enabled = False
        Me.PortScanButton.Image = ImageResources.GetBitmap54()
        Me.PortScanButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PortScanButton.Name = StringLookup.GetString2(-118230105)
        Me.PortScanButton.Size = New System.Drawing.Size(29, 31)
        '
        'WmiQueryButton
        '
        Me.WmiQueryButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WmiQueryButton.Enabled = False
        Me.WmiQueryButton.Image = ImageResources.GetBitmap71()
        Me.WmiQueryButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WmiQueryButton.Name = StringLookup.GetString2(-118230116)
        Me.WmiQueryButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator2
        '
        Me.ToolBarSeparator2.Name = StringLookup.GetString2(-118230416)
        Me.ToolBarSeparator2.Size = New System.Drawing.Size(6, 34)
        '
        'NavigateButton
        '
        Me.NavigateButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavigateButton.Enabled = False
        Me.NavigateButton.Image = ImageResources.GetBitmap18()
        Me.NavigateButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavigateButton.Name = StringLookup.GetString2(-118230427)
        Me.NavigateButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator3
        '
        Me.ToolBarSeparator3.Name = StringLookup.GetString2(-118230442)
        Me.ToolBarSeparator3.Size = New System.Drawing.Size(6, 34)
        '
        'RemoteDesktopButton
        '
        Me.RemoteDesktopButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RemoteDesktopButton.Enabled = False
        Me.RemoteDesktopButton.Image = ImageResources.GetBitmap62()
        Me.RemoteDesktopButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoteDesktopButton.Name = StringLookup.GetString2(-118230453)
        Me.RemoteDesktopButton.Size = New System.Drawing.Size(29, 31)
        '
        'SshButton
        '
        Me.SshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SshButton.Enabled = False
        Me.SshButton.Image = ImageResources.GetBitmap64()
        Me.SshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SshButton.Name = StringLookup.GetString2(-118230494)
        Me.SshButton.Size = New System.Drawing.Size(29, 31)
        '
        'TelnetButton
        '
        Me.TelnetButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TelnetButton.Enabled = False
        Me.TelnetButton.Image = ImageResources.GetBitmap68()
        Me.TelnetButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TelnetButton.Name = StringLookup.GetString2(-118230509)
        Me.TelnetButton.Size = New System.Drawing.Size(29, 31)
        '
        'RloginButton
        '
        Me.RloginButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RloginButton.Enabled = False
        Me.RloginButton.Image = ImageResources.GetBitmap44()
        Me.RloginButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RloginButton.Name = StringLookup.GetString2(-118230523)
        Me.RloginButton.Size = New System.Drawing.Size(29, 31)
        '
        'RawButton
        '
        Me.RawButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RawButton.Enabled = False
        Me.RawButton.Image = ImageResources.GetBitmap20()
        Me.RawButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RawButton.Name = StringLookup.GetString2(-118230281)
        Me.RawButton.Size = New System.Drawing.Size(29, 31)
        '
        'BotSeparator4
        '
        Me.BotSeparator4.Name = StringLookup.GetString2(-118230300)
        Me.BotSeparator4.Size = New System.Drawing.Size(6, 34)
        '
        'AlexaButton
        '
        Me.AlexaButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AlexaButton.Enabled = False
        Me.AlexaButton.Image = ImageResources.GetBitmap04()
        Me.AlexaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlexaButton.Name = StringLookup.GetString2(-118230311)
        Me.AlexaButton.Size = New System.Drawing.Size(29, 31)
        '
        'InternetArchiveButton
        '
        Me.InternetArchiveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.InternetArchiveButton.Enabled = False
        Me.InternetArchiveButton.Image = ImageResources.GetBitmap69()
        Me.InternetArchiveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InternetArchiveButton.Name = StringLookup.GetString2(-118230328)
        Me.InternetArchiveButton.Size = New System.Drawing.Size(29, 31)
        '
        'SearchEngineButton
        '
        Me.SearchEngineButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SearchEngineButton.Enabled = False
        Me.SearchEngineButton.Image = ImageResources.GetBitmap48()
        Me.SearchEngineButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchEngineButton.Name = StringLookup.GetString2(-118230363)
        Me.SearchEngineButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator5
        '
        Me.ToolBarSeparator5.Name = StringLookup.GetString2(-118230371)
        Me.ToolBarSeparator5.Size = New System.Drawing.Size(6, 34)
        '
        'ReduceButton
        '
        Me.ReduceButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ReduceButton.Image = ImageResources.GetBitmap59()
        Me.ReduceButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReduceButton.Name = StringLookup.GetString2(-118230386)
        Me.ReduceButton.Size = New System.Drawing.Size(29, 31)
        '
        'ExpandButton
        '
        Me.ExpandButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExpandButton.Image = ImageResources.GetBitmap09()
        Me.ExpandButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExpandButton.Name = StringLookup.GetString2(-118229661)
        Me.ExpandButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator6
        '
        Me.ToolBarSeparator6.Name = StringLookup.GetString2(-118229676)
        Me.ToolBarSeparator6.Size = New System.Drawing.Size(6, 34)
        '
        'SelectAllButton
        '
        Me.SelectAllButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SelectAllButton.Image = ImageResources.GetBitmap65()
        Me.SelectAllButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SelectAllButton.Name = StringLookup.GetString2(-118229687)
        Me.SelectAllButton.Size = New System.Drawing.Size(29, 31)
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = ImageResources.GetBitmap23()
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = StringLookup.GetString2(-118229726)
        Me.CopyButton.Size = New System.Drawing.Size(29, 31)
        '
        'FindButton
        '
        Me.FindButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FindButton.Image = ImageResources.GetBitmap45()
        Me.FindButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindButton.Name = StringLookup.GetString2(-118229740)
        Me.FindButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator7
        '
        Me.ToolBarSeparator7.Name = StringLookup.GetString2(-118229749)
        Me.ToolBarSeparator7.Size = New System.Drawing.Size(6, 34)
        '
        'EditTextButton
        '
        Me.EditTextButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditTextButton.Image = ImageResources.GetBitmap30()
        Me.EditTextButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditTextButton.Name = StringLookup.GetString2(-118229508)
        Me.EditTextButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator8
        '
        Me.ToolBarSeparator8.Name = StringLookup.GetString2(-118229547)
        Me.ToolBarSeparator8.Size = New System.Drawing.Size(6, 34)
        '
        'SaveOutputButton
        '
        Me.SaveOutputButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveOutputButton.Image = ImageResources.GetBitmap36()
        Me.SaveOutputButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveOutputButton.Name = StringLookup.GetString2(-118229562)
        Me.SaveOutputButton.Size = New System.Drawing.Size(29, 31)
        Me.SaveOutputButton.Text = StringLookup.GetString2(-118299437)
        '
        'ToolBarSeparator9
        '
        Me.ToolBarSeparator9.Name = StringLookup.GetString2(-118229573)
        Me.ToolBarSeparator9.Size = New System.Drawing.Size(6, 34)
        '
        'PrintButton
        '
        Me.PrintButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintButton.Image = ImageResources.GetBitmap40()
        Me.PrintButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintButton.Name = StringLookup.GetString2(-118229588)
        Me.PrintButton.Size = New System.Drawing.Size(29, 31)
        Me.PrintButton.Text = StringLookup.GetString2(-118299448)
        '
        'ToolBarSeparator10
        '
        Me.ToolBarSeparator10.Name = StringLookup.GetString2(-118229632)
        Me.ToolBarSeparator10.Size = New System.Drawing.Size(6, 34)
        '
        'HelpToolButton
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = ImageResources.GetBitmap03()
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = StringLookup.GetString2(-118229900)
        Me.HelpToolButton.Size = New System.Drawing.Size(29, 31)
        Me.HelpToolButton.Text = StringLookup.GetString2(-118299487)
        '
        'BotSystemTrayButton
        '
        Me.BotSystemTrayButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BotSystemTrayButton.Image = ImageResources.GetBitmap67()
        Me.BotSystemTrayButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BotSystemTrayButton.Name = StringLookup.GetString2(-118240263)
        Me.BotSystemTrayButton.Size = New System.Drawing.Size(29, 31)
        '
        'ExitButton
        '
        Me.ExitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitButton.Image = ImageResources.GetBitmap63()
        Me.ExitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitButton.Name = StringLookup.GetString2(-118229913)
        Me.ExitButton.Size = New System.Drawing.Size(29, 31)
        Me.ExitButton.Text = StringLookup.GetString2(-118299498)
        '
        'ppd1
        '
        Me.ppd1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppd1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppd1.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppd1.Enabled = True
        Me.ppd1.Icon = CType(resources.GetObject(StringLookup.GetString2(-118241605)), System.Drawing.Icon)
        Me.ppd1.Name = StringLookup.GetString2(-118241639)
        Me.ppd1.Visible = False
        '
        'sfd_ExportRange
        '
        Me.sfd_ExportRange.AddExtension = False
        Me.sfd_ExportRange.DefaultExt = StringLookup.GetString2(-118240293)
        Me.sfd_ExportRange.FileName = StringLookup.GetString2(-118240687)
        Try
            Me.sfd_ExportRange.Filter = StringLookup.GetString2(-118299506)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        '
        'rcmenu_main
        '
        Me.rcmenu_main.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.rcmenu_main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PingHostContextMenu, Me.TraceRouteContextMenu, Me.ResolveDomainContextMenu, Me.WhoisDomainContextMenu, Me.PortScanContextMenu, Me.WmiQueriesMenu, Me.ContextSeparator1, Me.NavigateContextMenu, Me.MenuSeparator4, Me.ConnectContextMenu, Me.WebUtilitiesContextMenu, Me.CustomMenu, Me.ContextSeparator2, Me.SelectAllContextMenu, Me.CopyContextMenu, Me.ContextSeparator3, Me.TextEditorMenu, Me.SaveOutputContextMenu, Me.PrintMenu})
        Me.rcmenu_main.Name = StringLookup.GetString2(-118242370)
        Me.rcmenu_main.Size = New System.Drawing.Size(215, 418)
        '
        'PingHostContextMenu
        '
        Me.PingHostContextMenu.Enabled = False
        Me.PingHostContextMenu.Image = ImageResources.GetBitmap08()
        Me.PingHostContextMenu.Name = StringLookup.GetString2(-118242413)
        Me.PingHostContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.PingHostContextMenu.Text = StringLookup.GetString2(-118242430)
        '
        'TraceRouteContextMenu
        '
        Me.TraceRouteContextMenu.Enabled = False
        Me.TraceRouteContextMenu.Image = ImageResources.GetBitmap57()
        Me.TraceRouteContextMenu.Name = StringLookup.GetString2(-118242417)
        Me.TraceRouteContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.TraceRouteContextMenu.Text = StringLookup.GetString2(-118242718)
        '
        'ResolveDomainContextMenu
        '
        Me.ResolveDomainContextMenu.Enabled = False
        Me.ResolveDomainContextMenu.Image = ImageResources.GetBitmap28()
        Me.ResolveDomainContextMenu.Name = StringLookup.GetString2(-118242731)
        Me.ResolveDomainContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.ResolveDomainContextMenu.Text = StringLookup.GetString2(-118242737)
        '
        'WhoisDomainContextMenu
        '
        Me.WhoisDomainContextMenu.Enabled = False
        Me.WhoisDomainContextMenu.Image = ImageResources.GetBitmap29()
        Me.WhoisDomainContextMenu.Name = StringLookup.GetString2(-118242781)
        Me.WhoisDomainContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.WhoisDomainContextMenu.Text = StringLookup.GetString2(-118242792)
        '
        'PortScanContextMenu
        '
        Me.PortScanContextMenu.Enabled = False
        Me.PortScanContextMenu.Image = ImageResources.GetBitmap54()
        Me.PortScanContextMenu.Name = StringLookup.GetString2(-118242575)
        Me.PortScanContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.PortScanContextMenu.Text = StringLookup.GetString2(-118242590)
        '
        'WmiQueriesMenu
        '
        Me.WmiQueriesMenu.Enabled = False
        Me.WmiQueriesMenu.Image = ImageResources.GetBitmap71()
        Me.WmiQueriesMenu.Name = StringLookup.GetString2(-118242601)
        Me.WmiQueriesMenu.Size = New System.Drawing.Size(214, 26)
        Me.WmiQueriesMenu.Text = StringLookup.GetString2(-118242614)
        '
        'ContextSeparator1
        '
        Me.ContextSeparator1.Name = StringLookup.GetString2(-118242628)
        Me.ContextSeparator1.Size = New System.Drawing.Size(211, 6)
        '
        'NavigateContextMenu
        '
        Me.NavigateContextMenu.Enabled = False
        Me.NavigateContextMenu.Image = ImageResources.GetBitmap18()
        Me.NavigateContextMenu.Name = StringLookup.GetString2(-118242669)
        Me.NavigateContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.NavigateContextMenu.Text = StringLookup.GetString2(-118242681)
        '
        'MenuSeparator4
        '
        Me.MenuSeparator4.Name = StringLookup.GetString2(-118241929)
        Me.MenuSeparator4.Size = New System.Drawing.Size(211, 6)
        '
        'ConnectContextMenu
        '
        Me.ConnectContextMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoteDesktopContextMenu, Me.SshContextMenu, Me.TelnetContextMenu, Me.RloginContextMenu, Me.RawContextMenu})
        Me.ConnectContextMenu.Enabled = False
        Me.ConnectContextMenu.Image = ImageResources.GetBitmap22()
        Me.ConnectContextMenu.Name = StringLookup.GetString2(-118241942)
        Me.ConnectContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.ConnectContextMenu.Text = StringLookup.GetString2(-118241953)
        '
        'RemoteDesktopContextMenu
        '
        Me.RemoteDesktopContextMenu.Enabled = False
        Me.RemoteDesktopContextMenu.Image = ImageResources.GetBitmap62()
        Me.RemoteDesktopContextMenu.Name = StringLookup.GetString2(-118241972)
        Me.RemoteDesktopContextMenu.Size = New System.Drawing.Size(226, 22)
        Me.RemoteDesktopContextMenu.Text = StringLookup.GetString2(-118242012)
        '
        'SshContextMenu
        '
        Me.SshContextMenu.Enabled = False
        Me.SshContextMenu.Image = ImageResources.GetBitmap64()
        Me.SshContextMenu.Name = StringLookup.GetString2(-118242044)
        Me.SshContextMenu.Size = New System.Drawing.Size(226, 22)
        Me.SshContextMenu.Text = StringLookup.GetString2(-118241806)
        '
        'TelnetContextMenu
        '
        Me.TelnetContextMenu.Enabled = False
        Me.TelnetContextMenu.Image = ImageResources.GetBitmap68()
        Me.TelnetContextMenu.Name = StringLookup.GetString2(-118241796)
        Me.TelnetContextMenu.Size = New System.Drawing.Size(226, 22)
        Me.TelnetContextMenu.Text = StringLookup.GetString2(-118241809)
        '
        'RloginContextMenu
        '
        Me.RloginContextMenu.Enabled = False
        Me.RloginContextMenu.Image = ImageResources.GetBitmap44()
        Me.RloginContextMenu.Name = StringLookup.GetString2(-118241830)
        Me.RloginContextMenu.Size = New System.Drawing.Size(226, 22)
        Me.RloginContextMenu.Text = StringLookup.GetString2(-118241843)
        '
        'RawContextMenu
        '
        Me.RawContextMenu.Enabled = False
        Me.RawContextMenu.Image = ImageResources.GetBitmap20()
        Me.RawContextMenu.Name = StringLookup.GetString2(-118241864)
        Me.RawContextMenu.Size = New System.Drawing.Size(226, 22)
        Me.RawContextMenu.Text = StringLookup.GetString2(-118241882)
        '
        'WebUtilitiesContextMenu
        '
        Me.WebUtilitiesContextMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlexaContextMenu, Me.InternetArchiveContextMenu, Me.SearchEngineContextMenu})
        Me.WebUtilitiesContextMenu.Enabled = False
        Me.WebUtilitiesContextMenu.Image = ImageResources.GetBitmap32()
        Me.WebUtilitiesContextMenu.Name = StringLookup.GetString2(-118241904)
        Me.WebUtilitiesContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.WebUtilitiesContextMenu.Text = StringLookup.GetString2(-118241912)
        '
        'AlexaContextMenu
        '
        Me.AlexaContextMenu.Enabled = False
        Me.AlexaContextMenu.Image = ImageResources.GetBitmap04()
        Me.AlexaContextMenu.Name = StringLookup.GetString2(-118242177)
        Me.AlexaContextMenu.Size = New System.Drawing.Size(166, 22)
        Me.AlexaContextMenu.Text = StringLookup.GetString2(-118242193)
        '
        'InternetArchiveContextMenu
        '
        Me.InternetArchiveContextMenu.Enabled = False
        Me.InternetArchiveContextMenu.Image = ImageResources.GetBitmap69()
        Me.InternetArchiveContextMenu.Name = StringLookup.GetString2(-118242236)
        Me.InternetArchiveContextMenu.Size = New System.Drawing.Size(166, 22)
        Me.InternetArchiveContextMenu.Text = StringLookup.GetString2(-118242242)
        '
        'SearchEngineContextMenu
        '
        Me.SearchEngineContextMenu.Enabled = False
        Me.SearchEngineContextMenu.Image = ImageResources.GetBitmap48()
        Me.SearchEngineContextMenu.Name = StringLookup.GetString2(-118242281)
        Me.SearchEngineContextMenu.Size = New System.Drawing.Size(166, 22)
        Me.SearchEngineContextMenu.Text = StringLookup.GetString2(-118242292)
        '
        'CustomMenu
        '
        Me.CustomMenu.Enabled = False
        Me.CustomMenu.Image = ImageResources.GetBitmap27()
        Me.CustomMenu.Name = StringLookup.GetString2(-118242077)
        Me.CustomMenu.Size = New System.Drawing.Size(214, 26)
        Me.CustomMenu.Text = StringLookup.GetString2(-118242088)
        '
        'ContextSeparator2
        '
        Me.ContextSeparator2.Name = StringLookup.GetString2(-118229986)
        Me.ContextSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'SelectAllContextMenu
        '
        Me.SelectAllContextMenu.Image = ImageResources.GetBitmap65()
        Me.SelectAllContextMenu.Name = StringLookup.GetString2(-118241520)
        Me.SelectAllContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.SelectAllContextMenu.Text = StringLookup.GetString2(-118241526)
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Image = ImageResources.GetBitmap23()
        Me.CopyContextMenu.Name = StringLookup.GetString2(-118242137)
        Me.CopyContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.CopyContextMenu.Text = StringLookup.GetString2(-118242154)
        '
        'ContextSeparator3
        '
        Me.ContextSeparator3.Name = StringLookup.GetString2(-118229771)
        Me.ContextSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'TextEditorMenu
        '
        Me.TextEditorMenu.Image = ImageResources.GetBitmap30()
        Me.TextEditorMenu.Name = StringLookup.GetString2(-118229784)
        Me.TextEditorMenu.Size = New System.Drawing.Size(214, 26)
        Me.TextEditorMenu.Text = StringLookup.GetString2(-118229824)
        '
        'SaveOutputContextMenu
        '
        Me.SaveOutputContextMenu.Image = ImageResources.GetBitmap36()
        Me.SaveOutputContextMenu.Name = StringLookup.GetString2(-118241544)
        Me.SaveOutputContextMenu.Size = New System.Drawing.Size(214, 26)
        Me.SaveOutputContextMenu.Text = StringLookup.GetString2(-118229855)
        '
        'PrintMenu
        '
        Me.PrintMenu.Image = ImageResources.GetBitmap40()
        Me.PrintMenu.Name = StringLookup.GetString2(-118241575)
        Me.PrintMenu.Size = New System.Drawing.Size(214, 26)
        Me.PrintMenu.Text = StringLookup.GetString2(-118241590)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ToolsMenu, Me.EditMenu, Me.ViewMenu, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = StringLookup.GetString2(-118240723)
        Me.MenuStrip1.Size = New System.Drawing.Size(859, 24)
        Me.MenuStrip1.TabIndex = 48
        Me.MenuStrip1.Text = StringLookup.GetString2(-118240723)
        '
        'FileMenu
        '
        Me.FileMenu.DoubleClickEnabled = True
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewItem, Me.Separator2, Me.TextEditorItem, Me.SaveOutputItem, Me.FileSeparator1, Me.PrintPreviewItem, Me.PrintItem, Me.FileSeparator2, Me.SystemTrayMenuItem, Me.Separator4, Me.ExitItem})
        Me.FileMenu.Name = StringLookup.GetString2(-118240746)
        Me.FileMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118240522)
        Me.FileMenu.ShortcutKeys = System.Windows.Forms.Keys.F Or System.Windows.Forms.Keys.Alt
        Me.FileMenu.Size = New System.Drawing.Size(61, 20)
        Me.FileMenu.Text = StringLookup.GetString2(-118240542)
        '
        'NewItem
        '
        Me.NewItem.Enabled = False
        Me.NewItem.Image = ImageResources.GetBitmap50()
        Me.NewItem.Name = StringLookup.GetString2(-118240558)
        Me.NewItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240562)
        Me.NewItem.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control
        Me.NewItem.Size = New System.Drawing.Size(275, 26)
        Me.NewItem.Text = StringLookup.GetString2(-118298854)
        '
        'Separator2
        '
        Me.Separator2.Name = StringLookup.GetString2(-118241079)
        Me.Separator2.Size = New System.Drawing.Size(272, 6)
        '
        'TextEditorItem
        '
        Me.TextEditorItem.Image = ImageResources.GetBitmap30()
        Me.TextEditorItem.Name = StringLookup.GetString2(-118229888)
        Me.TextEditorItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118238287)
        Me.TextEditorItem.ShortcutKeys = System.Windows.Forms.Keys.E Or System.Windows.Forms.Keys.Control
        Me.TextEditorItem.Size = New System.Drawing.Size(275, 26)
        Me.TextEditorItem.Text = StringLookup.GetString2(-118229145)
        '
        'SaveOutputItem
        '
        Me.SaveOutputItem.Image = ImageResources.GetBitmap36()
        Me.SaveOutputItem.Name = StringLookup.GetString2(-118239874)
        Me.SaveOutputItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239908)
        Me.SaveOutputItem.ShortcutKeys = System.Windows.Forms.Keys.G Or System.Windows.Forms.Keys.Control
        Me.SaveOutputItem.Size = New System.Drawing.Size(275, 26)
        Me.SaveOutputItem.Text = StringLookup.GetString2(-118229177)
        '
        'FileSeparator1
        '
        Me.FileSeparator1.Name = StringLookup.GetString2(-118239773)
        Me.FileSeparator1.Size = New System.Drawing.Size(272, 6)
        '
        'PrintPreviewItem
        '
        Me.PrintPreviewItem.Image = ImageResources.GetBitmap56()
        Me.PrintPreviewItem.Name = StringLookup.GetString2(-118239861)
        Me.PrintPreviewItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240151)
        Me.PrintPreviewItem.ShortcutKeys = System.Windows.Forms.Keys.P Or System.Windows.Forms.Keys.Control
        Me.PrintPreviewItem.Size = New System.Drawing.Size(275, 26)
        Me.PrintPreviewItem.Text = StringLookup.GetString2(-118240172)
        '
        'PrintItem
        '
        Me.PrintItem.Image = ImageResources.GetBitmap40()
        Me.PrintItem.Name = StringLookup.GetString2(-118240190)
        Me.PrintItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240222)
        Me.PrintItem.ShortcutKeys = System.Windows.Forms.Keys.I Or System.Windows.Forms.Keys.Control
        Me.PrintItem.Size = New System.Drawing.Size(275, 26)
        Me.PrintItem.Text = StringLookup.GetString2(-118240239)
        '
        'FileSeparator2
        '
        Me.FileSeparator2.Name = StringLookup.GetString2(-118240255)
        Me.FileSeparator2.Size = New System.Drawing.Size(272, 6)
        '
        'SystemTrayMenuItem
        '
        Me.SystemTrayMenuItem.Image = ImageResources.GetBitmap67()
        Me.SystemTrayMenuItem.Name = StringLookup.GetString2(-118240005)
        Me.SystemTrayMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.SystemTrayMenuItem.ShortcutKeys = System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control
        Me.SystemTrayMenuItem.Size = New System.Drawing.Size(275, 26)
        Me.SystemTrayMenuItem.Text = StringLookup.GetString2(-118240056)
        '
        'Separator4
        '
        Me.Separator4.Name = StringLookup.GetString2(-118240909)
        Me.Separator4.Size = New System.Drawing.Size(272, 6)
        '
        'ExitItem
        '
        Me.ExitItem.Image = ImageResources.GetBitmap63()
        Me.ExitItem.Name = StringLookup.GetString2(-118240119)
        Me.ExitItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239387)
        Me.ExitItem.ShortcutKeys = System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Control
        Me.ExitItem.Size = New System.Drawing.Size(275, 26)
        Me.ExitItem.Text = StringLookup.GetString2(-118239408)
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchItem, Me.ToolsSeparator1, Me.PingHostItem, Me.TraceRouteItem, Me.ResolveDomainItem, Me.WhoisDomainItem, Me.PortScanItem, Me.WmiQueriesItem, Me.Separator1, Me.NavigateMenu, Me.Separator3, Me.ConnectMenu, Me.WebUtilitiesMenu, Me.CustomItem})
        Me.ToolsMenu.Name = StringLookup.GetString2(-118238651)
        Me.ToolsMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118238682)
        Me.ToolsMenu.ShortcutKeys = System.Windows.Forms.Keys.R Or System.Windows.Forms.Keys.Alt
        Me.ToolsMenu.Size = New System.Drawing.Size(84, 20)
        Me.ToolsMenu.Text = StringLookup.GetString2(-118238702)
        '
        'SearchItem
        '
        Me.SearchItem.Enabled = False
        Me.SearchItem.Image = ImageResources.GetBitmap28()
        Me.SearchItem.Name = StringLookup.GetString2(-118371547)
        Me.SearchItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.SearchItem.ShortcutKeys = System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control
        Me.SearchItem.Size = New System.Drawing.Size(222, 26)
        Me.SearchItem.Text = StringLookup.GetString2(-118371519)
        '
        'ToolsSeparator1
        '
        Me.ToolsSeparator1.Name = StringLookup.GetString2(-118240874)
        Me.ToolsSeparator1.Size = New System.Drawing.Size(219, 6)
        '
        'PingHostItem
        '
        Me.PingHostItem.Enabled = False
        Me.PingHostItem.Image = ImageResources.GetBitmap08()
        Me.PingHostItem.Name = StringLookup.GetString2(-118238713)
        Me.PingHostItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239908)
        Me.PingHostItem.ShortcutKeys = System.Windows.Forms.Keys.G Or System.Windows.Forms.Keys.Control
        Me.PingHostItem.Size = New System.Drawing.Size(222, 26)
        Me.PingHostItem.Text = StringLookup.GetString2(-118229490)
        '
        'TraceRouteItem
        '
        Me.TraceRouteItem.Enabled = False
        Me.TraceRouteItem.Image = ImageResources.GetBitmap57()
        Me.TraceRouteItem.Name = StringLookup.GetString2(-118238505)
        Me.TraceRouteItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.TraceRouteItem.ShortcutKeys = System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control
        Me.TraceRouteItem.Size = New System.Drawing.Size(222, 26)
        Me.TraceRouteItem.Text = StringLookup.GetString2(-118238535)
        '
        'ResolveDomainItem
        '
        Me.ResolveDomainItem.Enabled = False
        Me.ResolveDomainItem.Image = ImageResources.GetBitmap28()
        Me.ResolveDomainItem.Name = StringLookup.GetString2(-118238550)
        Me.ResolveDomainItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239832)
        Me.ResolveDomainItem.ShortcutKeys = System.Windows.Forms.Keys.R Or System.Windows.Forms.Keys.Control
        Me.ResolveDomainItem.Size = New System.Drawing.Size(222, 26)
        Me.ResolveDomainItem.Text = StringLookup.GetString2(-118238577)
        '
        'WhoisDomainItem
        '
        Me.WhoisDomainItem.Enabled = False
        Me.WhoisDomainItem.Image = ImageResources.GetBitmap29()
        Me.WhoisDomainItem.Name = StringLookup.GetString2(-118237854)
        Me.WhoisDomainItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118237882)
        Me.WhoisDomainItem.ShortcutKeys = System.Windows.Forms.Keys.W Or System.Windows.Forms.Keys.Control
        Me.WhoisDomainItem.Size = New System.Drawing.Size(222, 26)
        Me.WhoisDomainItem.Text = StringLookup.GetString2(-118237899)
        '
        'PortScanItem
        '
        Me.PortScanItem.Enabled = False
        Me.PortScanItem.Image = ImageResources.GetBitmap54()
        Me.PortScanItem.Name = StringLookup.GetString2(-118237907)
        Me.PortScanItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239387)
        Me.PortScanItem.ShortcutKeys = System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Control
        Me.PortScanItem.Size = New System.Drawing.Size(222, 26)
        Me.PortScanItem.Text = StringLookup.GetString2(-118237938)
        '
        'WmiQueriesItem
        '
        Me.WmiQueriesItem.Enabled = False
        Me.WmiQueriesItem.Image = ImageResources.GetBitmap71()
        Me.WmiQueriesItem.Name = StringLookup.GetString2(-118237726)
        Me.WmiQueriesItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118237756)
        Me.WmiQueriesItem.ShortcutKeys = System.Windows.Forms.Keys.M Or System.Windows.Forms.Keys.Control
        Me.WmiQueriesItem.Size = New System.Drawing.Size(222, 26)
        Me.WmiQueriesItem.Text = StringLookup.GetString2(-118237773)
        '
        'Separator1
        '
        Me.Separator1.Name = StringLookup.GetString2(-118241264)
        Me.Separator1.Size = New System.Drawing.Size(219, 6)
        '
        'NavigateMenu
        '
        Me.NavigateMenu.Enabled = False
        Me.NavigateMenu.Image = ImageResources.GetBitmap18()
        Me.NavigateMenu.Name = StringLookup.GetString2(-118237797)
        Me.NavigateMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118240562)
        Me.NavigateMenu.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control
        Me.NavigateMenu.Size = New System.Drawing.Size(222, 26)
        Me.NavigateMenu.Text = StringLookup.GetString2(-118242681)
        '
        'Separator3
        '
        Me.Separator3.Name = StringLookup.GetString2(-118242326)
        Me.Separator3.Size = New System.Drawing.Size(219, 6)
        '
        'ConnectMenu
        '
        Me.ConnectMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoteDesktopMenu, Me.SshMenu, Me.TelnetMenu, Me.RloginMenu, Me.RawMenu})
        Me.ConnectMenu.Enabled = False
        Me.ConnectMenu.Image = ImageResources.GetBitmap22()
        Me.ConnectMenu.Name = StringLookup.GetString2(-118238097)
        Me.ConnectMenu.Size = New System.Drawing.Size(222, 26)
        Me.ConnectMenu.Text = StringLookup.GetString2(-118241953)
        '
        'RemoteDesktopMenu
        '
        Me.RemoteDesktopMenu.Enabled = False
        Me.RemoteDesktopMenu.Image = ImageResources.GetBitmap62()
        Me.RemoteDesktopMenu.Name = StringLookup.GetString2(-118238129)
        Me.RemoteDesktopMenu.Size = New System.Drawing.Size(226, 22)
        Me.RemoteDesktopMenu.Text = StringLookup.GetString2(-118242012)
        '
        'SshMenu
        '
        Me.SshMenu.Enabled = False
        Me.SshMenu.Image = ImageResources.GetBitmap64()
        Me.SshMenu.Name = StringLookup.GetString2(-118238190)
        Me.SshMenu.Size = New System.Drawing.Size(226, 22)
        Me.SshMenu.Text = StringLookup.GetString2(-118241806)
        '
        'TelnetMenu
        '
        Me.TelnetMenu.Enabled = False
        Me.TelnetMenu.Image = ImageResources.GetBitmap68()
        Me.TelnetMenu.Name = StringLookup.GetString2(-118238193)
        Me.TelnetMenu.Size = New System.Drawing.Size(226, 22)
        Me.TelnetMenu.Text = StringLookup.GetString2(-118241809)
        '
        'RloginMenu
        '
        Me.RloginMenu.Enabled = False
        Me.RloginMenu.Image = ImageResources.GetBitmap44()
        Me.RloginMenu.Name = StringLookup.GetString2(-118237971)
        Me.RloginMenu.Size = New System.Drawing.Size(226, 22)
        Me.RloginMenu.Text = StringLookup.GetString2(-118241843)
        '
        'RawMenu
        '
        Me.RawMenu.Enabled = False
        Me.RawMenu.Image = ImageResources.GetBitmap20()
        Me.RawMenu.Name = StringLookup.GetString2(-118238005)
        Me.RawMenu.Size = New System.Drawing.Size(226, 22)
        Me.RawMenu.Text = StringLookup.GetString2(-118241882)
        '
        'WebUtilitiesMenu
        '
        Me.WebUtilitiesMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlexaMenu, Me.InternetArchiveMenu, Me.SearchEngineMenu})
        Me.WebUtilitiesMenu.Enabled = False
        Me.WebUtilitiesMenu.Image = ImageResources.GetBitmap32()
        Me.WebUtilitiesMenu.Name = StringLookup.GetString2(-118238044)
        Me.WebUtilitiesMenu.Size = New System.Drawing.Size(222, 26)
        Me.WebUtilitiesMenu.Text = StringLookup.GetString2(-118241912)
        '
        'AlexaMenu
        '
        Me.AlexaMenu.Enabled = False
        Me.AlexaMenu.Image = ImageResources.GetBitmap04()
        Me.AlexaMenu.Name = StringLookup.GetString2(-118238069)
        Me.AlexaMenu.Size = New System.Drawing.Size(166, 22)
        Me.AlexaMenu.Text = StringLookup.GetString2(-118242193)
        '
        'InternetArchiveMenu
        '
        Me.InternetArchiveMenu.Enabled = False
        Me.InternetArchiveMenu.Image = ImageResources.GetBitmap69()
        Me.InternetArchiveMenu.Name = StringLookup.GetString2(-118237338)
        Me.InternetArchiveMenu.Size = New System.Drawing.Size(166, 22)
        Me.InternetArchiveMenu.Text = StringLookup.GetString2(-118242242)
        '
        'SearchEngineMenu
        '
        Me.SearchEngineMenu.Enabled = False
        Me.SearchEngineMenu.Image = ImageResources.GetBitmap48()
        Me.SearchEngineMenu.Name = StringLookup.GetString2(-118237361)
        Me.SearchEngineMenu.Size = New System.Drawing.Size(166, 22)
        Me.SearchEngineMenu.Text = StringLookup.GetString2(-118242292)
        '
        'CustomItem
        '
        Me.CustomItem.Enabled = False
        Me.CustomItem.Image = ImageResources.GetBitmap27()
        Me.CustomItem.Name = StringLookup.GetString2(-118237421)
        Me.CustomItem.ShortcutKeyDisplayString = String.Empty
        Me.CustomItem.Size = New System.Drawing.Size(222, 26)
        Me.CustomItem.Text = StringLookup.GetString2(-118242088)
        '
        'EditMenu
        '
        Me.EditMenu.DoubleClickEnabled = True
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyItem, Me.EditSeparator1, Me.SelectAllItem, Me.EditSeparator2, Me.FindItem})
        Me.EditMenu.Name = StringLookup.GetString2(-118239396)
        Me.EditMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118239430)
        Me.EditMenu.ShortcutKeys = System.Windows.Forms.Keys.E Or System.Windows.Forms.Keys.Alt
        Me.EditMenu.Size = New System.Drawing.Size(49, 20)
        Me.EditMenu.Text = StringLookup.GetString2(-118239450)
        '
        'CopyItem
        '
        Me.CopyItem.Image = ImageResources.GetBitmap23()
        Me.CopyItem.Name = StringLookup.GetString2(-118239351)
        Me.CopyItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.CopyItem.ShortcutKeys = System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control
        Me.CopyItem.Size = New System.Drawing.Size(206, 22)
        Me.CopyItem.Text = StringLookup.GetString2(-118239662)
        '
        'EditSeparator1
        '
        Me.EditSeparator1.Name = StringLookup.GetString2(-118239556)
        Me.EditSeparator1.Size = New System.Drawing.Size(203, 6)
        '
        'SelectAllItem
        '
        Me.SelectAllItem.Image = ImageResources.GetBitmap65()
        Me.SelectAllItem.Name = StringLookup.GetString2(-118239591)
        Me.SelectAllItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.SelectAllItem.ShortcutKeys = System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control
        Me.SelectAllItem.Size = New System.Drawing.Size(206, 22)
        Me.SelectAllItem.Text = StringLookup.GetString2(-118238850)
        '
        'EditSeparator2
        '
        Me.EditSeparator2.Name = StringLookup.GetString2(-118238890)
        Me.EditSeparator2.Size = New System.Drawing.Size(203, 6)
        '
        'FindItem
        '
        Me.FindItem.Image = ImageResources.GetBitmap45()
        Me.FindItem.Name = StringLookup.GetString2(-118238925)
        Me.FindItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239498)
        Me.FindItem.ShortcutKeys = System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Control
        Me.FindItem.Size = New System.Drawing.Size(206, 22)
        Me.FindItem.Text = StringLookup.GetString2(-118238958)
        '
        'ViewMenu
        '
        Me.ViewMenu.DoubleClickEnabled = True
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandItem, Me.ReduceItem})
        Me.ViewMenu.Name = StringLookup.GetString2(-118238971)
        Me.ViewMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118238722)
        Me.ViewMenu.ShortcutKeys = System.Windows.Forms.Keys.V Or System.Windows.Forms.Keys.Alt
        Me.ViewMenu.Size = New System.Drawing.Size(36, 20)
        Me.ViewMenu.Text = StringLookup.GetString2(-118238742)
        '
        'ExpandItem
        '
        Me.ExpandItem.Image = ImageResources.GetBitmap09()
        Me.ExpandItem.Name = StringLookup.GetString2(-118238761)
        Me.ExpandItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.ExpandItem.ShortcutKeys = System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Control
        Me.ExpandItem.Size = New System.Drawing.Size(158, 22)
        Me.ExpandItem.Text = StringLookup.GetString2(-118238796)
        '
        'ReduceItem
        '
        Me.ReduceItem.Image = ImageResources.GetBitmap59()
        Me.ReduceItem.Name = StringLookup.GetString2(-118238811)
        Me.ReduceItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239832)
        Me.ReduceItem.ShortcutKeys = System.Windows.Forms.Keys.R Or System.Windows.Forms.Keys.Control
        Me.ReduceItem.Size = New System.Drawing.Size(158, 22)
        Me.ReduceItem.Text = StringLookup.GetString2(-118238846)
        '
        'HelpMenu
        '
        Me.HelpMenu.DoubleClickEnabled = True
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpSubMenu, Me.TopSeparator, Me.AboutMenuItem})
        Me.HelpMenu.Name = StringLookup.GetString2(-118237193)
        Me.HelpMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118237230)
        Me.HelpMenu.ShortcutKeys = System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Alt
        Me.HelpMenu.Size = New System.Drawing.Size(50, 20)
        Me.HelpMenu.Text = StringLookup.GetString2(-118237218)
        '
        'HelpSubMenu
        '
        Me.HelpSubMenu.Image = ImageResources.GetBitmap03()
        Me.HelpSubMenu.Name = StringLookup.GetString2(-118237235)
        Me.HelpSubMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.HelpSubMenu.ShortcutKeys = System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Control
        Me.HelpSubMenu.Size = New System.Drawing.Size(152, 22)
        Me.HelpSubMenu.Text = StringLookup.GetString2(-118237218)
        '
        'TopSeparator
        '
        Me.TopSeparator.Name = StringLookup.GetString2(-118237267)
        Me.TopSeparator.Size = New System.Drawing.Size(149, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Image = ImageResources.GetBitmap41()
        Me.AboutMenuItem.Name = StringLookup.GetString2(-118237306)
        Me.AboutMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.AboutMenuItem.ShortcutKeys = System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control
        Me.AboutMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutMenuItem.Text = StringLookup.GetString2(-118237596)
        '
        'DomainNameLabel
        '
        Me.DomainNameLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DomainNameLabel.Location = New System.Drawing.Point(417, 90)
        Me.DomainNameLabel.Name = StringLookup.GetString2(-118298682)
        Me.DomainNameLabel.Size = New System.Drawing.Size(35, 27)
        Me.DomainNameLabel.TabIndex = 49
        Me.DomainNameLabel.Text = StringLookup.GetString2(-118298691)
        '
        'DomainExtensionLabel
        '
        Me.DomainExtensionLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold)
        Me.DomainExtensionLabel.Location = New System.Drawing.Point(481, 90)
        Me.DomainExtensionLabel.Name = StringLookup.GetString2(-118298713)
        Me.DomainExtensionLabel.Size = New System.Drawing.Size(36, 27)
        Me.DomainExtensionLabel.TabIndex = 50
        Me.DomainExtensionLabel.Text = StringLookup.GetString2(-118298691)
        '
        'IpAddressLabel
        '
        Me.IpAddressLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IpAddressLabel.Location = New System.Drawing.Point(365, 88)
        Me.IpAddressLabel.Name = StringLookup.GetString2(-118298722)
        Me.IpAddressLabel.Size = New System.Drawing.Size(35, 27)
        Me.IpAddressLabel.TabIndex = 51
        Me.IpAddressLabel.Text = StringLookup.GetString2(-118298691)
        '
        'DotLabel
        '
        Me.DotLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DotLabel.Location = New System.Drawing.Point(458, 90)
        Me.DotLabel.Name = StringLookup.GetString2(-118299022)
        Me.DotLabel.Size = New System.Drawing.Size(17, 27)
        Me.DotLabel.TabIndex = 52
        Me.DotLabel.Text = StringLookup.GetString2(-118298691)
        '
        'LookupWindow
        '
        Me.AcceptButton = Me.SearchButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(859, 450)
        Me.Controls.Add(Me.DotLabel)
        Me.Controls.Add(Me.DomainExtensionLabel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.IpAddressLabel)
        Me.Controls.Add(Me.DomainNameLabel)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.TextEditor)
        Me.Controls.Add(Me.AddressBox)
        Me.Controls.Add(Me.LabelAddress)
        Me.Controls.Add(Me.SearchButton)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject(StringLookup.GetString2(-118243220)), System.Drawing.Icon)
        Me.Name = StringLookup.GetString2(-118371579)
        Me.Text = StringLookup.GetString2(-118371329)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.rcmenu_main.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
