<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class MainWindow
    Inherits System.Windows.Forms.Form

    'Requerida pelo Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so methods bound with a Handles clause follow the
    ''' field. Assigning a different control moves those handlers to it, and assigning Nothing
    ''' detaches them. The fields are Friend, so any code in the assembly can do this.
    ''' </summary>
    Friend WithEvents _browser As System.Windows.Forms.WebBrowser
    Friend WithEvents _statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents _statusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _progressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents _imageList As System.Windows.Forms.ImageList
    Friend WithEvents _toolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents _startPingButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _stopPingButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _wordListBox As System.Windows.Forms.ListBox
    Friend WithEvents _searchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _pausePingButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _offlineTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _filteredTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _filteredRedCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _filteredYellowCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _filteredWhiteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _generalTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _tabControl As System.Windows.Forms.TabControl
    Friend WithEvents _pingSelectedButton As System.Windows.Forms.Button
    Friend WithEvents _automationPanel As System.Windows.Forms.Panel
    Friend WithEvents _showHtmlButton As System.Windows.Forms.Button
    Friend WithEvents _openInBrowserButton As System.Windows.Forms.Button
    Friend WithEvents _menuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents _fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _startPingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _textEditorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _previewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _systemTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pingHostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _traceRouteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _resolveDnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _whoisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _portScanMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _wmiQueriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _browseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _connectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _remoteDesktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _telnetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rloginMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rawMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _webToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _alexaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchEngineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _copyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _selectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _findMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpSubMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolBarPingHostButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarTraceRouteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarResolveDnsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarWhoisButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarPortScanButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarWmiQueryButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarBrowseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarRemoteDesktopButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarTelnetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarRloginButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarRawButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarAlexaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarInternetArchiveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSearchEngineButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarSelectAllButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarCopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarFindButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarEditTextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarSaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarPrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolBarHelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarSystemTrayButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolBarExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _rightChartPanel As System.Windows.Forms.Panel
    Friend WithEvents _trackBarPanel As System.Windows.Forms.Panel
    Friend WithEvents _trackBar As System.Windows.Forms.TrackBar
    Friend WithEvents _linePointsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _saveLineChartButton As System.Windows.Forms.PictureBox
    Friend WithEvents _savePieChartButton As System.Windows.Forms.PictureBox
    Friend WithEvents _redLimitLabel As System.Windows.Forms.Label
    Friend WithEvents _orangeLimitLabel As System.Windows.Forms.Label
    Friend WithEvents _redLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents _orangeLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents _chartParametersPanel As System.Windows.Forms.Panel
    Friend WithEvents _lastValueRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _averageValueRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _minValueRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _maxValueRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _autoUpdateLineChartCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _autoUpdatePieChartCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _pieChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents _lineChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents _pingTimeLabel As System.Windows.Forms.Label
    Friend WithEvents _pingTimeBox As System.Windows.Forms.TextBox
    Friend WithEvents _pingTimeoutBox As System.Windows.Forms.TextBox
    Friend WithEvents _pingCountLabel As System.Windows.Forms.Label
    Friend WithEvents _pingTimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents _pingCountBox As System.Windows.Forms.TextBox
    Friend WithEvents _pingTtlBox As System.Windows.Forms.TextBox
    Friend WithEvents _pingSizeLabel As System.Windows.Forms.Label
    Friend WithEvents _pingTtlLabel As System.Windows.Forms.Label
    Friend WithEvents _pingSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents _exitButton As System.Windows.Forms.Button
    Friend WithEvents _pauseButton As System.Windows.Forms.Button
    Friend WithEvents _stopButton As System.Windows.Forms.Button
    Friend WithEvents _pingButton As System.Windows.Forms.Button
    Friend WithEvents _statisticsPanel As System.Windows.Forms.Panel
    Friend WithEvents _mainButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents _showHtmlPanel As System.Windows.Forms.Panel
    Friend WithEvents _autoPingCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _filterLabel As System.Windows.Forms.Label
    Friend WithEvents _autoUpdateStatsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _sentLabel As System.Windows.Forms.Label
    Friend WithEvents _averageLabel As System.Windows.Forms.Label
    Friend WithEvents _noReplyBox As System.Windows.Forms.Label
    Friend WithEvents _averageBox As System.Windows.Forms.Label
    Friend WithEvents _maxLabel As System.Windows.Forms.Label
    Friend WithEvents _sentBox As System.Windows.Forms.Label
    Friend WithEvents _noReplyLabel As System.Windows.Forms.Label
    Friend WithEvents _maxBox As System.Windows.Forms.Label
    Friend WithEvents _minBox As System.Windows.Forms.Label
    Friend WithEvents _minLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The main, filtered and offline tables share one list view type, so a change to that type
    ''' affects all three.
    ''' </summary>
    Friend WithEvents _offlineTable As BufferedListView
    Friend WithEvents _filterTable As BufferedListView
    Friend WithEvents _mainTable As BufferedListView
    Friend WithEvents _lineTimesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _lineOnlinePercentRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _pieOnlinePercentRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _pieTimesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _pieTimesPanel As System.Windows.Forms.Panel
    Friend WithEvents _lineTimesPanel As System.Windows.Forms.Panel
    Friend WithEvents _stopPingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _forceStopCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _extraCommandsPanel As System.Windows.Forms.Panel
    Friend WithEvents _pausePingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _pingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _traceRouteContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _resolveDnsContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _whoisContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _portScanContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _wmiContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _browseContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _connectContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _remoteDesktopContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sshContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _telnetContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rloginContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rawContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _webToolsContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _alexaContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetArchiveContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchEngineContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _selectAllContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _copyContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _textEditorContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _imageSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _saveDialog As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' If this icon is not hidden or disposed on exit, it can stay in the notification area until
    ''' the pointer passes over it.
    ''' </summary>
    Friend WithEvents _notifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents _printDocument As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' State fields without an initializer start at 0, False or Nothing until other code assigns
    ''' them. Reading a member of a collection before it is created throws NullReferenceException.
    ''' </summary>
    Private ElapsedMilliseconds As Long
    Private StartTicks As Long
    Private _hostEntries As Dictionary(Of String, NamedComponent)
    Private _hostNames As List(Of String)
    Private _hostStatsByName As Dictionary(Of String, SizedComponent)
    Private UnnamedGroups As Dictionary(Of String, NamedRows)
    Private PreviewCanvas As ChartRenderer
    Private GroupNames As List(Of String)
    Private UnnamedGroupKeys As List(Of String)
    Private _currentIndex As Integer
    ''' <summary>
    ''' ArrayList stores items as Object, so each read needs a cast. An item of the wrong type only
    ''' fails at that cast, not when it is added.
    ''' </summary>
    Private _extraColumns As New ArrayList
    ''' <summary>
    ''' The 14 base column headers, set by ApplyLocalizedText. An array declared without a size is
    ''' Nothing, not an empty array, and the same holds for Workers, SortedNames and UnnamedKeys.
    ''' </summary>
    Private _baseColumnNames(13) As String
    Private _pictureSize As System.Drawing.Size
    Private _isRunning As Boolean
    Private Workers() As PingMonitor
    Private SortedNames() As String
    Private NameCount As Integer
    Private UnnamedCounter As Integer
    Private SlotIndex As Integer
    Private ResetOnChange As Boolean
    ''' <summary>
    ''' From here to _autoStopSeconds the fields are Friend. Any code in the assembly can read and
    ''' write them, so a change to what they hold reaches beyond this form.
    ''' </summary>
    Friend _accessGate As New GeneratorOptions
    Friend ModeOneMax As Integer = Preferences.HighThreshold
    Friend ModeOneMin As Integer = Preferences.LowThreshold
    Friend ModeTwoMin As Integer = 100
    Friend ModeTwoMax As Integer = 200
    Friend GroupSize As Integer
    ''' <summary>
    ''' This is Long, unlike the Integer fields above it. Assigning it to an Integer throws
    ''' OverflowException once it exceeds 2,147,483,647.
    ''' </summary>
    Friend _autoStopSeconds As Long
    Private _columnSorter As New ListViewColumnSorter({"bytes", "bytes", "", "int", "int", "int", "int", "int", "int", "int", "int", "int", "", ""})
    Private UnnamedKeys() As String
    Private _documentLoaded As Boolean
    Private _autoPingEnabled As Boolean
    Private _htmlVisible As Boolean
    Private ThreadCount As Integer
    Private GroupsByName As Dictionary(Of String, NamedRows)
    Private TotalCount As Long
    Private MatchCount As Long
    Private _minGap As Long
    Private _maxGap As Long
    ''' <summary>
    ''' These Doubles start at 0.0. If one is divided by a count of zero, Double arithmetic gives
    ''' NaN or Infinity rather than throwing.
    ''' </summary>
    Private _averageRoundTrip As Double
    Private Scanning As Boolean
    Private _allValues As New List(Of Double)
    Private _isFiltering As Boolean
    Private GroupSizes As New List(Of Double)
    Private GroupKeysA As New List(Of String)
    Private CpuSamples As New List(Of Double)
    Private GroupKeysB As New List(Of String)
    Private _bucketCount As Integer
    Private Initialized As Boolean
    Private _chartSpacing As Integer = 10
    Private _chartEnabled As Boolean
    Private Dirty As Boolean
    Private _lastFirstPercent As Double
    Private _lastSecondPercent As Double
    Private _lastRoundTrip As Double
    Private _chartScale As Double
    Private _okPercent As Integer
    Private _bandPercents(3) As Double
    Private _minRoundTripMs As Double
    Private _maxRoundTripMs As Double
    Private _sumRoundTrip As Double
    Private _roundTripSpread As Double
    Private _startTicks As Long
    Private _lastSentTicks As Long
    Private _lastReplyTicks As Long
    Private _timeoutTicks As Long
    Private _intervalTicks As Long
    Private FreshScan As Boolean
    Private ScanAction As Integer
    Private PausedFlag As Boolean
    Private ExitRequested As Boolean
    Private ScanFinished As Boolean
    Private _startTicks2 As Long
    Private _isInitialized As Boolean
    Private _printOffset As Integer
    Private _logoSource As ImageSource
    Private _logoImage As System.Drawing.Image
    Private _printBox As New PrintableRichTextBox

End Class
