Partial Friend NotInheritable Class TraceRouteWindow
    Inherits Form

    'counters and range values

    'toggles

    'storage

#Region "[MAIN FORM LOAD FEAT.]"

    ''' <summary>
    ''' Runs once on load. Every size and position below is a fixed pixel value, and the layout
    ''' relies on that, so AutoScaleMode is turned off before anything is placed.
    ''' </summary>
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A failing statement is skipped and the next one runs, so one bad control setting does
        ' not stop the rest of the layout.
        On Error Resume Next
        ' Turns off the runtime check that raises an error when a control is touched from a thread
        ' other than its own.
        CheckForIllegalCrossThreadCalls = False

        Me.AutoScaleMode = AutoScaleMode.None

        'variables
        Dim formHeight, offset As Integer
        Dim builder As System.Text.StringBuilder
        Dim resultsList As ListView = ResultsView
        Dim counter As Integer

        With ResultsView
            .BeginUpdate()
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = False
            .Sorting = SortOrder.None
            .Dock = DockStyle.None
            .EndUpdate()
        End With

        With resultsList
            .BeginUpdate()
            ' Clear removes the columns as well as the items, so the column indices 0 to 5 that
            ' AddListColumns creates are the only ones present.
            .Clear()

            'add the columns
            AddListColumns(resultsList)

            ListViewHelper.ApplyStyle(resultsList)

            .EndUpdate()
        End With

        Me.AutoScaleMode = AutoScaleMode.None

        MainRichTextBox.Text = StringLookup.GetString2(-118228699)

        'scroll to bottom of activity log
        MainRichTextBox.SelectionStart = MainRichTextBox.TextLength
        MainRichTextBox.ScrollToCaret()

        'set user param form values
        SixthTextBox.Text = Preferences.LowThreshold.ToString
        FifthTextBox.Text = Preferences.HighThreshold.ToString

        'initialize lists
        For counter = 1 To 10
            Labels.Add(String.Empty)
            Values.Add(0.0)
        Next

        RenderChart()

        ' Set before BuildChartImage runs. The layout below sets the same 350 x 252 again.
        SecondPictureBox.Size = New Size(350, 252)

        BuildChartImage()

        'check some boxes
        SecondCheckBox.Checked = True
        ThirdCheckBox.Checked = True
        FirstCheckBox.Checked = True

        SecondPanel.BorderStyle = BorderStyle.FixedSingle

        TwelfthLabel.TextAlign = ContentAlignment.MiddleRight
        FourteenthLabel.TextAlign = ContentAlignment.MiddleRight
        ThirdLabel.TextAlign = ContentAlignment.MiddleRight
        FourthLabel.TextAlign = ContentAlignment.MiddleRight
        FifthLabel.TextAlign = ContentAlignment.MiddleRight
        SixthLabel.TextAlign = ContentAlignment.MiddleRight

        FourthRadioButton.Enabled = False
        ThirdRadioButton.Enabled = False
        SecondRadioButton.Enabled = True
        FirstRadioButton.Enabled = False

        FourthRadioButton.Checked = False

        ' FirstButton and SecondButton are each mirrored by a menu item and a tool strip item. All
        ' three must be enabled or disabled together here and in OnResetClick.
        FirstButton.Enabled = False
        FirstButton.BackColor = Color.LightGray
        FirstButtonMenuItem.Enabled = False
        FirstButtonToolStripItem.Enabled = False
        SecondButton.Enabled = False
        SecondButton.BackColor = Color.LightGray
        SecondButtonMenuItem.Enabled = False
        SecondButtonToolStripItem.Enabled = False

        'update GUI vars
        FourthTextBox.Text = FirstCounter.ToString
        SecondTextBox.Text = RangeEnd.ToString
        ThirdTextBox.Text = FourthCounter.ToString
        FirstTextBox.Text = RangeCount.ToString

        'save dialog
        SaveDialog.InitialDirectory = My.Application.Info.DirectoryPath
        SaveDialog.DefaultExt = StringLookup.GetString2(-118237489)
        ' Cleared, then replaced by the built name below.
        SaveDialog.FileName = String.Empty

        'save dialog filename
        builder = New System.Text.StringBuilder
        ' Name is the prefix, DocumentName, "_", three date parts joined by "-", "_", the hour, a
        ' separator text and the minute. Each numeric part uses the same looked-up format string.
        builder.Append(StringLookup.GetString2(-118228559))
        builder.Append(DocumentName)
        builder.Append("_"c)
        builder.Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
        builder.Append("-"c)
        builder.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
        builder.Append("-"c)
        builder.Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
        builder.Append("_"c)
        builder.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
        builder.Append(ResourceStrings.Texts(391))
        builder.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
        SaveDialog.FileName = builder.ToString()

        'update
        ApplyLocalizedTexts()

        ' Paired with ResumeLayout near the end of this method, so every position below is applied
        ' in one pass.
        Me.SuspendLayout()


#Region "[MAIN FORM TOP LAYOUT]"


        'top bar
        MainToolStrip.Height = 32
        MainToolStrip.BackColor = Color.White

        'total full height container
        formHeight = 697 + _
            (SystemInformation.CaptionHeight + _
             SystemInformation.VerticalResizeBorderThickness * 2 + _
             MainToolStrip.Height + _
             pnlApplicationMenuContainer.Height)

        ' Set to the same size as the start size, so the window can grow but never shrink below
        ' the fixed layout.
        Me.MinimumSize = New Size(New Point(1200, formHeight))

        'set new size values
        Me.Width = 1200
        Me.Height = formHeight

        MainToolStrip.Width = Me.Width
        ' Sits directly under the menu container. The left panels stack below it with 10 px gaps.
        MainToolStrip.Top = pnlApplicationMenuContainer.Bottom

#End Region

#Region "[LEFT PANEL 1]"

        'left panel 1 setup
        With ThirdPanel
            .SuspendLayout()
            .Left = 10
            .Top = MainToolStrip.Bottom + 10
            .Height = 30
            ' Leaves room on the right for FirstPanel (372 wide) and the gaps around it. With a 4
            ' px border: 1200 - (402 + 8) = 790.
            .Width = Me.Width - (402 + SystemInformation.HorizontalResizeBorderThickness * 2)

            'size buttons
            offset = CInt((.Width - 50) * 0.25)
            ThirdButton.Width = offset
            FirstButton.Width = offset
            SecondButton.Width = offset
            FourthButton.Width = offset

            ThirdButton.Height = 27
            FirstButton.Height = 27
            SecondButton.Height = 27
            FourthButton.Height = 27

            'get top
            offset = CInt((.Height - ThirdButton.Height) * 0.5)
            ThirdButton.Top = offset
            FirstButton.Top = offset
            SecondButton.Top = offset
            FourthButton.Top = offset

            'set left
            offset = CInt((.Width - ThirdButton.Width * 4) * 0.2)
            ThirdButton.Left = offset
            FirstButton.Left = ThirdButton.Right + offset
            SecondButton.Left = FirstButton.Right + offset
            FourthButton.Left = SecondButton.Right + offset

            .ResumeLayout()
        End With

        With FifthPanel
            .SuspendLayout()
            .BorderStyle = BorderStyle.FixedSingle
            .Left = 10
            .Top = ThirdPanel.Bottom + 10
            .Height = 40
            .Width = ThirdPanel.Width
            .BackColor = Color.LightCyan

            TenthLabel.Height = 36
            NinthLabel.Height = 36
            OptionsLastControl.Height = 22
            SeventhLabel.Height = 36
            EighthLabel.Height = 36
            FourthTextBox.Height = 22
            ThirdTextBox.Height = 22
            FirstTextBox.Height = 22
            SecondTextBox.Height = 22

            FourthTextBox.Width = 60
            ThirdTextBox.Width = 40
            FirstTextBox.Width = 40
            SecondTextBox.Width = 30

            'get top
            offset = CInt((.Height - TenthLabel.Height) * 0.5)
            TenthLabel.Top = offset
            NinthLabel.Top = offset
            SeventhLabel.Top = offset
            EighthLabel.Top = offset

            OptionsLastControl.Top = CInt((.Height - OptionsLastControl.Height) * 0.5)

            '22 for the text boxes
            offset = CInt((.Height - 22) * 0.5)
            FourthTextBox.Top = offset
            ThirdTextBox.Top = offset
            FirstTextBox.Top = offset
            SecondTextBox.Top = offset

            'get left
            offset = CInt(( _
                .Width - _
                ( _
                    TenthLabel.Width + _
                    NinthLabel.Width + _
                    SeventhLabel.Width + _
                    EighthLabel.Width + _
                    (FourthTextBox.Width + _
                    ThirdTextBox.Width + _
                    FirstTextBox.Width + _
                    SecondTextBox.Width + _
                    OptionsLastControl.Width)) - _
                40) / 6)

            'no negative offset
            If offset < 0 Then offset = 0

            EighthLabel.Left = offset
            SecondTextBox.Left = EighthLabel.Right + 10
            TenthLabel.Left = SecondTextBox.Right + offset

            FourthTextBox.Left = TenthLabel.Right + 10
            NinthLabel.Left = FourthTextBox.Right + offset

            ThirdTextBox.Left = NinthLabel.Right + 10
            SeventhLabel.Left = ThirdTextBox.Right + offset

            FirstTextBox.Left = SeventhLabel.Right + 10
            OptionsLastControl.Left = FirstTextBox.Right + offset

            .ResumeLayout()
        End With

#End Region

#Region "[LEFT PANEL 2]"


        With ResultsView
            .SuspendLayout()
            .Left = 10
            .Top = FifthPanel.Bottom + 10

            'set height
            .Height = CInt((Me.Height - _
                            (30 + SystemInformation.FrameBorderSize.Height + _
                             ThirdPanel.Height + _
                             FifthPanel.Height + _
                             MainToolStrip.Height + _
                             pnlApplicationMenuContainer.Height + _
                             SystemInformation.CaptionHeight + _
                             SystemInformation.VerticalResizeBorderThickness * 2)) _
                             * 0.5) - 5

            .Width = ThirdPanel.Width

            If .Columns.Count >= 5 Then _
                .Columns(5).Width = ResultsView.Width - 4 - _
                                    (.Columns(0).Width + _
                                    .Columns(1).Width + _
                                    .Columns(2).Width + _
                                    .Columns(3).Width + _
                                    .Columns(4).Width)

            .ResumeLayout()
        End With

        'rich text box
        With MainRichTextBox
            .SuspendLayout()

            .Left = 10
            .Top = ResultsView.Bottom + 10
            .Height = ResultsView.Height
            .Width = ThirdPanel.Width + 1

            .ResumeLayout()
        End With


#End Region

#Region "[CONTROL CONTAINER 4 PANEL]"

        With FirstPanel
            .SuspendLayout()

            .Top = ThirdPanel.Top
            .Left = ThirdPanel.Right + 10
            ' Spans from the top of the button row to the bottom of the log, so both columns end
            ' level.
            .Height = MainRichTextBox.Bottom - ThirdPanel.Top - 1
            .Width = 372
            .BorderStyle = BorderStyle.FixedSingle
            .BackColor = Color.LightCyan

            .ResumeLayout()
        End With

        'radio button container
        With FourthPanel
            .SuspendLayout()

            'set size
            .Top = 10
            .Left = 10
            .Width = 350
            .BorderStyle = BorderStyle.FixedSingle
            .Height = 24
            .BackColor = Color.White

            FourthRadioButton.Height = 20
            ThirdRadioButton.Height = 20
            SecondRadioButton.Height = 20
            FirstRadioButton.Height = 20

            ' AutoSize is set before the widths are read below, so the spacing uses each button's
            ' text width.
            FourthRadioButton.AutoSize = True
            ThirdRadioButton.AutoSize = True
            SecondRadioButton.AutoSize = True
            FirstRadioButton.AutoSize = True

            'set top
            offset = CInt((.Height - 20) * 0.5)
            FourthRadioButton.Top = offset
            ThirdRadioButton.Top = offset
            SecondRadioButton.Top = offset
            FirstRadioButton.Top = offset

            'set left
            offset = CInt((.Width - _
                          (FourthRadioButton.Width + _
                           ThirdRadioButton.Width + _
                           SecondRadioButton.Width + _
                           FirstRadioButton.Width)) * 0.2)
            FourthRadioButton.Left = offset
            ThirdRadioButton.Left = FourthRadioButton.Right + offset
            SecondRadioButton.Left = ThirdRadioButton.Right + offset
            FirstRadioButton.Left = SecondRadioButton.Right + offset

            .ResumeLayout()
        End With

        'GDI+ image holder
        With FirstPictureBox
            .SuspendLayout()
            .Width = 350
            .Height = 230

            'set left
            .Left = 10
            'set top - 1px for visual border line
            .Top = FourthPanel.Bottom - 1

            .ResumeLayout()
        End With

        With SecondCheckBox
            .SuspendLayout()
            .Width = 80
            .Height = 35

            'set left
            .Left = FirstPictureBox.Left + 10
            .Top = FirstPictureBox.Top + 5
            .BackColor = Color.White

            .ResumeLayout()
        End With

        With FourthCheckBox
            .SuspendLayout()
            .Width = 30
            .Height = 35

            'set left
            .Left = FirstPictureBox.Left + 10
            .Top = SecondCheckBox.Bottom + 1
            .BackColor = Color.White
            .Checked = False

            .ResumeLayout()
        End With

        With ThirdPictureBox
            .SuspendLayout()
            .Width = 20
            .Height = 20
            'set left
            .Left = (FirstPictureBox.Right - 5) - .Width
            .Top = (FirstPictureBox.Bottom - .Height) - 5
            .ResumeLayout()
        End With

        'trackbar panel
        With TrackBarPanel
            .BackColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
            .Width = FourthPanel.Width
            .Height = 26
            ' The -1 overlaps this panel's top border with the picture box's bottom border, so
            ' only one line shows.
            .Top = FirstPictureBox.Bottom - 1
            .Left = FourthPanel.Left


            'trackbar
            With MainTrackBar
                ' Value must lie within Minimum to Maximum. Raising Minimum to 1 lifts a Value of
                ' 0 to 1.
                .Minimum = 1
                .Maximum = 50
                .Value = BandWidth
                .BackColor = Color.White
                .Width = TrackBarPanel.Width - 4
                .Left = 1
                .Height = 22
                .Top = 1
            End With

        End With

        With SecondPictureBox
            .SuspendLayout()
            .Width = 350
            .Height = 252
            .Top = TrackBarPanel.Bottom + 10
            .Left = 10

            SixthTextBox.TextAlign = HorizontalAlignment.Right
            FifthTextBox.TextAlign = HorizontalAlignment.Right
            SixthTextBox.AutoSize = False
            FifthTextBox.AutoSize = False

            'set size
            SixthTextBox.Height = 20
            FifthTextBox.Height = 20
            SixthTextBox.Width = 35
            FifthTextBox.Width = 35

            'text length
            SixthTextBox.MaxLength = 4
            FifthTextBox.MaxLength = 4

            SixthTextBox.BorderStyle = BorderStyle.FixedSingle
            FifthTextBox.BorderStyle = BorderStyle.FixedSingle

            SixthTextBox.Top = .Top + 9
            FifthTextBox.Top = SixthTextBox.Bottom + 8
            ' Both text boxes end 15 px inside the picture box's right edge, 5 for the border area
            ' and 10 for the margin.
            SixthTextBox.Left = .Right - SixthTextBox.Width - 5 - 10
            FifthTextBox.Left = .Right - FifthTextBox.Width - 5 - 10
            EighteenthLabel.AutoSize = True
            SeventeenthLabel.AutoSize = True
            EighteenthLabel.Left = SixthTextBox.Left - EighteenthLabel.Width
            SeventeenthLabel.Left = FifthTextBox.Left - SeventeenthLabel.Width
            ' Centres each label vertically on its text box. AutoSize is set first so the label
            ' height is the real one.
            EighteenthLabel.Top = SixthTextBox.Top + CInt((SixthTextBox.Height - EighteenthLabel.Height) / 2)
            SeventeenthLabel.Top = FifthTextBox.Top + CInt((FifthTextBox.Height - SeventeenthLabel.Height) / 2)

            .ResumeLayout()
        End With


        With ThirdCheckBox
            .SuspendLayout()
            .Width = 80
            .Height = 35

            'set left
            .Left = SecondPictureBox.Left + 10
            .Top = SecondPictureBox.Top + 5
            .BackColor = Color.White

            .ResumeLayout()
        End With

        With FourthPictureBox
            .SuspendLayout()
            .Width = 20
            .Height = 20

            'set left
            .Left = (FirstPictureBox.Right - 5) - .Width
            .Top = (SecondPictureBox.Bottom - .Height) - 5
            .ResumeLayout()
        End With

        'panel
        With SecondPanel
            .SuspendLayout()

            .Top = SecondPictureBox.Bottom + 10
            .Left = 10
            .Width = 350
            .Height = 105
            .BackColor = Color.LightGray

            .ResumeLayout()

            ' The auto-sized items fit their text. The fixed-width labels keep their column widths
            ' whatever value they show.
            ThirteenthLabel.AutoSize = True
            SixteenthLabel.AutoSize = True
            EleventhLabel.AutoSize = True
            FirstLabel.AutoSize = True
            FifteenthLabel.AutoSize = True
            SecondLabel.AutoSize = True
            FirstCheckBox.AutoSize = True

            TwelfthLabel.AutoSize = False
            FourteenthLabel.AutoSize = False
            ThirdLabel.AutoSize = False
            FourthLabel.AutoSize = False
            FifthLabel.AutoSize = False
            SixthLabel.AutoSize = False

            'width
            TwelfthLabel.Width = 50
            FourteenthLabel.Width = 50
            ThirdLabel.Width = 150
            FourthLabel.Width = 50
            FifthLabel.Width = 50
            SixthLabel.Width = 70

            'height
            TwelfthLabel.Height = 15
            FourteenthLabel.Height = 15
            ThirdLabel.Height = 15
            FourthLabel.Height = 15
            FifthLabel.Height = 15
            SixthLabel.Height = 15

            'backcolor
            TwelfthLabel.BackColor = Color.White
            FourteenthLabel.BackColor = Color.White
            ThirdLabel.BackColor = Color.White
            FourthLabel.BackColor = Color.White
            FifthLabel.BackColor = Color.White
            SixthLabel.BackColor = Color.White

            FirstCheckBox.BackColor = Color.LightGray

            'top
            offset = 10

            'size flow layout
            With ThirdFlowLayoutPanel
                .Left = 0
                .Width = 350
                .Height = 23
                ' Three single-row flow panels stacked 10 px apart inside SecondPanel. With
                ' wrapping off, each stays on one row.
                .Top = offset + 1
                .WrapContents = False
            End With

            With SecondFlowLayoutPanel
                .Left = 0
                .Width = 350
                .Height = 23
                .Top = ThirdFlowLayoutPanel.Bottom + offset
                .WrapContents = False
            End With

            With FirstFlowLayoutPanel
                .Left = 0
                .Width = 350
                .Height = 23
                .Top = SecondFlowLayoutPanel.Bottom + offset
                .WrapContents = False
            End With
        End With


#End Region

#Region "[CONTROL CONTAINER 5 PANEL]"


        ' The tray icon stays hidden at start but already carries the window icon.
        TrayIcon.Visible = False

        'app form windows icon
        TrayIcon.Icon = Icon

        ' Closes the SuspendLayout made before the layout regions.
        Me.ResumeLayout()
        Me.Visible = True
        Me.Show()
        Me.ShowInTaskbar = True

        FourthCheckBox.Checked = True

        ' Set only after layout and showing are done.
        IsChartReady = True
        UpdateMenuItems()

#End Region

#Region "[TAB ORDER]"

        WindowHelper.ResizeForm(Me)

        MainRichTextBox.AcceptsTab = False

        ThirdButton.TabStop = True
        FirstButton.TabStop = True
        SecondButton.TabStop = True
        FourthButton.TabStop = True

        SecondTextBox.TabStop = True
        FourthTextBox.TabStop = True
        ThirdTextBox.TabStop = True
        FirstTextBox.TabStop = True
        OptionsLastControl.TabStop = True
        ResultsView.TabStop = True

        MainRichTextBox.TabStop = True

        FourthRadioButton.TabStop = True
        ThirdRadioButton.TabStop = True
        SecondRadioButton.TabStop = True
        FirstRadioButton.TabStop = True

        SecondCheckBox.TabStop = True
        FourthCheckBox.TabStop = True

        MainTrackBar.TabStop = True
        ThirdCheckBox.TabStop = True
        SixthTextBox.TabStop = True
        FifthTextBox.TabStop = True
        FirstCheckBox.TabStop = True

        FirstCheckBox.TabStop = True
        MainToolStrip.TabStop = True

        'order logic
        ThirdButton.TabIndex = 3
        FirstButton.TabIndex = 6
        SecondButton.TabIndex = 9
        FourthButton.TabIndex = 12
        SecondTextBox.TabIndex = 15
        FourthTextBox.TabIndex = 18
        ThirdTextBox.TabIndex = 21
        FirstTextBox.TabIndex = 24
        OptionsLastControl.TabIndex = 27
        ResultsView.TabIndex = 30
        MainRichTextBox.TabIndex = 33

        FourthPanel.TabIndex = 36
        FourthRadioButton.TabIndex = 39
        ThirdRadioButton.TabIndex = 42
        SecondRadioButton.TabIndex = 45
        FirstRadioButton.TabIndex = 48

        FirstPanel.TabIndex = 51
        SecondCheckBox.TabIndex = 54
        FourthCheckBox.TabIndex = 57
        TrackBarPanel.TabIndex = 60
        MainTrackBar.TabIndex = 63
        ThirdCheckBox.TabIndex = 66
        SixthTextBox.TabIndex = 69
        FifthTextBox.TabIndex = 72
        FirstCheckBox.TabIndex = 75

        SecondPanel.TabIndex = 78
        FirstCheckBox.TabIndex = 81

        MainToolStrip.TabIndex = 84

#End Region

        ' Runs last, after layout, showing and tab order are complete.
        StartTrace(sender, e)

    End Sub


    'setup list columns
    Private Function AddListColumns(target As ListView) As Boolean

        On Error Resume Next

        'add the columns
        With target
            ' Six centred columns. The load layout refers to them by index 0 to 5.
            .Columns.Add(ResourceStrings.Texts(446), 70, _
                HorizontalAlignment.Center)

            .Columns.Add(ResourceStrings.Texts(447), 80, _
                HorizontalAlignment.Center)

            .Columns.Add(ResourceStrings.Texts(448), 80, _
                HorizontalAlignment.Center)

            .Columns.Add(ResourceStrings.Texts(449), 80, _
                HorizontalAlignment.Center)

            .Columns.Add(ResourceStrings.Texts(450), 120, _
                HorizontalAlignment.Center)

            .Columns.Add(ResourceStrings.Texts(451), _
                        ResultsView.Width - _
                        (.Columns(0).Width + _
                         .Columns(1).Width + _
                         .Columns(2).Width + _
                         .Columns(3).Width + _
                         SystemInformation.VerticalScrollBarWidth), _
                         HorizontalAlignment.Center)

        End With

    End Function


#End Region


    'reset start button
    Private Sub OnResetClick(sender As Object, e As EventArgs) Handles FirstButton.Click

        ' Stops the run and returns both mirrored controls to the disabled grey state used at
        ' load, then refreshes the chart. A failing step is skipped.
        On Error Resume Next

        'toggles
        IsRunning = False

        'ctrls
        FirstButton.Enabled = False
        FirstButton.BackColor = Color.LightGray
        FirstButtonMenuItem.Enabled = False
        FirstButtonToolStripItem.Enabled = False
        SecondButton.Enabled = False
        SecondButton.BackColor = Color.LightGray
        SecondButtonMenuItem.Enabled = False
        SecondButtonToolStripItem.Enabled = False

        'bring focus back to form
        Me.Focus()

        'update button
        SecondButton.Text = ResourceStrings.Texts(317)

        SecondButtonMenuItem.Text = ResourceStrings.Texts(431)
        SecondButtonToolStripItem.Text = ResourceStrings.Texts(431)

        IsRunning = False

        'updates
        ApplyPendingChanges()
        RenderChart()

        RefreshChartImage()

    End Sub


    'PAUSE START TOGGLE ROUTINE:
    Private Sub OnToggleClick(sender As Object, e As EventArgs) Handles SecondButton.Click

        ' Does nothing unless a run is active. Each click flips IsPaused and swaps the label pair:
        ' 317/431 while running, 368/452 while paused.
        On Error Resume Next

        If IsRunning Then

            If IsPaused Then

                'reset
                IsPaused = False

                'reset the toggle button
                SecondButton.Text = ResourceStrings.Texts(317)
                SecondButtonMenuItem.Text = ResourceStrings.Texts(431)
                SecondButtonToolStripItem.Text = ResourceStrings.Texts(431)

                'bring focus back to form
                Me.Focus()

            Else

                IsPaused = True
                SecondButton.Text = ResourceStrings.Texts(368)
                SecondButtonMenuItem.Text = ResourceStrings.Texts(452)
                SecondButtonToolStripItem.Text = ResourceStrings.Texts(452)

                'bring focus back to form
                Me.Focus()

            End If
            ' Runs on both pause and resume.
            ApplyPendingChanges()

            ' Stopping, reporting and redrawing happen only on entering pause. Resuming only
            ' changes the labels and flag.
            If (IsPaused) Then

                MetodoEstatistica()
                BuildReport()
                RenderChart()
                RefreshChartImage()

            End If
        End If

    End Sub


End Class
