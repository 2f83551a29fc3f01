Partial Friend NotInheritable Class WmiWindow
    Inherits System.Windows.Forms.Form
#Region "Variables"
    ''' <summary>
    ''' WithEvents lets handlers in any part of this partial class attach to a control with a
    ''' Handles clause. Assigning a new control to one of these fields moves those handlers to the
    ''' new control, and renaming a field breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents toolBarSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents resolveDnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents whoisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents portScanMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolBarSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Each action can have several separate controls, such as a context menu item, a top menu item
    ''' and a toolbar button. Enabling, disabling or relabelling one of them leaves the others
    ''' unchanged unless the code updates every matching field.
    ''' </summary>
    Friend WithEvents traceRouteToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents resolveDnsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents whoisToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents portScannerToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents portScannerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents traceRouteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents resolveDnsEntryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents whoisEntryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pingHostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pingHostToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents passwordBox As System.Windows.Forms.TextBox
    Friend WithEvents passwordLabel As System.Windows.Forms.Label
    Friend WithEvents iconList As System.Windows.Forms.ImageList
    Friend WithEvents listButton As System.Windows.Forms.Button
    Friend WithEvents listPortsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents listPortsToolButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This field has the type BufferedListView, not ListView. Code that creates or replaces
    ''' resultTable must supply a BufferedListView, or the assignment will not compile.
    ''' </summary>
    Friend WithEvents resultTable As BufferedListView
    Friend WithEvents webUtilitiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents alexaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents internetArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents searchEngineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents connectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents telnetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rloginMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rawMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents browserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents remoteDesktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolBarSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolBarSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents browseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolBarSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents remoteDesktopToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents sshToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents telnetToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents rloginToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents rawToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolBarSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents alexaToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents internetArchiveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents searchEngineToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolBarSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents navigateMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These Top items are fields separate from the like-named items such as connectMenuItem, so
    ''' each pair needs its own handler wiring.
    ''' </summary>
    Friend WithEvents connectTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents remoteDesktopTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sshTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents telnetTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rloginTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rawTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents webUtilitiesTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents alexaTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents internetArchiveTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents searchEngineTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wmiTitlesCheckedList As System.Windows.Forms.CheckedListBox
    Friend WithEvents wmiClassesCheckedList As System.Windows.Forms.CheckedListBox
    Friend WithEvents manualQueriesBox As System.Windows.Forms.TextBox
    Friend WithEvents infoLabel As System.Windows.Forms.Label
    Friend WithEvents sideTopLabel As System.Windows.Forms.Label
    Friend WithEvents firstSeparator As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
