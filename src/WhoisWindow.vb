Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Runtime
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.ComponentModel

Partial Friend NotInheritable Class WhoisWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components registered in this container are disposed together when the form is disposed with
    ''' the flag set.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Assigning a WithEvents field attaches every Handles-clause handler for it to the new object
    ''' and detaches them from the old one. Replacing a control instance therefore keeps its
    ''' handlers wired.
    ''' </summary>
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents TextEditorBox As System.Windows.Forms.RichTextBox
    Friend WithEvents ImageSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents WhoisToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PingHostToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TraceRouteToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResolveDomainToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WhoisDomainToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PortScannerToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomOutToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ZoomInToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FindToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditTextToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TextSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents EditorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PingHostContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolveDomainContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisDomainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortScannerContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PingHostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResolveDomainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoisDomainContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortScannerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLabel1 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel2 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel3 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel4 As System.Windows.Forms.Label
    Friend WithEvents ContextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WebUtilitiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlexaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEngineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelnetContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RloginMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RawMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteDesktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BrowseBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BotSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoteDesktopBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SshBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TelnetBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RloginBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RawBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BotSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlexaBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents InternetArchiveBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SearchEngineBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BrowseContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteDesktopContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SshContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelnetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RloginContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RawContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebUtilitiesContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlexaContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetArchiveContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEngineContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEditorMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPrintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextEditorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WmiQueryToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WmiQueriesItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WmiQueriesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemTrayItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SystemTrayBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents HelpSubMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These fields start at their type defaults: False for the flags, Nothing for the references
    ''' and zero for the Int32.
    ''' </summary>
    Dim _isBusy As Boolean
    Dim _isBusy2 As Boolean
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until something assigns it, so a length or
    ''' comparison check must allow for Nothing.
    ''' </summary>
    Dim _currentPath As String
    Dim _cancelRequested As Boolean
    Dim _lastValue As Int32
    Dim _imageSource As ImageSource
    ''' <summary>
    ''' Field initializers run before the constructor body, so this editor already exists before
    ''' InitializeComponent runs and before any control field is set.
    ''' </summary>
    Dim _editor As New PrintableRichTextBox
    Dim _logoImage As Image
    Dim _isClosing As Boolean

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it, so no
    ''' control may be touched before this call.
    ''' </summary>
    Friend Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal e As Boolean)
        ' The flag is True only on an explicit Dispose call. When it is False the call comes from
        ' finalization, where other managed objects may already be finalized, so the container is
        ' left alone. The container can also be Nothing if no component was ever registered with
        ' it, hence the check.
        If e AndAlso Me._components IsNot Nothing Then
            Me._components.Dispose()
        End If
        ' The base call must run on both paths, because it releases the window handle and the
        ' child controls. Skipping it would leave them undisposed.
        MyBase.Dispose(e)
    End Sub
End Class
