Partial Friend NotInheritable Class PingWindow
    Inherits System.Windows.Forms.Form

#Region "Designer"
    ''' <summary>
    ''' WithEvents lets a method in any part of this Partial class attach to these controls with a
    ''' Handles clause. Removing it turns such a clause into a compile error. Assigning a new
    ''' control to a field moves its Handles subscriptions to that control.
    ''' </summary>
    Friend WithEvents stopButton As System.Windows.Forms.Button
    Friend WithEvents pauseButton As System.Windows.Forms.Button
    Friend WithEvents pingButton As System.Windows.Forms.Button
    Friend WithEvents minimumLabel As System.Windows.Forms.Label
    Friend WithEvents averageLabel As System.Windows.Forms.Label
    Friend WithEvents lostCountLabel As System.Windows.Forms.Label
    Friend WithEvents minimumValueLabel As System.Windows.Forms.Label
    Friend WithEvents maximumValueLabel As System.Windows.Forms.Label
    Friend WithEvents averageValueLabel As System.Windows.Forms.Label
    Friend WithEvents autoUpdateStatisticsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lastValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents averageValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents minimumValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents maximumValueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents lineChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents autoUpdateLineChartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents autoUpdatePieChartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pieChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents sidePanel As System.Windows.Forms.Panel
    Friend WithEvents pingTimeLabel As System.Windows.Forms.Label
    Friend WithEvents timeoutLabel As System.Windows.Forms.Label
    Friend WithEvents ttlLabel As System.Windows.Forms.Label
    Friend WithEvents pingSizeLabel As System.Windows.Forms.Label
    Friend WithEvents pingCountLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The ping parameters are plain TextBoxes, so their values arrive as free text. Any numeric
    ''' use must parse them and cope with empty or non-numeric input.
    ''' </summary>
    Friend WithEvents pingTimeBox As System.Windows.Forms.TextBox
    Friend WithEvents timeoutBox As System.Windows.Forms.TextBox
    Friend WithEvents ttlBox As System.Windows.Forms.TextBox
    Friend WithEvents pingSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents pingCountBox As System.Windows.Forms.TextBox
    Friend WithEvents lostLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' sentBox and receivedBox are Labels, not TextBoxes, so the counts they show cannot be edited
    ''' by the user, unlike the parameter boxes.
    ''' </summary>
    Friend WithEvents sentBox As System.Windows.Forms.Label
    Friend WithEvents sentLabel As System.Windows.Forms.Label
    Friend WithEvents receivedBox As System.Windows.Forms.Label
    Friend WithEvents maximumLabel As System.Windows.Forms.Label
    Friend WithEvents receivedLabel As System.Windows.Forms.Label
    Friend WithEvents statisticsPanel As System.Windows.Forms.Panel
    Friend WithEvents statisticsInnerPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents statisticsInnerPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents exitButton As System.Windows.Forms.Button
    Friend WithEvents mainButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents chartParametersPanel As System.Windows.Forms.Panel
    Friend WithEvents parametersPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The red and orange limits are also free-text TextBoxes and need the same parsing as the ping
    ''' parameters.
    ''' </summary>
    Friend WithEvents redLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents orangeLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents redLimitLabel As System.Windows.Forms.Label
    Friend WithEvents orangeLimitLabel As System.Windows.Forms.Label
    Friend WithEvents statisticsInnerPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents toolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents helpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents zoomInToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents copyToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents findToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents printToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents selectAllToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pingToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents stopToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pauseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents exitToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents zoomOutToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents editTextToolButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The log is kept in a RichTextBox, so it stays editable by the user.
    ''' </summary>
    Friend WithEvents textEditorBox As System.Windows.Forms.RichTextBox
    Friend WithEvents saveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents editorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents contextPingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents contextTraceRouteMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
