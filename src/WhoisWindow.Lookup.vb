Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Friend NotInheritable Class WhoisWindow
    Inherits System.Windows.Forms.Form


#Region "Declarations --------------------------------------------------------------------------------------"

#End Region


#Region "Functions"

    ''' <summary>
    ''' Sends one query line to vstrServer and returns the whole reply as text, or a resource
    ''' message on failure.
    ''' </summary>
    Private Function QueryWhoisServer(ByVal vstrQuery As String, ByVal vstrServer As String) As String

        ' _isBusy becomes True only after a full read loop. Every error or stream-check branch
        ' leaves it False.
        _isBusy = False

        Try

            Dim vbytData As [Byte]()
            Dim vstrResult As String = String.Empty
            Dim tcpip As TcpClient
            Dim vNetStream As NetworkStream
            Dim vintRec As Integer

            tcpip = New TcpClient
            ' Port 43 is the standard WHOIS port.
            tcpip.Connect(vstrServer, 43)
            vNetStream = tcpip.GetStream

            If vNetStream.CanWrite And vNetStream.CanRead Then

                vbytData = Encoding.ASCII.GetBytes(vstrQuery & StringLookup.GetString2(-118243313))
                vNetStream.Write(vbytData, 0, vbytData.Length)
                ' ReDim takes an upper bound, so the buffer holds ReceiveBufferSize + 1 bytes.
                ' Each Read asks for at most ReceiveBufferSize.
                ReDim vbytData(tcpip.ReceiveBufferSize)
                vintRec = vNetStream.Read(vbytData, 0, CInt(tcpip.ReceiveBufferSize))

                ' A WHOIS reply ends only when the server closes the connection, so Read returning
                ' 0 is the only end marker.
                Do While vintRec <> 0

                    ' ASCII is one byte per character, so decoding each chunk separately can't
                    ' split a character. Bytes above 127 come out as '?'.
                    vstrResult = vstrResult & Encoding.ASCII.GetString(vbytData, 0, vintRec)
                    vintRec = vNetStream.Read(vbytData, 0, CInt(tcpip.ReceiveBufferSize))

                Loop

                _isBusy = True

            ElseIf vNetStream.CanWrite = False Then

                vstrResult = ResourceStrings.Texts(499)

            ElseIf vNetStream.CanRead = False Then

                vstrResult = ResourceStrings.Texts(500)

            End If

            tcpip.Close()

            Return vstrResult

        Catch ex As Exception

            ' The exception text is matched against a fixed string to pick one of two messages.
            ' Failures return a message and never throw.
            If ex.ToString.Contains(StringLookup.GetString2(-118299054)) Then
                Return ResourceStrings.Texts(501)
            Else
                Return ResourceStrings.Texts(502)
            End If

        End Try

    End Function

    Private Function IsValidQuery(ByVal vstrQuery As String) As Boolean

        ' Any error, including a Nothing query or a pattern that fails to build, ends the function
        ' with the default False.
        On Error Resume Next

        Dim vregQuery As New Regex(StringLookup.GetString2(-118298287))

        Return vregQuery.IsMatch(vstrQuery)

    End Function

    Private Function IsValidTarget(ByVal vstrTarget As String) As Boolean

        ' Any error, including a Nothing target, returns the default False.
        On Error Resume Next

        Return TextPatterns.IpAddressPattern.IsMatch(vstrTarget)

    End Function

#End Region

#Region "Event Declarations"

    Private Sub LookupClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click

        On Error Resume Next

        ' Re-entry guard. The wait loops below call Application.DoEvents, so a click can reach
        ' this handler again while a lookup is still running.
        If _isBusy2 Then

            Exit Sub

        End If

        _isBusy2 = True

        SearchButton.Enabled = False
        SearchButton.BackColor = Color.LightGray

        WhoisToolButton.Enabled = False
        WhoisMenuItem.Enabled = False
        NewMenuItem.Enabled = False

        If StatusLabel3.Text <> String.Empty Then

            Me.Text = ResourceStrings.Texts(503).Replace(StringLookup.GetString2(-118242308), StatusLabel3.Text)

        ElseIf StatusLabel1.Text <> String.Empty And StatusLabel2.Text <> String.Empty Then

            Me.Text = ResourceStrings.Texts(503).Replace(StringLookup.GetString2(-118242308), StatusLabel1.Text & StringLookup.GetString2(-118237023) & StatusLabel2.Text)

        End If

        ' Lets the disabled button and the new title paint before the lookup blocks.
        Application.DoEvents()

        ResolveDottedName(sender, e)

        Dim vstrQuery As String

        ' Here the domain and suffix pair wins over the status label, the reverse of the title
        ' order above. Only the status label decides whether the WhoisClient branch runs.
        If StatusLabel1.Text <> String.Empty And StatusLabel2.Text <> String.Empty Then

            vstrQuery = StatusLabel1.Text & StringLookup.GetString2(-118237023) & StatusLabel2.Text

        ElseIf StatusLabel3.Text <> String.Empty Then

            vstrQuery = StatusLabel3.Text

        Else

            vstrQuery = String.Empty

        End If

        Dim vintWhoisTicks As Integer
        Dim vobjWhoisClient As WhoisClient
        Dim vthrWhois As Thread
        Dim vfrmBrowser1 As BrowserForm
        Dim vthrBrowser1 As Thread
        Dim vfrmBrowser2 As BrowserForm
        Dim vthrBrowser2 As Thread
        Dim vintLookupTicks As Integer
        Dim vobjLookupWorker As LookupWorker
        Dim vthrLookup As Thread

        ' Replaces all earlier output, so each lookup starts from a single header line.
        TextEditorBox.Lines = New String() {StringLookup.GetString2(-118299075) & AddressTextBox.Text & StringLookup.GetString2(-118299265) & ResourceStrings.Texts(504) & StringLookup.GetString2(-118243313)}

        If StatusLabel3.Text <> String.Empty Then

            _currentPath = String.Empty

            vobjWhoisClient = New WhoisClient
            vobjWhoisClient.SetTarget(vstrQuery)

            vthrWhois = New Thread(AddressOf vobjWhoisClient.CollectWhoisResults)
            vthrWhois.Start()

            TextEditorBox.AppendText(StringLookup.GetString2(-118243313))
            TextEditorBox.AppendText(StringLookup.GetString2(-118237023))

            ' Polls until the worker's result is non-empty. An empty result keeps this loop
            ' running until _cancelRequested is set.
            Do While vobjWhoisClient.GetResult() = String.Empty

                If _cancelRequested Then

                    Exit Sub

                End If

                vintWhoisTicks += 1

                ' 1000 passes of Thread.Sleep(1) take at least a second, so at most one progress
                ' marker is appended per second.
                If vintWhoisTicks = 1000 Then

                    vintWhoisTicks = 0
                    TextEditorBox.AppendText(StringLookup.GetString2(-118237023))

                End If

                Thread.Sleep(1)
                Application.DoEvents()

            Loop

            _currentPath = vobjWhoisClient.GetResult()

        ElseIf IsValidQuery(vstrQuery) Then

            If OccurrenceCounter.CountOccurrences(vstrQuery, StringLookup.GetString2(-118237023)) > 0 Then

                If StatusLabel2.Text = StringLookup.GetString2(-118299114) Then

                    With TextEditorBox

                        .AppendText(StringLookup.GetString2(-118243313))
                        .AppendText(ResourceStrings.Texts(505).Replace(StringLookup.GetString2(-118242308), StatusLabel2.Text))

                    End With

                    _currentPath = StringLookup.GetString2(-118228699) & ResourceStrings.Texts(506).Replace(StringLookup.GetString2(-118242308), StringLookup.GetString2(-118299135))

                    vfrmBrowser1 = New BrowserForm
                    vfrmBrowser1.SetNavigationEnabled(True)
                    vfrmBrowser1.Address = StringLookup.GetString2(-118299122)
                    vfrmBrowser1.Text = StringLookup.GetString2(-118237672) & ResourceStrings.Texts(507)

                    ' A form on a new thread needs a single-threaded apartment, and ApartmentState
                    ' takes effect only if set before Start.
                    vthrBrowser1 = New Thread(AddressOf vfrmBrowser1.ShowModal)
                    vthrBrowser1.ApartmentState = ApartmentState.STA
                    vthrBrowser1.Start()

                ElseIf StatusLabel2.Text = StringLookup.GetString2(-118298901) Then

                    With TextEditorBox

                        .AppendText(StringLookup.GetString2(-118243313))
                        .AppendText(ResourceStrings.Texts(505).Replace(StringLookup.GetString2(-118242308), StatusLabel2.Text))

                    End With

                    _currentPath = StringLookup.GetString2(-118228699) & ResourceStrings.Texts(506).Replace(StringLookup.GetString2(-118242308), StringLookup.GetString2(-118298926))

                    vfrmBrowser2 = New BrowserForm
                    vfrmBrowser2.SetNavigationEnabled(True)
                    ' Unlike the branch above, this address has the query appended.
                    vfrmBrowser2.Address = StringLookup.GetString2(-118298943) & vstrQuery
                    vfrmBrowser2.Text = StringLookup.GetString2(-118237672) & ResourceStrings.Texts(507)

                    vthrBrowser2 = New Thread(AddressOf vfrmBrowser2.ShowModal)
                    vthrBrowser2.ApartmentState = ApartmentState.STA
                    vthrBrowser2.Start()

                Else

                    _currentPath = String.Empty

                    vobjLookupWorker = New LookupWorker
                    vobjLookupWorker.SetQuery(vstrQuery)
                    ' The selected suffix must be a key of HashtableCache._entries. Its stored
                    ' value is passed to the worker.
                    vobjLookupWorker.SetServer(HashtableCache._entries(StatusLabel2.Text).ToString())

                    vthrLookup = New Thread(AddressOf vobjLookupWorker.RunQuery)
                    vthrLookup.Start()

                    TextEditorBox.AppendText(StringLookup.GetString2(-118243313))
                    TextEditorBox.AppendText(StringLookup.GetString2(-118237023))

                    Do While vobjLookupWorker.GetResult() = String.Empty

                        If _cancelRequested Then

                            Exit Sub

                        End If

                        vintLookupTicks += 1

                        If vintLookupTicks = 1000 Then

                            vintLookupTicks = 0
                            TextEditorBox.AppendText(StringLookup.GetString2(-118237023))

                        End If

                        Thread.Sleep(1)
                        Application.DoEvents()

                    Loop

                    _currentPath = vobjLookupWorker.GetResult()

                End If

            End If

        Else

            ' For an invalid query, show the message and select the address text so it can be
            ' retyped.
            _currentPath = ResourceStrings.Texts(508)
            AddressTextBox.Focus()
            AddressTextBox.SelectAll()

        End If

        With TextEditorBox

            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(_currentPath)
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(StringLookup.GetString2(-118228699))

        End With

        TextEditorBox.SelectionStart = 0

        If StatusLabel3.Text <> String.Empty Then

            Me.Text = ResourceStrings.Texts(503).Replace(StringLookup.GetString2(-118242308), StatusLabel3.Text)

        ElseIf StatusLabel1.Text <> String.Empty And StatusLabel2.Text <> String.Empty Then

            Me.Text = ResourceStrings.Texts(503).Replace(StringLookup.GetString2(-118242308), StatusLabel1.Text & StringLookup.GetString2(-118237023) & StatusLabel2.Text)

        End If

        ' Cleared before LayoutInputRow, because that method re-enables the controls only while
        ' _isBusy2 is False.
        _isBusy2 = False

        SearchButton.BackColor = Color.GreenYellow
        SearchButton.Enabled = True

        WhoisToolButton.Enabled = True
        WhoisMenuItem.Enabled = True
        NewMenuItem.Enabled = True

        LayoutInputRow()

    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        ' Shared setting. For every control in the process, it turns off the check that throws
        ' when a control is used from a thread other than its creator.
        Control.CheckForIllegalCrossThreadCalls = False

        ' The cache is shared, so it is filled only on the first load.
        If HashtableCache._entries.Count = 0 Then

            StringTableLoader.PopulateLookup()

        End If

        TextEditorBox.ReadOnly = True

        ArrangeControls(sender, e)

        ApplyTexts()
        ' Taken after the 880 assignment, so the layout below uses the new width. Changing
        ' Width raises Resize, which runs ArrangeControls with the new width.
        Me.Width = 880

        Dim formwidth As Integer = Me.Width - SystemInformation.VerticalResizeBorderThickness * 2

        Me.SuspendLayout()

        Me.MinimumSize = New Size(640, 480)

        ToolBar.Width = Me.Width
        ToolBar.Top = MainMenu.Bottom

        AddressLabel.AutoSize = True
        AddressLabel.Left = 10
        AddressLabel.Top = ToolBar.Bottom + 10
        AddressLabel.Height = 25
        AddressLabel.TextAlign = ContentAlignment.MiddleLeft

        AddressTextBox.Top = AddressLabel.Top - 1
        AddressTextBox.Left = AddressLabel.Right + 10
        ' The 40 covers four 10 px gaps: left margin, label to box, box to button, and right
        ' margin. For example, formwidth 864 with label 60 and button 80 gives 684.
        AddressTextBox.Width = formwidth - 40 - AddressLabel.Width - SearchButton.Width
        AddressTextBox.Height = 25

        SearchButton.Top = AddressTextBox.Top - 1
        SearchButton.Left = AddressTextBox.Right + 10
        SearchButton.Height = 24

        SearchButton.BackColor = Color.GreenYellow

        With TextEditorBox

            .SuspendLayout()
            .WordWrap = True
            .DetectUrls = False
            .ScrollBars = RichTextBoxScrollBars.Vertical
            .BorderStyle = BorderStyle.FixedSingle
            .Left = 10
            .Top = AddressTextBox.Bottom + 10
            .Width = formwidth - 20
            .Height = Me.Height - 30 - SystemInformation.FrameBorderSize.Height * 2 - ToolBar.Height - MainMenu.Height - AddressTextBox.Height - SystemInformation.CaptionHeight

            .ResumeLayout()

        End With

        StatusLabel3.AutoSize = True
        StatusLabel1.AutoSize = True
        StatusLabel2.AutoSize = True
        StatusLabel4.AutoSize = True

        StatusLabel3.BackColor = Color.Black
        StatusLabel3.ForeColor = Color.White

        StatusLabel1.BackColor = Color.Black
        StatusLabel1.ForeColor = Color.White

        StatusLabel2.BackColor = Color.Black
        StatusLabel2.ForeColor = Color.White

        StatusLabel4.BackColor = Color.Black
        StatusLabel4.ForeColor = Color.White

        StatusLabel3.Top = TextEditorBox.Top + 10
        StatusLabel1.Top = StatusLabel3.Top
        StatusLabel4.Top = StatusLabel3.Top
        StatusLabel2.Top = StatusLabel1.Top

        ResolveDottedName(sender, e)

        LayoutInputRow()

        Me.ResumeLayout()

        NotifyIcon.Visible = False
        NotifyIcon.Icon = Icon

        Me.Visible = True
        Me.ShowInTaskbar = True

        MyBase.Show()
        WindowHelper.ResizeForm(Me)

        'tells tab how to switch
        TextEditorBox.AcceptsTab = False

        AddressTextBox.TabStop = True
        SearchButton.TabStop = True
        TextEditorBox.TabStop = True
        ToolBar.TabStop = True

        AddressTextBox.TabIndex = 0
        SearchButton.TabIndex = 1
        TextEditorBox.TabIndex = 2
        ToolBar.TabIndex = 3

        ' Runs a lookup immediately with whatever the fields hold at load.
        LookupClick(sender, e)

    End Sub

    Private Sub HideOnClose(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        ' Ends the poll loop of a lookup still running, so the closed window stops waiting.
        _cancelRequested = True

        ' Hides the tray icon so it does not stay in the notification area after the window
        ' closes.
        If NotifyIcon.Visible = True Then

            NotifyIcon.Visible = False

        End If

    End Sub

    Private Sub ArrangeControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        On Error Resume Next

        Dim formwidth As Integer

        ' Outer width minus both resize borders. For example, 880 with 8 px borders gives 864.
        formwidth = Me.Width - SystemInformation.VerticalResizeBorderThickness * 2

        Me.SuspendLayout()

        ToolBar.Width = Me.Width

        AddressTextBox.Left = AddressLabel.Right + 10
        AddressTextBox.Width = formwidth - 40 - AddressLabel.Width - SearchButton.Width

        SearchButton.Left = AddressTextBox.Right + 10

        TextEditorBox.SuspendLayout()
        TextEditorBox.Top = AddressTextBox.Bottom + 10
        TextEditorBox.Width = formwidth - 20
        ' Fills the remaining height. For example, Height 600, frame 4, toolbar 25, top panel 40,
        ' text box 25 and caption 23 give 600 - 30 - 8 - 25 - 40 - 25 - 23 = 449.
        TextEditorBox.Height = Me.Height - 30 - SystemInformation.FrameBorderSize.Height * 2 - ToolBar.Height - MainMenu.Height - AddressTextBox.Height - SystemInformation.CaptionHeight
        TextEditorBox.ResumeLayout()

        LayoutInputRow()

        Me.ResumeLayout()

    End Sub

    Private Sub LayoutInputRow()

        On Error Resume Next

        ' Right-aligns the four labels as one row, 25 px inside the text box's right edge, and the
        ' others chain from it. For example, Right 874 with widths totalling 160 gives Left 689.
        StatusLabel3.Left = TextEditorBox.Right - 25 - (StatusLabel3.Width + StatusLabel1.Width + StatusLabel4.Width + StatusLabel2.Width)
        StatusLabel1.Left = StatusLabel3.Right
        StatusLabel4.Left = StatusLabel1.Right
        StatusLabel2.Left = StatusLabel4.Right

        ' This is the condition LookupClick uses to build a query, so the button is enabled only
        ' when a query can be formed.
        If StatusLabel3.Text <> String.Empty Or (StatusLabel1.Text <> String.Empty And StatusLabel2.Text <> String.Empty) Then

            ' Re-enable only while no lookup is running. A resize during the DoEvents wait loops
            ' reaches here through ArrangeControls, and without this check the search button would
            ' come back mid-lookup.
            If Not _isBusy2 Then

                SearchButton.Enabled = True
                _isBusy2 = False
                SearchButton.BackColor = Color.GreenYellow
                SearchButton.Enabled = True

                WhoisToolButton.Enabled = True
                WhoisMenuItem.Enabled = True
                NewMenuItem.Enabled = True

            End If


        Else

            SearchButton.Enabled = False
            SearchButton.Enabled = False
            SearchButton.BackColor = Color.LightGray

            WhoisToolButton.Enabled = False
            WhoisMenuItem.Enabled = False
            NewMenuItem.Enabled = False

        End If

    End Sub

    Private Sub MouseDownSelect(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles TextEditorBox.MouseDown

        On Error Resume Next

        Dim vintSelectionStart As Integer = TextEditorBox.SelectionStart
        Dim vstrSelectedText As String = TextEditorBox.SelectedText

        If e.Button = MouseButtons.Left Then

            If vstrSelectedText.Contains(StringLookup.GetString2(-118237532)) = False And vstrSelectedText.Contains(StringLookup.GetString2(-118237532)) = False Then

                DelimitedRange.SelectEnclosedText(TextEditorBox, StringLookup.GetString2(-118237532), StringLookup.GetString2(-118237532))

            End If

        End If


        With TextEditorBox

            ' If the click moved the caret to 0 from elsewhere, put it back one past the old
            ' position. If the old position was the end of the text, restore it as is, since
            ' TextLength is the largest valid start.
            If .SelectionStart = 0 And vintSelectionStart <> 0 Then

                If vintSelectionStart = .TextLength Then

                    .SelectionStart = vintSelectionStart

                Else

                    .SelectionStart = vintSelectionStart + 1

                End If

                RichTextHelper.NormalizeSelection(TextEditorBox)

            End If

        End With

    End Sub

    Private Sub ShowContextMenu(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles TextEditorBox.MouseUp

        On Error Resume Next

        Dim vstrFoundChars As String
        Dim vstrSelectedText As String = TextEditorBox.SelectedText

        If e.Button = MouseButtons.Right Then

            With TextEditorBox

                If .SelectionStart < .TextLength Then

                    vstrFoundChars = .SelectedText.Replace(StringLookup.GetString2(-118236826), String.Empty). _
                        Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty)

                    If vstrFoundChars.Length > 0 Then

                        If .Text.Substring(.SelectionStart, 1).Replace(Chr(32), Chr(0)) <> String.Empty Then

                            vstrFoundChars = .Text.Substring(.SelectionStart, 1)

                            If String.CompareOrdinal(vstrFoundChars, StringLookup.GetString2(-118236826)) = 0 Or String.CompareOrdinal(vstrFoundChars, StringLookup.GetString2(-118236818)) = 0 Or String.CompareOrdinal(vstrFoundChars, StringLookup.GetString2(-118237532)) = 0 Then

                                ' Skips leading separator characters. Each pass moves the start
                                ' right and shrinks the length unless the selection already
                                ' reaches the end.
                                Do While String.CompareOrdinal(.Text.Substring(.SelectionStart, 1), StringLookup.GetString2(-118236826)) = 0 Or String.CompareOrdinal(.Text.Substring(.SelectionStart, 1), StringLookup.GetString2(-118236818)) = 0 Or String.CompareOrdinal(.Text.Substring(.SelectionStart, 1), StringLookup.GetString2(-118237532)) = 0

                                    If .SelectionStart <= .TextLength Then

                                        .SelectionStart += 1

                                    End If

                                    ' Stop at the end, because Substring(SelectionStart, 1) at
                                    ' TextLength would throw.
                                    If .SelectionStart = .TextLength Then

                                        Exit Do

                                    End If

                                    If .SelectionStart + .SelectionLength < .TextLength Then

                                        .SelectionLength -= 1

                                    End If

                                Loop

                            End If

                        End If

                    End If

                    If Not RichTextHelper.IsNotReservedName(.SelectedText.Substring(0, 1)) Then

                        ' And evaluates both sides, so the Substring call runs even at TextLength.
                        ' The Exit Do below is what keeps it in range.
                        Do While Not RichTextHelper.IsNotReservedName(.Text.Substring(.SelectionStart, 1)) And .SelectionStart < .TextLength

                            .SelectionStart += 1

                            If .SelectionStart + .SelectionLength < .TextLength Then

                                .SelectionLength -= 1

                            End If

                            If .SelectionStart = .TextLength Then

                                Exit Do

                            End If

                        Loop

                    End If

                End If

            End With


            UpdateMenuItemsForSelection()

            ' Converting to client coordinates and back yields the cursor's screen position, so
            ' the menu opens at the pointer.
            EditorContextMenu.Show(Me.PointToScreen(Me.PointToClient(Cursor.Position)))

        End If

    End Sub

    Private Sub MouseUpSelect(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles TextEditorBox.MouseUp

        On Error Resume Next

        If e.Button = MouseButtons.Left Then

            If TextEditorBox.SelectionLength = 0 Then

                RichTextHelper.NormalizeSelection(TextEditorBox)

            End If

            UpdateMenuItemsForSelection()

        End If

    End Sub

    Private Sub MenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' The menu item's Name must be a numeric string. If CInt fails, On Error Resume Next skips
        ' the launch.
        ProcessLauncher.LaunchSavedEntry(CInt(DirectCast(sender, ToolStripMenuItem).Name), TextEditorBox.SelectedText)

    End Sub

#End Region

End Class
