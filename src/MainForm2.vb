#Region "Imports"
Imports System.Management
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This holds the non-visual components created by the designer. Everything in it is disposed
    ''' together in Dispose.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field carries its Handles clauses with it. If the field is assigned a new
    ''' control, the handlers move to the new object and the old one stops raising them.
    ''' </summary>
    Friend WithEvents _stopButton As System.Windows.Forms.Button
    Friend WithEvents _pauseButton As System.Windows.Forms.Button
    Friend WithEvents _pingButton As System.Windows.Forms.Button
    Friend WithEvents _minimumLabel As System.Windows.Forms.Label
    Friend WithEvents _averageLabel As System.Windows.Forms.Label
    Friend WithEvents _lostCountLabel As System.Windows.Forms.Label
    Friend WithEvents _minimumValueLabel As System.Windows.Forms.Label
    Friend WithEvents _maximumValueLabel As System.Windows.Forms.Label
    Friend WithEvents _averageValueLabel As System.Windows.Forms.Label
    Friend WithEvents _autoUpdateStatisticsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _lastValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _averageValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _minimumValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _maximumValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _lineChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents _autoUpdateLineChartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _autoUpdatePieChartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _pieChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents _sidePanel As System.Windows.Forms.Panel
    Friend WithEvents _pingTimeLabel As System.Windows.Forms.Label
    Friend WithEvents _timeoutLabel As System.Windows.Forms.Label
    Friend WithEvents _ttlLabel As System.Windows.Forms.Label
    Friend WithEvents _pingSizeLabel As System.Windows.Forms.Label
    Friend WithEvents _pingCountLabel As System.Windows.Forms.Label
    Friend WithEvents _pingTimeBox As System.Windows.Forms.TextBox
    Friend WithEvents _timeoutBox As System.Windows.Forms.TextBox
    Friend WithEvents _ttlBox As System.Windows.Forms.TextBox
    Friend WithEvents _pingSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents _pingCountBox As System.Windows.Forms.TextBox
    Friend WithEvents _lostLabel As System.Windows.Forms.Label
    Friend WithEvents _sentBox As System.Windows.Forms.Label
    Friend WithEvents _sentLabel As System.Windows.Forms.Label
    Friend WithEvents _receivedBox As System.Windows.Forms.Label
    Friend WithEvents _maximumLabel As System.Windows.Forms.Label
    Friend WithEvents _receivedLabel As System.Windows.Forms.Label
    Friend WithEvents _statisticsPanel As System.Windows.Forms.Panel
    Friend WithEvents _statisticsInnerPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _statisticsInnerPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _exitButton As System.Windows.Forms.Button
    Friend WithEvents _mainButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents _chartParametersPanel As System.Windows.Forms.Panel
    Friend WithEvents _parametersPanel As System.Windows.Forms.Panel
    Friend WithEvents _redLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents _orangeLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents _redLimitLabel As System.Windows.Forms.Label
    Friend WithEvents _orangeLimitLabel As System.Windows.Forms.Label
    Friend WithEvents _statisticsInnerPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _toolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents _helpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _zoomInToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _copyToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _saveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _findToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _printToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _selectAllToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _pingToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _stopToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _pauseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _exitToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _zoomOutToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _editTextToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _textEditorBox As System.Windows.Forms.RichTextBox
    Friend WithEvents _saveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _editorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _contextPingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextTraceRouteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _contextCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _contextSelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents _menuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents _fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileMenuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _printMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileMenuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editMenuSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _editSelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editMenuSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _findMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _zoomInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _zoomOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpSubMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _printPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents _toolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _startPingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pauseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _stopPingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _savePieChartButton As System.Windows.Forms.PictureBox
    Friend WithEvents _saveLineChartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _savePieChartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsMenuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _imageSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _saveLineChartButton As System.Windows.Forms.PictureBox
    Friend WithEvents _newMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _previewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _contextResolveDnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextWhoisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextPortScanMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _traceRouteToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _resolveDnsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _whoisToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _portScanToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolsMenuSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _portScanMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _traceRouteToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _resolveDnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _whoisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pingHostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pingHostToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _contextSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _showLinePointsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _contextBrowserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextConnectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextWebToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextTelnetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextRawMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextRloginMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextAlexaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextInternetArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSearchEngineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _contextRemoteDesktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _browserToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _remoteDesktopToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _sshToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _telnetToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _rloginToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _rawToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _alexaToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _internetArchiveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _searchEngineToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _toolSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _toolsMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _browserMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents _toolsMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _textEditorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextTextEditorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextCustomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextWmiQueriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _wmiQueryToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _wmiQueriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _showLinesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _autoScrollCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _toolsMenuSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _trackBar As System.Windows.Forms.TrackBar
    Friend WithEvents _trackBarPanel As System.Windows.Forms.Panel
    Friend WithEvents _systemTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _systemTrayToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _notifyIcon As System.Windows.Forms.NotifyIcon

#Region "Variáveis Globais"

    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent, so these
    ''' two copy the Preferences thresholds at that moment. A later change to Preferences does not
    ''' reach an open form unless these fields are assigned again.
    ''' </summary>
    Friend LowerBound As Integer = Preferences.LowThreshold
    Friend UpperBound As Integer = Preferences.HighThreshold
    ''' <summary>
    ''' This is Nothing until assigned. String concatenation treats it as empty, but members called
    ''' on it, such as Length, throw.
    ''' </summary>
    Friend DocumentTitle As String
    Private Offset As Integer = 128
    Private Rounds As Integer = 1
    Private Seed As Integer = 1000
    Private DelayMs As Long = 10000000
    Private MaxIterations As Integer = 0
    ''' <summary>
    ''' This field is separate from IsRunning further down, even though Visual Basic ignores case.
    ''' Both start as False.
    ''' </summary>
    Private _isRunning As Boolean
    ''' <summary>
    ''' These percentages start at 0.0 and keep that value until they are computed. Code that reads
    ''' them before any reply arrives sees zero, not an error.
    ''' </summary>
    Private LowerPercent As Double
    Private MidPercent As Double
    Private UpperPercent As Double
    Private FailedPercent As Double
    ''' <summary>
    ''' These counters are Long, so they have a 64-bit range and cannot overflow during a long ping
    ''' run the way a 32-bit Integer could. Each starts at 0.
    ''' </summary>
    Private LowerCount As Long
    Private MidCount As Long
    Private UpperCount As Long
    Private FailedCount As Long
    ''' <summary>
    ''' Like the other counters, it starts at 0. Any percentage derived by dividing by it must
    ''' handle the zero case, or Double division will yield NaN or Infinity.
    ''' </summary>
    Private TotalCount As Long
    ''' <summary>
    ''' This is a Double, while _elapsedTicks is a Long. Comparing the two converts the Long to
    ''' Double.
    ''' </summary>
    Private NextRefreshTicks As Double
    Private RefreshInterval As Integer = 1000000
    ''' <summary>
    ''' It is declared without New, so it stays Nothing until assigned. Any append before that point
    ''' raises a NullReferenceException.
    ''' </summary>
    Private PendingOutput As System.Text.StringBuilder
    Private IsClosing As Boolean
    ''' <summary>
    ''' This field is distinct from _isRunning above, because the leading underscore makes a
    ''' different name. Setting one leaves the other unchanged.
    ''' </summary>
    Private IsRunning As Boolean
    Private IsPaused As Boolean
    Private IsStarting As Boolean
    ''' <summary>
    ''' This is Nothing until a target is set, so code that reads it before then must handle the
    ''' null.
    ''' </summary>
    Private _targetHost As String
    Private _gridSpacing As Integer
    Private _elapsedTicks As Long
    ''' <summary>
    ''' Both lists are created once per form instance and start empty. Clearing them keeps the same
    ''' list objects, while assigning new ones replaces them.
    ''' </summary>
    Private Scores As List(Of Double) = New List(Of Double)
    Private Timestamps As List(Of String) = New List(Of String)
    ''' <summary>
    ''' It starts at 0, which is also the first valid index, so "nothing selected" cannot be told
    ''' apart from "first slice selected" by the default value alone.
    ''' </summary>
    Private _selectedSlice As Integer
    Private _autoRefresh As Boolean
    Private _colorIndex As Integer = 10
    ''' <summary>
    ''' Visual Basic takes the upper index here, not the length, so this array has four elements
    ''' (indices 0 to 3). All of them start at 0.0.
    ''' </summary>
    Private PercentBuckets() As Double = New Double(3) {}
    Private _canvas As ChartRenderer
    ''' <summary>
    ''' This starts as False, so chart drawing stays off until it is set explicitly.
    ''' </summary>
    Private _chartsEnabled As Boolean
    ''' <summary>
    ''' This starts at 0, the first character of the text.
    ''' </summary>
    Private _printCharIndex As Integer
    Private _chartRenderer As ImageSource
    Private _chartImage As Image
    ''' <summary>
    ''' One editor instance is created with the form and lives for the form's lifetime. It is not
    ''' created from the designer.
    ''' </summary>
    Private _editor As PrintableRichTextBox = New PrintableRichTextBox
    ''' <summary>
    ''' This starts as False and stays False during construction. Handlers that fire while controls
    ''' are still being set up can check it.
    ''' </summary>
    Private _isLoaded As Boolean

#End Region

#Region "Construtor"
    ''' <summary>
    ''' The field initializers above have already run by the time this body starts. Every WithEvents
    ''' control field is still Nothing until InitializeComponent returns, so no control may be
    ''' touched before this call.
    ''' </summary>
    Public Sub New()
        ' Chamada necessária pelo designer.
        InitializeComponent()
        ' Adicione quaisquer inicializações depois da chamada InitializeComponent().
    End Sub
#End Region

#Region "Destruidor"
    'O Form substitui o método Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Finally makes sure the base Form releases its window handle and child controls even
        ' if disposing the component container throws.
        Try
            ' The flag is True when called through Dispose() and False when called from the
            ' finalizer. Managed components are released only in the first case. The null check
            ' covers a form whose container was never assigned.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This must run last so the base class can clean up after the components it may still
            ' reference.
            MyBase.Dispose(e)
        End Try
    End Sub
#End Region

End Class
