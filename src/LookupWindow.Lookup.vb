Partial Friend NotInheritable Class LookupWindow
    Inherits Form

#Region " Fields "

#End Region

#Region " PingCode "

    Private Sub RunWordLookup()
        ' Any failure skips the assignment, so _currentHost keeps the String.Empty the caller set
        ' before starting this thread.
        On Error Resume Next
        _currentHost = NetworkHelper.ResolveHostName(_currentDomain)
    End Sub

    Private Sub RunAlternateLookup()
        On Error Resume Next
        _currentHost = NetworkHelper.ResolveIpAddress(_currentDomain)
    End Sub

    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        On Error Resume Next

        ' DoEvents below lets further clicks arrive mid-search, so this flag rejects them until
        ' the search finishes.
        If _isBusy = True Then
            Exit Sub
        End If

        _isBusy = True
        SearchButton.Enabled = False
        SearchButton.BackColor = Color.LightGray
        ResolveButton.Enabled = False
        SearchItem.Enabled = False
        NewItem.Enabled = False
        Dim stringForTitle As String
        If Not IpAddressLabel.Text = String.Empty Then
            Me.Text = ResourceStrings.Texts(515).Replace(StringLookup.GetString2(-118242308), IpAddressLabel.Text)
        ElseIf Not DomainNameLabel.Text = String.Empty And Not DomainExtensionLabel.Text = String.Empty Then
            Me.Text = ResourceStrings.Texts(439).Replace(StringLookup.GetString2(-118242308), DomainNameLabel.Text & StringLookup.GetString2(-118237023) & DomainExtensionLabel.Text)
        End If
        ' Lets the new title paint before LookupClicked runs.
        Application.DoEvents()

        LookupClicked(sender, e)

        If LCase(DomainNameLabel.Text) = "melnetra" And DomainExtensionLabel.Text = String.Empty Then
            stringForTitle = "melnetra"
        ElseIf Not DomainNameLabel.Text = String.Empty And Not DomainExtensionLabel.Text = String.Empty Then
            stringForTitle = DomainNameLabel.Text & StringLookup.GetString2(-118237023) & DomainExtensionLabel.Text
        ElseIf Not IpAddressLabel.Text = String.Empty Then
            stringForTitle = IpAddressLabel.Text
        Else
            stringForTitle = String.Empty
        End If

        Dim timerA As Integer
        Dim timerB As Integer
        Dim iPingThread As Threading.Thread
        Dim iPingThread2 As Threading.Thread
        ' With an empty AddressBox no lookup thread is started, and only the fixed message texts
        ' are shown.
        If AddressBox.Text = String.Empty Then
            TextEditor.Lines = {String.Concat(vbNewLine, ResourceStrings.Texts(516), vbCrLf, ResourceStrings.Texts(517))}
            _currentFilePath = String.Empty
            _currentHost = String.Empty
            _currentDomain = stringForTitle
            _currentFilePath = String.Concat(ResourceStrings.Texts(518), vbCrLf)
        ElseIf Not IpAddressLabel.Text = String.Empty Then
            TextEditor.Lines = {String.Concat(vbNewLine, ResourceStrings.Texts(516), "[", stringForTitle, StringLookup.GetString2(-118299265), ResourceStrings.Texts(517))}
            _currentFilePath = String.Empty
            _currentHost = String.Empty
            _currentDomain = stringForTitle
            iPingThread = New Threading.Thread(AddressOf RunWordLookup)
            iPingThread.Start()
            TextEditor.AppendText(vbNewLine)
            TextEditor.AppendText(vbCrLf)
            ' Polls the worker every millisecond and pumps messages so the window stays responsive
            ' while resolving. The OnSearchClick guard blocks re-entry from clicks handled during
            ' DoEvents.
            Do While iPingThread.IsAlive
                If _isClosing = True Then
                    ' The form is closing, so this returns without writing any result or
                    ' re-enabling the controls.
                    Exit Sub
                End If
                ' Every 1000 polls, a line break is appended as a progress marker. Each Sleep(1)
                ' lasts at least a millisecond, so one marker means roughly a second or more has
                ' passed.
                timerA += 1
                If timerA = 1000 Then
                    ' Assigning Nothing to an Integer resets it to 0.
                    timerA = Nothing
                    TextEditor.AppendText(vbCrLf)
                End If

                Threading.Thread.Sleep(1)
                Application.DoEvents()
            Loop
            ' An empty result, or one that only echoes the input, is not treated as a distinct
            ' answer.
            If _currentHost = String.Empty Or _currentHost = stringForTitle Then
                _currentFilePath = String.Concat(ResourceStrings.Texts(519).Replace(StringLookup.GetString2(-118242308), stringForTitle), vbCrLf)
            Else
                _currentFilePath = String.Concat(ResourceStrings.Texts(520).Replace(StringLookup.GetString2(-118242308), _currentHost), vbCrLf)
            End If
        Else
            TextEditor.Lines = {String.Concat(vbNewLine, ResourceStrings.Texts(516), "[", stringForTitle, StringLookup.GetString2(-118299265), ResourceStrings.Texts(521))}
            _currentFilePath = String.Empty
            _currentHost = String.Empty
            _currentDomain = stringForTitle
            iPingThread2 = New Threading.Thread(AddressOf RunAlternateLookup)
            iPingThread2.Start()
            TextEditor.AppendText(vbNewLine)
            TextEditor.AppendText(vbCrLf)
            Do While iPingThread2.IsAlive
                If _isClosing = True Then
                    Exit Sub
                End If
                timerB += 1
                If timerB = 1000 Then
                    timerB = Nothing
                    TextEditor.AppendText(vbCrLf)
                End If
                Threading.Thread.Sleep(1)
                Application.DoEvents()
            Loop
            ' With no title text, the message falls back to the raw AddressBox text.
            If stringForTitle = String.Empty Then
                _currentFilePath = String.Concat(ResourceStrings.Texts(522).Replace(StringLookup.GetString2(-118242308), AddressBox.Text), vbCrLf)
            ElseIf _currentHost = String.Empty Or _currentHost = stringForTitle Then
                _currentFilePath = String.Concat(ResourceStrings.Texts(522).Replace(StringLookup.GetString2(-118242308), _currentDomain), vbCrLf)
            Else
                _currentFilePath = ResourceStrings.Texts(523).Replace(StringLookup.GetString2(-118242308), _currentDomain).Replace(StringLookup.GetString2(-118371390), _currentHost)
            End If
        End If


        TextEditor.AppendText(vbNewLine)
        TextEditor.AppendText(vbNewLine)
        TextEditor.AppendText(_currentFilePath)
        TextEditor.AppendText(vbNewLine)
        TextEditor.AppendText(vbNewLine)
        TextEditor.AppendText(vbNewLine)
        ' Moves the caret to the end and scrolls there so the newest result is visible.
        TextEditor.SelectionStart = TextEditor.TextLength
        TextEditor.ScrollToCaret()
        TextEditor.Focus()

        _isBusy = False
        SearchButton.BackColor = Color.GreenYellow
        SearchButton.Enabled = True
        ResolveButton.Enabled = True
        SearchItem.Enabled = True
        NewItem.Enabled = True
        ' This may disable the controls again if the labels no longer hold valid input.
        UpdateButtonStates()


    End Sub

#End Region

#Region " RegexResults "

    Private Function IsValidInput(ByVal iInput As String) As Boolean
        On Error Resume Next

        ' This matches one label plus a 2–3 letter suffix. The label is 1–63 alphanumeric or
        ' hyphen characters and cannot start or end with a hyphen. For example, "example.com"
        ' matches but "a.example.com" does not.
        Dim collection As New System.Text.RegularExpressions.Regex("^[a-zA-Z0-9]([a-zA-Z0-9\-]{0,61}[a-zA-Z0-9])?\.[a-zA-Z]{2,3}$")

        Return collection.IsMatch(iInput)

    End Function

    Private Function MatchesPattern(ByVal iInput As String) As Boolean
        On Error Resume Next

        Return TextPatterns.IpAddressPattern.IsMatch(iInput)

    End Function

#End Region

#Region " On[FormEvent] "

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        _isClosing = True

        ' Hides the tray icon before exit so it does not linger in the notification area.
        If TrayIcon.Visible = True Then
            TrayIcon.Visible = False
        End If
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Control.CheckForIllegalCrossThreadCalls = False

        ' Populates the lookup only once, while the cache is still empty.
        If HashtableCache._entries.Count = 0 Then
            StringTableLoader.PopulateLookup()
        End If
        TextEditor.ReadOnly = True
        ' Lays out against the current size before the explicit positions below are set.
        OnFormResize(sender, e)
        ApplyLocalizedText()


        ' Approximates the client width by removing both side borders. For example, Width 875 with
        ' 4-pixel borders gives 867.
        Dim actualClientWidth As Integer = Me.Width - (SystemInformation.VerticalResizeBorderThickness * 2)

        Me.SuspendLayout()

        Me.MinimumSize = New Size(640, 480)

        ToolBar.Width = Me.Width
        ToolBar.Top = MenuStrip1.Bottom

        LabelAddress.AutoSize = True
        LabelAddress.Left = 10
        LabelAddress.Top = ToolBar.Bottom + 10
        LabelAddress.Height = 25
        LabelAddress.TextAlign = ContentAlignment.MiddleLeft

        AddressBox.Top = LabelAddress.Top - 1
        AddressBox.Left = LabelAddress.Right + 10
        ' Fills the gap between the label and the button. The 40 pixels cover the 10-pixel margins
        ' and gaps.
        AddressBox.Width = actualClientWidth - 40 - LabelAddress.Width - SearchButton.Width
        AddressBox.Height = 25

        SearchButton.Top = AddressBox.Top - 1
        SearchButton.Left = AddressBox.Right + 10
        SearchButton.Height = 24
        SearchButton.BackColor = Color.GreenYellow

        With TextEditor
            .SuspendLayout()
            .WordWrap = True
            .DetectUrls = False
            .ScrollBars = RichTextBoxScrollBars.Vertical
            .BorderStyle = BorderStyle.FixedSingle
            .Left = 10
            .Top = AddressBox.Bottom + 10
            .Width = actualClientWidth - 20
            .Height = Me.Height - (30 + SystemInformation.FrameBorderSize.Height * 2 + ToolBar.Height + MenuStrip1.Height + AddressBox.Height + SystemInformation.CaptionHeight)
            .ResumeLayout()
        End With

        IpAddressLabel.AutoSize = True
        DomainNameLabel.AutoSize = True
        DomainExtensionLabel.AutoSize = True
        DotLabel.AutoSize = True
        IpAddressLabel.BackColor = Color.Black
        IpAddressLabel.ForeColor = Color.White
        DomainNameLabel.BackColor = Color.Black
        DomainNameLabel.ForeColor = Color.White
        DomainExtensionLabel.BackColor = Color.Black
        DomainExtensionLabel.ForeColor = Color.White
        DotLabel.BackColor = Color.Black
        DotLabel.ForeColor = Color.White
        IpAddressLabel.Top = TextEditor.Top + 10
        DomainNameLabel.Top = IpAddressLabel.Top
        DotLabel.Top = IpAddressLabel.Top
        DomainExtensionLabel.Top = DomainNameLabel.Top


        LookupClicked(sender, e)
        UpdateButtonStates()

        Me.ResumeLayout()
        ' This is set after ResumeLayout, so the Resize handler lays everything out at the final
        ' width.
        Me.Width = 875
        WindowHelper.ResizeForm(Me)


        ' With AcceptsTab off, Tab moves focus out of TextEditor instead of inserting a tab.
        TextEditor.AcceptsTab = False
        AddressBox.TabStop = True
        SearchButton.TabStop = True
        TextEditor.TabStop = True
        ToolBar.TabStop = True
        AddressBox.TabIndex = 0
        SearchButton.TabIndex = 1
        TextEditor.TabIndex = 2
        ToolBar.TabIndex = 3

        TrayIcon.Visible = False
        TrayIcon.Icon = Me.Icon
        Me.ShowInTaskbar = True
        Me.Visible = True
        Me.Show()

        ' Runs one search at startup. With an empty AddressBox it only writes the prompt text.
        OnSearchClick(sender, e)

    End Sub

    Private Sub OnFormResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next

        Dim actualClientWidth As Integer = Me.Width - (SystemInformation.VerticalResizeBorderThickness * 2)

        Me.SuspendLayout()

        ToolBar.Width = Me.Width

        AddressBox.Left = LabelAddress.Right + 10
        AddressBox.Width = actualClientWidth - 40 - LabelAddress.Width - SearchButton.Width

        SearchButton.Left = AddressBox.Right + 10

        With TextEditor
            .SuspendLayout()
            .Top = AddressBox.Bottom + 10
            .Width = actualClientWidth - 20
            .Height = Me.Height - (30 + SystemInformation.FrameBorderSize.Height * 2 + ToolBar.Height + MenuStrip1.Height + AddressBox.Height + SystemInformation.CaptionHeight)
            .ResumeLayout()
        End With

        UpdateButtonStates()

        Me.ResumeLayout()

    End Sub

    Private Sub UpdateButtonStates()
        On Error Resume Next

        ' Right-aligns the four labels as one row ending 25 pixels inside TextEditor's right edge.
        ' Each following label starts where the previous one ends. For example, with widths
        ' 40+60+30+20 and a right edge of 800, the row starts at 625.
        IpAddressLabel.Left = TextEditor.Right - 25 - (IpAddressLabel.Width + DomainNameLabel.Width + DotLabel.Width + DomainExtensionLabel.Width)
        DomainNameLabel.Left = IpAddressLabel.Right
        DotLabel.Left = DomainNameLabel.Right
        DomainExtensionLabel.Left = DotLabel.Right

        If Not IpAddressLabel.Text = String.Empty Or Not DomainNameLabel.Text = String.Empty And Not DomainExtensionLabel.Text = String.Empty Or DomainNameLabel.Text.ToLower() = "melnetra" Then
            ' The buttons are never re-enabled while a search is running, even when a resize calls
            ' this.
            If _isBusy = False Then
                SearchButton.Enabled = True
                _isBusy = False
                SearchButton.BackColor = Color.GreenYellow
                SearchButton.Enabled = True
                ResolveButton.Enabled = True
                SearchItem.Enabled = True
                NewItem.Enabled = True
            End If
        Else
            SearchButton.Enabled = False
            SearchButton.Enabled = False
            SearchButton.BackColor = Color.LightGray
            ResolveButton.Enabled = False
            SearchItem.Enabled = False
            NewItem.Enabled = False
        End If

    End Sub

#End Region

#Region " Mouse "

    Private Sub OnOutputMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextEditor.MouseDown
        On Error Resume Next

        ' Captures the selection before AddHashTags can change it.
        Dim tmpint As Integer = TextEditor.SelectionStart
        Dim tmpstring As String = TextEditor.SelectedText

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not tmpstring.Contains("[") = True Or Not tmpstring.Contains("]") = True Then
                DelimitedRange.SelectEnclosedText(TextEditor, "[", "]")
            End If
        End If


        With TextEditor
            ' Nothing here means 0. If the selection jumped to the start but was elsewhere before,
            ' it is restored to one past the old position, or to the end if the old position was
            ' the end.
            If .SelectionStart = Nothing And Not tmpint = Nothing Then
                If tmpint = .TextLength Then
                    .SelectionStart = tmpint
                Else
                    .SelectionStart = tmpint + 1
                End If

                RichTextHelper.NormalizeSelection(TextEditor)
            End If
        End With


    End Sub

    Private Sub OnOutputRightClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextEditor.MouseUp
        On Error Resume Next

        Dim tmpstringb As String = TextEditor.SelectedText


        If e.Button = Windows.Forms.MouseButtons.Right Then
            With TextEditor
                ' Only runs when at least one character follows SelectionStart, so
                ' Substring(SelectionStart, 1) is in range.
                If .SelectionStart < .TextLength Then
                    Dim iTmpString As String = .SelectedText.Replace("[", String.Empty).Replace("]", String.Empty).Replace(" ", String.Empty)
                    If iTmpString.Length > 0 Then
                        If Not .Text.Substring(.SelectionStart, 1).Replace(" "c, ControlChars.NullChar) = String.Empty Then
                            iTmpString = .Text.Substring(.SelectionStart, 1)
                            If iTmpString = "[" Or iTmpString = "]" Or iTmpString = " " Then
                                ' Skips leading brackets and spaces by moving the start right and
                                ' shortening the length so the selection end stays put. It stops
                                ' at the end of the text.
                                While .Text.Substring(.SelectionStart, 1) = "[" Or .Text.Substring(.SelectionStart, 1) = "]" Or .Text.Substring(.SelectionStart, 1) = " "
                                    If .SelectionStart <= .TextLength Then
                                        .SelectionStart += 1
                                    End If
                                    If .SelectionStart = .TextLength Then
                                        Exit While
                                    End If

                                    If .SelectionStart + .SelectionLength < .TextLength Then
                                        .SelectionLength -= 1
                                    End If
                                End While

                            End If
                        End If
                    End If
                    If Not RichTextHelper.IsNotReservedName(.SelectedText.Substring(0, 1)) Then
                        While Not RichTextHelper.IsNotReservedName(.Text.Substring(.SelectionStart, 1)) And .SelectionStart < .TextLength
                            .SelectionStart += 1
                            If .SelectionStart + .SelectionLength < .TextLength Then
                                .SelectionLength -= 1
                            End If
                            ' Stops once the start reaches the end of the text.
                            If .SelectionStart = .TextLength Then Exit While
                        End While
                    End If
                End If
            End With

            RefreshSelectionState()
            ' Converting to client coordinates and back yields the cursor's screen position, where
            ' the menu opens.
            rcmenu_main.Show(Me.PointToScreen(Me.PointToClient(Cursor.Position)))

        End If

    End Sub

    Private Sub OnOutputMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextEditor.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A zero length means a plain click with no drag.
            If TextEditor.SelectionLength = Nothing Then
                RichTextHelper.NormalizeSelection(TextEditor)
            End If
            RefreshSelectionState()
        End If


    End Sub

    Private Sub OnMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next

        ' The menu item's Name must be an integer string. If CInt fails, the error is skipped and
        ' nothing is launched.
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, ToolStripMenuItem).Name), TextEditor.SelectedText)

    End Sub

#End Region

End Class
