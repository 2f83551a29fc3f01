Imports System.Drawing.Printing
Imports System.Management

Partial Friend NotInheritable Class MainForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The IContainer interface only exposes Dispose and the component list, so the container is
    ''' released through Dispose(disposing) below.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent creates and wires the controls. Until it returns, every WithEvents field
    ''' below is Nothing, so nothing in New may touch a control before this call.
    ''' </summary>
    Friend Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is False, no managed objects are touched here and only the base cleanup runs.
    ''' MyBase.Dispose is called on both paths, after the container, so base cleanup is never
    ''' skipped.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' _components is Nothing unless something assigns it a container. The check keeps
            ' Dispose from throwing NullReferenceException in that case.
            If _components IsNot Nothing Then _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to these fields. Assigning a new object to a
    ''' field moves its handlers to that object. Turning one into a plain field breaks every Handles
    ''' clause that names it.
    ''' </summary>
    Friend WithEvents LabelAddress As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents TextEditor As System.Windows.Forms.RichTextBox
    Friend WithEvents ImageSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ResolveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PingHostButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TraceRouteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResolveDomainButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WhoisDomainButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PortScanButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReduceButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExpandButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FindButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditTextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Shadows hides the inherited Form.HelpButton Boolean property. Inside this class the name
    ''' refers to this toolbar button, so the form's own help-button setting can only be reached as
    ''' MyBase.HelpButton.
    ''' </summary>
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents EditorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuPing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTraceRoute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuResolveDns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWhoisDomain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPortScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocumentComponent As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PingHostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolveDnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisDomainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortScannerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DomainNameLabel As System.Windows.Forms.Label
    Friend WithEvents DomainExtensionLabel As System.Windows.Forms.Label
    Friend WithEvents IpAddressLabel As System.Windows.Forms.Label
    Friend WithEvents DotLabel As System.Windows.Forms.Label
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WebUtilitiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlexaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEngineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelnetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RloginMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RawMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteDesktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BrowseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoteDesktopButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TelnetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RloginButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RawButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BotSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlexaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents InternetArchiveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SearchEngineButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BrowseMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BrowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteDesktopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SshMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelnetMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RloginMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RawMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebUtilitiesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlexaMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetArchiveMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEngineMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTextEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextEditorItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WmiQueryButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QueriesWmiToolMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueriesWmiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpSubMenu As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim declares Private fields. These string fields start as Nothing, not as an
    ''' empty string, so any read before the first assignment must allow for Nothing.
    ''' </summary>
    Dim _currentHost As String
    Dim _currentDomain As String
    ''' <summary>
    ''' Boolean fields start False. The form therefore begins with _isBusy, _isClosing and
    ''' _isClosing2 all cleared.
    ''' </summary>
    Dim _isBusy As Boolean
    Dim _currentFilePath As String
    Dim _isClosing As Boolean
    ''' <summary>
    ''' An Integer field starts at 0 on each new instance of the form.
    ''' </summary>
    Dim _printOffset As Integer
    Dim _imageLoader As ImageSource
    ''' <summary>
    ''' _pageImage starts as Nothing. Code that draws or saves it must check for Nothing first.
    ''' </summary>
    Dim _pageImage As System.Drawing.Image
    ''' <summary>
    ''' This initializer runs on every construction, before InitializeComponent is called. From then
    ''' on _printBuffer is never Nothing, even though it is not placed on the form.
    ''' </summary>
    Dim _printBuffer As New PrintableRichTextBox
    Friend WithEvents TopSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BotSystemTrayButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Dim _isClosing2 As Boolean
End Class
