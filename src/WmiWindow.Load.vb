Option Explicit On

Imports System.Text

Partial Friend NotInheritable Class WmiWindow
    Inherits Form

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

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
        _resultTable.BeginUpdate()
        _resultTable.View = View.Details
        _resultTable.LabelEdit = False
        _resultTable.AllowColumnReorder = True
        _resultTable.CheckBoxes = False
        _resultTable.FullRowSelect = True
        _resultTable.GridLines = False
        _resultTable.Sorting = SortOrder.None
        _resultTable.SmallImageList = _iconList
        _resultTable.Dock = DockStyle.None

        _resultTable.Columns.Add(ResourceStrings.Texts(476), 150, HorizontalAlignment.Left)
        _resultTable.Columns.Add(ResourceStrings.Texts(477), 150, HorizontalAlignment.Left)
        _resultTable.Columns.Add(ResourceStrings.Texts(478), 350, HorizontalAlignment.Left)
        ' This uses the list width as it stands now, before the layout below resizes the list. The
        ' third column fills what the two 150-pixel columns leave, less 4, so a 791-pixel list
        ' would give 487.
        _resultTable.Columns(2).Width = _resultTable.Width - 4 - (_resultTable.Columns(0).Width + _resultTable.Columns(1).Width)

        _resultTable.EndUpdate()

        _makeQueriesButton.BackColor = Color.GreenYellow
        _listButton.Enabled = False

        Me.AutoScaleMode = AutoScaleMode.None
        _hostBox.Text = StringLookup.GetString2(-118237141)
        _userBox.Text = String.Empty
        _passwordBox.Text = String.Empty
        _textEditorBox.Text = StringLookup.GetString2(-118228699)
        _textEditorBox.SelectionStart = _textEditorBox.TextLength

        _textEditorBox.ScrollToCaret()

        _wmiClassesCheckedList.Size = New Size(350, 252)
        _moreQueriesPanel.BorderStyle = BorderStyle.FixedSingle

        _pauseButton.Enabled = False
        _pauseButton.BackColor = Color.LightGray
        _pauseMenuItem.Enabled = False
        _pauseToolButton.Enabled = False
        _stopButton.Enabled = False
        _stopButton.BackColor = Color.LightGray
        _stopQueriesMenuItem.Enabled = False
        _stopToolButton.Enabled = False

        With _imageSaveFileDialog

            ' The first of each pair of strings is the legend displayed in 
            ' the drop-down combo box on Save File dialog boxes, and the extension 
            ' enclosed in parentheses is the file filter.    
            ' Note than You can have more than one filter by separating each one with a pipe.
            .Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) &
                ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) &
                ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) &
                ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)

            _imageSaveFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
            _imageSaveFileDialog.DefaultExt = StringLookup.GetString2(-118237489)
            _imageSaveFileDialog.FileName = String.Empty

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

            _imageSaveFileDialog.FileName = strB.ToString()

        End With

        ApplyLocalizedText()

        '---------------------------------------------------------------------------------
        ' Arrange Form Controls
        '---------------------------------------------------------------------------------
        Me.SuspendLayout()

        _toolBar.Height = 32
        _toolBar.BackColor = Color.White

        ' A client height of 672 is kept below the caption, both resize borders, the title bar and
        ' the tool bar.
        Dim intFHeight As Integer = (672 _
            + (System.Windows.Forms.SystemInformation.CaptionHeight _
            + System.Windows.Forms.SystemInformation.VerticalResizeBorderThickness * 2 _
            + _toolBar.Height _
            + _mainMenu.Height))

        Me.MinimumSize = New Size(1200, intFHeight)
        Me.Width = 1200
        Me.Height = intFHeight
        _toolBar.Width = Me.Width
        _toolBar.Top = _mainMenu.Bottom

        With _mainButtonsPanel

            .SuspendLayout()

            .Left = 10
            .Top = _toolBar.Bottom + 10
            .Height = 30
            .Width = Me.Width - (402 + System.Windows.Forms.SystemInformation.HorizontalResizeBorderThickness * 2)

            ' The 50 reserves five 10-pixel gaps, one before each of the four buttons and one
            ' after the last. For a 790-pixel panel each button is 185 wide and the gap is (790 -
            ' 740) * 0.2 = 10.
            Dim itmLeft As Integer = CInt(((.Width - 50) * 0.25))

            _listButton.Width = itmLeft
            _pauseButton.Width = itmLeft
            _stopButton.Width = itmLeft
            _exitButton.Width = itmLeft

            _listButton.Height = 27
            _pauseButton.Height = 27
            _stopButton.Height = 27
            _exitButton.Height = 27

            itmLeft = CInt(((.Height - _listButton.Height) * 0.5))
            _listButton.Top = itmLeft
            _pauseButton.Top = itmLeft
            _stopButton.Top = itmLeft
            _exitButton.Top = itmLeft

            itmLeft = CInt(((.Width - (_listButton.Width * 4)) * 0.2))
            _listButton.Left = itmLeft
            _pauseButton.Left = _listButton.Right + itmLeft
            _stopButton.Left = _pauseButton.Right + itmLeft
            _exitButton.Left = _stopButton.Right + itmLeft

            .ResumeLayout()

        End With

        With _parametersPanel

            .SuspendLayout()

            .BorderStyle = BorderStyle.FixedSingle
            .Left = 10
            .Top = _mainButtonsPanel.Bottom + 10
            .Height = 40
            .Width = _mainButtonsPanel.Width
            .BackColor = Color.LightCyan

            _makeQueriesButton.Height = 22
            _makeQueriesButton.Width = 190

            _hostLabel.Height = 36
            _userLabel.Height = 36
            _passwordLabel.Height = 36

            _hostBox.Height = 22
            _userBox.Height = 22
            _passwordBox.Height = 22

            _hostBox.Width = 80
            _userBox.Width = 80
            _passwordBox.Width = 80

            Dim itmLeft As Integer = CInt(((.Height - _hostLabel.Height) * 0.5))
            _hostLabel.Top = itmLeft
            _userLabel.Top = itmLeft
            _passwordLabel.Top = itmLeft

            _makeQueriesButton.Top = CInt((_parametersPanel.Height - _makeQueriesButton.Height) / 2)
            itmLeft = CInt(((.Height - 22) * 0.5))
            _hostBox.Top = itmLeft
            _userBox.Top = itmLeft
            _passwordBox.Top = itmLeft

            ' The 30 covers the three fixed 10-pixel gaps between each label and its text box. The
            ' rest is split into five gaps, four used before the groups and one left at the right
            ' edge.
            itmLeft = CInt(((.Width - (_hostLabel.Width +
                _userLabel.Width +
                _passwordLabel.Width +
                (_hostBox.Width +
                _userBox.Width +
                _passwordBox.Width) +
                _makeQueriesButton.Width) - 30) / 5))

            ' When the controls are wider than the panel, the gap is held at zero rather than
            ' shifting the controls to the left.
            If itmLeft < 0 Then itmLeft = 0

            _hostLabel.Left = itmLeft
            _hostBox.Left = _hostLabel.Right + 10
            _userLabel.Left = _hostBox.Right + itmLeft
            _userBox.Left = _userLabel.Right + 10
            _passwordLabel.Left = _userBox.Right + itmLeft
            _passwordBox.Left = _passwordLabel.Right + 10
            _makeQueriesButton.Left = _passwordBox.Right + itmLeft

            .ResumeLayout()

        End With

        With _resultTable

            .SuspendLayout()

            .Left = 10
            .Top = _parametersPanel.Bottom + 10
            ' The list takes half of the height left after the fixed bars, panels and 30 pixels of
            ' gaps, less 5. The text box below is given the same height.
            .Height = CInt((Me.Height - (30 + System.Windows.Forms.SystemInformation.FrameBorderSize.Height _
                + _mainButtonsPanel.Height _
                + _parametersPanel.Height _
                + _toolBar.Height _
                + _mainMenu.Height _
                + System.Windows.Forms.SystemInformation.CaptionHeight _
                + System.Windows.Forms.SystemInformation.VerticalResizeBorderThickness * 2)) * 0.5) - 5

            .Width = _mainButtonsPanel.Width + 1

            .ResumeLayout()

        End With

        With _textEditorBox

            .SuspendLayout()

            .Left = 10
            .Top = _resultTable.Bottom + 10
            .Height = _resultTable.Height
            .Width = _mainButtonsPanel.Width + 1

            _describeCheckBox.Top = _textEditorBox.Top + 5
            _describeCheckBox.Left = _textEditorBox.Right - (_describeCheckBox.Width + System.Windows.Forms.SystemInformation.VerticalScrollBarWidth + 5)

            .ResumeLayout()

        End With

        With _sidePanel

            .SuspendLayout()

            .Top = _mainButtonsPanel.Top
            .Left = _mainButtonsPanel.Right + 10
            ' The panel reaches from the top of the network panel to the bottom of the text box,
            ' so it must follow their layout.
            .Height = _textEditorBox.Bottom - _mainButtonsPanel.Top - 2
            .Width = 372
            .BorderStyle = BorderStyle.FixedSingle
            .BackColor = Color.LightCyan

            .ResumeLayout()

        End With

        With _progressBar

            .SuspendLayout()

            .Height = 20
            .Width = 150

            .Top = _textEditorBox.Bottom - .Height - 10
            .Left = _textEditorBox.Right - 10 - .Width - System.Windows.Forms.SystemInformation.VerticalScrollBarWidth
            .Visible = False

            .ResumeLayout()

        End With

        With _sideTopLabel

            .SuspendLayout()

            .Top = 10
            .Left = 10
            .Width = 350
            .BorderStyle = BorderStyle.FixedSingle
            .Height = 64
            .BackColor = Color.White

            .ResumeLayout()

        End With

        With _wmiTitlesCheckedList

            .SuspendLayout()

            .Width = 350
            .Height = 190
            .Left = 10
            .Top = _sideTopLabel.Bottom + 10

            .ResumeLayout()

        End With

        With _wmiClassesCheckedList

            .SuspendLayout()

            .Width = 350
            .Height = 150
            .Top = _wmiTitlesCheckedList.Bottom + 10
            .Left = 10

            .ResumeLayout()

        End With

        With _infoLabel

            .BackColor = Color.White
            .Height = 80
            .Top = _wmiClassesCheckedList.Bottom + 10
            .Left = _wmiClassesCheckedList.Left
            .Width = _wmiClassesCheckedList.Width

        End With

        With _moreQueriesPanel

            .SuspendLayout()

            .Top = _infoLabel.Bottom + 10
            .Left = 10
            .Width = 350
            ' The 62 covers the five 10-pixel gaps in this column plus 12 pixels, so the SQL panel
            ' fills what the other boxes leave.
            .Height = _sidePanel.Height _
                - _sideTopLabel.Height _
                - _wmiTitlesCheckedList.Height _
                - _wmiClassesCheckedList.Height _
                - _infoLabel.Height _
                - 62
            .BackColor = Color.LightGray

            .ResumeLayout()

        End With


        _manualQueriesLabel.AutoSize = True
        _manualQueriesLabel.Width = _sidePanel.Width - 10
        _manualQueriesLabel.Left = CInt((5))
        _manualQueriesLabel.Top = CInt((5))

        _manualQueriesBox.AutoSize = False
        _manualQueriesBox.Width = _moreQueriesPanel.Width - (2 * 10) - 2
        _manualQueriesBox.Left = CInt(10)
        _manualQueriesBox.Height = _moreQueriesPanel.Height - 25 - _manualQueriesLabel.Height - 2
        _manualQueriesBox.Top = _manualQueriesLabel.Bottom + 10
        _manualQueriesBox.BackColor = Color.White

        Me.ResumeLayout()

        '---------------------------------------------------------------------------------
        ' Arrange Tab Index
        '---------------------------------------------------------------------------------
        Me.Visible = True
        Me.Show()
        ShowInTaskbar = True
        _notifyIcon.Visible = False
        _notifyIcon.Icon = Icon
        _listButton.Enabled = True

        UpdateSelectionMenus()

        _wmiTitlesCheckedList.CheckOnClick = False
        _wmiClassesCheckedList.CheckOnClick = True

        ' The group arrays are 1-based: group n sits at list row n - 1. With ItemCount at zero no
        ' group is added.
        For itmIndex As Integer = 1 To ItemCount

            _wmiTitlesCheckedList.Items.Add(GroupNames(itmIndex), False)

        Next

        WindowHelper.ResizeForm(Me)

        _textEditorBox.AcceptsTab = False

        _listButton.TabStop = True
        _pauseButton.TabStop = True
        _stopButton.TabStop = True
        _exitButton.TabStop = True
        _hostBox.TabStop = True
        _userBox.TabStop = True
        _passwordBox.TabStop = True
        _makeQueriesButton.TabStop = True
        _resultTable.TabStop = True
        _textEditorBox.TabStop = True
        _describeCheckBox.TabStop = True
        _wmiTitlesCheckedList.TabStop = True
        _wmiClassesCheckedList.TabStop = True
        _manualQueriesBox.TabStop = True
        _toolBar.TabStop = True

        ' Tab indexes go in steps of 3, leaving free values between neighbours.
        _mainButtonsPanel.TabIndex = 3
        _listButton.TabIndex = 6
        _pauseButton.TabIndex = 9
        _stopButton.TabIndex = 12
        _exitButton.TabIndex = 15
        _parametersPanel.TabIndex = 18
        _hostBox.TabIndex = 21
        _userBox.TabIndex = 24
        _passwordBox.TabIndex = 27
        _makeQueriesButton.TabIndex = 30
        _resultTable.TabIndex = 33
        _textEditorBox.TabIndex = 36
        _describeCheckBox.TabIndex = 39
        _sidePanel.TabIndex = 42
        _wmiTitlesCheckedList.TabIndex = 45
        _wmiClassesCheckedList.TabIndex = 48
        _moreQueriesPanel.TabIndex = 51
        _manualQueriesBox.TabIndex = 54
        _toolBar.TabIndex = 57

        ' A non-empty application name replaces the default network text set earlier.
        If Not AppName = String.Empty Then _hostBox.Text = AppName

        _isLoaded = True

    End Sub

    Private Sub OnItemCheck(sender As Object, e As ItemCheckEventArgs) Handles _wmiTitlesCheckedList.ItemCheck

        On Error Resume Next

        If _isScanning Then Exit Sub

        Dim itmIndex As Integer

        With _wmiClassesCheckedList

            ' GetItemChecked is True for both Checked and Indeterminate, so an unchecked group
            ' turns all its items on and a checked or mixed group turns them all off. Only the
            ' items listed in _wmiClassesCheckedList, the shown group, are changed.
            If Not _wmiTitlesCheckedList.GetItemChecked(_wmiTitlesCheckedList.SelectedIndex) Then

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

    Private Sub ClearGroupSelection(sender As Object, e As EventArgs) Handles _sideTopLabel.Click

        On Error Resume Next

        _wmiTitlesCheckedList.SelectedIndex = -1

    End Sub

    Private Sub OnGroupSelected(sender As Object, e As EventArgs) Handles _wmiTitlesCheckedList.SelectedIndexChanged

        On Error Resume Next

        If _wmiTitlesCheckedList.SelectedIndex = -1 Then Exit Sub
        ' _isLoaded is only set at the end of loading, so selection events raised while the form
        ' is built are ignored.
        If _isLoaded = False Then Exit Sub

        Dim itmIndex As Integer = _wmiTitlesCheckedList.SelectedIndex + 1

        ' The groups are 1-based, and _portIndex starts at 0, so the first selection always fills
        ' the list. Picking the shown group again does not rebuild it, even after
        ' ClearGroupSelection.
        If itmIndex = _portIndex Then Exit Sub
        _portIndex = itmIndex

        Dim fc, fs As Boolean
        Dim itmCount As Integer

        _sideTopLabel.Text = GroupDetails(_portIndex)
        _infoLabel.Text = String.Empty

        With _wmiClassesCheckedList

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
        ' An empty group leaves both True and shows as Checked. As in OnItemSelected, the flag
        ' keeps OnItemCheck from pushing the group's new state onto its items.
        _isScanning = True
        If fs Then
            _wmiTitlesCheckedList.SetItemCheckState(itmIndex - 1, CheckState.Checked)
        ElseIf fc Then
            _wmiTitlesCheckedList.SetItemCheckState(itmIndex - 1, CheckState.Unchecked)
        Else
            _wmiTitlesCheckedList.SetItemCheckState(itmIndex - 1, CheckState.Indeterminate)
        End If
        _isScanning = False

    End Sub

    Private Sub OnItemSelected(sender As Object, e As EventArgs) Handles _wmiClassesCheckedList.MouseUp, _wmiClassesCheckedList.KeyUp

        On Error Resume Next

        Dim itmIndexS As Integer = _wmiClassesCheckedList.SelectedIndex

        If itmIndexS = -1 Then Exit Sub

        Entries(_wmiClassesCheckedList.Items(itmIndexS).ToString()).SetEnabled(_wmiClassesCheckedList.GetItemChecked(itmIndexS))

        Dim fc, fs As Boolean
        fc = True
        fs = True

        Dim itmIndex As Integer = _wmiTitlesCheckedList.SelectedIndex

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

        _infoLabel.Text = String.Empty
        ' Details is keyed by the lowercased item text, and the title shows the second term of the
        ' set.
        If Details.ContainsKey(LCase(_wmiClassesCheckedList.Items(_wmiClassesCheckedList.SelectedIndex).ToString())) Then
            _infoLabel.Text = Details(LCase(_wmiClassesCheckedList.Items(_wmiClassesCheckedList.SelectedIndex).ToString())).GetTerms()(1)
        End If

        ' While this flag is set, OnItemCheck returns at once, so setting the group's box from its
        ' items does not push a state back onto every item.
        _isScanning = True

        If fc Then
            _wmiTitlesCheckedList.SetItemCheckState(itmIndex, CheckState.Checked)
        ElseIf fs Then
            _wmiTitlesCheckedList.SetItemCheckState(itmIndex, CheckState.Unchecked)
        Else
            _wmiTitlesCheckedList.SetItemCheckState(itmIndex, CheckState.Indeterminate)
        End If

        _isScanning = False

    End Sub

End Class
