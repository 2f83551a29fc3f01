<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class WmiWindow
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._stopButton = New System.Windows.Forms.Button()
        Me._pauseButton = New System.Windows.Forms.Button()
        Me._makeQueriesButton = New System.Windows.Forms.Button()
        Me._sidePanel = New System.Windows.Forms.Panel()
        Me._userLabel = New System.Windows.Forms.Label()
        Me._hostLabel = New System.Windows.Forms.Label()
        Me._userBox = New System.Windows.Forms.TextBox()
        Me._hostBox = New System.Windows.Forms.TextBox()
        Me._manualQueriesLabel = New System.Windows.Forms.Label()
        Me._moreQueriesPanel = New System.Windows.Forms.Panel()
        Me._exitButton = New System.Windows.Forms.Button()
        Me._mainButtonsPanel = New System.Windows.Forms.Panel()
        Me._parametersPanel = New System.Windows.Forms.Panel()
        Me._toolBar = New System.Windows.Forms.ToolStrip()
        Me._helpToolButton = New System.Windows.Forms.ToolStripButton()
        Me._maximizeToolButton = New System.Windows.Forms.ToolStripButton()
        Me._copyToolButton = New System.Windows.Forms.ToolStripButton()
        Me._saveToolButton = New System.Windows.Forms.ToolStripButton()
        Me._findToolButton = New System.Windows.Forms.ToolStripButton()
        Me._printToolButton = New System.Windows.Forms.ToolStripButton()
        Me._selectAllToolButton = New System.Windows.Forms.ToolStripButton()
        Me._portScanToolButton = New System.Windows.Forms.ToolStripButton()
        Me._stopToolButton = New System.Windows.Forms.ToolStripButton()
        Me._pauseToolButton = New System.Windows.Forms.ToolStripButton()
        Me._exitToolButton = New System.Windows.Forms.ToolStripButton()
        Me._minimizeToolButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me._editTextToolButton = New System.Windows.Forms.ToolStripButton()
        Me._textEditorBox = New System.Windows.Forms.RichTextBox()
        Me._saveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me._editorContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._pingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._tracerouteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editorMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editorMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me._selectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printDocument = New System.Drawing.Printing.PrintDocument()
        Me._mainMenu = New System.Windows.Forms.MenuStrip()
        Me._fileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._saveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me._exitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me._selectAllTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me._findMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._maximizeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._minimizeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpSubMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._printPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me._toolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._startQueriesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pauseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._stopQueriesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me._imageSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me._newMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._previewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolBarSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me._resolveDnsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._whoisMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._portScanMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolBarSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._traceRouteToolButton = New System.Windows.Forms.ToolStripButton()
        Me._resolveDnsToolButton = New System.Windows.Forms.ToolStripButton()
        Me._whoisToolButton = New System.Windows.Forms.ToolStripButton()
        Me._portScannerToolButton = New System.Windows.Forms.ToolStripButton()
        Me._menuSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me._portScannerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._traceRouteEntryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._resolveDnsEntryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._whoisEntryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pingHostMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pingHostToolButton = New System.Windows.Forms.ToolStripButton()
        Me._saveContextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._passwordBox = New System.Windows.Forms.TextBox()
        Me._passwordLabel = New System.Windows.Forms.Label()
        Me._iconList = New System.Windows.Forms.ImageList(Me._components)
        Me._listButton = New System.Windows.Forms.Button()
        Me._listPortsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me._listPortsToolButton = New System.Windows.Forms.ToolStripButton()
        Me._resultTable = New BufferedListView()
        Me._webUtilitiesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._alexaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetArchiveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchEngineMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._connectMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._sshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._telnetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rloginMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rawMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._browserMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me._remoteDesktopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolBarSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me._toolBarSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me._browseToolButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._remoteDesktopToolButton = New System.Windows.Forms.ToolStripButton()
        Me._sshToolButton = New System.Windows.Forms.ToolStripButton()
        Me._telnetToolButton = New System.Windows.Forms.ToolStripButton()
        Me._rloginToolButton = New System.Windows.Forms.ToolStripButton()
        Me._rawToolButton = New System.Windows.Forms.ToolStripButton()
        Me._toolBarSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me._alexaToolButton = New System.Windows.Forms.ToolStripButton()
        Me._internetArchiveToolButton = New System.Windows.Forms.ToolStripButton()
        Me._searchEngineToolButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._navigateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._connectTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._remoteDesktopTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._sshTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._telnetTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rloginTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._rawTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._webUtilitiesTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._alexaTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetArchiveTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchEngineTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._wmiTitlesCheckedList = New System.Windows.Forms.CheckedListBox()
        Me._wmiClassesCheckedList = New System.Windows.Forms.CheckedListBox()
        Me._manualQueriesBox = New System.Windows.Forms.TextBox()
        Me._infoLabel = New System.Windows.Forms.Label()
        Me._sideTopLabel = New System.Windows.Forms.Label()
        Me._firstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._textEditorItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._textEditorMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._printEditorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._customMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._customItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._queryButton = New System.Windows.Forms.ToolStripButton()
        Me._menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._queriesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._queriesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._describeCheckBox = New System.Windows.Forms.CheckBox()
        Me._progressBar = New System.Windows.Forms.ProgressBar()
        Me._aboutSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._aboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._systemTrayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._systemTraySeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._systemTrayButton = New System.Windows.Forms.ToolStripButton()
        Me._notifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me._mainMenu.SuspendLayout()
        Me._toolBar.SuspendLayout()
        Me._editorContextMenu.SuspendLayout()
        Me._mainButtonsPanel.SuspendLayout()
        Me._parametersPanel.SuspendLayout()
        Me._sidePanel.SuspendLayout()
        Me._moreQueriesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        '_mainMenu
        '
        Me._mainMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me._mainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._fileMenuItem, Me._editMenuItem, Me._viewMenuItem, Me._toolsMenuItem, Me._helpMenuItem})
        Me._fileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._newMenuItem, Me._textEditorItem, Me._saveMenuItem, Me._menuSeparator8, Me._previewMenuItem, Me._printMenuItem, Me._systemTraySeparator, Me._systemTrayMenuItem, Me._menuSeparator, Me._exitMenuItem})
        Me._editMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._copyTopMenuItem, Me._menuSeparator10, Me._selectAllTopMenuItem, Me._menuSeparator11, Me._findMenuItem})
        Me._viewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._maximizeMenuItem, Me._minimizeMenuItem})
        Me._toolsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._listPortsMenuItem, Me._startQueriesMenuItem, Me._pauseMenuItem, Me._stopQueriesMenuItem, Me._menuSeparator5, Me._pingHostMenuItem, Me._traceRouteEntryMenuItem, Me._resolveDnsEntryMenuItem, Me._whoisEntryMenuItem, Me._portScannerMenuItem, Me._queriesMenu, Me._navigateMenuItem, Me._menuSeparator13, Me._connectTopMenuItem, Me._webUtilitiesTopMenuItem, Me._menuSeparator14, Me._customItem})
        Me._connectTopMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._remoteDesktopTopMenuItem, Me._sshTopMenuItem, Me._telnetTopMenuItem, Me._rloginTopMenuItem, Me._rawTopMenuItem})
        Me._webUtilitiesTopMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._alexaTopMenuItem, Me._internetArchiveTopMenuItem, Me._searchEngineTopMenuItem})
        Me._helpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._helpSubMenuItem, Me._aboutSeparator, Me._aboutMenuItem})
        '
        '_editorContextMenu
        '
        Me._editorContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._pingMenuItem, Me._tracerouteMenuItem, Me._resolveDnsMenuItem, Me._whoisMenuItem, Me._portScanMenuItem, Me._queriesMenuItem, Me._browserMenuItem, Me._menuSeparator18, Me._connectMenuItem, Me._webUtilitiesMenuItem, Me._customMenu, Me._editorMenuSeparator1, Me._copyMenuItem, Me._selectAllMenuItem, Me._editorMenuSeparator2, Me._textEditorMenu, Me._saveContextMenuItem, Me._printEditorMenuItem})
        Me._connectMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._remoteDesktopMenuItem, Me._sshMenuItem, Me._telnetMenuItem, Me._rloginMenuItem, Me._rawMenuItem})
        Me._webUtilitiesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._alexaMenuItem, Me._internetArchiveMenuItem, Me._searchEngineMenuItem})
        '
        '_toolBar
        '
        Me._toolBar.Dock = System.Windows.Forms.DockStyle.None
        Me._toolBar.AutoSize = False
        Me._toolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._toolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._listPortsToolButton, Me._portScanToolButton, Me._pauseToolButton, Me._stopToolButton, Me._toolBarSeparator1, Me._saveToolButton, Me._printToolButton, Me._editTextToolButton, Me._toolBarSeparator2, Me._copyToolButton, Me._selectAllToolButton, Me._findToolButton, Me._maximizeToolButton, Me._minimizeToolButton, Me._toolBarSeparator3, Me._pingHostToolButton, Me._traceRouteToolButton, Me._resolveDnsToolButton, Me._whoisToolButton, Me._portScannerToolButton, Me._queryButton, Me._browseToolButton, Me._toolBarSeparator4, Me._remoteDesktopToolButton, Me._sshToolButton, Me._telnetToolButton, Me._rloginToolButton, Me._rawToolButton, Me._toolBarSeparator5, Me._alexaToolButton, Me._internetArchiveToolButton, Me._searchEngineToolButton, Me._toolBarSeparator6, Me._helpToolButton, Me._systemTrayButton, Me._toolBarSeparator7, Me._exitToolButton})
        '
        '_mainButtonsPanel
        '
        Me._mainButtonsPanel.Controls.Add(Me._listButton)
        Me._mainButtonsPanel.Controls.Add(Me._pauseButton)
        Me._mainButtonsPanel.Controls.Add(Me._stopButton)
        Me._mainButtonsPanel.Controls.Add(Me._exitButton)
        '
        '_parametersPanel
        '
        Me._hostLabel.AutoSize = False
        Me._hostLabel.Width = 70
        Me._hostLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._userLabel.AutoSize = False
        Me._userLabel.Width = 70
        Me._userLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._passwordLabel.AutoSize = False
        Me._passwordLabel.Width = 70
        Me._passwordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._passwordBox.UseSystemPasswordChar = True
        Me._parametersPanel.Controls.Add(Me._hostLabel)
        Me._parametersPanel.Controls.Add(Me._hostBox)
        Me._parametersPanel.Controls.Add(Me._userLabel)
        Me._parametersPanel.Controls.Add(Me._userBox)
        Me._parametersPanel.Controls.Add(Me._passwordLabel)
        Me._parametersPanel.Controls.Add(Me._passwordBox)
        Me._parametersPanel.Controls.Add(Me._makeQueriesButton)
        '
        '_sidePanel
        '
        Me._wmiTitlesCheckedList.IntegralHeight = False
        Me._wmiClassesCheckedList.IntegralHeight = False
        Me._manualQueriesBox.Multiline = True
        Me._manualQueriesBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._manualQueriesBox.WordWrap = False
        Me._moreQueriesPanel.Controls.Add(Me._manualQueriesLabel)
        Me._moreQueriesPanel.Controls.Add(Me._manualQueriesBox)
        Me._sidePanel.Controls.Add(Me._sideTopLabel)
        Me._sidePanel.Controls.Add(Me._wmiTitlesCheckedList)
        Me._sidePanel.Controls.Add(Me._wmiClassesCheckedList)
        Me._sidePanel.Controls.Add(Me._infoLabel)
        Me._sidePanel.Controls.Add(Me._moreQueriesPanel)
        '
        '_resultTable
        '
        Me._resultTable.Size = New System.Drawing.Size(791, 232)
        '
        '_textEditorBox
        '
        Me._textEditorBox.ContextMenuStrip = Me._editorContextMenu
        Me._textEditorBox.HideSelection = False
        Me._textEditorBox.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0!)
        Me._describeCheckBox.AutoSize = True
        '
        '_printPreviewDialog
        '
        Me._printPreviewDialog.Document = Me._printDocument
        '
        'WmiWindow
        '
        Me.Controls.Add(Me._describeCheckBox)
        Me.Controls.Add(Me._progressBar)
        Me.Controls.Add(Me._resultTable)
        Me.Controls.Add(Me._textEditorBox)
        Me.Controls.Add(Me._mainButtonsPanel)
        Me.Controls.Add(Me._parametersPanel)
        Me.Controls.Add(Me._sidePanel)
        Me.Controls.Add(Me._toolBar)
        Me.Controls.Add(Me._mainMenu)
        Me.MainMenuStrip = Me._mainMenu
        Me.Name = StringLookup.GetString2(-118236707)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me._mainMenu.ResumeLayout(False)
        Me._toolBar.ResumeLayout(False)
        Me._editorContextMenu.ResumeLayout(False)
        Me._mainButtonsPanel.ResumeLayout(False)
        Me._parametersPanel.ResumeLayout(False)
        Me._sidePanel.ResumeLayout(False)
        Me._moreQueriesPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents _stopButton As System.Windows.Forms.Button
    Friend WithEvents _pauseButton As System.Windows.Forms.Button
    Friend WithEvents _makeQueriesButton As System.Windows.Forms.Button
    Friend WithEvents _sidePanel As System.Windows.Forms.Panel
    Friend WithEvents _userLabel As System.Windows.Forms.Label
    Friend WithEvents _hostLabel As System.Windows.Forms.Label
    Friend WithEvents _userBox As System.Windows.Forms.TextBox
    Friend WithEvents _hostBox As System.Windows.Forms.TextBox
    Friend WithEvents _manualQueriesLabel As System.Windows.Forms.Label
    Friend WithEvents _moreQueriesPanel As System.Windows.Forms.Panel
    Friend WithEvents _exitButton As System.Windows.Forms.Button
    Friend WithEvents _mainButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents _parametersPanel As System.Windows.Forms.Panel
    Friend WithEvents _toolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents _helpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _maximizeToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _copyToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _saveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _findToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _printToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _selectAllToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _portScanToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _stopToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _pauseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _exitToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _minimizeToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _editTextToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _textEditorBox As System.Windows.Forms.RichTextBox
    Friend WithEvents _saveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _editorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _pingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tracerouteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editorMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _copyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editorMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _selectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents _mainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents _fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _copyTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _selectAllTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _findMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _maximizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _minimizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpSubMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents _toolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _startQueriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pauseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _stopQueriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _imageSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _newMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _previewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolBarSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _resolveDnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _whoisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _portScanMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolBarSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _traceRouteToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _resolveDnsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _whoisToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _portScannerToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _menuSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _portScannerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _traceRouteEntryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _resolveDnsEntryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _whoisEntryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pingHostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pingHostToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _saveContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _passwordBox As System.Windows.Forms.TextBox
    Friend WithEvents _passwordLabel As System.Windows.Forms.Label
    Friend WithEvents _iconList As System.Windows.Forms.ImageList
    Friend WithEvents _listButton As System.Windows.Forms.Button
    Friend WithEvents _listPortsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _listPortsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _resultTable As BufferedListView
    Friend WithEvents _webUtilitiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _alexaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchEngineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _connectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _telnetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rloginMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rawMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _browserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _remoteDesktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolBarSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _browseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _remoteDesktopToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _sshToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _telnetToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _rloginToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _rawToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _alexaToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _internetArchiveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _searchEngineToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _navigateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _connectTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _remoteDesktopTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sshTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _telnetTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rloginTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rawTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _webUtilitiesTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _alexaTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetArchiveTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchEngineTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _wmiTitlesCheckedList As System.Windows.Forms.CheckedListBox
    Friend WithEvents _wmiClassesCheckedList As System.Windows.Forms.CheckedListBox
    Friend WithEvents _manualQueriesBox As System.Windows.Forms.TextBox
    Friend WithEvents _infoLabel As System.Windows.Forms.Label
    Friend WithEvents _sideTopLabel As System.Windows.Forms.Label
    Friend WithEvents _firstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _textEditorItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _textEditorMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printEditorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _queryButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _queriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _queriesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _describeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents _aboutSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _systemTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _systemTraySeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _systemTrayButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _notifyIcon As System.Windows.Forms.NotifyIcon

    Private _maxThreads As Integer = 20
    Private _rangeEnd As Integer = 150
    Private _stopRequested As Boolean
    Private _scanning As Boolean
    Private _hostAddress As System.Net.IPAddress
    Private _hostName As String
    Friend _portCounts(65535) As Integer
    Friend Entries As New System.Collections.Generic.Dictionary(Of String, NamedFlag)
    Friend Details As New System.Collections.Generic.Dictionary(Of String, SearchTermSet)
    Friend _titles() As String
    Friend ItemCount As Integer = 36
    Friend GroupNames(ItemCount) As String
    Friend GroupDetails(ItemCount) As String
    Friend GroupItems(ItemCount) As System.Collections.Generic.List(Of String)
    Friend _defaultPort As Integer = Preferences.LowThreshold
    Friend _defaultTimeout As Integer = Preferences.HighThreshold
    Friend AppName As String
    Private _bufferSize As Integer = 128
    Private _repeatCount As Integer = 1
    Private _maxQueries As Integer = 1000
    Private _timeoutTicks As Long = 10000000L
    Private _currentIndex As Integer = 0
    Private _isPaused As Boolean
    Private _elapsedSeconds As Double
    Private _averageSeconds As Double
    Private _totalSeconds As Double
    Private _bytesSent As Long
    Private _bytesReceived As Long
    Private _packetsSent As Long
    Private _packetsReceived As Long
    Private _totalBytes As Long
    Private _isRunning As Boolean
    Private _matchCount As Integer
    Private _isLoaded As Boolean
    Private _portIndex As Integer
    Private _isScanning As Boolean
    Private _abortRequested As Boolean
    Private _isActive As Boolean
    Private _paused As Boolean
    Private _closeRequested As Boolean
    Private _charOffset As Integer
    Private _imageLoader As ImageSource
    Private _logoImage As System.Drawing.Image
    Private _options As New PrintableRichTextBox
    Private _running As Boolean
    Private _isDone As Boolean
    Private _isClosing As Boolean

End Class
