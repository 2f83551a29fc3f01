<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class MainForm6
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
    Friend _probeEntries(65535) As ProbeWorker.ItemStatus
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
