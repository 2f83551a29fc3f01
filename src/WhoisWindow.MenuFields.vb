Partial Friend NotInheritable Class WhoisWindow
    Inherits System.Windows.Forms.Form

    Friend WithEvents BrowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomItemsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WmiQueryBotButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WmiQueriesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
