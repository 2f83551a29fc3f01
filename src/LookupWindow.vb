Imports System.Drawing.Printing
Imports System.Management

Partial Friend NotInheritable Class LookupWindow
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
    Friend WithEvents SaveOutputButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The toolbar's help button. Its name differs from the inherited Form.HelpButton Boolean
    ''' property, so nothing here hides that property and the form's own help-button setting is
    ''' still reached as HelpButton.
    ''' </summary>
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ppd1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents sfd_ExportRange As System.Windows.Forms.SaveFileDialog
    Friend WithEvents rcmenu_main As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PingHostContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolveDomainContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisDomainContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortScanContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveOutputContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveOutputItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PingHostItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolveDomainItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisDomainItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortScanItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpandItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReduceItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DomainNameLabel As System.Windows.Forms.Label
    Friend WithEvents DomainExtensionLabel As System.Windows.Forms.Label
    Friend WithEvents IpAddressLabel As System.Windows.Forms.Label
    Friend WithEvents DotLabel As System.Windows.Forms.Label
    Friend WithEvents ContextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WebUtilitiesContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlexaContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetArchiveContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEngineContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SshContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelnetContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RloginContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RawContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NavigateContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteDesktopContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavigateButton As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavigateMenu As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents TextEditorMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextEditorItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WmiQueryButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WmiQueriesItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WmiQueriesMenu As System.Windows.Forms.ToolStripMenuItem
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
