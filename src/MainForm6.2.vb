Option Explicit On

Imports System.Text

Partial Friend NotInheritable Class MainForm6
    Inherits Form

    Private Sub OnFormLoad(e As Object, [as] As EventArgs) Handles MyBase.Load

        ' Any failing line is skipped and the handler carries on, so a failed step leaves that
        ' control as it was designed.
        On Error Resume Next

        Control.CheckForIllegalCrossThreadCalls = False

        SharedState.MaxFileSize = SharedState.MaxTotalSize

        If Details.ContainsKey(StringLookup.GetString2(-118297894)) = False Then
            InitializeCatalog()
        End If

        '-----------------------------------------------------------------
        ' List
        '---------------------------------------------------------------------------------
        ResultView.BeginUpdate()
        ResultView.View = View.Details
        ResultView.LabelEdit = False
        ResultView.AllowColumnReorder = True
        ResultView.CheckBoxes = False
        ResultView.FullRowSelect = True
        ResultView.GridLines = False
        ResultView.Sorting = SortOrder.None
        ResultView.SmallImageList = IconList
        ResultView.Dock = DockStyle.None

        ResultView.Columns.Add(ResourceStrings.Texts(476), 150, HorizontalAlignment.Left)
        ResultView.Columns.Add(ResourceStrings.Texts(477), 150, HorizontalAlignment.Left)
        ResultView.Columns.Add(ResourceStrings.Texts(478), 350, HorizontalAlignment.Left)
        ' This uses the list width as it stands now, before the layout below resizes the list. The
        ' third column fills what the two 150-pixel columns leave, less 4, so a 791-pixel list
        ' would give 487.
        ResultView.Columns(2).Width = ResultView.Width - 4 - (ResultView.Columns(0).Width + ResultView.Columns(1).Width)

        ResultView.EndUpdate()

        ApplyButton.BackColor = Color.GreenYellow
        btnStop.Enabled = False

        Me.AutoScaleMode = AutoScaleMode.None
        txtNetwork.Text = StringLookup.GetString2(-118237141)
        txtSC7.Text = String.Empty
        SearchTextBox.Text = String.Empty
        txtDate.Text = StringLookup.GetString2(-118228699)
        txtDate.SelectionStart = txtDate.TextLength

        txtDate.ScrollToCaret()

        ColumnList.Size = New Size(350, 252)
        pnlSQL.BorderStyle = BorderStyle.FixedSingle

        btnStart.Enabled = False
        btnStart.BackColor = Color.LightGray
        btnDelete.Enabled = False
        btnCancel.Enabled = False
        btnSave.Enabled = False
        btnSave.BackColor = Color.LightGray
        btnChange.Enabled = False
        btnLoad.Enabled = False

        With sdlg

            ' The first of each pair of strings is the legend displayed in 
            ' the drop-down combo box on Save File dialog boxes, and the extension 
            ' enclosed in parentheses is the file filter.    
            ' Note than You can have more than one filter by separating each one with a pipe.
            .Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) &
                ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) &
                ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) &
                ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)

            sdlg.InitialDirectory = MyInstances.GetApplication().Info.DirectoryPath
            sdlg.DefaultExt = StringLookup.GetString2(-118237489)
            sdlg.FileName = String.Empty

            ' The proposed name is a prefix, the application name, then year-month-day, an
            ' underscore, then hour and minute. Each number is formatted with the same pattern.
            Dim strB As New StringBuilder()

            strB.Append(StringLookup.GetString2(-118228559))
            strB.Append(AppName)
            strB.Append("_"c)
            strB.Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
            strB.Append("-"c)
            strB.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
            strB.Append("-"c)
            strB.Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
            strB.Append("_"c)
            strB.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
            strB.Append(ResourceStrings.Texts(391))
            strB.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))

            sdlg.FileName = strB.ToString()

        End With

        ApplyLocalizedText()

        '---------------------------------------------------------------------------------
        ' Arrange Form Controls
        '---------------------------------------------------------------------------------
        Me.SuspendLayout()

        pcaTitleBar.Height = 32
        pcaTitleBar.BackColor = Color.White

        ' A client height of 672 is kept below the caption, both resize borders, the title bar and
        ' the tool bar.
        Dim intFHeight As Integer = (672 _
            + (System.Windows.Forms.SystemInformation.CaptionHeight _
            + System.Windows.Forms.SystemInformation.VerticalResizeBorderThickness * 2 _
            + pcaTitleBar.Height _
            + pcbToolBar.Height))

        Me.MinimumSize = New Size(1200, intFHeight)
        Me.Width = 1200
        Me.Height = intFHeight
        pcaTitleBar.Width = Me.Width
        pcaTitleBar.Top = pcbToolBar.Bottom

        With pnlNetwork

            .SuspendLayout()

            .Left = 10
            .Top = pcaTitleBar.Bottom + 10
            .Height = 30
            .Width = Me.Width - (402 + System.Windows.Forms.SystemInformation.HorizontalResizeBorderThickness * 2)

            ' The 50 reserves five 10-pixel gaps, one before each of the four buttons and one
            ' after the last. For a 790-pixel panel each button is 185 wide and the gap is (790 -
            ' 740) * 0.2 = 10.
            Dim itmLeft As Integer = CInt(((.Width - 50) * 0.25))

            btnStop.Width = itmLeft
            btnStart.Width = itmLeft
            btnSave.Width = itmLeft
            btnPurge.Width = itmLeft

            btnStop.Height = 27
            btnStart.Height = 27
            btnSave.Height = 27
            btnPurge.Height = 27

            itmLeft = CInt(((.Height - btnStop.Height) * 0.5))
            btnStop.Top = itmLeft
            btnStart.Top = itmLeft
            btnSave.Top = itmLeft
            btnPurge.Top = itmLeft

            itmLeft = CInt(((.Width - (btnStop.Width * 4)) * 0.2))
            btnStop.Left = itmLeft
            btnStart.Left = btnStop.Right + itmLeft
            btnSave.Left = btnStart.Right + itmLeft
            btnPurge.Left = btnSave.Right + itmLeft

            .ResumeLayout()

        End With

        With pnlInfo

            .SuspendLayout()

            .BorderStyle = BorderStyle.FixedSingle
            .Left = 10
            .Top = pnlNetwork.Bottom + 10
            .Height = 40
            .Width = pnlNetwork.Width
            .BackColor = Color.LightCyan

            ApplyButton.Height = 22
            ApplyButton.Width = 190

            lblNetwork.Height = 36
            lblSC7.Height = 36
            StatusLabel.Height = 36

            txtNetwork.Height = 22
            txtSC7.Height = 22
            SearchTextBox.Height = 22

            txtNetwork.Width = 80
            txtSC7.Width = 80
            SearchTextBox.Width = 80

            Dim itmLeft As Integer = CInt(((.Height - lblNetwork.Height) * 0.5))
            lblNetwork.Top = itmLeft
            lblSC7.Top = itmLeft
            StatusLabel.Top = itmLeft

            ApplyButton.Top = CInt((pnlInfo.Height - ApplyButton.Height) / 2)
            itmLeft = CInt(((.Height - 22) * 0.5))
            txtNetwork.Top = itmLeft
            txtSC7.Top = itmLeft
            SearchTextBox.Top = itmLeft

            ' The 30 covers the three fixed 10-pixel gaps between each label and its text box. The
            ' rest is split into five gaps, four used before the groups and one left at the right
            ' edge.
            itmLeft = CInt(((.Width - (lblNetwork.Width +
                lblSC7.Width +
                StatusLabel.Width +
                (txtNetwork.Width +
                txtSC7.Width +
                SearchTextBox.Width) +
                ApplyButton.Width) - 30) / 5))

            ' When the controls are wider than the panel, the gap is held at zero rather than
            ' shifting the controls to the left.
            If itmLeft < 0 Then itmLeft = 0

            lblNetwork.Left = itmLeft
            txtNetwork.Left = lblNetwork.Right + 10
            lblSC7.Left = txtNetwork.Right + itmLeft
            txtSC7.Left = lblSC7.Right + 10
            StatusLabel.Left = txtSC7.Right + itmLeft
            SearchTextBox.Left = StatusLabel.Right + 10
            ApplyButton.Left = SearchTextBox.Right + itmLeft

            .ResumeLayout()

        End With

        With ResultView

            .SuspendLayout()

            .Left = 10
            .Top = pnlInfo.Bottom + 10
            ' The list takes half of the height left after the fixed bars, panels and 30 pixels of
            ' gaps, less 5. The text box below is given the same height.
            .Height = CInt((Me.Height - (30 + System.Windows.Forms.SystemInformation.FrameBorderSize.Height _
                + pnlNetwork.Height _
                + pnlInfo.Height _
                + pcaTitleBar.Height _
                + pcbToolBar.Height _
                + System.Windows.Forms.SystemInformation.CaptionHeight _
                + System.Windows.Forms.SystemInformation.VerticalResizeBorderThickness * 2)) * 0.5) - 5

            .Width = pnlNetwork.Width + 1

            .ResumeLayout()

        End With

        With txtDate

            .SuspendLayout()

            .Left = 10
            .Top = ResultView.Bottom + 10
            .Height = ResultView.Height
            .Width = pnlNetwork.Width + 1

            DescriptionsCheck.Top = txtDate.Top + 5
            DescriptionsCheck.Left = txtDate.Right - (DescriptionsCheck.Width + System.Windows.Forms.SystemInformation.VerticalScrollBarWidth + 5)

            .ResumeLayout()

        End With

        With pnlDataLogger

            .SuspendLayout()

            .Top = pnlNetwork.Top
            .Left = pnlNetwork.Right + 10
            ' The panel reaches from the top of the network panel to the bottom of the text box,
            ' so it must follow their layout.
            .Height = txtDate.Bottom - pnlNetwork.Top - 2
            .Width = 372
            .BorderStyle = BorderStyle.FixedSingle
            .BackColor = Color.LightCyan

            .ResumeLayout()

        End With

        With ProgressIndicator

            .SuspendLayout()

            .Height = 20
            .Width = 150

            .Top = txtDate.Bottom - .Height - 10
            .Left = txtDate.Right - 10 - .Width - System.Windows.Forms.SystemInformation.VerticalScrollBarWidth
            .Visible = False

            .ResumeLayout()

        End With

        With CountLabel

            .SuspendLayout()

            .Top = 10
            .Left = 10
            .Width = 350
            .BorderStyle = BorderStyle.FixedSingle
            .Height = 64
            .BackColor = Color.White

            .ResumeLayout()

        End With

        With FilterList

            .SuspendLayout()

            .Width = 350
            .Height = 190
            .Left = 10
            .Top = CountLabel.Bottom + 10

            .ResumeLayout()

        End With

        With ColumnList

            .SuspendLayout()

            .Width = 350
            .Height = 150
            .Top = FilterList.Bottom + 10
            .Left = 10

            .ResumeLayout()

        End With

        With TitleLabel

            .BackColor = Color.White
            .Height = 80
            .Top = ColumnList.Bottom + 10
            .Left = ColumnList.Left
            .Width = ColumnList.Width

        End With

        With pnlSQL

            .SuspendLayout()

            .Top = TitleLabel.Bottom + 10
            .Left = 10
            .Width = 350
            ' The 62 covers the five 10-pixel gaps in this column plus 12 pixels, so the SQL panel
            ' fills what the other boxes leave.
            .Height = pnlDataLogger.Height _
                - CountLabel.Height _
                - FilterList.Height _
                - ColumnList.Height _
                - TitleLabel.Height _
                - 62
            .BackColor = Color.LightGray

            .ResumeLayout()

        End With


        lblTitleSQLText.AutoSize = True
        lblTitleSQLText.Width = pnlDataLogger.Width - 10
        lblTitleSQLText.Left = CInt((5))
        lblTitleSQLText.Top = CInt((5))

        txtSQL.AutoSize = False
        txtSQL.Width = pnlSQL.Width - (2 * 10) - 2
        txtSQL.Left = CInt(10)
        txtSQL.Height = pnlSQL.Height - 25 - lblTitleSQLText.Height - 2
        txtSQL.Top = lblTitleSQLText.Bottom + 10
        txtSQL.BackColor = Color.White

        Me.ResumeLayout()

        '---------------------------------------------------------------------------------
        ' Arrange Tab Index
        '---------------------------------------------------------------------------------
        Me.Visible = True
        Me.Show()
        ShowInTaskbar = True
        TrayIcon.Visible = False
        TrayIcon.Icon = Icon
        btnStop.Enabled = True

        UpdateSelectionMenus()

        FilterList.CheckOnClick = False
        ColumnList.CheckOnClick = True

        ' The group arrays are 1-based: group n sits at list row n - 1. With ItemCount at zero no
        ' group is added.
        For itmIndex As Integer = 1 To ItemCount

            FilterList.Items.Add(GroupNames(itmIndex), False)

        Next

        WindowHelper.RegisterForm(Me)

        txtDate.AcceptsTab = False

        btnStop.TabStop = True
        btnStart.TabStop = True
        btnSave.TabStop = True
        btnPurge.TabStop = True
        txtNetwork.TabStop = True
        txtSC7.TabStop = True
        SearchTextBox.TabStop = True
        ApplyButton.TabStop = True
        ResultView.TabStop = True
        txtDate.TabStop = True
        DescriptionsCheck.TabStop = True
        FilterList.TabStop = True
        ColumnList.TabStop = True
        txtSQL.TabStop = True
        pcaTitleBar.TabStop = True

        ' Tab indexes go in steps of 3, leaving free values between neighbours.
        pnlNetwork.TabIndex = 3
        btnStop.TabIndex = 6
        btnStart.TabIndex = 9
        btnSave.TabIndex = 12
        btnPurge.TabIndex = 15
        pnlInfo.TabIndex = 18
        txtNetwork.TabIndex = 21
        txtSC7.TabIndex = 24
        SearchTextBox.TabIndex = 27
        ApplyButton.TabIndex = 30
        ResultView.TabIndex = 33
        txtDate.TabIndex = 36
        DescriptionsCheck.TabIndex = 39
        pnlDataLogger.TabIndex = 42
        FilterList.TabIndex = 45
        ColumnList.TabIndex = 48
        pnlSQL.TabIndex = 51
        txtSQL.TabIndex = 54
        pcaTitleBar.TabIndex = 57

        ' A non-empty application name replaces the default network text set earlier.
        If Not AppName = String.Empty Then txtNetwork.Text = AppName

        _isLoaded = True

    End Sub

    Private Sub OnItemCheck(e As Object, [as] As ItemCheckEventArgs)

        On Error Resume Next

        If _isScanning Then Exit Sub

        Dim itmIndex As Integer

        With ColumnList

            ' GetItemChecked is True for both Checked and Indeterminate, so an unchecked group
            ' turns all its items on and a checked or mixed group turns them all off. Only the
            ' items listed in ColumnList, the shown group, are changed.
            If Not FilterList.GetItemChecked(FilterList.SelectedIndex) Then

                For itmIndex = 0 To .Items.Count - 1
                    .SetItemChecked(itmIndex, True)
                    ' Each item's text is its key in Entries.
                    Entries(.Items(itmIndex).ToString()).SetEnabled(True)
                Next

            Else

                For itmIndex = 0 To .Items.Count - 1
                    .SetItemChecked(itmIndex, False)
                    Entries(.Items(itmIndex).ToString()).SetEnabled(False)
                Next

            End If

            Exit Sub

        End With

    End Sub

    Private Sub ClearGroupSelection(e As Object, [as] As EventArgs)

        On Error Resume Next

        FilterList.SelectedIndex = -1

    End Sub

    Private Sub OnGroupSelected(e As Object, [as] As EventArgs)

        On Error Resume Next

        If FilterList.SelectedIndex = -1 Then Exit Sub
        ' _isLoaded is only set at the end of loading, so selection events raised while the form
        ' is built are ignored.
        If _isLoaded = False Then Exit Sub

        Dim itmIndex As Integer = FilterList.SelectedIndex + 1

        ' The groups are 1-based, and _portIndex starts at 0, so the first selection always fills
        ' the list. Picking the shown group again does not rebuild it, even after
        ' ClearGroupSelection.
        If itmIndex = _portIndex Then Exit Sub
        _portIndex = itmIndex

        Dim fc, fs As Boolean
        Dim itmCount As Integer

        CountLabel.Text = GroupDetails(_portIndex)
        TitleLabel.Text = String.Empty

        With ColumnList

            .Items.Clear()

            fs = True
            fc = True

            For itmCount = 0 To GroupItems(itmIndex).Count - 1

                If Entries(GroupItems(itmIndex)(itmCount)).IsEnabled() Then

                    .Items.Add(GroupItems(itmIndex)(itmCount), True)

                    If fc Then fc = False

                Else

                    .Items.Add(GroupItems(itmIndex)(itmCount), False)

                    If fs Then fs = False

                End If

            Next

        End With

        ' The flags are named the other way round here: fs stays True only when no item is
        ' disabled, giving Checked, and fc stays True only when none is enabled, giving Unchecked.
        ' An empty group leaves both True and shows as Checked.
        If fs Then
            FilterList.SetItemCheckState(itmIndex - 1, CheckState.Checked)
        ElseIf fc Then
            FilterList.SetItemCheckState(itmIndex - 1, CheckState.Unchecked)
        Else
            FilterList.SetItemCheckState(itmIndex - 1, CheckState.Indeterminate)
        End If

    End Sub

    Private Sub OnItemSelected(e As Object, [as] As EventArgs)

        On Error Resume Next

        Dim itmIndexS As Integer = ColumnList.SelectedIndex

        If itmIndexS = -1 Then Exit Sub

        Entries(ColumnList.Items(itmIndexS).ToString()).SetEnabled(ColumnList.GetItemChecked(itmIndexS))

        Dim fc, fs As Boolean
        fc = True
        fs = True

        Dim itmIndex As Integer = FilterList.SelectedIndex

        ' Here fc is cleared by a disabled item and fs by an enabled one, so fc True means all are
        ' enabled and fs True means none are. An empty group counts as all enabled and shows as
        ' Checked.
        For itmCount As Integer = 0 To GroupItems(itmIndex + 1).Count - 1

            If Entries(GroupItems(itmIndex + 1)(itmCount)).IsEnabled() Then
                If fs Then
                    fs = False
                End If
            Else
                If fc Then
                    fc = False
                End If
            End If

        Next

        TitleLabel.Text = String.Empty
        ' Details is keyed by the lowercased item text, and the title shows the second term of the
        ' set.
        If Details.ContainsKey(LCase(ColumnList.Items(ColumnList.SelectedIndex).ToString())) Then
            TitleLabel.Text = Details(LCase(ColumnList.Items(ColumnList.SelectedIndex).ToString())).GetTerms()(1)
        End If

        ' While this flag is set, OnItemCheck returns at once, so setting the group's box from its
        ' items does not push a state back onto every item.
        _isScanning = True

        If fc Then
            FilterList.SetItemCheckState(itmIndex, CheckState.Checked)
        ElseIf fs Then
            FilterList.SetItemCheckState(itmIndex, CheckState.Unchecked)
        Else
            FilterList.SetItemCheckState(itmIndex, CheckState.Indeterminate)
        End If

        _isScanning = False

    End Sub

End Class
