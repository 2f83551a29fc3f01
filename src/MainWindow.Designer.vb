Partial Friend NotInheritable Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases the components container (image list, tray icon) with the form.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the declared controls and puts each one in its container. Sizes and places are set
    ''' once by InitializeLayout at the end; captions come from ApplyLocalizedText on load.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._browser = New System.Windows.Forms.WebBrowser()
        Me._statusBar = New System.Windows.Forms.StatusStrip()
        Me._statusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me._progressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me._imageList = New System.Windows.Forms.ImageList(Me._components)
        Me._toolBar = New System.Windows.Forms.ToolStrip()
        Me._startPingButton = New System.Windows.Forms.ToolStripButton()
        Me._stopPingButton = New System.Windows.Forms.ToolStripButton()
        Me._wordListBox = New System.Windows.Forms.ListBox()
        Me._searchTextBox = New System.Windows.Forms.TextBox()
        Me._pausePingButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._offlineTabPage = New System.Windows.Forms.TabPage()
        Me._filteredTabPage = New System.Windows.Forms.TabPage()
        Me._filteredRedCheck = New System.Windows.Forms.CheckBox()
        Me._filteredYellowCheck = New System.Windows.Forms.CheckBox()
        Me._filteredWhiteCheck = New System.Windows.Forms.CheckBox()
        Me._generalTabPage = New System.Windows.Forms.TabPage()
        Me._tabControl = New System.Windows.Forms.TabControl()
        Me._pingSelectedButton = New System.Windows.Forms.Button()
        Me._automationPanel = New System.Windows.Forms.Panel()
        Me._showHtmlButton = New System.Windows.Forms.Button()
        Me._openInBrowserButton = New System.Windows.Forms.Button()
        Me._menuStrip = New System.Windows.Forms.MenuStrip()
        Me._fileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._startPingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._textEditorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._saveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me._previewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me._systemTrayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me._exitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pingHostMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._traceRouteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._resolveDnsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._whoisMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._portScanMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._wmiQueriesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me._browseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._connectMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._remoteDesktopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._sshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._telnetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rloginMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rawMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._webToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._alexaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetArchiveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchEngineMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._customMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me._selectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me._findMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpSubMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me._aboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolBarPingHostButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarTraceRouteButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarResolveDnsButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarWhoisButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarPortScanButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarWmiQueryButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarBrowseButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarRemoteDesktopButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSshButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarTelnetButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarRloginButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarRawButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarAlexaButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarInternetArchiveButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSearchEngineButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarSelectAllButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarCopyButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarFindButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarEditTextButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarSaveButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarPrintButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarHelpButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSystemTrayButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarExitButton = New System.Windows.Forms.ToolStripButton()
        Me._rightChartPanel = New System.Windows.Forms.Panel()
        Me._trackBarPanel = New System.Windows.Forms.Panel()
        Me._trackBar = New System.Windows.Forms.TrackBar()
        Me._linePointsCheck = New System.Windows.Forms.CheckBox()
        Me._saveLineChartButton = New System.Windows.Forms.PictureBox()
        Me._savePieChartButton = New System.Windows.Forms.PictureBox()
        Me._redLimitLabel = New System.Windows.Forms.Label()
        Me._orangeLimitLabel = New System.Windows.Forms.Label()
        Me._redLimitBox = New System.Windows.Forms.TextBox()
        Me._orangeLimitBox = New System.Windows.Forms.TextBox()
        Me._chartParametersPanel = New System.Windows.Forms.Panel()
        Me._lastValueRadio = New System.Windows.Forms.RadioButton()
        Me._averageValueRadio = New System.Windows.Forms.RadioButton()
        Me._minValueRadio = New System.Windows.Forms.RadioButton()
        Me._maxValueRadio = New System.Windows.Forms.RadioButton()
        Me._autoUpdateLineChartCheck = New System.Windows.Forms.CheckBox()
        Me._autoUpdatePieChartCheck = New System.Windows.Forms.CheckBox()
        Me._pieChartBox = New System.Windows.Forms.PictureBox()
        Me._lineChartBox = New System.Windows.Forms.PictureBox()
        Me._pingTimeLabel = New System.Windows.Forms.Label()
        Me._pingTimeBox = New System.Windows.Forms.TextBox()
        Me._pingTimeoutBox = New System.Windows.Forms.TextBox()
        Me._pingCountLabel = New System.Windows.Forms.Label()
        Me._pingTimeoutLabel = New System.Windows.Forms.Label()
        Me._pingCountBox = New System.Windows.Forms.TextBox()
        Me._pingTtlBox = New System.Windows.Forms.TextBox()
        Me._pingSizeLabel = New System.Windows.Forms.Label()
        Me._pingTtlLabel = New System.Windows.Forms.Label()
        Me._pingSizeBox = New System.Windows.Forms.TextBox()
        Me._exitButton = New System.Windows.Forms.Button()
        Me._pauseButton = New System.Windows.Forms.Button()
        Me._stopButton = New System.Windows.Forms.Button()
        Me._pingButton = New System.Windows.Forms.Button()
        Me._statisticsPanel = New System.Windows.Forms.Panel()
        Me._mainButtonsPanel = New System.Windows.Forms.Panel()
        Me._showHtmlPanel = New System.Windows.Forms.Panel()
        Me._autoPingCheck = New System.Windows.Forms.CheckBox()
        Me._filterLabel = New System.Windows.Forms.Label()
        Me._autoUpdateStatsCheck = New System.Windows.Forms.CheckBox()
        Me._sentLabel = New System.Windows.Forms.Label()
        Me._averageLabel = New System.Windows.Forms.Label()
        Me._noReplyBox = New System.Windows.Forms.Label()
        Me._averageBox = New System.Windows.Forms.Label()
        Me._maxLabel = New System.Windows.Forms.Label()
        Me._sentBox = New System.Windows.Forms.Label()
        Me._noReplyLabel = New System.Windows.Forms.Label()
        Me._maxBox = New System.Windows.Forms.Label()
        Me._minBox = New System.Windows.Forms.Label()
        Me._minLabel = New System.Windows.Forms.Label()
        Me._offlineTable = New BufferedListView()
        Me._filterTable = New BufferedListView()
        Me._mainTable = New BufferedListView()
        Me._lineTimesRadio = New System.Windows.Forms.RadioButton()
        Me._lineOnlinePercentRadio = New System.Windows.Forms.RadioButton()
        Me._pieOnlinePercentRadio = New System.Windows.Forms.RadioButton()
        Me._pieTimesRadio = New System.Windows.Forms.RadioButton()
        Me._pieTimesPanel = New System.Windows.Forms.Panel()
        Me._lineTimesPanel = New System.Windows.Forms.Panel()
        Me._stopPingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._forceStopCheck = New System.Windows.Forms.CheckBox()
        Me._extraCommandsPanel = New System.Windows.Forms.Panel()
        Me._pausePingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editorContextMenu = New System.Windows.Forms.ContextMenuStrip()
        Me._pingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._traceRouteContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._resolveDnsContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._whoisContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._portScanContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._wmiContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._contextSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._browseContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._contextSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me._connectContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._remoteDesktopContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._sshContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._telnetContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rloginContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rawContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._webToolsContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._alexaContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetArchiveContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchEngineContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._customContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._contextSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me._selectAllContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._contextSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._textEditorContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._saveContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._imageSaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me._saveDialog = New System.Windows.Forms.SaveFileDialog()
        Me._notifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me._notifyIcon.Icon = System.Drawing.SystemIcons.Application
        Me._printDocument = New System.Drawing.Printing.PrintDocument()
        Me.SuspendLayout()

        Me._statusBar.Items.AddRange(New ToolStripItem() {Me._statusLabel, Me._progressBar})
        Me._toolBar.Items.AddRange(New ToolStripItem() {Me._startPingButton, Me._stopPingButton, Me._pausePingButton, Me._toolBarSeparator1,
            Me._toolBarPingHostButton, Me._toolBarTraceRouteButton, Me._toolBarResolveDnsButton, Me._toolBarWhoisButton, Me._toolBarPortScanButton,
            Me._toolBarWmiQueryButton, Me._toolBarSeparator2, Me._toolBarBrowseButton, Me._toolBarSeparator3, Me._toolBarRemoteDesktopButton,
            Me._toolBarSshButton, Me._toolBarTelnetButton, Me._toolBarRloginButton, Me._toolBarRawButton, Me._toolBarSeparator4, Me._toolBarAlexaButton,
            Me._toolBarInternetArchiveButton, Me._toolBarSearchEngineButton, Me._toolBarSeparator5, Me._toolBarSelectAllButton, Me._toolBarCopyButton,
            Me._toolBarFindButton, Me._toolBarSeparator7, Me._toolBarEditTextButton, Me._toolBarSeparator8, Me._toolBarSaveButton, Me._toolBarSeparator9,
            Me._toolBarPrintButton, Me._toolBarSeparator10, Me._toolBarHelpButton, Me._toolBarSystemTrayButton, Me._toolBarExitButton})

        Me._fileMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me._startPingMenuItem, Me._pausePingsMenuItem, Me._stopPingsMenuItem, Me._menuSeparator3,
            Me._textEditorMenuItem, Me._saveMenuItem, Me._menuSeparator5, Me._previewMenuItem, Me._printMenuItem, Me._menuSeparator8, Me._systemTrayMenuItem,
            Me._menuSeparator4, Me._exitMenuItem})
        Me._connectMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me._remoteDesktopMenuItem, Me._sshMenuItem, Me._telnetMenuItem, Me._rloginMenuItem, Me._rawMenuItem})
        Me._webToolsMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me._alexaMenuItem, Me._internetArchiveMenuItem, Me._searchEngineMenuItem})
        Me._toolsMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me._pingHostMenuItem, Me._traceRouteMenuItem, Me._resolveDnsMenuItem, Me._whoisMenuItem,
            Me._portScanMenuItem, Me._wmiQueriesMenuItem, Me._menuSeparator6, Me._browseMenuItem, Me._connectMenuItem, Me._webToolsMenuItem, Me._customMenuItem})
        Me._editMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me._copyMenuItem, Me._menuSeparator10, Me._selectAllMenuItem, Me._menuSeparator11, Me._findMenuItem})
        Me._helpMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me._helpSubMenuItem, Me._menuSeparator17, Me._aboutMenuItem})
        Me._menuStrip.Items.AddRange(New ToolStripItem() {Me._fileMenuItem, Me._toolsMenuItem, Me._editMenuItem, Me._helpMenuItem})

        Me._connectContextItem.DropDownItems.AddRange(New ToolStripItem() {Me._remoteDesktopContextItem, Me._sshContextItem, Me._telnetContextItem, Me._rloginContextItem, Me._rawContextItem})
        Me._webToolsContextItem.DropDownItems.AddRange(New ToolStripItem() {Me._alexaContextItem, Me._internetArchiveContextItem, Me._searchEngineContextItem})
        Me._editorContextMenu.Items.AddRange(New ToolStripItem() {Me._pingMenuItem, Me._traceRouteContextItem, Me._resolveDnsContextItem, Me._whoisContextItem,
            Me._portScanContextItem, Me._wmiContextItem, Me._contextSeparator1, Me._browseContextItem, Me._contextSeparator4, Me._connectContextItem,
            Me._webToolsContextItem, Me._customContextItem, Me._contextSeparator2, Me._selectAllContextItem, Me._copyContextItem, Me._contextSeparator3,
            Me._textEditorContextItem, Me._saveContextItem, Me._printContextItem})

        ' Left panel: filter, host list, ping-selected button, auto-ping check and the two HTML buttons.
        Me._showHtmlPanel.Controls.AddRange(New Control() {Me._showHtmlButton, Me._openInBrowserButton})
        Me._automationPanel.Controls.AddRange(New Control() {Me._filterLabel, Me._searchTextBox, Me._wordListBox, Me._pingSelectedButton, Me._autoPingCheck, Me._showHtmlPanel})

        ' The three tables, each on its tab; the filtered tab has its band checks above the table.
        Me._generalTabPage.Controls.Add(Me._mainTable)
        Me._filteredTabPage.Controls.AddRange(New Control() {Me._filteredWhiteCheck, Me._filteredYellowCheck, Me._filteredRedCheck, Me._filterTable})
        Me._offlineTabPage.Controls.Add(Me._offlineTable)
        Me._tabControl.TabPages.AddRange(New TabPage() {Me._generalTabPage, Me._filteredTabPage, Me._offlineTabPage})
        For Each table As ListView In New ListView() {Me._mainTable, Me._filterTable, Me._offlineTable}
            table.View = View.Details
            table.FullRowSelect = True
            table.GridLines = True
            table.HideSelection = False
            table.SmallImageList = Me._imageList
        Next
        Me._mainTable.ContextMenuStrip = Me._editorContextMenu
        Me._filterTable.ContextMenuStrip = Me._editorContextMenu

        Me._mainButtonsPanel.Controls.AddRange(New Control() {Me._pingButton, Me._stopButton, Me._pauseButton, Me._exitButton})
        Me._statisticsPanel.Controls.AddRange(New Control() {Me._sentLabel, Me._sentBox, Me._noReplyLabel, Me._noReplyBox, Me._maxLabel, Me._maxBox,
            Me._minLabel, Me._minBox, Me._averageLabel, Me._averageBox, Me._autoUpdateStatsCheck})
        ' The ping parameters share the strip beside the tabs with the force-stop check.
        Me._extraCommandsPanel.Controls.AddRange(New Control() {Me._forceStopCheck, Me._pingTimeLabel, Me._pingTimeBox, Me._pingTimeoutLabel, Me._pingTimeoutBox,
            Me._pingCountLabel, Me._pingCountBox, Me._pingTtlLabel, Me._pingTtlBox, Me._pingSizeLabel, Me._pingSizeBox})

        ' Right panel: line chart with its options over it, the band-width track, then the pie chart
        ' with its limits. Controls added first are drawn on top.
        Me._chartParametersPanel.Controls.AddRange(New Control() {Me._lastValueRadio, Me._averageValueRadio, Me._minValueRadio, Me._maxValueRadio})
        Me._lineTimesPanel.Controls.AddRange(New Control() {Me._lineTimesRadio, Me._lineOnlinePercentRadio})
        Me._pieTimesPanel.Controls.AddRange(New Control() {Me._pieOnlinePercentRadio, Me._pieTimesRadio})
        Me._trackBarPanel.Controls.Add(Me._trackBar)
        Me._rightChartPanel.Controls.AddRange(New Control() {Me._chartParametersPanel, Me._autoUpdateLineChartCheck, Me._linePointsCheck, Me._saveLineChartButton,
            Me._lineTimesPanel, Me._lineChartBox, Me._trackBarPanel, Me._autoUpdatePieChartCheck, Me._orangeLimitLabel, Me._orangeLimitBox, Me._redLimitLabel,
            Me._redLimitBox, Me._savePieChartButton, Me._pieTimesPanel, Me._pieChartBox})
        ' Ping parameters: interval and timeout in milliseconds, echoes per host, TTL and bytes.
        Me._pingTimeBox.Text = "1000"
        Me._pingTimeoutBox.Text = "1000"
        Me._pingCountBox.Text = "10"
        Me._pingTtlBox.Text = "128"
        Me._pingSizeBox.Text = "32"
        For Each box As TextBox In New TextBox() {Me._pingTimeBox, Me._pingTimeoutBox, Me._pingCountBox, Me._pingTtlBox, Me._pingSizeBox}
            box.TextAlign = HorizontalAlignment.Right
        Next
        Me._sentBox.Text = "0"
        Me._noReplyBox.Text = "0"
        Me._maxBox.Text = "0"
        Me._averageBox.Text = "0"
        ' Stop and pause act only while a scan runs; the list's button waits for a selection.
        Me._stopButton.Enabled = False
        Me._stopPingButton.Enabled = False
        Me._stopPingsMenuItem.Enabled = False
        Me._pauseButton.Enabled = False
        Me._pausePingButton.Enabled = False
        Me._pausePingsMenuItem.Enabled = False
        Me._pingSelectedButton.Enabled = False
        Me._mainTable.ListViewItemSorter = _columnSorter
        Me._filterTable.ListViewItemSorter = _columnSorter
        Me._lineTimesRadio.Checked = True
        Me._pieOnlinePercentRadio.Checked = True
        Me._lastValueRadio.Checked = True
        Me._autoUpdatePieChartCheck.Checked = True
        Me._autoUpdateStatsCheck.Checked = True
        Me._saveLineChartButton.Cursor = Cursors.Hand
        Me._savePieChartButton.Cursor = Cursors.Hand
        Me._saveLineChartButton.BorderStyle = BorderStyle.FixedSingle
        Me._savePieChartButton.BorderStyle = BorderStyle.FixedSingle

        ' The page view is kept off screen; the HTML buttons show its copy or its address.
        Me._browser.Visible = False
        Me._imageSaveDialog.DefaultExt = "png"

        Me.Controls.AddRange(New Control() {Me._extraCommandsPanel, Me._tabControl, Me._automationPanel, Me._statisticsPanel, Me._mainButtonsPanel,
            Me._rightChartPanel, Me._browser, Me._statusBar, Me._toolBar, Me._menuStrip})
        Me.MainMenuStrip = Me._menuStrip
        Me.Text = ResourceStrings.Texts(627)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

        Me.InitializeLayout()
    End Sub

End Class
