Partial Class PingWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PingWindow))
        Me.OpenButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.HintLabel = New System.Windows.Forms.Label
        Me.NameLabel = New System.Windows.Forms.Label
        Me.ValueLabel = New System.Windows.Forms.Label
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton
        Me.ThirdRadioButton = New System.Windows.Forms.RadioButton
        Me.FourthRadioButton = New System.Windows.Forms.RadioButton
        Me.ShowHiddenCheckBox = New System.Windows.Forms.CheckBox
        Me.ReadOnlyCheckBox = New System.Windows.Forms.CheckBox
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.TrackBarPanel = New System.Windows.Forms.Panel
        Me.SpeedTrackBar = New System.Windows.Forms.TrackBar
        Me.AllCheckBox = New System.Windows.Forms.CheckBox
        Me.RedPictureBox = New System.Windows.Forms.PictureBox
        Me.GreenPictureBox = New System.Windows.Forms.PictureBox
        Me.ModeLabel = New System.Windows.Forms.Label
        Me.LevelLabel = New System.Windows.Forms.Label
        Me.DetailsTextBox = New System.Windows.Forms.TextBox
        Me.NotesTextBox = New System.Windows.Forms.TextBox
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.FooterPanel = New System.Windows.Forms.Panel
        Me.TagsFlowPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.InputLabel = New System.Windows.Forms.Label
        Me.WarningLabel = New System.Windows.Forms.Label
        Me.TotalLabel = New System.Windows.Forms.Label
        Me.OutputLabel = New System.Windows.Forms.Label
        Me.ItemsFlowPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.ResultLabel = New System.Windows.Forms.Label
        Me.ButtonsFlowPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.ErrorLabel = New System.Windows.Forms.Label
        Me.PreviewPictureBox = New System.Windows.Forms.PictureBox
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.PathTextBox = New System.Windows.Forms.TextBox
        Me.FilterTextBox = New System.Windows.Forms.TextBox
        Me.CommentTextBox = New System.Windows.Forms.TextBox
        Me.SearchTextBox = New System.Windows.Forms.TextBox
        Me.DetailLabel = New System.Windows.Forms.Label
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.CaptionLabel = New System.Windows.Forms.Label
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.SidePanel = New System.Windows.Forms.Panel
        Me.ContentPanel = New System.Windows.Forms.Panel
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.CutToolButton = New System.Windows.Forms.ToolStripButton
        Me.PasteToolButton = New System.Windows.Forms.ToolStripButton
        Me.CopyToolButton = New System.Windows.Forms.ToolStripButton
        Me.FifthToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton6 = New System.Windows.Forms.ToolStripButton
        Me.SixthToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton7 = New System.Windows.Forms.ToolStripButton
        Me.SeventhToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton12 = New System.Windows.Forms.ToolStripButton
        Me.EighthToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton15 = New System.Windows.Forms.ToolStripButton
        Me.FirstToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SettingsToolButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolButton = New System.Windows.Forms.ToolStripButton
        Me.SecondToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RedoToolButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolButton = New System.Windows.Forms.ToolStripButton
        Me.ExportToolButton = New System.Windows.Forms.ToolStripButton
        Me.ThirdToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ThemeToolButton = New System.Windows.Forms.ToolStripButton
        Me.NinthToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolButton = New System.Windows.Forms.ToolStripButton
        Me.TenthToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.UndoToolButton = New System.Windows.Forms.ToolStripButton
        Me.FourthToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolButton16 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolButton = New System.Windows.Forms.ToolStripButton
        Me.ContentRichTextBox = New System.Windows.Forms.RichTextBox
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextGroup1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup1Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup1Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup1Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup1Item4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup1Item5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup2Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup2Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextGroup2Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.LogPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.TopMenuStrip = New System.Windows.Forms.MenuStrip
        Me.TopMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu1Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu1Item4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Item5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Separator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu1Item6 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Item7 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Separator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu1Item8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu1Separator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu1Item9 = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu2Item4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item6 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item7 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item9 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu2Item10 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group1Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group1Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group1Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group1Item4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group1Item5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group2Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group2Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Group2Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2Item11 = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu3Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu3Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu3Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu3Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu3Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu4Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu4Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu5Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu5Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu5Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.LogPrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.ExportDialog = New System.Windows.Forms.SaveFileDialog
        Me.AutoLogCheckBox = New System.Windows.Forms.CheckBox
        Me.SaveLogsCheckBox = New System.Windows.Forms.CheckBox
        Me.TrayNotifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.HeaderPanel.SuspendLayout()
        Me.TrackBarPanel.SuspendLayout()
        CType(Me.SpeedTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RedPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GreenPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.TagsFlowPanel.SuspendLayout()
        Me.ItemsFlowPanel.SuspendLayout()
        Me.ButtonsFlowPanel.SuspendLayout()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SidePanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.ContextMenu.SuspendLayout()
        Me.TopMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenButton
        '
        Me.OpenButton.BackColor = System.Drawing.Color.OrangeRed
        Me.OpenButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenButton.Location = New System.Drawing.Point(156, 9)
        Me.OpenButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OpenButton.Name = StringLookup.GetString2(-118231581)
        Me.OpenButton.Size = New System.Drawing.Size(150, 27)
        Me.OpenButton.TabIndex = 6
        Me.OpenButton.Text = StringLookup.GetString2(-118231600)
        Me.OpenButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.Cyan
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaveButton.Location = New System.Drawing.Point(312, 9)
        Me.SaveButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SaveButton.Name = StringLookup.GetString2(-118231588)
        Me.SaveButton.Size = New System.Drawing.Size(150, 27)
        Me.SaveButton.TabIndex = 7
        Me.SaveButton.Text = StringLookup.GetString2(-118231603)
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.GreenYellow
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton.Location = New System.Drawing.Point(4, 9)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(4)
        Me.CloseButton.Name = StringLookup.GetString2(-118231623)
        Me.CloseButton.Size = New System.Drawing.Size(150, 27)
        Me.CloseButton.TabIndex = 8
        Me.CloseButton.Text = StringLookup.GetString2(-118231639)
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(3, 0)
        Me.TitleLabel.Name = StringLookup.GetString2(-118231660)
        Me.TitleLabel.Size = New System.Drawing.Size(42, 13)
        Me.TitleLabel.TabIndex = 12
        Me.TitleLabel.Text = StringLookup.GetString2(-118231676)
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtitleLabel.Location = New System.Drawing.Point(182, 0)
        Me.SubtitleLabel.Name = StringLookup.GetString2(-118231949)
        Me.SubtitleLabel.Size = New System.Drawing.Size(36, 13)
        Me.SubtitleLabel.TabIndex = 15
        Me.SubtitleLabel.Text = StringLookup.GetString2(-118231968)
        Me.SubtitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLabel
        '
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Location = New System.Drawing.Point(57, 0)
        Me.StatusLabel.Name = StringLookup.GetString2(-118231956)
        Me.StatusLabel.Size = New System.Drawing.Size(119, 15)
        Me.StatusLabel.TabIndex = 16
        Me.StatusLabel.Text = StringLookup.GetString2(-118231970)
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HintLabel
        '
        Me.HintLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HintLabel.Location = New System.Drawing.Point(51, 0)
        Me.HintLabel.Name = StringLookup.GetString2(-118231988)
        Me.HintLabel.Size = New System.Drawing.Size(50, 15)
        Me.HintLabel.TabIndex = 19
        Me.HintLabel.Text = StringLookup.GetString2(-118231970)
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NameLabel
        '
        Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameLabel.Location = New System.Drawing.Point(156, 0)
        Me.NameLabel.Name = StringLookup.GetString2(-118232004)
        Me.NameLabel.Size = New System.Drawing.Size(50, 15)
        Me.NameLabel.TabIndex = 20
        Me.NameLabel.Text = StringLookup.GetString2(-118231970)
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ValueLabel
        '
        Me.ValueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ValueLabel.Location = New System.Drawing.Point(224, 0)
        Me.ValueLabel.Name = StringLookup.GetString2(-118232020)
        Me.ValueLabel.Size = New System.Drawing.Size(79, 20)
        Me.ValueLabel.TabIndex = 21
        Me.ValueLabel.Text = StringLookup.GetString2(-118231970)
        Me.ValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.BackColor = System.Drawing.Color.White
        Me.EnableCheckBox.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.EnableCheckBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnableCheckBox.Location = New System.Drawing.Point(212, 2)
        Me.EnableCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.EnableCheckBox.Name = StringLookup.GetString2(-118232035)
        Me.EnableCheckBox.Size = New System.Drawing.Size(84, 17)
        Me.EnableCheckBox.TabIndex = 10
        Me.EnableCheckBox.Text = StringLookup.GetString2(-118231814)
        Me.EnableCheckBox.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnableCheckBox.UseVisualStyleBackColor = False
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.AutoSize = True
        Me.FirstRadioButton.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstRadioButton.Location = New System.Drawing.Point(223, 6)
        Me.FirstRadioButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FirstRadioButton.Name = StringLookup.GetString2(-118231827)
        Me.FirstRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.FirstRadioButton.TabIndex = 15
        Me.FirstRadioButton.Text = StringLookup.GetString2(-118231869)
        Me.FirstRadioButton.UseVisualStyleBackColor = True
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.AutoSize = True
        Me.SecondRadioButton.Checked = True
        Me.SecondRadioButton.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondRadioButton.Location = New System.Drawing.Point(151, 6)
        Me.SecondRadioButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SecondRadioButton.Name = StringLookup.GetString2(-118231887)
        Me.SecondRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.SecondRadioButton.TabIndex = 14
        Me.SecondRadioButton.TabStop = True
        Me.SecondRadioButton.Text = StringLookup.GetString2(-118231968)
        Me.SecondRadioButton.UseVisualStyleBackColor = True
        '
        'ThirdRadioButton
        '
        Me.ThirdRadioButton.AutoSize = True
        Me.ThirdRadioButton.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdRadioButton.Location = New System.Drawing.Point(76, 6)
        Me.ThirdRadioButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ThirdRadioButton.Name = StringLookup.GetString2(-118231897)
        Me.ThirdRadioButton.Size = New System.Drawing.Size(63, 17)
        Me.ThirdRadioButton.TabIndex = 13
        Me.ThirdRadioButton.Text = StringLookup.GetString2(-118231907)
        Me.ThirdRadioButton.UseVisualStyleBackColor = True
        '
        'FourthRadioButton
        '
        Me.FourthRadioButton.AutoSize = True
        Me.FourthRadioButton.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthRadioButton.Location = New System.Drawing.Point(4, 6)
        Me.FourthRadioButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FourthRadioButton.Name = StringLookup.GetString2(-118231925)
        Me.FourthRadioButton.Size = New System.Drawing.Size(66, 17)
        Me.FourthRadioButton.TabIndex = 12
        Me.FourthRadioButton.Text = StringLookup.GetString2(-118231199)
        Me.FourthRadioButton.UseVisualStyleBackColor = True
        '
        'ShowHiddenCheckBox
        '
        Me.ShowHiddenCheckBox.AutoSize = True
        Me.ShowHiddenCheckBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowHiddenCheckBox.Location = New System.Drawing.Point(15, 48)
        Me.ShowHiddenCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ShowHiddenCheckBox.Name = StringLookup.GetString2(-118231185)
        Me.ShowHiddenCheckBox.Size = New System.Drawing.Size(84, 17)
        Me.ShowHiddenCheckBox.TabIndex = 16
        Me.ShowHiddenCheckBox.Text = StringLookup.GetString2(-118231814)
        Me.ShowHiddenCheckBox.UseVisualStyleBackColor = True
        '
        'ReadOnlyCheckBox
        '
        Me.ReadOnlyCheckBox.AutoSize = True
        Me.ReadOnlyCheckBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadOnlyCheckBox.Location = New System.Drawing.Point(8, 277)
        Me.ReadOnlyCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ReadOnlyCheckBox.Name = StringLookup.GetString2(-118231217)
        Me.ReadOnlyCheckBox.Size = New System.Drawing.Size(84, 17)
        Me.ReadOnlyCheckBox.TabIndex = 17
        Me.ReadOnlyCheckBox.Text = StringLookup.GetString2(-118231814)
        Me.ReadOnlyCheckBox.UseVisualStyleBackColor = True
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.HeaderPanel.Controls.Add(Me.TrackBarPanel)
        Me.HeaderPanel.Controls.Add(Me.AllCheckBox)
        Me.HeaderPanel.Controls.Add(Me.RedPictureBox)
        Me.HeaderPanel.Controls.Add(Me.GreenPictureBox)
        Me.HeaderPanel.Controls.Add(Me.ModeLabel)
        Me.HeaderPanel.Controls.Add(Me.LevelLabel)
        Me.HeaderPanel.Controls.Add(Me.DetailsTextBox)
        Me.HeaderPanel.Controls.Add(Me.NotesTextBox)
        Me.HeaderPanel.Controls.Add(Me.MainPanel)
        Me.HeaderPanel.Controls.Add(Me.FooterPanel)
        Me.HeaderPanel.Controls.Add(Me.ShowHiddenCheckBox)
        Me.HeaderPanel.Controls.Add(Me.ReadOnlyCheckBox)
        Me.HeaderPanel.Controls.Add(Me.PreviewPictureBox)
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Location = New System.Drawing.Point(655, 7)
        Me.HeaderPanel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HeaderPanel.Name = StringLookup.GetString2(-118231249)
        Me.HeaderPanel.Size = New System.Drawing.Size(533, 733)
        Me.HeaderPanel.TabIndex = 36
        '
        'TrackBarPanel
        '
        Me.TrackBarPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrackBarPanel.Controls.Add(Me.SpeedTrackBar)
        Me.TrackBarPanel.ForeColor = System.Drawing.Color.Black
        Me.TrackBarPanel.Location = New System.Drawing.Point(36, 223)
        Me.TrackBarPanel.Name = StringLookup.GetString2(-118231293)
        Me.TrackBarPanel.Size = New System.Drawing.Size(473, 40)
        Me.TrackBarPanel.TabIndex = 58
        '
        'SpeedTrackBar
        '
        Me.SpeedTrackBar.AutoSize = False
        Me.SpeedTrackBar.Location = New System.Drawing.Point(3, 19)
        Me.SpeedTrackBar.Maximum = 50
        Me.SpeedTrackBar.Minimum = 1
        Me.SpeedTrackBar.Name = StringLookup.GetString2(-118231050)
        Me.SpeedTrackBar.Size = New System.Drawing.Size(427, 25)
        Me.SpeedTrackBar.TabIndex = 50
        Me.SpeedTrackBar.Value = 1
        '
        'AllCheckBox
        '
        Me.AllCheckBox.AutoSize = True
        Me.AllCheckBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllCheckBox.Location = New System.Drawing.Point(15, 63)
        Me.AllCheckBox.Name = StringLookup.GetString2(-118231065)
        Me.AllCheckBox.Size = New System.Drawing.Size(34, 17)
        Me.AllCheckBox.TabIndex = 57
        Me.AllCheckBox.Text = StringLookup.GetString2(-118231100)
        Me.AllCheckBox.UseVisualStyleBackColor = True
        '
        'RedPictureBox
        '
        Me.RedPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.RedPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RedPictureBox.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.RedPictureBox.Location = New System.Drawing.Point(17, 508)
        Me.RedPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.RedPictureBox.Name = StringLookup.GetString2(-118231092)
        Me.RedPictureBox.Size = New System.Drawing.Size(20, 20)
        Me.RedPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.RedPictureBox.TabIndex = 55
        Me.RedPictureBox.TabStop = False
        '
        'GreenPictureBox
        '
        Me.GreenPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.GreenPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GreenPictureBox.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.GreenPictureBox.Location = New System.Drawing.Point(19, 243)
        Me.GreenPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.GreenPictureBox.Name = StringLookup.GetString2(-118231125)
        Me.GreenPictureBox.Size = New System.Drawing.Size(20, 20)
        Me.GreenPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.GreenPictureBox.TabIndex = 54
        Me.GreenPictureBox.TabStop = False
        '
        'ModeLabel
        '
        Me.ModeLabel.BackColor = System.Drawing.Color.White
        Me.ModeLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeLabel.Location = New System.Drawing.Point(397, 318)
        Me.ModeLabel.Name = StringLookup.GetString2(-118231162)
        Me.ModeLabel.Size = New System.Drawing.Size(39, 13)
        Me.ModeLabel.TabIndex = 51
        '
        'LevelLabel
        '
        Me.LevelLabel.BackColor = System.Drawing.Color.White
        Me.LevelLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelLabel.Location = New System.Drawing.Point(397, 291)
        Me.LevelLabel.Name = StringLookup.GetString2(-118231427)
        Me.LevelLabel.Size = New System.Drawing.Size(39, 13)
        Me.LevelLabel.TabIndex = 50
        '
        'DetailsTextBox
        '
        Me.DetailsTextBox.Location = New System.Drawing.Point(454, 315)
        Me.DetailsTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DetailsTextBox.MaxLength = 8
        Me.DetailsTextBox.Name = StringLookup.GetString2(-118231471)
        Me.DetailsTextBox.Size = New System.Drawing.Size(55, 20)
        Me.DetailsTextBox.TabIndex = 49
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Location = New System.Drawing.Point(454, 289)
        Me.NotesTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NotesTextBox.MaxLength = 8
        Me.NotesTextBox.Name = StringLookup.GetString2(-118231484)
        Me.NotesTextBox.Size = New System.Drawing.Size(55, 20)
        Me.NotesTextBox.TabIndex = 48
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FirstRadioButton)
        Me.MainPanel.Controls.Add(Me.SecondRadioButton)
        Me.MainPanel.Controls.Add(Me.ThirdRadioButton)
        Me.MainPanel.Controls.Add(Me.FourthRadioButton)
        Me.MainPanel.Location = New System.Drawing.Point(15, 21)
        Me.MainPanel.Name = StringLookup.GetString2(-118231496)
        Me.MainPanel.Size = New System.Drawing.Size(494, 32)
        Me.MainPanel.TabIndex = 43
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.TagsFlowPanel)
        Me.FooterPanel.Controls.Add(Me.ItemsFlowPanel)
        Me.FooterPanel.Controls.Add(Me.ButtonsFlowPanel)
        Me.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.FooterPanel.Location = New System.Drawing.Point(9, 545)
        Me.FooterPanel.Name = StringLookup.GetString2(-118231527)
        Me.FooterPanel.Size = New System.Drawing.Size(512, 175)
        Me.FooterPanel.TabIndex = 42
        '
        'TagsFlowPanel
        '
        Me.TagsFlowPanel.Controls.Add(Me.InputLabel)
        Me.TagsFlowPanel.Controls.Add(Me.WarningLabel)
        Me.TagsFlowPanel.Controls.Add(Me.TotalLabel)
        Me.TagsFlowPanel.Controls.Add(Me.OutputLabel)
        Me.TagsFlowPanel.Location = New System.Drawing.Point(2, 16)
        Me.TagsFlowPanel.Name = StringLookup.GetString2(-118231312)
        Me.TagsFlowPanel.Size = New System.Drawing.Size(507, 29)
        Me.TagsFlowPanel.TabIndex = 52
        '
        'InputLabel
        '
        Me.InputLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputLabel.Location = New System.Drawing.Point(3, 0)
        Me.InputLabel.Name = StringLookup.GetString2(-118231342)
        Me.InputLabel.Size = New System.Drawing.Size(51, 13)
        Me.InputLabel.TabIndex = 9
        Me.InputLabel.Text = StringLookup.GetString2(-118231356)
        Me.InputLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WarningLabel
        '
        Me.WarningLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WarningLabel.Location = New System.Drawing.Point(60, 0)
        Me.WarningLabel.Name = StringLookup.GetString2(-118231371)
        Me.WarningLabel.Size = New System.Drawing.Size(50, 20)
        Me.WarningLabel.TabIndex = 17
        Me.WarningLabel.Text = StringLookup.GetString2(-118231970)
        Me.WarningLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotalLabel
        '
        Me.TotalLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel.Location = New System.Drawing.Point(116, 0)
        Me.TotalLabel.Name = StringLookup.GetString2(-118231385)
        Me.TotalLabel.Size = New System.Drawing.Size(58, 13)
        Me.TotalLabel.TabIndex = 10
        Me.TotalLabel.Text = StringLookup.GetString2(-118231400)
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OutputLabel
        '
        Me.OutputLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutputLabel.Location = New System.Drawing.Point(180, 0)
        Me.OutputLabel.Name = StringLookup.GetString2(-118231416)
        Me.OutputLabel.Size = New System.Drawing.Size(50, 15)
        Me.OutputLabel.TabIndex = 18
        Me.OutputLabel.Text = StringLookup.GetString2(-118231970)
        Me.OutputLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ItemsFlowPanel
        '
        Me.ItemsFlowPanel.Controls.Add(Me.TitleLabel)
        Me.ItemsFlowPanel.Controls.Add(Me.HintLabel)
        Me.ItemsFlowPanel.Controls.Add(Me.ResultLabel)
        Me.ItemsFlowPanel.Controls.Add(Me.NameLabel)
        Me.ItemsFlowPanel.Controls.Add(Me.EnableCheckBox)
        Me.ItemsFlowPanel.Location = New System.Drawing.Point(0, 114)
        Me.ItemsFlowPanel.Name = StringLookup.GetString2(-118230659)
        Me.ItemsFlowPanel.Size = New System.Drawing.Size(512, 37)
        Me.ItemsFlowPanel.TabIndex = 2
        Me.ItemsFlowPanel.WrapContents = False
        '
        'ResultLabel
        '
        Me.ResultLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultLabel.Location = New System.Drawing.Point(107, 0)
        Me.ResultLabel.Name = StringLookup.GetString2(-118230689)
        Me.ResultLabel.Size = New System.Drawing.Size(43, 13)
        Me.ResultLabel.TabIndex = 14
        Me.ResultLabel.Text = StringLookup.GetString2(-118230705)
        Me.ResultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonsFlowPanel
        '
        Me.ButtonsFlowPanel.Controls.Add(Me.ErrorLabel)
        Me.ButtonsFlowPanel.Controls.Add(Me.StatusLabel)
        Me.ButtonsFlowPanel.Controls.Add(Me.SubtitleLabel)
        Me.ButtonsFlowPanel.Controls.Add(Me.ValueLabel)
        Me.ButtonsFlowPanel.Location = New System.Drawing.Point(0, 60)
        Me.ButtonsFlowPanel.Name = StringLookup.GetString2(-118230726)
        Me.ButtonsFlowPanel.Size = New System.Drawing.Size(512, 33)
        Me.ButtonsFlowPanel.TabIndex = 1
        Me.ButtonsFlowPanel.WrapContents = False
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel.Location = New System.Drawing.Point(3, 0)
        Me.ErrorLabel.Name = StringLookup.GetString2(-118230756)
        Me.ErrorLabel.Size = New System.Drawing.Size(48, 13)
        Me.ErrorLabel.TabIndex = 11
        Me.ErrorLabel.Text = StringLookup.GetString2(-118230770)
        Me.ErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.Location = New System.Drawing.Point(8, 277)
        Me.PreviewPictureBox.Margin = New System.Windows.Forms.Padding(4)
        Me.PreviewPictureBox.Name = StringLookup.GetString2(-118230529)
        Me.PreviewPictureBox.Size = New System.Drawing.Size(513, 261)
        Me.PreviewPictureBox.TabIndex = 35
        Me.PreviewPictureBox.TabStop = False
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.White
        Me.LogoPictureBox.Location = New System.Drawing.Point(9, 49)
        Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LogoPictureBox.Name = StringLookup.GetString2(-118230572)
        Me.LogoPictureBox.Size = New System.Drawing.Size(513, 234)
        Me.LogoPictureBox.TabIndex = 11
        Me.LogoPictureBox.TabStop = False
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(585, 18)
        Me.NameTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NameTextBox.MaxLength = 5
        Me.NameTextBox.Name = StringLookup.GetString2(-118230579)
        Me.NameTextBox.Size = New System.Drawing.Size(55, 20)
        Me.NameTextBox.TabIndex = 51
        '
        'PathTextBox
        '
        Me.PathTextBox.Location = New System.Drawing.Point(443, 18)
        Me.PathTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PathTextBox.MaxLength = 3
        Me.PathTextBox.Name = StringLookup.GetString2(-118230622)
        Me.PathTextBox.Size = New System.Drawing.Size(55, 20)
        Me.PathTextBox.TabIndex = 50
        '
        'FilterTextBox
        '
        Me.FilterTextBox.Location = New System.Drawing.Point(345, 18)
        Me.FilterTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FilterTextBox.MaxLength = 5
        Me.FilterTextBox.Name = StringLookup.GetString2(-118230633)
        Me.FilterTextBox.Size = New System.Drawing.Size(55, 20)
        Me.FilterTextBox.TabIndex = 49
        '
        'CommentTextBox
        '
        Me.CommentTextBox.Location = New System.Drawing.Point(215, 18)
        Me.CommentTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CommentTextBox.MaxLength = 8
        Me.CommentTextBox.Name = StringLookup.GetString2(-118230648)
        Me.CommentTextBox.Size = New System.Drawing.Size(55, 20)
        Me.CommentTextBox.TabIndex = 48
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Location = New System.Drawing.Point(91, 18)
        Me.SearchTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SearchTextBox.MaxLength = 8
        Me.SearchTextBox.Name = StringLookup.GetString2(-118230915)
        Me.SearchTextBox.Size = New System.Drawing.Size(55, 20)
        Me.SearchTextBox.TabIndex = 47
        Me.SearchTextBox.TabStop = False
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailLabel.Location = New System.Drawing.Point(504, 16)
        Me.DetailLabel.Name = StringLookup.GetString2(-118230960)
        Me.DetailLabel.Size = New System.Drawing.Size(63, 13)
        Me.DetailLabel.TabIndex = 46
        Me.DetailLabel.Text = StringLookup.GetString2(-118230967)
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(406, 16)
        Me.NoteLabel.Name = StringLookup.GetString2(-118230981)
        Me.NoteLabel.Size = New System.Drawing.Size(26, 13)
        Me.NoteLabel.TabIndex = 45
        Me.NoteLabel.Text = StringLookup.GetString2(-118230996)
        '
        'CaptionLabel
        '
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel.Location = New System.Drawing.Point(276, 16)
        Me.CaptionLabel.Name = StringLookup.GetString2(-118231015)
        Me.CaptionLabel.Size = New System.Drawing.Size(53, 13)
        Me.CaptionLabel.TabIndex = 44
        Me.CaptionLabel.Text = StringLookup.GetString2(-118231030)
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel.Location = New System.Drawing.Point(152, 16)
        Me.UnitLabel.Name = StringLookup.GetString2(-118230789)
        Me.UnitLabel.Size = New System.Drawing.Size(50, 13)
        Me.UnitLabel.TabIndex = 43
        Me.UnitLabel.Text = StringLookup.GetString2(-118230804)
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.Location = New System.Drawing.Point(16, 16)
        Me.InfoLabel.Name = StringLookup.GetString2(-118230820)
        Me.InfoLabel.Size = New System.Drawing.Size(58, 13)
        Me.InfoLabel.TabIndex = 42
        Me.InfoLabel.Text = StringLookup.GetString2(-118230861)
        '
        'RefreshButton
        '
        Me.RefreshButton.BackColor = System.Drawing.Color.Black
        Me.RefreshButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RefreshButton.Font = New System.Drawing.Font(StringLookup.GetString2(-118237614), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.ForeColor = System.Drawing.Color.White
        Me.RefreshButton.Location = New System.Drawing.Point(468, 9)
        Me.RefreshButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RefreshButton.Name = StringLookup.GetString2(-118230877)
        Me.RefreshButton.Size = New System.Drawing.Size(150, 27)
        Me.RefreshButton.TabIndex = 9
        Me.RefreshButton.Text = StringLookup.GetString2(-118230895)
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.RefreshButton)
        Me.SidePanel.Controls.Add(Me.SaveButton)
        Me.SidePanel.Controls.Add(Me.OpenButton)
        Me.SidePanel.Controls.Add(Me.CloseButton)
        Me.SidePanel.Location = New System.Drawing.Point(9, 70)
        Me.SidePanel.Name = StringLookup.GetString2(-118230886)
        Me.SidePanel.Size = New System.Drawing.Size(637, 48)
        Me.SidePanel.TabIndex = 42
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ContentPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ContentPanel.Controls.Add(Me.InfoLabel)
        Me.ContentPanel.Controls.Add(Me.SearchTextBox)
        Me.ContentPanel.Controls.Add(Me.NameTextBox)
        Me.ContentPanel.Controls.Add(Me.UnitLabel)
        Me.ContentPanel.Controls.Add(Me.DetailLabel)
        Me.ContentPanel.Controls.Add(Me.CommentTextBox)
        Me.ContentPanel.Controls.Add(Me.PathTextBox)
        Me.ContentPanel.Controls.Add(Me.CaptionLabel)
        Me.ContentPanel.Controls.Add(Me.NoteLabel)
        Me.ContentPanel.Controls.Add(Me.FilterTextBox)
        Me.ContentPanel.Location = New System.Drawing.Point(12, 123)
        Me.ContentPanel.Name = StringLookup.GetString2(-118230151)
        Me.ContentPanel.Size = New System.Drawing.Size(672, 49)
        Me.ContentPanel.TabIndex = 43
        '
        'MainToolStrip
        '
        Me.MainToolStrip.AutoSize = False
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.MainToolStrip.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolButton, Me.PasteToolButton, Me.CopyToolButton, Me.FifthToolSeparator, Me.ToolButton1, Me.ToolButton2, Me.ToolButton3, Me.ToolButton4, Me.ToolButton5, Me.ToolButton6, Me.SixthToolSeparator, Me.ToolButton7, Me.SeventhToolSeparator, Me.ToolButton8, Me.ToolButton9, Me.ToolButton10, Me.ToolButton11, Me.ToolButton12, Me.EighthToolSeparator, Me.ToolButton13, Me.ToolButton14, Me.ToolButton15, Me.FirstToolSeparator, Me.SettingsToolButton, Me.OpenToolButton, Me.SecondToolSeparator, Me.RedoToolButton, Me.SaveToolButton, Me.ExportToolButton, Me.ThirdToolSeparator, Me.ThemeToolButton, Me.NinthToolSeparator, Me.PrintToolButton, Me.TenthToolSeparator, Me.UndoToolButton, Me.FourthToolSeparator, Me.NewToolButton, Me.ToolButton16, Me.HelpToolButton})
        Me.MainToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 28)
        Me.MainToolStrip.Name = StringLookup.GetString2(-118240953)
        Me.MainToolStrip.Size = New System.Drawing.Size(646, 39)
        Me.MainToolStrip.TabIndex = 44
        Me.MainToolStrip.Text = StringLookup.GetString2(-118230162)
        '
        'CutToolButton
        '
        Me.CutToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolButton.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.CutToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolButton.Name = StringLookup.GetString2(-118230207)
        Me.CutToolButton.Size = New System.Drawing.Size(29, 36)
        '
        'PasteToolButton
        '
        Me.PasteToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolButton.Enabled = False
        Me.PasteToolButton.Image = CType(ImageResources.GetBitmap70(), System.Drawing.Image)
        Me.PasteToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolButton.Name = StringLookup.GetString2(-118230221)
        Me.PasteToolButton.Size = New System.Drawing.Size(29, 36)
        '
        'CopyToolButton
        '
        Me.CopyToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolButton.Enabled = False
        Me.CopyToolButton.Image = CType(ImageResources.GetBitmap01(), System.Drawing.Image)
        Me.CopyToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolButton.Name = StringLookup.GetString2(-118230238)
        Me.CopyToolButton.Size = New System.Drawing.Size(29, 36)
        '
        'FifthToolSeparator
        '
        Me.FifthToolSeparator.Name = StringLookup.GetString2(-118230251)
        Me.FifthToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'ToolButton1
        '
        Me.ToolButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton1.Enabled = False
        Me.ToolButton1.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.ToolButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton1.Name = StringLookup.GetString2(-118230266)
        Me.ToolButton1.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton2
        '
        Me.ToolButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton2.Enabled = False
        Me.ToolButton2.Image = CType(ImageResources.GetBitmap57(), System.Drawing.Image)
        Me.ToolButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton2.Name = StringLookup.GetString2(-118230020)
        Me.ToolButton2.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton3
        '
        Me.ToolButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton3.Enabled = False
        Me.ToolButton3.Image = CType(ImageResources.GetBitmap28(), System.Drawing.Image)
        Me.ToolButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton3.Name = StringLookup.GetString2(-118230062)
        Me.ToolButton3.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton4
        '
        Me.ToolButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton4.Enabled = False
        Me.ToolButton4.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.ToolButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton4.Name = StringLookup.GetString2(-118230065)
        Me.ToolButton4.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton5
        '
        Me.ToolButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton5.Enabled = False
        Me.ToolButton5.Image = CType(ImageResources.GetBitmap54(), System.Drawing.Image)
        Me.ToolButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton5.Name = StringLookup.GetString2(-118230105)
        Me.ToolButton5.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton6
        '
        Me.ToolButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton6.Enabled = False
        Me.ToolButton6.Image = CType(ImageResources.GetBitmap71(), System.Drawing.Image)
        Me.ToolButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton6.Name = StringLookup.GetString2(-118230116)
        Me.ToolButton6.Size = New System.Drawing.Size(29, 36)
        '
        'SixthToolSeparator
        '
        Me.SixthToolSeparator.Name = StringLookup.GetString2(-118230416)
        Me.SixthToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'ToolButton7
        '
        Me.ToolButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton7.Enabled = False
        Me.ToolButton7.Image = CType(ImageResources.GetBitmap18(), System.Drawing.Image)
        Me.ToolButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton7.Name = StringLookup.GetString2(-118230427)
        Me.ToolButton7.Size = New System.Drawing.Size(29, 36)
        '
        'SeventhToolSeparator
        '
        Me.SeventhToolSeparator.Name = StringLookup.GetString2(-118230442)
        Me.SeventhToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'ToolButton8
        '
        Me.ToolButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton8.Enabled = False
        Me.ToolButton8.Image = CType(ImageResources.GetBitmap62(), System.Drawing.Image)
        Me.ToolButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton8.Name = StringLookup.GetString2(-118230453)
        Me.ToolButton8.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton9
        '
        Me.ToolButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton9.Enabled = False
        Me.ToolButton9.Image = CType(ImageResources.GetBitmap64(), System.Drawing.Image)
        Me.ToolButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton9.Name = StringLookup.GetString2(-118230494)
        Me.ToolButton9.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton10
        '
        Me.ToolButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton10.Enabled = False
        Me.ToolButton10.Image = CType(ImageResources.GetBitmap68(), System.Drawing.Image)
        Me.ToolButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton10.Name = StringLookup.GetString2(-118230509)
        Me.ToolButton10.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton11
        '
        Me.ToolButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton11.Enabled = False
        Me.ToolButton11.Image = CType(ImageResources.GetBitmap44(), System.Drawing.Image)
        Me.ToolButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton11.Name = StringLookup.GetString2(-118230523)
        Me.ToolButton11.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton12
        '
        Me.ToolButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton12.Enabled = False
        Me.ToolButton12.Image = CType(ImageResources.GetBitmap20(), System.Drawing.Image)
        Me.ToolButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton12.Name = StringLookup.GetString2(-118230281)
        Me.ToolButton12.Size = New System.Drawing.Size(29, 36)
        '
        'EighthToolSeparator
        '
        Me.EighthToolSeparator.Name = StringLookup.GetString2(-118230300)
        Me.EighthToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'ToolButton13
        '
        Me.ToolButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton13.Enabled = False
        Me.ToolButton13.Image = CType(ImageResources.GetBitmap04(), System.Drawing.Image)
        Me.ToolButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton13.Name = StringLookup.GetString2(-118230311)
        Me.ToolButton13.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton14
        '
        Me.ToolButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton14.Enabled = False
        Me.ToolButton14.Image = CType(ImageResources.GetBitmap69(), System.Drawing.Image)
        Me.ToolButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton14.Name = StringLookup.GetString2(-118230328)
        Me.ToolButton14.Size = New System.Drawing.Size(29, 36)
        '
        'ToolButton15
        '
        Me.ToolButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton15.Enabled = False
        Me.ToolButton15.Image = CType(ImageResources.GetBitmap48(), System.Drawing.Image)
        Me.ToolButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton15.Name = StringLookup.GetString2(-118230363)
        Me.ToolButton15.Size = New System.Drawing.Size(29, 36)
        '
        'FirstToolSeparator
        '
        Me.FirstToolSeparator.Name = StringLookup.GetString2(-118230371)
        Me.FirstToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'SettingsToolButton
        '
        Me.SettingsToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SettingsToolButton.Image = CType(ImageResources.GetBitmap59(), System.Drawing.Image)
        Me.SettingsToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SettingsToolButton.Name = StringLookup.GetString2(-118230386)
        Me.SettingsToolButton.Size = New System.Drawing.Size(29, 36)
        '
        'OpenToolButton
        '
        Me.OpenToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolButton.Image = CType(ImageResources.GetBitmap09(), System.Drawing.Image)
        Me.OpenToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolButton.Name = StringLookup.GetString2(-118229661)
        Me.OpenToolButton.Size = New System.Drawing.Size(29, 36)
        '
        'SecondToolSeparator
        '
        Me.SecondToolSeparator.Name = StringLookup.GetString2(-118229676)
        Me.SecondToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'RedoToolButton
        '
        Me.RedoToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RedoToolButton.Image = CType(ImageResources.GetBitmap65(), System.Drawing.Image)
        Me.RedoToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RedoToolButton.Name = StringLookup.GetString2(-118229687)
        Me.RedoToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'SaveToolButton
        '
        Me.SaveToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolButton.Image = CType(ImageResources.GetBitmap23(), System.Drawing.Image)
        Me.SaveToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolButton.Name = StringLookup.GetString2(-118229726)
        Me.SaveToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'ExportToolButton
        '
        Me.ExportToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportToolButton.Image = CType(ImageResources.GetBitmap45(), System.Drawing.Image)
        Me.ExportToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToolButton.Name = StringLookup.GetString2(-118229740)
        Me.ExportToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'ThirdToolSeparator
        '
        Me.ThirdToolSeparator.Name = StringLookup.GetString2(-118229749)
        Me.ThirdToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'ThemeToolButton
        '
        Me.ThemeToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ThemeToolButton.Image = CType(ImageResources.GetBitmap30(), System.Drawing.Image)
        Me.ThemeToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ThemeToolButton.Name = StringLookup.GetString2(-118229508)
        Me.ThemeToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'NinthToolSeparator
        '
        Me.NinthToolSeparator.Name = StringLookup.GetString2(-118229547)
        Me.NinthToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'PrintToolButton
        '
        Me.PrintToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolButton.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.PrintToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolButton.Name = StringLookup.GetString2(-118229562)
        Me.PrintToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'TenthToolSeparator
        '
        Me.TenthToolSeparator.Name = StringLookup.GetString2(-118229573)
        Me.TenthToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'UndoToolButton
        '
        Me.UndoToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UndoToolButton.Image = CType(ImageResources.GetBitmap40(), System.Drawing.Image)
        Me.UndoToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoToolButton.Name = StringLookup.GetString2(-118229588)
        Me.UndoToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'FourthToolSeparator
        '
        Me.FourthToolSeparator.Name = StringLookup.GetString2(-118229632)
        Me.FourthToolSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'NewToolButton
        '
        Me.NewToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolButton.Image = CType(ImageResources.GetBitmap03(), System.Drawing.Image)
        Me.NewToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolButton.Name = StringLookup.GetString2(-118229900)
        Me.NewToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'ToolButton16
        '
        Me.ToolButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButton16.Image = CType(ImageResources.GetBitmap67(), System.Drawing.Image)
        Me.ToolButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton16.Name = StringLookup.GetString2(-118240263)
        Me.ToolButton16.Size = New System.Drawing.Size(29, 29)
        '
        'HelpToolButton
        '
        Me.HelpToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolButton.Image = CType(ImageResources.GetBitmap63(), System.Drawing.Image)
        Me.HelpToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolButton.Name = StringLookup.GetString2(-118229913)
        Me.HelpToolButton.Size = New System.Drawing.Size(29, 29)
        '
        'ContentRichTextBox
        '
        Me.ContentRichTextBox.AcceptsTab = True
        Me.ContentRichTextBox.BackColor = System.Drawing.Color.Black
        Me.ContentRichTextBox.DetectUrls = False
        Me.ContentRichTextBox.EnableAutoDragDrop = True
        Me.ContentRichTextBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 9.75!, System.Drawing.FontStyle.Bold)
        Me.ContentRichTextBox.ForeColor = System.Drawing.Color.White
        Me.ContentRichTextBox.Location = New System.Drawing.Point(12, 178)
        Me.ContentRichTextBox.Name = StringLookup.GetString2(-118237617)
        Me.ContentRichTextBox.ReadOnly = True
        Me.ContentRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.ContentRichTextBox.Size = New System.Drawing.Size(637, 295)
        Me.ContentRichTextBox.TabIndex = 45
        Me.ContentRichTextBox.Text = String.Empty
        '
        'SaveDialog
        '
        Me.SaveDialog.AddExtension = False
        Me.SaveDialog.DefaultExt = StringLookup.GetString2(-118229948)
        Me.SaveDialog.FileName = StringLookup.GetString2(-118240687)
        Try
            Me.SaveDialog.Filter = StringLookup.GetString2(-118229938)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        '
        'ContextMenu
        '
        Me.ContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem, Me.SettingsMenuItem, Me.ContextItem1, Me.ContextItem2, Me.ContextItem3, Me.ContextItem4, Me.ContextSeparator1, Me.ContextItem5, Me.ContextSeparator2, Me.ContextGroup1, Me.ContextGroup2, Me.ContextItem6, Me.ContextSeparator3, Me.ContextItem7, Me.ContextItem8, Me.ContextSeparator4, Me.ContextItem9, Me.ContextItem10, Me.ContextItem11})
        Me.ContextMenu.Name = StringLookup.GetString2(-118242370)
        Me.ContextMenu.Size = New System.Drawing.Size(215, 418)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Enabled = False
        Me.ExitMenuItem.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.ExitMenuItem.Name = StringLookup.GetString2(-118242413)
        Me.ExitMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.ExitMenuItem.Text = StringLookup.GetString2(-118242430)
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Enabled = False
        Me.SettingsMenuItem.Image = CType(ImageResources.GetBitmap57(), System.Drawing.Image)
        Me.SettingsMenuItem.Name = StringLookup.GetString2(-118242417)
        Me.SettingsMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.SettingsMenuItem.Text = StringLookup.GetString2(-118242718)
        '
        'ContextItem1
        '
        Me.ContextItem1.Enabled = False
        Me.ContextItem1.Image = CType(ImageResources.GetBitmap28(), System.Drawing.Image)
        Me.ContextItem1.Name = StringLookup.GetString2(-118242731)
        Me.ContextItem1.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem1.Text = StringLookup.GetString2(-118242737)
        '
        'ContextItem2
        '
        Me.ContextItem2.Enabled = False
        Me.ContextItem2.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.ContextItem2.Name = StringLookup.GetString2(-118242781)
        Me.ContextItem2.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem2.Text = StringLookup.GetString2(-118242792)
        '
        'ContextItem3
        '
        Me.ContextItem3.Enabled = False
        Me.ContextItem3.Image = CType(ImageResources.GetBitmap54(), System.Drawing.Image)
        Me.ContextItem3.Name = StringLookup.GetString2(-118242575)
        Me.ContextItem3.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem3.Text = StringLookup.GetString2(-118242590)
        '
        'ContextItem4
        '
        Me.ContextItem4.Enabled = False
        Me.ContextItem4.Image = CType(ImageResources.GetBitmap71(), System.Drawing.Image)
        Me.ContextItem4.Name = StringLookup.GetString2(-118242601)
        Me.ContextItem4.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem4.Text = StringLookup.GetString2(-118242614)
        '
        'ContextSeparator1
        '
        Me.ContextSeparator1.Name = StringLookup.GetString2(-118242628)
        Me.ContextSeparator1.Size = New System.Drawing.Size(211, 6)
        '
        'ContextItem5
        '
        Me.ContextItem5.Enabled = False
        Me.ContextItem5.Image = CType(ImageResources.GetBitmap18(), System.Drawing.Image)
        Me.ContextItem5.Name = StringLookup.GetString2(-118242669)
        Me.ContextItem5.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem5.Text = StringLookup.GetString2(-118242681)
        '
        'ContextSeparator2
        '
        Me.ContextSeparator2.Name = StringLookup.GetString2(-118241929)
        Me.ContextSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'ContextGroup1
        '
        Me.ContextGroup1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextGroup1Item1, Me.ContextGroup1Item2, Me.ContextGroup1Item3, Me.ContextGroup1Item4, Me.ContextGroup1Item5})
        Me.ContextGroup1.Enabled = False
        Me.ContextGroup1.Image = CType(ImageResources.GetBitmap22(), System.Drawing.Image)
        Me.ContextGroup1.Name = StringLookup.GetString2(-118241942)
        Me.ContextGroup1.Size = New System.Drawing.Size(214, 26)
        Me.ContextGroup1.Text = StringLookup.GetString2(-118241953)
        '
        'ContextGroup1Item1
        '
        Me.ContextGroup1Item1.Enabled = False
        Me.ContextGroup1Item1.Image = CType(ImageResources.GetBitmap62(), System.Drawing.Image)
        Me.ContextGroup1Item1.Name = StringLookup.GetString2(-118241972)
        Me.ContextGroup1Item1.Size = New System.Drawing.Size(226, 22)
        Me.ContextGroup1Item1.Text = StringLookup.GetString2(-118242012)
        '
        'ContextGroup1Item2
        '
        Me.ContextGroup1Item2.Enabled = False
        Me.ContextGroup1Item2.Image = CType(ImageResources.GetBitmap64(), System.Drawing.Image)
        Me.ContextGroup1Item2.Name = StringLookup.GetString2(-118242044)
        Me.ContextGroup1Item2.Size = New System.Drawing.Size(226, 22)
        Me.ContextGroup1Item2.Text = StringLookup.GetString2(-118241806)
        '
        'ContextGroup1Item3
        '
        Me.ContextGroup1Item3.Enabled = False
        Me.ContextGroup1Item3.Image = CType(ImageResources.GetBitmap68(), System.Drawing.Image)
        Me.ContextGroup1Item3.Name = StringLookup.GetString2(-118241796)
        Me.ContextGroup1Item3.Size = New System.Drawing.Size(226, 22)
        Me.ContextGroup1Item3.Text = StringLookup.GetString2(-118241809)
        '
        'ContextGroup1Item4
        '
        Me.ContextGroup1Item4.Enabled = False
        Me.ContextGroup1Item4.Image = CType(ImageResources.GetBitmap44(), System.Drawing.Image)
        Me.ContextGroup1Item4.Name = StringLookup.GetString2(-118241830)
        Me.ContextGroup1Item4.Size = New System.Drawing.Size(226, 22)
        Me.ContextGroup1Item4.Text = StringLookup.GetString2(-118241843)
        '
        'ContextGroup1Item5
        '
        Me.ContextGroup1Item5.Enabled = False
        Me.ContextGroup1Item5.Image = CType(ImageResources.GetBitmap20(), System.Drawing.Image)
        Me.ContextGroup1Item5.Name = StringLookup.GetString2(-118241864)
        Me.ContextGroup1Item5.Size = New System.Drawing.Size(226, 22)
        Me.ContextGroup1Item5.Text = StringLookup.GetString2(-118241882)
        '
        'ContextGroup2
        '
        Me.ContextGroup2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextGroup2Item1, Me.ContextGroup2Item2, Me.ContextGroup2Item3})
        Me.ContextGroup2.Enabled = False
        Me.ContextGroup2.Image = CType(ImageResources.GetBitmap32(), System.Drawing.Image)
        Me.ContextGroup2.Name = StringLookup.GetString2(-118241904)
        Me.ContextGroup2.Size = New System.Drawing.Size(214, 26)
        Me.ContextGroup2.Text = StringLookup.GetString2(-118241912)
        '
        'ContextGroup2Item1
        '
        Me.ContextGroup2Item1.Enabled = False
        Me.ContextGroup2Item1.Image = CType(ImageResources.GetBitmap04(), System.Drawing.Image)
        Me.ContextGroup2Item1.Name = StringLookup.GetString2(-118242177)
        Me.ContextGroup2Item1.Size = New System.Drawing.Size(166, 22)
        Me.ContextGroup2Item1.Text = StringLookup.GetString2(-118242193)
        '
        'ContextGroup2Item2
        '
        Me.ContextGroup2Item2.Enabled = False
        Me.ContextGroup2Item2.Image = CType(ImageResources.GetBitmap69(), System.Drawing.Image)
        Me.ContextGroup2Item2.Name = StringLookup.GetString2(-118242236)
        Me.ContextGroup2Item2.Size = New System.Drawing.Size(166, 22)
        Me.ContextGroup2Item2.Text = StringLookup.GetString2(-118242242)
        '
        'ContextGroup2Item3
        '
        Me.ContextGroup2Item3.Enabled = False
        Me.ContextGroup2Item3.Image = CType(ImageResources.GetBitmap48(), System.Drawing.Image)
        Me.ContextGroup2Item3.Name = StringLookup.GetString2(-118242281)
        Me.ContextGroup2Item3.Size = New System.Drawing.Size(166, 22)
        Me.ContextGroup2Item3.Text = StringLookup.GetString2(-118242292)
        '
        'ContextItem6
        '
        Me.ContextItem6.Enabled = False
        Me.ContextItem6.Image = CType(ImageResources.GetBitmap27(), System.Drawing.Image)
        Me.ContextItem6.Name = StringLookup.GetString2(-118242077)
        Me.ContextItem6.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem6.Text = StringLookup.GetString2(-118242088)
        '
        'ContextSeparator3
        '
        Me.ContextSeparator3.Name = StringLookup.GetString2(-118229986)
        Me.ContextSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'ContextItem7
        '
        Me.ContextItem7.Image = CType(ImageResources.GetBitmap65(), System.Drawing.Image)
        Me.ContextItem7.Name = StringLookup.GetString2(-118241520)
        Me.ContextItem7.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem7.Text = StringLookup.GetString2(-118241526)
        '
        'ContextItem8
        '
        Me.ContextItem8.Image = CType(ImageResources.GetBitmap23(), System.Drawing.Image)
        Me.ContextItem8.Name = StringLookup.GetString2(-118242137)
        Me.ContextItem8.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem8.Text = StringLookup.GetString2(-118242154)
        '
        'ContextSeparator4
        '
        Me.ContextSeparator4.Name = StringLookup.GetString2(-118229771)
        Me.ContextSeparator4.Size = New System.Drawing.Size(211, 6)
        '
        'ContextItem9
        '
        Me.ContextItem9.Image = CType(ImageResources.GetBitmap30(), System.Drawing.Image)
        Me.ContextItem9.Name = StringLookup.GetString2(-118229784)
        Me.ContextItem9.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem9.Text = StringLookup.GetString2(-118229824)
        '
        'ContextItem10
        '
        Me.ContextItem10.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.ContextItem10.Name = StringLookup.GetString2(-118241544)
        Me.ContextItem10.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem10.Text = StringLookup.GetString2(-118229855)
        '
        'ContextItem11
        '
        Me.ContextItem11.Image = CType(ImageResources.GetBitmap40(), System.Drawing.Image)
        Me.ContextItem11.Name = StringLookup.GetString2(-118241575)
        Me.ContextItem11.Size = New System.Drawing.Size(214, 26)
        Me.ContextItem11.Text = StringLookup.GetString2(-118241590)
        '
        'TopMenuStrip
        '
        Me.TopMenuStrip.AutoSize = False
        Me.TopMenuStrip.BackColor = System.Drawing.Color.Transparent
        Me.TopMenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TopMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TopMenuItem1, Me.TopMenuItem2, Me.TopMenuItem3, Me.TopMenuItem4, Me.TopMenuItem5})
        Me.TopMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.TopMenuStrip.Name = StringLookup.GetString2(-118240723)
        Me.TopMenuStrip.Size = New System.Drawing.Size(1192, 28)
        Me.TopMenuStrip.TabIndex = 47
        Me.TopMenuStrip.Text = StringLookup.GetString2(-118240723)
        '
        'TopMenuItem1
        '
        Me.TopMenuItem1.DoubleClickEnabled = True
        Me.TopMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu1Item1, Me.Menu1Separator1, Me.Menu1Item2, Me.Menu1Item3, Me.Menu1Separator2, Me.Menu1Item4, Me.Menu1Item5, Me.Menu1Separator3, Me.Menu1Item6, Me.Menu1Item7, Me.Menu1Separator4, Me.Menu1Item8, Me.Menu1Separator5, Me.Menu1Item9})
        Me.TopMenuItem1.Name = StringLookup.GetString2(-118240746)
        Me.TopMenuItem1.ShortcutKeyDisplayString = StringLookup.GetString2(-118240522)
        Me.TopMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.F Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)
        Me.TopMenuItem1.Size = New System.Drawing.Size(61, 24)
        Me.TopMenuItem1.Text = StringLookup.GetString2(-118240542)
        '
        'Menu1Item1
        '
        Me.Menu1Item1.Image = CType(ImageResources.GetBitmap50(), System.Drawing.Image)
        Me.Menu1Item1.Name = StringLookup.GetString2(-118240558)
        Me.Menu1Item1.ShortcutKeyDisplayString = StringLookup.GetString2(-118240562)
        Me.Menu1Item1.ShortcutKeys = CType((System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item1.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item1.Text = StringLookup.GetString2(-118229844)
        '
        'Menu1Separator1
        '
        Me.Menu1Separator1.Name = StringLookup.GetString2(-118241079)
        Me.Menu1Separator1.Size = New System.Drawing.Size(268, 6)
        '
        'Menu1Item2
        '
        Me.Menu1Item2.Image = CType(ImageResources.GetBitmap30(), System.Drawing.Image)
        Me.Menu1Item2.Name = StringLookup.GetString2(-118229888)
        Me.Menu1Item2.ShortcutKeyDisplayString = StringLookup.GetString2(-118238287)
        Me.Menu1Item2.ShortcutKeys = CType((System.Windows.Forms.Keys.E Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item2.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item2.Text = StringLookup.GetString2(-118229145)
        '
        'Menu1Item3
        '
        Me.Menu1Item3.Image = CType(ImageResources.GetBitmap36(), System.Drawing.Image)
        Me.Menu1Item3.Name = StringLookup.GetString2(-118239874)
        Me.Menu1Item3.ShortcutKeyDisplayString = StringLookup.GetString2(-118239908)
        Me.Menu1Item3.ShortcutKeys = CType((System.Windows.Forms.Keys.G Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item3.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item3.Text = StringLookup.GetString2(-118229177)
        '
        'Menu1Separator2
        '
        Me.Menu1Separator2.Name = StringLookup.GetString2(-118239773)
        Me.Menu1Separator2.Size = New System.Drawing.Size(268, 6)
        '
        'Menu1Item4
        '
        Me.Menu1Item4.Image = CType(ImageResources.GetBitmap38(), System.Drawing.Image)
        Me.Menu1Item4.Name = StringLookup.GetString2(-118229195)
        Me.Menu1Item4.ShortcutKeyDisplayString = StringLookup.GetString2(-118239498)
        Me.Menu1Item4.ShortcutKeys = CType((System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item4.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item4.Text = StringLookup.GetString2(-118229219)
        '
        'Menu1Item5
        '
        Me.Menu1Item5.Image = CType(ImageResources.GetBitmap38(), System.Drawing.Image)
        Me.Menu1Item5.Name = StringLookup.GetString2(-118228995)
        Me.Menu1Item5.ShortcutKeyDisplayString = StringLookup.GetString2(-118229051)
        Me.Menu1Item5.ShortcutKeys = CType((System.Windows.Forms.Keys.Q Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item5.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item5.Text = StringLookup.GetString2(-118229072)
        '
        'Menu1Separator3
        '
        Me.Menu1Separator3.Name = StringLookup.GetString2(-118240915)
        Me.Menu1Separator3.Size = New System.Drawing.Size(268, 6)
        '
        'Menu1Item6
        '
        Me.Menu1Item6.Image = CType(ImageResources.GetBitmap56(), System.Drawing.Image)
        Me.Menu1Item6.Name = StringLookup.GetString2(-118239861)
        Me.Menu1Item6.ShortcutKeyDisplayString = StringLookup.GetString2(-118240151)
        Me.Menu1Item6.ShortcutKeys = CType((System.Windows.Forms.Keys.P Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item6.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item6.Text = StringLookup.GetString2(-118240172)
        '
        'Menu1Item7
        '
        Me.Menu1Item7.Image = CType(ImageResources.GetBitmap40(), System.Drawing.Image)
        Me.Menu1Item7.Name = StringLookup.GetString2(-118240190)
        Me.Menu1Item7.ShortcutKeyDisplayString = StringLookup.GetString2(-118240222)
        Me.Menu1Item7.ShortcutKeys = CType((System.Windows.Forms.Keys.I Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item7.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item7.Text = StringLookup.GetString2(-118240239)
        '
        'Menu1Separator4
        '
        Me.Menu1Separator4.Name = StringLookup.GetString2(-118240255)
        Me.Menu1Separator4.Size = New System.Drawing.Size(268, 6)
        '
        'Menu1Item8
        '
        Me.Menu1Item8.Image = CType(ImageResources.GetBitmap67(), System.Drawing.Image)
        Me.Menu1Item8.Name = StringLookup.GetString2(-118240005)
        Me.Menu1Item8.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.Menu1Item8.ShortcutKeys = CType((System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item8.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item8.Text = StringLookup.GetString2(-118240056)
        '
        'Menu1Separator5
        '
        Me.Menu1Separator5.Name = StringLookup.GetString2(-118242326)
        Me.Menu1Separator5.Size = New System.Drawing.Size(268, 6)
        '
        'Menu1Item9
        '
        Me.Menu1Item9.Image = CType(ImageResources.GetBitmap63(), System.Drawing.Image)
        Me.Menu1Item9.Name = StringLookup.GetString2(-118240119)
        Me.Menu1Item9.ShortcutKeyDisplayString = StringLookup.GetString2(-118239387)
        Me.Menu1Item9.ShortcutKeys = CType((System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu1Item9.Size = New System.Drawing.Size(271, 22)
        Me.Menu1Item9.Text = StringLookup.GetString2(-118239408)
        '
        'TopMenuItem2
        '
        Me.TopMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu2Item1, Me.Menu2Item2, Me.Menu2Item3, Me.Menu2Separator1, Me.Menu2Item4, Me.Menu2Item5, Me.Menu2Item6, Me.Menu2Item7, Me.Menu2Item8, Me.Menu2Item9, Me.Menu2Separator2, Me.Menu2Item10, Me.Menu2Group1, Me.Menu2Group2, Me.Menu2Item11})
        Me.TopMenuItem2.Name = StringLookup.GetString2(-118238651)
        Me.TopMenuItem2.ShortcutKeyDisplayString = StringLookup.GetString2(-118238682)
        Me.TopMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.R Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)
        Me.TopMenuItem2.Size = New System.Drawing.Size(84, 24)
        Me.TopMenuItem2.Text = StringLookup.GetString2(-118238702)
        '
        'Menu2Item1
        '
        Me.Menu2Item1.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.Menu2Item1.Name = StringLookup.GetString2(-118229104)
        Me.Menu2Item1.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.Menu2Item1.ShortcutKeys = CType((System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item1.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item1.Text = StringLookup.GetString2(-118229387)
        '
        'Menu2Item2
        '
        Me.Menu2Item2.Enabled = False
        Me.Menu2Item2.Image = CType(ImageResources.GetBitmap70(), System.Drawing.Image)
        Me.Menu2Item2.Name = StringLookup.GetString2(-118229400)
        Me.Menu2Item2.ShortcutKeyDisplayString = StringLookup.GetString2(-118240151)
        Me.Menu2Item2.ShortcutKeys = CType((System.Windows.Forms.Keys.P Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item2.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item2.Text = StringLookup.GetString2(-118229434)
        '
        'Menu2Item3
        '
        Me.Menu2Item3.Enabled = False
        Me.Menu2Item3.Image = CType(ImageResources.GetBitmap01(), System.Drawing.Image)
        Me.Menu2Item3.Name = StringLookup.GetString2(-118229446)
        Me.Menu2Item3.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.Menu2Item3.ShortcutKeys = CType((System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item3.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item3.Text = StringLookup.GetString2(-118229475)
        '
        'Menu2Separator1
        '
        Me.Menu2Separator1.Name = StringLookup.GetString2(-118240874)
        Me.Menu2Separator1.Size = New System.Drawing.Size(215, 6)
        '
        'Menu2Item4
        '
        Me.Menu2Item4.Enabled = False
        Me.Menu2Item4.Image = CType(ImageResources.GetBitmap08(), System.Drawing.Image)
        Me.Menu2Item4.Name = StringLookup.GetString2(-118238713)
        Me.Menu2Item4.ShortcutKeyDisplayString = StringLookup.GetString2(-118239908)
        Me.Menu2Item4.ShortcutKeys = CType((System.Windows.Forms.Keys.G Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item4.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item4.Text = StringLookup.GetString2(-118229490)
        '
        'Menu2Item5
        '
        Me.Menu2Item5.Enabled = False
        Me.Menu2Item5.Image = CType(ImageResources.GetBitmap57(), System.Drawing.Image)
        Me.Menu2Item5.Name = StringLookup.GetString2(-118238505)
        Me.Menu2Item5.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.Menu2Item5.ShortcutKeys = CType((System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item5.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item5.Text = StringLookup.GetString2(-118238535)
        '
        'Menu2Item6
        '
        Me.Menu2Item6.Enabled = False
        Me.Menu2Item6.Image = CType(ImageResources.GetBitmap28(), System.Drawing.Image)
        Me.Menu2Item6.Name = StringLookup.GetString2(-118238550)
        Me.Menu2Item6.ShortcutKeyDisplayString = StringLookup.GetString2(-118239832)
        Me.Menu2Item6.ShortcutKeys = CType((System.Windows.Forms.Keys.R Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item6.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item6.Text = StringLookup.GetString2(-118238577)
        '
        'Menu2Item7
        '
        Me.Menu2Item7.Enabled = False
        Me.Menu2Item7.Image = CType(ImageResources.GetBitmap29(), System.Drawing.Image)
        Me.Menu2Item7.Name = StringLookup.GetString2(-118237854)
        Me.Menu2Item7.ShortcutKeyDisplayString = StringLookup.GetString2(-118237882)
        Me.Menu2Item7.ShortcutKeys = CType((System.Windows.Forms.Keys.W Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item7.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item7.Text = StringLookup.GetString2(-118237899)
        '
        'Menu2Item8
        '
        Me.Menu2Item8.Enabled = False
        Me.Menu2Item8.Image = CType(ImageResources.GetBitmap54(), System.Drawing.Image)
        Me.Menu2Item8.Name = StringLookup.GetString2(-118237907)
        Me.Menu2Item8.ShortcutKeyDisplayString = StringLookup.GetString2(-118239387)
        Me.Menu2Item8.ShortcutKeys = CType((System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item8.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item8.Text = StringLookup.GetString2(-118237938)
        '
        'Menu2Item9
        '
        Me.Menu2Item9.Enabled = False
        Me.Menu2Item9.Image = CType(ImageResources.GetBitmap71(), System.Drawing.Image)
        Me.Menu2Item9.Name = StringLookup.GetString2(-118237726)
        Me.Menu2Item9.ShortcutKeyDisplayString = StringLookup.GetString2(-118237756)
        Me.Menu2Item9.ShortcutKeys = CType((System.Windows.Forms.Keys.M Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu2Item9.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item9.Text = StringLookup.GetString2(-118237773)
        '
        'Menu2Separator2
        '
        Me.Menu2Separator2.Name = StringLookup.GetString2(-118241264)
        Me.Menu2Separator2.Size = New System.Drawing.Size(215, 6)
        '
        'Menu2Item10
        '
        Me.Menu2Item10.Enabled = False
        Me.Menu2Item10.Image = CType(ImageResources.GetBitmap18(), System.Drawing.Image)
        Me.Menu2Item10.Name = StringLookup.GetString2(-118237797)
        Me.Menu2Item10.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item10.Text = StringLookup.GetString2(-118242681)
        '
        'Menu2Group1
        '
        Me.Menu2Group1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu2Group1Item1, Me.Menu2Group1Item2, Me.Menu2Group1Item3, Me.Menu2Group1Item4, Me.Menu2Group1Item5})
        Me.Menu2Group1.Enabled = False
        Me.Menu2Group1.Image = CType(ImageResources.GetBitmap22(), System.Drawing.Image)
        Me.Menu2Group1.Name = StringLookup.GetString2(-118238097)
        Me.Menu2Group1.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Group1.Text = StringLookup.GetString2(-118241953)
        '
        'Menu2Group1Item1
        '
        Me.Menu2Group1Item1.Enabled = False
        Me.Menu2Group1Item1.Image = CType(ImageResources.GetBitmap62(), System.Drawing.Image)
        Me.Menu2Group1Item1.Name = StringLookup.GetString2(-118238129)
        Me.Menu2Group1Item1.Size = New System.Drawing.Size(226, 22)
        Me.Menu2Group1Item1.Text = StringLookup.GetString2(-118242012)
        '
        'Menu2Group1Item2
        '
        Me.Menu2Group1Item2.Enabled = False
        Me.Menu2Group1Item2.Image = CType(ImageResources.GetBitmap64(), System.Drawing.Image)
        Me.Menu2Group1Item2.Name = StringLookup.GetString2(-118238190)
        Me.Menu2Group1Item2.Size = New System.Drawing.Size(226, 22)
        Me.Menu2Group1Item2.Text = StringLookup.GetString2(-118241806)
        '
        'Menu2Group1Item3
        '
        Me.Menu2Group1Item3.Enabled = False
        Me.Menu2Group1Item3.Image = CType(ImageResources.GetBitmap68(), System.Drawing.Image)
        Me.Menu2Group1Item3.Name = StringLookup.GetString2(-118238193)
        Me.Menu2Group1Item3.Size = New System.Drawing.Size(226, 22)
        Me.Menu2Group1Item3.Text = StringLookup.GetString2(-118241809)
        '
        'Menu2Group1Item4
        '
        Me.Menu2Group1Item4.Enabled = False
        Me.Menu2Group1Item4.Image = CType(ImageResources.GetBitmap44(), System.Drawing.Image)
        Me.Menu2Group1Item4.Name = StringLookup.GetString2(-118237971)
        Me.Menu2Group1Item4.Size = New System.Drawing.Size(226, 22)
        Me.Menu2Group1Item4.Text = StringLookup.GetString2(-118241843)
        '
        'Menu2Group1Item5
        '
        Me.Menu2Group1Item5.Enabled = False
        Me.Menu2Group1Item5.Image = CType(ImageResources.GetBitmap20(), System.Drawing.Image)
        Me.Menu2Group1Item5.Name = StringLookup.GetString2(-118238005)
        Me.Menu2Group1Item5.Size = New System.Drawing.Size(226, 22)
        Me.Menu2Group1Item5.Text = StringLookup.GetString2(-118241882)
        '
        'Menu2Group2
        '
        Me.Menu2Group2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu2Group2Item1, Me.Menu2Group2Item2, Me.Menu2Group2Item3})
        Me.Menu2Group2.Enabled = False
        Me.Menu2Group2.Image = CType(ImageResources.GetBitmap32(), System.Drawing.Image)
        Me.Menu2Group2.Name = StringLookup.GetString2(-118238044)
        Me.Menu2Group2.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Group2.Text = StringLookup.GetString2(-118241912)
        '
        'Menu2Group2Item1
        '
        Me.Menu2Group2Item1.Enabled = False
        Me.Menu2Group2Item1.Image = CType(ImageResources.GetBitmap04(), System.Drawing.Image)
        Me.Menu2Group2Item1.Name = StringLookup.GetString2(-118238069)
        Me.Menu2Group2Item1.Size = New System.Drawing.Size(166, 22)
        Me.Menu2Group2Item1.Text = StringLookup.GetString2(-118242193)
        '
        'Menu2Group2Item2
        '
        Me.Menu2Group2Item2.Enabled = False
        Me.Menu2Group2Item2.Image = CType(ImageResources.GetBitmap69(), System.Drawing.Image)
        Me.Menu2Group2Item2.Name = StringLookup.GetString2(-118237338)
        Me.Menu2Group2Item2.Size = New System.Drawing.Size(166, 22)
        Me.Menu2Group2Item2.Text = StringLookup.GetString2(-118242242)
        '
        'Menu2Group2Item3
        '
        Me.Menu2Group2Item3.Enabled = False
        Me.Menu2Group2Item3.Image = CType(ImageResources.GetBitmap48(), System.Drawing.Image)
        Me.Menu2Group2Item3.Name = StringLookup.GetString2(-118237361)
        Me.Menu2Group2Item3.Size = New System.Drawing.Size(166, 22)
        Me.Menu2Group2Item3.Text = StringLookup.GetString2(-118242292)
        '
        'Menu2Item11
        '
        Me.Menu2Item11.Enabled = False
        Me.Menu2Item11.Image = CType(ImageResources.GetBitmap27(), System.Drawing.Image)
        Me.Menu2Item11.Name = StringLookup.GetString2(-118237421)
        Me.Menu2Item11.ShortcutKeyDisplayString = String.Empty
        Me.Menu2Item11.Size = New System.Drawing.Size(218, 22)
        Me.Menu2Item11.Text = StringLookup.GetString2(-118242088)
        '
        'TopMenuItem3
        '
        Me.TopMenuItem3.DoubleClickEnabled = True
        Me.TopMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu3Item1, Me.Menu3Separator1, Me.Menu3Item2, Me.Menu3Separator2, Me.Menu3Item3})
        Me.TopMenuItem3.Name = StringLookup.GetString2(-118239396)
        Me.TopMenuItem3.ShortcutKeyDisplayString = StringLookup.GetString2(-118239430)
        Me.TopMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.E Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)
        Me.TopMenuItem3.Size = New System.Drawing.Size(49, 24)
        Me.TopMenuItem3.Text = StringLookup.GetString2(-118239450)
        '
        'Menu3Item1
        '
        Me.Menu3Item1.Image = CType(ImageResources.GetBitmap23(), System.Drawing.Image)
        Me.Menu3Item1.Name = StringLookup.GetString2(-118239351)
        Me.Menu3Item1.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.Menu3Item1.ShortcutKeys = CType((System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu3Item1.Size = New System.Drawing.Size(206, 22)
        Me.Menu3Item1.Text = StringLookup.GetString2(-118239662)
        '
        'Menu3Separator1
        '
        Me.Menu3Separator1.Name = StringLookup.GetString2(-118239556)
        Me.Menu3Separator1.Size = New System.Drawing.Size(203, 6)
        '
        'Menu3Item2
        '
        Me.Menu3Item2.Image = CType(ImageResources.GetBitmap65(), System.Drawing.Image)
        Me.Menu3Item2.Name = StringLookup.GetString2(-118239591)
        Me.Menu3Item2.ShortcutKeyDisplayString = StringLookup.GetString2(-118240035)
        Me.Menu3Item2.ShortcutKeys = CType((System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu3Item2.Size = New System.Drawing.Size(206, 22)
        Me.Menu3Item2.Text = StringLookup.GetString2(-118238850)
        '
        'Menu3Separator2
        '
        Me.Menu3Separator2.Name = StringLookup.GetString2(-118238890)
        Me.Menu3Separator2.Size = New System.Drawing.Size(203, 6)
        '
        'Menu3Item3
        '
        Me.Menu3Item3.Image = CType(ImageResources.GetBitmap45(), System.Drawing.Image)
        Me.Menu3Item3.Name = StringLookup.GetString2(-118238925)
        Me.Menu3Item3.ShortcutKeyDisplayString = StringLookup.GetString2(-118239498)
        Me.Menu3Item3.ShortcutKeys = CType((System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu3Item3.Size = New System.Drawing.Size(206, 22)
        Me.Menu3Item3.Text = StringLookup.GetString2(-118238958)
        '
        'TopMenuItem4
        '
        Me.TopMenuItem4.DoubleClickEnabled = True
        Me.TopMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu4Item1, Me.Menu4Item2})
        Me.TopMenuItem4.Name = StringLookup.GetString2(-118238971)
        Me.TopMenuItem4.ShortcutKeyDisplayString = StringLookup.GetString2(-118238722)
        Me.TopMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.V Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)
        Me.TopMenuItem4.Size = New System.Drawing.Size(36, 24)
        Me.TopMenuItem4.Text = StringLookup.GetString2(-118238742)
        '
        'Menu4Item1
        '
        Me.Menu4Item1.Image = CType(ImageResources.GetBitmap09(), System.Drawing.Image)
        Me.Menu4Item1.Name = StringLookup.GetString2(-118238761)
        Me.Menu4Item1.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.Menu4Item1.ShortcutKeys = CType((System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu4Item1.Size = New System.Drawing.Size(158, 22)
        Me.Menu4Item1.Text = StringLookup.GetString2(-118238796)
        '
        'Menu4Item2
        '
        Me.Menu4Item2.Image = CType(ImageResources.GetBitmap59(), System.Drawing.Image)
        Me.Menu4Item2.Name = StringLookup.GetString2(-118238811)
        Me.Menu4Item2.ShortcutKeyDisplayString = StringLookup.GetString2(-118239832)
        Me.Menu4Item2.ShortcutKeys = CType((System.Windows.Forms.Keys.R Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu4Item2.Size = New System.Drawing.Size(158, 22)
        Me.Menu4Item2.Text = StringLookup.GetString2(-118238846)
        '
        'TopMenuItem5
        '
        Me.TopMenuItem5.DoubleClickEnabled = True
        Me.TopMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu5Item1, Me.Menu5Separator1, Me.Menu5Item2})
        Me.TopMenuItem5.Name = StringLookup.GetString2(-118237193)
        Me.TopMenuItem5.ShortcutKeyDisplayString = StringLookup.GetString2(-118237230)
        Me.TopMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)
        Me.TopMenuItem5.Size = New System.Drawing.Size(50, 24)
        Me.TopMenuItem5.Text = StringLookup.GetString2(-118237218)
        '
        'Menu5Item1
        '
        Me.Menu5Item1.Image = CType(ImageResources.GetBitmap03(), System.Drawing.Image)
        Me.Menu5Item1.Name = StringLookup.GetString2(-118237235)
        Me.Menu5Item1.ShortcutKeyDisplayString = StringLookup.GetString2(-118240636)
        Me.Menu5Item1.ShortcutKeys = CType((System.Windows.Forms.Keys.A Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu5Item1.Size = New System.Drawing.Size(152, 22)
        Me.Menu5Item1.Text = StringLookup.GetString2(-118237218)
        '
        'Menu5Separator1
        '
        Me.Menu5Separator1.Name = StringLookup.GetString2(-118237267)
        Me.Menu5Separator1.Size = New System.Drawing.Size(149, 6)
        '
        'Menu5Item2
        '
        Me.Menu5Item2.Image = CType(ImageResources.GetBitmap41(), System.Drawing.Image)
        Me.Menu5Item2.Name = StringLookup.GetString2(-118237306)
        Me.Menu5Item2.ShortcutKeyDisplayString = StringLookup.GetString2(-118239641)
        Me.Menu5Item2.ShortcutKeys = CType((System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.Menu5Item2.Size = New System.Drawing.Size(152, 22)
        Me.Menu5Item2.Text = StringLookup.GetString2(-118237596)
        '
        'LogPrintPreviewDialog
        '
        Me.LogPrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.LogPrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.LogPrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.LogPrintPreviewDialog.Document = Me.LogPrintDocument
        Me.LogPrintPreviewDialog.Enabled = True
        Me.LogPrintPreviewDialog.Icon = CType(resources.GetObject(StringLookup.GetString2(-118241605)), System.Drawing.Icon)
        Me.LogPrintPreviewDialog.Name = StringLookup.GetString2(-118241639)
        Me.LogPrintPreviewDialog.Visible = False
        '
        'ExportDialog
        '
        Me.ExportDialog.AddExtension = False
        Me.ExportDialog.DefaultExt = StringLookup.GetString2(-118229254)
        Try
            Me.ExportDialog.Filter = StringLookup.GetString2(-118229276)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        '
        'AutoLogCheckBox
        '
        Me.AutoLogCheckBox.AutoSize = True
        Me.AutoLogCheckBox.BackColor = System.Drawing.Color.Black
        Me.AutoLogCheckBox.Checked = True
        Me.AutoLogCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoLogCheckBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoLogCheckBox.ForeColor = System.Drawing.Color.White
        Me.AutoLogCheckBox.Location = New System.Drawing.Point(485, 181)
        Me.AutoLogCheckBox.Name = StringLookup.GetString2(-118229324)
        Me.AutoLogCheckBox.Size = New System.Drawing.Size(124, 18)
        Me.AutoLogCheckBox.TabIndex = 48
        Me.AutoLogCheckBox.Text = StringLookup.GetString2(-118229329)
        Me.AutoLogCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AutoLogCheckBox.UseVisualStyleBackColor = False
        '
        'SaveLogsCheckBox
        '
        Me.SaveLogsCheckBox.AutoSize = True
        Me.SaveLogsCheckBox.BackColor = System.Drawing.Color.Black
        Me.SaveLogsCheckBox.Checked = True
        Me.SaveLogsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SaveLogsCheckBox.Font = New System.Drawing.Font(StringLookup.GetString2(-118229929), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveLogsCheckBox.ForeColor = System.Drawing.Color.White
        Me.SaveLogsCheckBox.Location = New System.Drawing.Point(485, 209)
        Me.SaveLogsCheckBox.Name = StringLookup.GetString2(-118229374)
        Me.SaveLogsCheckBox.Size = New System.Drawing.Size(103, 18)
        Me.SaveLogsCheckBox.TabIndex = 49
        Me.SaveLogsCheckBox.Text = StringLookup.GetString2(-118228616)
        Me.SaveLogsCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveLogsCheckBox.UseVisualStyleBackColor = False
        '
        'PingWindow
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1192, 742)
        Me.Controls.Add(Me.SaveLogsCheckBox)
        Me.Controls.Add(Me.AutoLogCheckBox)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.TopMenuStrip)
        Me.Controls.Add(Me.ContentRichTextBox)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.SidePanel)
        Me.Controls.Add(Me.ContentPanel)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject(StringLookup.GetString2(-118243220)), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = StringLookup.GetString2(-118236858)
        Me.Text = StringLookup.GetString2(-118228630)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.TrackBarPanel.ResumeLayout(False)
        CType(Me.SpeedTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RedPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GreenPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.TagsFlowPanel.ResumeLayout(False)
        Me.ItemsFlowPanel.ResumeLayout(False)
        Me.ButtonsFlowPanel.ResumeLayout(False)
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SidePanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.ContextMenu.ResumeLayout(False)
        Me.TopMenuStrip.ResumeLayout(False)
        Me.TopMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
