Partial Friend NotInheritable Class WhoisWindow
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WhoisWindow))
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.AddressTextBox = New System.Windows.Forms.TextBox
        Me.SearchButton = New System.Windows.Forms.Button
        Me.TextEditorBox = New System.Windows.Forms.RichTextBox
        Me.ImageSaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.ToolBar = New System.Windows.Forms.ToolStrip
        Me.WhoisToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PingHostToolButton = New System.Windows.Forms.ToolStripButton
        Me.TraceRouteToolButton = New System.Windows.Forms.ToolStripButton
        Me.ResolveDomainToolButton = New System.Windows.Forms.ToolStripButton
        Me.WhoisDomainToolButton = New System.Windows.Forms.ToolStripButton
        Me.PortScannerToolButton = New System.Windows.Forms.ToolStripButton
        Me.WmiQueryBotButton = New System.Windows.Forms.ToolStripButton
        Me.BotSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BrowseBotButton = New System.Windows.Forms.ToolStripButton
        Me.BotSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoteDesktopBotButton = New System.Windows.Forms.ToolStripButton
        Me.SshBotButton = New System.Windows.Forms.ToolStripButton
        Me.TelnetBotButton = New System.Windows.Forms.ToolStripButton
        Me.RloginBotButton = New System.Windows.Forms.ToolStripButton
        Me.RawBotButton = New System.Windows.Forms.ToolStripButton
        Me.BotSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.AlexaBotButton = New System.Windows.Forms.ToolStripButton
        Me.InternetArchiveBotButton = New System.Windows.Forms.ToolStripButton
        Me.SearchEngineBotButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ZoomOutToolButton = New System.Windows.Forms.ToolStripButton
        Me.ZoomInToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolButton = New System.Windows.Forms.ToolStripButton
        Me.CopyToolButton = New System.Windows.Forms.ToolStripButton
        Me.FindToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.EditTextToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolBarSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton
        Me.SystemTrayBotButton = New System.Windows.Forms.ToolStripButton
        Me.ExitToolButton = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.TextSaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.EditorContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.PingHostContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraceRouteContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResolveDomainContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhoisDomainContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortScannerContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WmiQueriesMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BrowseContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ConnectContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoteDesktopContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SshContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TelnetContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RloginContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RawContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebUtilitiesContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlexaContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InternetArchiveContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchEngineContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TextEditorMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveContextItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.TextPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TextEditorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SystemTrayMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhoisMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PingHostMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraceRouteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResolveDomainMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhoisDomainMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortScannerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WmiQueriesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BrowseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ConnectMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoteDesktopMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SshMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TelnetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RloginMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RawMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebUtilitiesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlexaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InternetArchiveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchEngineMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomItemsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomInMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomOutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpSubMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator17 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusLabel1 = New System.Windows.Forms.Label
        Me.StatusLabel2 = New System.Windows.Forms.Label
        Me.StatusLabel3 = New System.Windows.Forms.Label
        Me.StatusLabel4 = New System.Windows.Forms.Label
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.ToolBar.SuspendLayout()
        Me.EditorContextMenu.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'AddressLabel
        '
        Me.AddressLabel.Location = New System.Drawing.Point(12, 62)
        Me.AddressLabel.Name = StringLookup.GetString2(-118299566)
        Me.AddressLabel.Size = New System.Drawing.Size(141, 13)
        Me.AddressLabel.TabIndex = 0
        Me.AddressLabel.Text = StringLookup.GetString2(-118299578)
        Me.AddressLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'AddressTextBox
        '
        Me.AddressTextBox.Location = New System.Drawing.Point(156, 59)
        Me.AddressTextBox.Name = StringLookup.GetString2(-118299607)
        Me.AddressTextBox.Size = New System.Drawing.Size(280, 20)
        Me.AddressTextBox.TabIndex = 1
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(441, 56)
        Me.SearchButton.Name = StringLookup.GetString2(-118299618)
        Me.SearchButton.Size = New System.Drawing.Size(89, 24)
        Me.SearchButton.TabIndex = 2
        Me.SearchButton.Text = StringLookup.GetString2(-118299408)
        '
        'TextEditorBox
        '
        Me.TextEditorBox.BackColor = System.Drawing.Color.Black
        Me.TextEditorBox.DetectUrls = False
        Me.TextEditorBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextEditorBox.ForeColor = System.Drawing.Color.White
        Me.TextEditorBox.Location = New System.Drawing.Point(8, 86)
        Me.TextEditorBox.Name = StringLookup.GetString2(-118237617)
        Me.TextEditorBox.ReadOnly = True
        Me.TextEditorBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextEditorBox.Size = New System.Drawing.Size(523, 292)
        Me.TextEditorBox.TabIndex = 4
        Me.TextEditorBox.Text = String.Empty
        Me.TextEditorBox.WordWrap = False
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
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhoisToolButton, Me.ToolBarSeparator1, Me.PingHostToolButton, Me.TraceRouteToolButton, Me.ResolveDomainToolButton, Me.WhoisDomainToolButton, Me.PortScannerToolButton, Me.WmiQueryBotButton, Me.BotSeparator1, Me.BrowseBotButton, Me.BotSeparator2, Me.RemoteDesktopBotButton, Me.SshBotButton, Me.TelnetBotButton, Me.RloginBotButton, Me.RawBotButton, Me.BotSeparator4, Me.AlexaBotButton, Me.InternetArchiveBotButton, Me.SearchEngineBotButton, Me.ToolBarSeparator5, Me.ZoomOutToolButton, Me.ZoomInToolButton, Me.ToolBarSeparator6, Me.SelectAllToolButton, Me.CopyToolButton, Me.FindToolButton, Me.ToolBarSeparator7, Me.EditTextToolButton, Me.ToolBarSeparator8, Me.SaveToolButton, Me.ToolBarSeparator9, Me.PrintToolButton, Me.ToolBarSeparator10, Me.HelpToolButton, Me.SystemTrayBotButton, Me.ExitToolButton})
        Me.ToolBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolBar.Location = New System.Drawing.Point(0, 22)
        Me.ToolBar.Name = StringLookup.GetString2(-118240953)
        Me.ToolBar.Size = New System.Drawing.Size(879, 34)
        Me.ToolBar.TabIndex = 45
        Me.ToolBar.Text = StringLookup.GetString2(-118230162)
        '
        'WhoisToolButton
        '
        Me.WhoisToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WhoisToolButton.Enabled = False
        Me.WhoisToolButton.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.WhoisToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WhoisToolButton.Name = StringLookup.GetString2(-118299424)
        Me.WhoisToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator1
        '
        Me.ToolBarSeparator1.Name = StringLookup.GetString2(-118230251)
        Me.ToolBarSeparator1.Size = New System.Drawing.Size(6, 34)
        '
        'PingHostToolButton
        '
        Me.PingHostToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PingHostToolButton.Enabled = False
        Me.PingHostToolButton.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.PingHostToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PingHostToolButton.Name = StringLookup.GetString2(-118230266)
        Me.PingHostToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'TraceRouteToolButton
        '
        Me.TraceRouteToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TraceRouteToolButton.Enabled = False
        Me.TraceRouteToolButton.Image = CType(ImageResources.GetBitmap57(), System.Drawing.Image)
        Me.TraceRouteToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TraceRouteToolButton.Name = StringLookup.GetString2(-118230020)
        Me.TraceRouteToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'ResolveDomainToolButton
        '
        Me.ResolveDomainToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ResolveDomainToolButton.Enabled = False
        Me.ResolveDomainToolButton.Image = CType(ImageResources.GetBitmap28(), System.Drawing.Image)
        Me.ResolveDomainToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResolveDomainToolButton.Name = StringLookup.GetString2(-118230062)
        Me.ResolveDomainToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'WhoisDomainToolButton
        '
        Me.WhoisDomainToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WhoisDomainToolButton.Enabled = False
        Me.WhoisDomainToolButton.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.WhoisDomainToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WhoisDomainToolButton.Name = StringLookup.GetString2(-118230065)
        Me.WhoisDomainToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'PortScannerToolButton
        '
        Me.PortScannerToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PortScannerToolButton.Enabled = False
        Me.PortScannerToolButton.Image = CType(ImageResources.GetBitmap54(), System.Drawing.Image)
        Me.PortScannerToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PortScannerToolButton.Name = StringLookup.GetString2(-118230105)
        Me.PortScannerToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'WmiQueryBotButton
        '
        Me.WmiQueryBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WmiQueryBotButton.Enabled = False
        Me.WmiQueryBotButton.Image = CType(ImageResources.GetBitmap71(), System.Drawing.Image)
        Me.WmiQueryBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WmiQueryBotButton.Name = StringLookup.GetString2(-118230116)
        Me.WmiQueryBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'BotSeparator1
        '
        Me.BotSeparator1.Name = StringLookup.GetString2(-118230416)
        Me.BotSeparator1.Size = New System.Drawing.Size(6, 34)
        '
        'BrowseBotButton
        '
        Me.BrowseBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BrowseBotButton.Enabled = False
        Me.BrowseBotButton.Image = CType(ImageResources.GetBitmap18(), System.Drawing.Image)
        Me.BrowseBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BrowseBotButton.Name = StringLookup.GetString2(-118230427)
        Me.BrowseBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'BotSeparator2
        '
        Me.BotSeparator2.Name = StringLookup.GetString2(-118230442)
        Me.BotSeparator2.Size = New System.Drawing.Size(6, 34)
        '
        'RemoteDesktopBotButton
        '
        Me.RemoteDesktopBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RemoteDesktopBotButton.Enabled = False
        Me.RemoteDesktopBotButton.Image = CType(ImageResources.GetBitmap62(), System.Drawing.Image)
        Me.RemoteDesktopBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoteDesktopBotButton.Name = StringLookup.GetString2(-118230453)
        Me.RemoteDesktopBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'SshBotButton
        '
        Me.SshBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SshBotButton.Enabled = False
        Me.SshBotButton.Image = CType(ImageResources.GetBitmap64(), System.Drawing.Image)
        Me.SshBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SshBotButton.Name = StringLookup.GetString2(-118230494)
        Me.SshBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'TelnetBotButton
        '
        Me.TelnetBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TelnetBotButton.Enabled = False
        Me.TelnetBotButton.Image = CType(ImageResources.GetBitmap68(), System.Drawing.Image)
        Me.TelnetBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TelnetBotButton.Name = StringLookup.GetString2(-118230509)
        Me.TelnetBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'RloginBotButton
        '
        Me.RloginBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RloginBotButton.Enabled = False
        Me.RloginBotButton.Image = CType(ImageResources.GetBitmap44(), System.Drawing.Image)
        Me.RloginBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RloginBotButton.Name = StringLookup.GetString2(-118230523)
        Me.RloginBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'RawBotButton
        '
        Me.RawBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RawBotButton.Enabled = False
        Me.RawBotButton.Image = CType(ImageResources.GetBitmap20(), System.Drawing.Image)
        Me.RawBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RawBotButton.Name = StringLookup.GetString2(-118230281)
        Me.RawBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'BotSeparator4
        '
        Me.BotSeparator4.Name = StringLookup.GetString2(-118230300)
        Me.BotSeparator4.Size = New System.Drawing.Size(6, 34)
        '
        'AlexaBotButton
        '
        Me.AlexaBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AlexaBotButton.Enabled = False
        Me.AlexaBotButton.Image = CType(ImageResources.GetBitmap04(), System.Drawing.Image)
        Me.AlexaBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlexaBotButton.Name = StringLookup.GetString2(-118230311)
        Me.AlexaBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'InternetArchiveBotButton
        '
        Me.InternetArchiveBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.InternetArchiveBotButton.Enabled = False
        Me.InternetArchiveBotButton.Image = CType(ImageResources.GetBitmap69(), System.Drawing.Image)
        Me.InternetArchiveBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InternetArchiveBotButton.Name = StringLookup.GetString2(-118230328)
        Me.InternetArchiveBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'SearchEngineBotButton
        '
        Me.SearchEngineBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SearchEngineBotButton.Enabled = False
        Me.SearchEngineBotButton.Image = CType(ImageResources.GetBitmap48(), System.Drawing.Image)
        Me.SearchEngineBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchEngineBotButton.Name = StringLookup.GetString2(-118230363)
        Me.SearchEngineBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator5
        '
        Me.ToolBarSeparator5.Name = StringLookup.GetString2(-118230371)
        Me.ToolBarSeparator5.Size = New System.Drawing.Size(6, 34)
        '
        'ZoomOutToolButton
        '
        Me.ZoomOutToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomOutToolButton.Image = CType(ImageResources.GetBitmap59(), System.Drawing.Image)
        Me.ZoomOutToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoomOutToolButton.Name = StringLookup.GetString2(-118230386)
        Me.ZoomOutToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'ZoomInToolButton
        '
        Me.ZoomInToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomInToolButton.Image = CType(ImageResources.GetBitmap09(), System.Drawing.Image)
        Me.ZoomInToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoomInToolButton.Name = StringLookup.GetString2(-118229661)
        Me.ZoomInToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator6
        '
        Me.ToolBarSeparator6.Name = StringLookup.GetString2(-118229676)
        Me.ToolBarSeparator6.Size = New System.Drawing.Size(6, 34)
        '
        'SelectAllToolButton
        '
        Me.SelectAllToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SelectAllToolButton.Image = CType(ImageResources.GetBitmap65(), System.Drawing.Image)
        Me.SelectAllToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SelectAllToolButton.Name = StringLookup.GetString2(-118229687)
        Me.SelectAllToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'CopyToolButton
        '
        Me.CopyToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolButton.Image = CType(ImageResources.GetBitmap23(), System.Drawing.Image)
        Me.CopyToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolButton.Name = StringLookup.GetString2(-118229726)
        Me.CopyToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'FindToolButton
        '
        Me.FindToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FindToolButton.Image = CType(ImageResources.GetBitmap45(), System.Drawing.Image)
        Me.FindToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindToolButton.Name = StringLookup.GetString2(-118229740)
        Me.FindToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator7
        '
        Me.ToolBarSeparator7.Name = StringLookup.GetString2(-118229749)
        Me.ToolBarSeparator7.Size = New System.Drawing.Size(6, 34)
        '
        'EditTextToolButton
        '
        Me.EditTextToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditTextToolButton.Image = CType(ImageResources.GetBitmap30(), System.Drawing.Image)
        Me.EditTextToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditTextToolButton.Name = StringLookup.GetString2(-118229508)
        Me.EditTextToolButton.Size = New System.Drawing.Size(29, 31)
        '
        'ToolBarSeparator8
        '
        Me.ToolBarSeparator8.Name = StringLookup.GetString2(-118229547)
        Me.ToolBarSeparator8.Size = New System.Drawing.Size(6, 34)
        '
        'SaveToolButton
        '
        Me.SaveToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolButton.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.SaveToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolButton.Name = StringLookup.GetString2(-118229562)
        Me.SaveToolButton.Size = New System.Drawing.Size(29, 31)
        Me.SaveToolButton.Text = StringLookup.GetString2(-118299437)
        '
        'ToolBarSeparator9
        '
        Me.ToolBarSeparator9.Name = StringLookup.GetString2(-118229573)
        Me.ToolBarSeparator9.Size = New System.Drawing.Size(6, 34)
        '
        'PrintToolButton
        '
        Me.PrintToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolButton.Image = CType(ImageResources.GetBitmap40(), System.Drawing.Image)
        Me.PrintToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolButton.Name = StringLookup.GetString2(-118229588)
        Me.PrintToolButton.Size = New System.Drawing.Size(29, 31)
        Me.PrintToolButton.Text = StringLookup.GetString2(-118299448)
        '
        'ToolBarSeparator10
        '
        Me.ToolBarSeparator10.Name = StringLookup.GetString2(-118229632)
        Me.ToolBarSeparator10.Size = New System.Drawing.Size(6, 34)
        '
        'HelpToolButton
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = CType(ImageResources.GetBitmap03(), System.Drawing.Image)
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = StringLookup.GetString2(-118229900)
        Me.HelpToolButton.Size = New System.Drawing.Size(29, 31)
        Me.HelpToolButton.Text = StringLookup.GetString2(-118299487)
        '
        'SystemTrayBotButton
        '
        Me.SystemTrayBotButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SystemTrayBotButton.Image = CType(ImageResources.GetBitmap67(), System.Drawing.Image)
        Me.SystemTrayBotButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SystemTrayBotButton.Name = StringLookup.GetString2(-118240263)
        Me.SystemTrayBotButton.Size = New System.Drawing.Size(29, 31)
        '
        'ExitToolButton
        '
        Me.ExitToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitToolButton.Image = CType(ImageResources.GetBitmap63(), System.Drawing.Image)
        Me.ExitToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolButton.Name = StringLookup.GetString2(-118229913)
        Me.ExitToolButton.Size = New System.Drawing.Size(29, 31)
        Me.ExitToolButton.Text = StringLookup.GetString2(-118299498)
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject(StringLookup.GetString2(-118241605)), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = StringLookup.GetString2(-118241639)
        Me.PrintPreviewDialog1.Visible = False
        '
        'TextSaveDialog
        '
        Me.TextSaveDialog.AddExtension = False
        Me.TextSaveDialog.DefaultExt = StringLookup.GetString2(-118240293)
        Me.TextSaveDialog.FileName = StringLookup.GetString2(-118240687)
        Try
            Me.TextSaveDialog.Filter = StringLookup.GetString2(-118299506)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        '
        'EditorContextMenu
        '
        Me.EditorContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EditorContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PingHostContextItem, Me.TraceRouteContextItem, Me.ResolveDomainContextItem, Me.WhoisDomainContextItem, Me.PortScannerContextItem, Me.WmiQueriesMenu, Me.ContextSeparator1, Me.BrowseContextItem, Me.MenuSeparator4, Me.ConnectContextItem, Me.WebUtilitiesContextItem, Me.CustomMenu, Me.ContextSeparator2, Me.SelectAllContextItem, Me.CopyContextItem, Me.ContextSeparator3, Me.TextEditorMenu, Me.SaveContextItem, Me.PrintMenu})
        Me.EditorContextMenu.Name = StringLookup.GetString2(-118242370)
        Me.EditorContextMenu.Size = New System.Drawing.Size(215, 418)
        '
        'PingHostContextItem
        '
        Me.PingHostContextItem.Enabled = False
        Me.PingHostContextItem.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.PingHostContextItem.Name = StringLookup.GetString2(-118242413)
        Me.PingHostContextItem.Size = New System.Drawing.Size(214, 26)
        Me.PingHostContextItem.Text = StringLookup.GetString2(-118242430)
        '
        'TraceRouteContextItem
        '
        Me.TraceRouteContextItem.Enabled = False
        Me.TraceRouteContextItem.Image = CType(ImageResources.GetBitmap57(), System.Drawing.Image)
        Me.TraceRouteContextItem.Name = StringLookup.GetString2(-118242417)
        Me.TraceRouteContextItem.Size = New System.Drawing.Size(214, 26)
        Me.TraceRouteContextItem.Text = StringLookup.GetString2(-118242718)
        '
        'ResolveDomainContextItem
        '
        Me.ResolveDomainContextItem.Enabled = False
        Me.ResolveDomainContextItem.Image = CType(ImageResources.GetBitmap28(), System.Drawing.Image)
        Me.ResolveDomainContextItem.Name = StringLookup.GetString2(-118242731)
        Me.ResolveDomainContextItem.Size = New System.Drawing.Size(214, 26)
        Me.ResolveDomainContextItem.Text = StringLookup.GetString2(-118242737)
        '
        'WhoisDomainContextItem
        '
        Me.WhoisDomainContextItem.Enabled = False
        Me.WhoisDomainContextItem.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.WhoisDomainContextItem.Name = StringLookup.GetString2(-118242781)
        Me.WhoisDomainContextItem.Size = New System.Drawing.Size(214, 26)
        Me.WhoisDomainContextItem.Text = StringLookup.GetString2(-118242792)
        '
        'PortScannerContextItem
        '
        Me.PortScannerContextItem.Enabled = False
        Me.PortScannerContextItem.Image = CType(ImageResources.GetBitmap54(), System.Drawing.Image)
        Me.PortScannerContextItem.Name = StringLookup.GetString2(-118242575)
        Me.PortScannerContextItem.Size = New System.Drawing.Size(214, 26)
        Me.PortScannerContextItem.Text = StringLookup.GetString2(-118242590)
        '
        'WmiQueriesMenu
        '
        Me.WmiQueriesMenu.Enabled = False
        Me.WmiQueriesMenu.Image = CType(ImageResources.GetBitmap71(), System.Drawing.Image)
        Me.WmiQueriesMenu.Name = StringLookup.GetString2(-118242601)
        Me.WmiQueriesMenu.Size = New System.Drawing.Size(214, 26)
        Me.WmiQueriesMenu.Text = StringLookup.GetString2(-118242614)
        '
        'ContextSeparator1
        '
        Me.ContextSeparator1.Name = StringLookup.GetString2(-118242628)
        Me.ContextSeparator1.Size = New System.Drawing.Size(211, 6)
        '
        'BrowseContextItem
        '
        Me.BrowseContextItem.Enabled = False
        Me.BrowseContextItem.Image = CType(ImageResources.GetBitmap18(), System.Drawing.Image)
        Me.BrowseContextItem.Name = StringLookup.GetString2(-118242669)
        Me.BrowseContextItem.Size = New System.Drawing.Size(214, 26)
        Me.BrowseContextItem.Text = StringLookup.GetString2(-118242681)
        '
        'MenuSeparator4
        '
        Me.MenuSeparator4.Name = StringLookup.GetString2(-118241929)
        Me.MenuSeparator4.Size = New System.Drawing.Size(211, 6)
        '
        'ConnectContextItem
        '
        Me.ConnectContextItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoteDesktopContextItem, Me.SshContextItem, Me.TelnetContextItem, Me.RloginContextItem, Me.RawContextItem})
        Me.ConnectContextItem.Enabled = False
        Me.ConnectContextItem.Image = CType(ImageResources.GetBitmap22(), System.Drawing.Image)
        Me.ConnectContextItem.Name = StringLookup.GetString2(-118241942)
        Me.ConnectContextItem.Size = New System.Drawing.Size(214, 26)
        Me.ConnectContextItem.Text = StringLookup.GetString2(-118241953)
        '
        'RemoteDesktopContextItem
        '
        Me.RemoteDesktopContextItem.Enabled = False
        Me.RemoteDesktopContextItem.Image = CType(ImageResources.GetBitmap62(), System.Drawing.Image)
        Me.RemoteDesktopContextItem.Name = StringLookup.GetString2(-118241972)
        Me.RemoteDesktopContextItem.Size = New System.Drawing.Size(226, 22)
        Me.RemoteDesktopContextItem.Text = StringLookup.GetString2(-118242012)
        '
        'SshContextItem
        '
        Me.SshContextItem.Enabled = False
        Me.SshContextItem.Image = CType(ImageResources.GetBitmap64(), System.Drawing.Image)
        Me.SshContextItem.Name = StringLookup.GetString2(-118242044)
        Me.SshContextItem.Size = New System.Drawing.Size(226, 22)
        Me.SshContextItem.Text = StringLookup.GetString2(-118241806)
        '
        'TelnetContextItem
        '
        Me.TelnetContextItem.Enabled = False
        Me.TelnetContextItem.Image = CType(ImageResources.GetBitmap68(), System.Drawing.Image)
        Me.TelnetContextItem.Name = StringLookup.GetString2(-118241796)
        Me.TelnetContextItem.Size = New System.Drawing.Size(226, 22)
        Me.TelnetContextItem.Text = StringLookup.GetString2(-118241809)
        '
        'RloginContextItem
        '
        Me.RloginContextItem.Enabled = False
        Me.RloginContextItem.Image = CType(ImageResources.GetBitmap44(), System.Drawing.Image)
        Me.RloginContextItem.Name = StringLookup.GetString2(-118241830)
        Me.RloginContextItem.Size = New System.Drawing.Size(226, 22)
        Me.RloginContextItem.Text = StringLookup.GetString2(-118241843)
        '
        'RawContextItem
        '
        Me.RawContextItem.Enabled = False
        Me.RawContextItem.Image = CType(ImageResources.GetBitmap20(), System.Drawing.Image)
        Me.RawContextItem.Name = StringLookup.GetString2(-118241864)
        Me.RawContextItem.Size = New System.Drawing.Size(226, 22)
        Me.RawContextItem.Text = StringLookup.GetString2(-118241882)
        '
        'WebUtilitiesContextItem
        '
        Me.WebUtilitiesContextItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlexaContextItem, Me.InternetArchiveContextItem, Me.SearchEngineContextItem})
        Me.WebUtilitiesContextItem.Enabled = False
        Me.WebUtilitiesContextItem.Image = CType(ImageResources.GetBitmap32(), System.Drawing.Image)
        Me.WebUtilitiesContextItem.Name = StringLookup.GetString2(-118241904)
        Me.WebUtilitiesContextItem.Size = New System.Drawing.Size(214, 26)
        Me.WebUtilitiesContextItem.Text = StringLookup.GetString2(-118241912)
        '
        'AlexaContextItem
        '
        Me.AlexaContextItem.Enabled = False
        Me.AlexaContextItem.Image = CType(ImageResources.GetBitmap04(), System.Drawing.Image)
        Me.AlexaContextItem.Name = StringLookup.GetString2(-118242177)
        Me.AlexaContextItem.Size = New System.Drawing.Size(166, 22)
        Me.AlexaContextItem.Text = StringLookup.GetString2(-118242193)
        '
        'InternetArchiveContextItem
        '
        Me.InternetArchiveContextItem.Enabled = False
        Me.InternetArchiveContextItem.Image = CType(ImageResources.GetBitmap69(), System.Drawing.Image)
        Me.InternetArchiveContextItem.Name = StringLookup.GetString2(-118242236)
        Me.InternetArchiveContextItem.Size = New System.Drawing.Size(166, 22)
        Me.InternetArchiveContextItem.Text = StringLookup.GetString2(-118242242)
        '
        'SearchEngineContextItem
        '
        Me.SearchEngineContextItem.Enabled = False
        Me.SearchEngineContextItem.Image = CType(ImageResources.GetBitmap48(), System.Drawing.Image)
        Me.SearchEngineContextItem.Name = StringLookup.GetString2(-118242281)
        Me.SearchEngineContextItem.Size = New System.Drawing.Size(166, 22)
        Me.SearchEngineContextItem.Text = StringLookup.GetString2(-118242292)
        '
        'CustomMenu
        '
        Me.CustomMenu.Enabled = False
        Me.CustomMenu.Image = CType(ImageResources.GetBitmap27(), System.Drawing.Image)
        Me.CustomMenu.Name = StringLookup.GetString2(-118242077)
        Me.CustomMenu.Size = New System.Drawing.Size(214, 26)
        Me.CustomMenu.Text = StringLookup.GetString2(-118242088)
        '
        'ContextSeparator2
        '
        Me.ContextSeparator2.Name = StringLookup.GetString2(-118229986)
        Me.ContextSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'SelectAllContextItem
        '
        Me.SelectAllContextItem.Image = CType(ImageResources.GetBitmap65(), System.Drawing.Image)
        Me.SelectAllContextItem.Name = StringLookup.GetString2(-118241520)
        Me.SelectAllContextItem.Size = New System.Drawing.Size(214, 26)
        Me.SelectAllContextItem.Text = StringLookup.GetString2(-118241526)
        '
        'CopyContextItem
        '
        Me.CopyContextItem.Image = CType(ImageResources.GetBitmap23(), System.Drawing.Image)
        Me.CopyContextItem.Name = StringLookup.GetString2(-118242137)
        Me.CopyContextItem.Size = New System.Drawing.Size(214, 26)
        Me.CopyContextItem.Text = StringLookup.GetString2(-118242154)
        '
        'ContextSeparator3
        '
        Me.ContextSeparator3.Name = StringLookup.GetString2(-118229771)
        Me.ContextSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'TextEditorMenu
        '
        Me.TextEditorMenu.Image = CType(ImageResources.GetBitmap30(), System.Drawing.Image)
        Me.TextEditorMenu.Name = StringLookup.GetString2(-118229784)
        Me.TextEditorMenu.Size = New System.Drawing.Size(214, 26)
        Me.TextEditorMenu.Text = StringLookup.GetString2(-118229824)
        '
        'SaveContextItem
        '
        Me.SaveContextItem.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.SaveContextItem.Name = StringLookup.GetString2(-118241544)
        Me.SaveContextItem.Size = New System.Drawing.Size(214, 26)
        Me.SaveContextItem.Text = StringLookup.GetString2(-118229855)
        '
        'PrintMenu
        '
        Me.PrintMenu.Image = CType(ImageResources.GetBitmap40(), System.Drawing.Image)
        Me.PrintMenu.Name = StringLookup.GetString2(-118241575)
        Me.PrintMenu.Size = New System.Drawing.Size(214, 26)
        Me.PrintMenu.Text = StringLookup.GetString2(-118241590)
        '
        'MainMenu
        '
        Me.MainMenu.AutoSize = False
        Me.MainMenu.BackColor = System.Drawing.Color.Transparent
        Me.MainMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ToolsMenu, Me.EditMenu, Me.ViewMenu, Me.HelpMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = StringLookup.GetString2(-118240723)
        Me.MainMenu.Size = New System.Drawing.Size(863, 24)
        Me.MainMenu.TabIndex = 48
        Me.MainMenu.Text = StringLookup.GetString2(-118240723)
        '
        'FileMenu
        '
        Me.FileMenu.DoubleClickEnabled = True
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMenuItem, Me.Separator2, Me.TextEditorMenuItem, Me.SaveMenuItem, Me.FileSeparator2, Me.PrintPreviewMenuItem, Me.PrintMenuItem, Me.FileSeparator3, Me.SystemTrayMenuItem, Me.Separator4, Me.ExitMenuItem})
        Me.FileMenu.Name = StringLookup.GetString2(-118240746)
        Me.FileMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118240522)
        Me.FileMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FileMenu.Size = New System.Drawing.Size(61, 20)
        Me.FileMenu.Text = StringLookup.GetString2(-118240542)
        '
        'NewMenuItem
        '
        Me.NewMenuItem.Enabled = False
        Me.NewMenuItem.Image = CType(ImageResources.GetBitmap50(), System.Drawing.Image)
        Me.NewMenuItem.Name = StringLookup.GetString2(-118240558)
        Me.NewMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240562)
        Me.NewMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.NewMenuItem.Text = StringLookup.GetString2(-118298854)
        '
        'Separator2
        '
        Me.Separator2.Name = StringLookup.GetString2(-118241079)
        Me.Separator2.Size = New System.Drawing.Size(268, 6)
        '
        'TextEditorMenuItem
        '
        Me.TextEditorMenuItem.Image = CType(ImageResources.GetBitmap30(), System.Drawing.Image)
        Me.TextEditorMenuItem.Name = StringLookup.GetString2(-118229888)
        Me.TextEditorMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118238287)
        Me.TextEditorMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.TextEditorMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.TextEditorMenuItem.Text = StringLookup.GetString2(-118229145)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.SaveMenuItem.Name = StringLookup.GetString2(-118239874)
        Me.SaveMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239908)
        Me.SaveMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.SaveMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SaveMenuItem.Text = StringLookup.GetString2(-118229177)
        '
        'FileSeparator2
        '
        Me.FileSeparator2.Name = StringLookup.GetString2(-118239773)
        Me.FileSeparator2.Size = New System.Drawing.Size(268, 6)
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Image = CType(ImageResources.GetBitmap56(), System.Drawing.Image)
        Me.PrintPreviewMenuItem.Name = StringLookup.GetString2(-118239861)
        Me.PrintPreviewMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240151)
        Me.PrintPreviewMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.PrintPreviewMenuItem.Text = StringLookup.GetString2(-118240172)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Image = CType(ImageResources.GetBitmap40(), System.Drawing.Image)
        Me.PrintMenuItem.Name = StringLookup.GetString2(-118240190)
        Me.PrintMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240222)
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.PrintMenuItem.Text = StringLookup.GetString2(-118240239)
        '
        'FileSeparator3
        '
        Me.FileSeparator3.Name = StringLookup.GetString2(-118240255)
        Me.FileSeparator3.Size = New System.Drawing.Size(268, 6)
        '
        'SystemTrayMenuItem
        '
        Me.SystemTrayMenuItem.Image = CType(ImageResources.GetBitmap67(), System.Drawing.Image)
        Me.SystemTrayMenuItem.Name = StringLookup.GetString2(-118240005)
        Me.SystemTrayMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.SystemTrayMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.SystemTrayMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SystemTrayMenuItem.Text = StringLookup.GetString2(-118240056)
        '
        'Separator4
        '
        Me.Separator4.Name = StringLookup.GetString2(-118240909)
        Me.Separator4.Size = New System.Drawing.Size(268, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Image = CType(ImageResources.GetBitmap63(), System.Drawing.Image)
        Me.ExitMenuItem.Name = StringLookup.GetString2(-118240119)
        Me.ExitMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239387)
        Me.ExitMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ExitMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ExitMenuItem.Text = StringLookup.GetString2(-118239408)
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhoisMenuItem, Me.ToolsSeparator1, Me.PingHostMenuItem, Me.TraceRouteMenuItem, Me.ResolveDomainMenuItem, Me.WhoisDomainMenuItem, Me.PortScannerMenuItem, Me.WmiQueriesMenuItem, Me.Separator1, Me.BrowseMenuItem, Me.Separator3, Me.ConnectMenuItem, Me.WebUtilitiesMenuItem, Me.CustomItemsMenuItem})
        Me.ToolsMenu.Name = StringLookup.GetString2(-118238651)
        Me.ToolsMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118238682)
        Me.ToolsMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ToolsMenu.Size = New System.Drawing.Size(84, 20)
        Me.ToolsMenu.Text = StringLookup.GetString2(-118238702)
        '
        'WhoisMenuItem
        '
        Me.WhoisMenuItem.Enabled = False
        Me.WhoisMenuItem.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.WhoisMenuItem.Name = StringLookup.GetString2(-118298639)
        Me.WhoisMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.WhoisMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.WhoisMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.WhoisMenuItem.Text = StringLookup.GetString2(-118298667)
        '
        'ToolsSeparator1
        '
        Me.ToolsSeparator1.Name = StringLookup.GetString2(-118240874)
        Me.ToolsSeparator1.Size = New System.Drawing.Size(215, 6)
        '
        'PingHostMenuItem
        '
        Me.PingHostMenuItem.Enabled = False
        Me.PingHostMenuItem.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.PingHostMenuItem.Name = StringLookup.GetString2(-118238713)
        Me.PingHostMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239908)
        Me.PingHostMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.PingHostMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.PingHostMenuItem.Text = StringLookup.GetString2(-118229490)
        '
        'TraceRouteMenuItem
        '
        Me.TraceRouteMenuItem.Enabled = False
        Me.TraceRouteMenuItem.Image = CType(ImageResources.GetBitmap57(), System.Drawing.Image)
        Me.TraceRouteMenuItem.Name = StringLookup.GetString2(-118238505)
        Me.TraceRouteMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.TraceRouteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TraceRouteMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TraceRouteMenuItem.Text = StringLookup.GetString2(-118238535)
        '
        'ResolveDomainMenuItem
        '
        Me.ResolveDomainMenuItem.Enabled = False
        Me.ResolveDomainMenuItem.Image = CType(ImageResources.GetBitmap28(), System.Drawing.Image)
        Me.ResolveDomainMenuItem.Name = StringLookup.GetString2(-118238550)
        Me.ResolveDomainMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239832)
        Me.ResolveDomainMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ResolveDomainMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ResolveDomainMenuItem.Text = StringLookup.GetString2(-118238577)
        '
        'WhoisDomainMenuItem
        '
        Me.WhoisDomainMenuItem.Enabled = False
        Me.WhoisDomainMenuItem.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.WhoisDomainMenuItem.Name = StringLookup.GetString2(-118237854)
        Me.WhoisDomainMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118237882)
        Me.WhoisDomainMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.WhoisDomainMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.WhoisDomainMenuItem.Text = StringLookup.GetString2(-118237899)
        '
        'PortScannerMenuItem
        '
        Me.PortScannerMenuItem.Enabled = False
        Me.PortScannerMenuItem.Image = CType(ImageResources.GetBitmap54(), System.Drawing.Image)
        Me.PortScannerMenuItem.Name = StringLookup.GetString2(-118237907)
        Me.PortScannerMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239387)
        Me.PortScannerMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.PortScannerMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.PortScannerMenuItem.Text = StringLookup.GetString2(-118237938)
        '
        'WmiQueriesMenuItem
        '
        Me.WmiQueriesMenuItem.Enabled = False
        Me.WmiQueriesMenuItem.Image = CType(ImageResources.GetBitmap71(), System.Drawing.Image)
        Me.WmiQueriesMenuItem.Name = StringLookup.GetString2(-118237726)
        Me.WmiQueriesMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118237756)
        Me.WmiQueriesMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.WmiQueriesMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.WmiQueriesMenuItem.Text = StringLookup.GetString2(-118237773)
        '
        'Separator1
        '
        Me.Separator1.Name = StringLookup.GetString2(-118241264)
        Me.Separator1.Size = New System.Drawing.Size(215, 6)
        '
        'BrowseMenuItem
        '
        Me.BrowseMenuItem.Enabled = False
        Me.BrowseMenuItem.Image = CType(ImageResources.GetBitmap18(), System.Drawing.Image)
        Me.BrowseMenuItem.Name = StringLookup.GetString2(-118237797)
        Me.BrowseMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240562)
        Me.BrowseMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.BrowseMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.BrowseMenuItem.Text = StringLookup.GetString2(-118242681)
        '
        'Separator3
        '
        Me.Separator3.Name = StringLookup.GetString2(-118242326)
        Me.Separator3.Size = New System.Drawing.Size(215, 6)
        '
        'ConnectMenuItem
        '
        Me.ConnectMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoteDesktopMenuItem, Me.SshMenuItem, Me.TelnetMenuItem, Me.RloginMenuItem, Me.RawMenuItem})
        Me.ConnectMenuItem.Enabled = False
        Me.ConnectMenuItem.Image = CType(ImageResources.GetBitmap22(), System.Drawing.Image)
        Me.ConnectMenuItem.Name = StringLookup.GetString2(-118238097)
        Me.ConnectMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ConnectMenuItem.Text = StringLookup.GetString2(-118241953)
        '
        'RemoteDesktopMenuItem
        '
        Me.RemoteDesktopMenuItem.Enabled = False
        Me.RemoteDesktopMenuItem.Image = CType(ImageResources.GetBitmap62(), System.Drawing.Image)
        Me.RemoteDesktopMenuItem.Name = StringLookup.GetString2(-118238129)
        Me.RemoteDesktopMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.RemoteDesktopMenuItem.Text = StringLookup.GetString2(-118242012)
        '
        'SshMenuItem
        '
        Me.SshMenuItem.Enabled = False
        Me.SshMenuItem.Image = CType(ImageResources.GetBitmap64(), System.Drawing.Image)
        Me.SshMenuItem.Name = StringLookup.GetString2(-118238190)
        Me.SshMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SshMenuItem.Text = StringLookup.GetString2(-118241806)
        '
        'TelnetMenuItem
        '
        Me.TelnetMenuItem.Enabled = False
        Me.TelnetMenuItem.Image = CType(ImageResources.GetBitmap68(), System.Drawing.Image)
        Me.TelnetMenuItem.Name = StringLookup.GetString2(-118238193)
        Me.TelnetMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.TelnetMenuItem.Text = StringLookup.GetString2(-118241809)
        '
        'RloginMenuItem
        '
        Me.RloginMenuItem.Enabled = False
        Me.RloginMenuItem.Image = CType(ImageResources.GetBitmap44(), System.Drawing.Image)
        Me.RloginMenuItem.Name = StringLookup.GetString2(-118237971)
        Me.RloginMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.RloginMenuItem.Text = StringLookup.GetString2(-118241843)
        '
        'RawMenuItem
        '
        Me.RawMenuItem.Enabled = False
        Me.RawMenuItem.Image = CType(ImageResources.GetBitmap20(), System.Drawing.Image)
        Me.RawMenuItem.Name = StringLookup.GetString2(-118238005)
        Me.RawMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.RawMenuItem.Text = StringLookup.GetString2(-118241882)
        '
        'WebUtilitiesMenuItem
        '
        Me.WebUtilitiesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlexaMenuItem, Me.InternetArchiveMenuItem, Me.SearchEngineMenuItem})
        Me.WebUtilitiesMenuItem.Enabled = False
        Me.WebUtilitiesMenuItem.Image = CType(ImageResources.GetBitmap32(), System.Drawing.Image)
        Me.WebUtilitiesMenuItem.Name = StringLookup.GetString2(-118238044)
        Me.WebUtilitiesMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.WebUtilitiesMenuItem.Text = StringLookup.GetString2(-118241912)
        '
        'AlexaMenuItem
        '
        Me.AlexaMenuItem.Enabled = False
        Me.AlexaMenuItem.Image = CType(ImageResources.GetBitmap04(), System.Drawing.Image)
        Me.AlexaMenuItem.Name = StringLookup.GetString2(-118238069)
        Me.AlexaMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AlexaMenuItem.Text = StringLookup.GetString2(-118242193)
        '
        'InternetArchiveMenuItem
        '
        Me.InternetArchiveMenuItem.Enabled = False
        Me.InternetArchiveMenuItem.Image = CType(ImageResources.GetBitmap69(), System.Drawing.Image)
        Me.InternetArchiveMenuItem.Name = StringLookup.GetString2(-118237338)
        Me.InternetArchiveMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.InternetArchiveMenuItem.Text = StringLookup.GetString2(-118242242)
        '
        'SearchEngineMenuItem
        '
        Me.SearchEngineMenuItem.Enabled = False
        Me.SearchEngineMenuItem.Image = CType(ImageResources.GetBitmap48(), System.Drawing.Image)
        Me.SearchEngineMenuItem.Name = StringLookup.GetString2(-118237361)
        Me.SearchEngineMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.SearchEngineMenuItem.Text = StringLookup.GetString2(-118242292)
        '
        'CustomItemsMenuItem
        '
        Me.CustomItemsMenuItem.Enabled = False
        Me.CustomItemsMenuItem.Image = CType(ImageResources.GetBitmap27(), System.Drawing.Image)
        Me.CustomItemsMenuItem.Name = StringLookup.GetString2(-118237421)
        Me.CustomItemsMenuItem.ShortcutKeyDisplayString = String.Empty
        Me.CustomItemsMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CustomItemsMenuItem.Text = StringLookup.GetString2(-118242088)
        '
        'EditMenu
        '
        Me.EditMenu.DoubleClickEnabled = True
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.EditSeparator1, Me.SelectAllMenuItem, Me.EditSeparator2, Me.FindMenuItem})
        Me.EditMenu.Name = StringLookup.GetString2(-118239396)
        Me.EditMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118239430)
        Me.EditMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditMenu.Size = New System.Drawing.Size(49, 20)
        Me.EditMenu.Text = StringLookup.GetString2(-118239450)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Image = CType(ImageResources.GetBitmap23(), System.Drawing.Image)
        Me.CopyMenuItem.Name = StringLookup.GetString2(-118239351)
        Me.CopyMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CopyMenuItem.Text = StringLookup.GetString2(-118239662)
        '
        'EditSeparator1
        '
        Me.EditSeparator1.Name = StringLookup.GetString2(-118239556)
        Me.EditSeparator1.Size = New System.Drawing.Size(203, 6)
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Image = CType(ImageResources.GetBitmap65(), System.Drawing.Image)
        Me.SelectAllMenuItem.Name = StringLookup.GetString2(-118239591)
        Me.SelectAllMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.SelectAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.SelectAllMenuItem.Text = StringLookup.GetString2(-118238850)
        '
        'EditSeparator2
        '
        Me.EditSeparator2.Name = StringLookup.GetString2(-118238890)
        Me.EditSeparator2.Size = New System.Drawing.Size(203, 6)
        '
        'FindMenuItem
        '
        Me.FindMenuItem.Image = CType(ImageResources.GetBitmap45(), System.Drawing.Image)
        Me.FindMenuItem.Name = StringLookup.GetString2(-118238925)
        Me.FindMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239498)
        Me.FindMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.FindMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.FindMenuItem.Text = StringLookup.GetString2(-118238958)
        '
        'ViewMenu
        '
        Me.ViewMenu.DoubleClickEnabled = True
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomInMenuItem, Me.ZoomOutMenuItem})
        Me.ViewMenu.Name = StringLookup.GetString2(-118238971)
        Me.ViewMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118238722)
        Me.ViewMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ViewMenu.Size = New System.Drawing.Size(36, 20)
        Me.ViewMenu.Text = StringLookup.GetString2(-118238742)
        '
        'ZoomInMenuItem
        '
        Me.ZoomInMenuItem.Image = CType(ImageResources.GetBitmap09(), System.Drawing.Image)
        Me.ZoomInMenuItem.Name = StringLookup.GetString2(-118238761)
        Me.ZoomInMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.ZoomInMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ZoomInMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ZoomInMenuItem.Text = StringLookup.GetString2(-118238796)
        '
        'ZoomOutMenuItem
        '
        Me.ZoomOutMenuItem.Image = CType(ImageResources.GetBitmap59(), System.Drawing.Image)
        Me.ZoomOutMenuItem.Name = StringLookup.GetString2(-118238811)
        Me.ZoomOutMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239832)
        Me.ZoomOutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ZoomOutMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ZoomOutMenuItem.Text = StringLookup.GetString2(-118238846)
        '
        'HelpMenu
        '
        Me.HelpMenu.DoubleClickEnabled = True
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpSubMenuItem, Me.Separator17, Me.AboutMenuItem})
        Me.HelpMenu.Name = StringLookup.GetString2(-118237193)
        Me.HelpMenu.ShortcutKeyDisplayString = StringLookup.GetString2(-118237230)
        Me.HelpMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.HelpMenu.Size = New System.Drawing.Size(50, 20)
        Me.HelpMenu.Text = StringLookup.GetString2(-118237218)
        '
        'HelpSubMenuItem
        '
        Me.HelpSubMenuItem.Image = CType(ImageResources.GetBitmap03(), System.Drawing.Image)
        Me.HelpSubMenuItem.Name = StringLookup.GetString2(-118237235)
        Me.HelpSubMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.HelpSubMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.HelpSubMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HelpSubMenuItem.Text = StringLookup.GetString2(-118237218)
        '
        'Separator17
        '
        Me.Separator17.Name = StringLookup.GetString2(-118237267)
        Me.Separator17.Size = New System.Drawing.Size(149, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Image = CType(ImageResources.GetBitmap41(), System.Drawing.Image)
        Me.AboutMenuItem.Name = StringLookup.GetString2(-118237306)
        Me.AboutMenuItem.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.AboutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.AboutMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutMenuItem.Text = StringLookup.GetString2(-118237596)
        '
        'StatusLabel1
        '
        Me.StatusLabel1.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel1.Location = New System.Drawing.Point(417, 90)
        Me.StatusLabel1.Name = StringLookup.GetString2(-118298682)
        Me.StatusLabel1.Size = New System.Drawing.Size(35, 27)
        Me.StatusLabel1.TabIndex = 49
        Me.StatusLabel1.Text = StringLookup.GetString2(-118298691)
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold)
        Me.StatusLabel2.Location = New System.Drawing.Point(481, 90)
        Me.StatusLabel2.Name = StringLookup.GetString2(-118298713)
        Me.StatusLabel2.Size = New System.Drawing.Size(36, 27)
        Me.StatusLabel2.TabIndex = 50
        Me.StatusLabel2.Text = StringLookup.GetString2(-118298691)
        '
        'StatusLabel3
        '
        Me.StatusLabel3.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel3.Location = New System.Drawing.Point(365, 88)
        Me.StatusLabel3.Name = StringLookup.GetString2(-118298722)
        Me.StatusLabel3.Size = New System.Drawing.Size(35, 27)
        Me.StatusLabel3.TabIndex = 51
        Me.StatusLabel3.Text = StringLookup.GetString2(-118298691)
        '
        'StatusLabel4
        '
        Me.StatusLabel4.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel4.Location = New System.Drawing.Point(458, 90)
        Me.StatusLabel4.Name = StringLookup.GetString2(-118299022)
        Me.StatusLabel4.Size = New System.Drawing.Size(17, 27)
        Me.StatusLabel4.TabIndex = 52
        Me.StatusLabel4.Text = StringLookup.GetString2(-118298691)
        '
        'WhoisWindow
        '
        Me.AcceptButton = Me.SearchButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(863, 447)
        Me.Controls.Add(Me.StatusLabel4)
        Me.Controls.Add(Me.StatusLabel2)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.StatusLabel3)
        Me.Controls.Add(Me.StatusLabel1)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.TextEditorBox)
        Me.Controls.Add(Me.AddressTextBox)
        Me.Controls.Add(Me.AddressLabel)
        Me.Controls.Add(Me.SearchButton)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject(StringLookup.GetString2(-118243220)), System.Drawing.Icon)
        Me.Name = StringLookup.GetString2(-118236688)
        Me.Text = StringLookup.GetString2(-118299037)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.EditorContextMenu.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
