Partial Class LookupWindow
    Inherits System.Windows.Forms.Form

    Friend WithEvents _rloginButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _rawButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _botSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _alexaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _internetArchiveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _searchEngineButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _browseMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _browseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _connectMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _remoteDesktopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sshMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _telnetMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rloginMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rawMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _webUtilitiesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _alexaMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetArchiveMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchEngineMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuTextEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _textEditorItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _customItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _wmiQueryButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _queriesWmiToolMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _queriesWmiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _helpSubMenu As System.Windows.Forms.ToolStripMenuItem
End Class
