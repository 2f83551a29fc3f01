Partial Friend NotInheritable Class PingWindow
   Inherits Form

#Region "Form Objects"

#Region "Form Event Handlers"

   ''' <summary>Form Load Event</summary>
   Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

      ' With this in force, any statement that throws is skipped and the handler goes on with the
      ' next one, so a failed lookup or index does not stop layout or the report.
      On Error Resume Next

      'Code to prevent error "Control accessed from illegal thread"
      CheckForIllegalCrossThreadCalls = False

      ' Turning off autoscaling means the pixel sizes below are used exactly as written.
      Me.AutoScaleMode = Windows.Forms.AutoScaleMode.None

      'Set initial values
      CommentTextBox.Text = MaxIterations.ToString
      ' DelayMs is in milliseconds and is shown as it is.
      SearchTextBox.Text = DelayMs.ToString
      FilterTextBox.Text = Rounds.ToString
      PathTextBox.Text = Offset.ToString
      NameTextBox.Text = Seed.ToString
      ContentRichTextBox.Text = StringLookup.GetString2(-118228699)
      ' Moving the caret to the end and scrolling to it shows the end of the text.
      ContentRichTextBox.SelectionStart = ContentRichTextBox.TextLength
      ContentRichTextBox.ScrollToCaret()
      LevelLabel.AutoSize = True
      ModeLabel.AutoSize = True
      NotesTextBox.Text = Preferences.LowThreshold.ToString
      DetailsTextBox.Text = Preferences.HighThreshold.ToString

      ' Ten empty labels with 0.0 values give the first RenderChart call something to draw before
      ' any data exists.
      For i As Integer = 1 To 10
         Timestamps.Add(String.Empty)
         Scores.Add(0.0)
      Next

      'draw graph
      RenderChart()

      'set size of graph picture
      PreviewPictureBox.Size = New Size(350, 252)

      RenderSummaryImage()

      'set default check statuses
      ShowHiddenCheckBox.Checked = True
      ReadOnlyCheckBox.Checked = True
      EnableCheckBox.Checked = True

      FooterPanel.BorderStyle = BorderStyle.FixedSingle

      'place labels at middle right
      WarningLabel.TextAlign = ContentAlignment.MiddleRight
      OutputLabel.TextAlign = ContentAlignment.MiddleRight
      StatusLabel.TextAlign = ContentAlignment.MiddleRight
      HintLabel.TextAlign = ContentAlignment.MiddleRight
      NameLabel.TextAlign = ContentAlignment.MiddleRight
      ValueLabel.TextAlign = ContentAlignment.MiddleRight

      'disable options for multiping functions by default
      FourthRadioButton.Enabled = False
      ThirdRadioButton.Enabled = False
      SecondRadioButton.Enabled = True
      FirstRadioButton.Enabled = False
      FourthRadioButton.Checked = False

      'disable buttons for multiping functions by default
      OpenButton.Enabled = False
      OpenButton.BackColor = Color.LightGray
      Menu2Item3.Enabled = False
      CopyToolButton.Enabled = False
      SaveButton.Enabled = False
      SaveButton.BackColor = Color.LightGray
      PasteToolButton.Enabled = False
      Menu2Item2.Enabled = False

      ApplyLocalizedText()

      'Prepare saving old data
      SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
      SaveDialog.InitialDirectory = My.Application.Info.DirectoryPath
      SaveDialog.DefaultExt = StringLookup.GetString2(-118237489)
      SaveDialog.FileName = String.Empty

      'Prepare default filename for Save As
      Dim fnbuilder As New System.Text.StringBuilder
      fnbuilder.Append(StringLookup.GetString2(-118228559))
      fnbuilder.Append(DocumentTitle)
      fnbuilder.Append("_"c)
      fnbuilder.Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
      fnbuilder.Append("-"c)
      fnbuilder.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
      fnbuilder.Append("-"c)
      ' This part is the week of the year from DatePart("ww"), not the day of the month.
      fnbuilder.Append(DatePart("ww", Now).ToString(StringLookup.GetString2(-118228547)))
      fnbuilder.Append("_"c)
      fnbuilder.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
      fnbuilder.Append(ResourceStrings.Texts(391))
      fnbuilder.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
      SaveDialog.FileName = fnbuilder.ToString

      Me.SuspendLayout()

      '-----------------------
      '  Form Arrangement
      '-----------------------

      'Set Form Control Size

      MainToolStrip.Height = 32
      MainToolStrip.BackColor = Color.White

      Const idealamount As Integer = 697

      ' This uses MainToolStrip.Height, which was already set to 32 above. For example, caption
      ' 23, border 4 and menu 24 give 697 + 23 + 8 + 32 + 24 = 784.
      Dim amount As Integer = idealamount + (SystemInformation.CaptionHeight + SystemInformation.VerticalResizeBorderThickness * 2 + MainToolStrip.Height + TopMenuStrip.Height)

      ' The minimum size equals the starting size, so the window cannot be made smaller than this
      ' layout.
      Me.MinimumSize = New Size(New Point(1200, amount))
      Me.Width = 1200
      Me.Height = amount

      MainToolStrip.Width = Me.Width
      MainToolStrip.Top = TopMenuStrip.Bottom

      With SidePanel
         .SuspendLayout()
         .Left = 10
         .Top = MainToolStrip.Bottom + 10
         .Height = 30
         ' The 402 pixels leave room for the right-hand column. For example, a border of 4 gives
         ' 1200 - 410 = 790.
         .Width = Me.Width - (402 + SystemInformation.HorizontalResizeBorderThickness * 2)
         'Set control size
         Dim twn As Integer = CInt((.Width - 50) * 0.25)
         CloseButton.Width = twn
         OpenButton.Width = twn
         SaveButton.Width = twn
         RefreshButton.Width = twn
         Dim thi As Integer = 27
         CloseButton.Height = thi
         OpenButton.Height = thi
         SaveButton.Height = thi
         RefreshButton.Height = thi
         'adjust control vertical center
         Dim vgap As Integer = CInt((.Height - CloseButton.Height) * 0.5)
         CloseButton.Top = vgap
         OpenButton.Top = vgap
         SaveButton.Top = vgap
         RefreshButton.Top = vgap
         'adjust control left and gap
         Dim lgap As Integer = CInt((.Width - CloseButton.Width * 4) * 0.2)
         CloseButton.Left = lgap
         OpenButton.Left = CloseButton.Right + lgap
         SaveButton.Left = OpenButton.Right + lgap
         RefreshButton.Left = SaveButton.Right + lgap
         'Resume layout
         .ResumeLayout()
      End With

      With ContentPanel
         .SuspendLayout()
         .BorderStyle = BorderStyle.FixedSingle
         .Left = 10
         .Top = SidePanel.Bottom + 10
         .Height = 40
         .Width = SidePanel.Width
         .BackColor = Color.LightCyan
         'Set control height
         UnitLabel.Height = 36
         CaptionLabel.Height = 36
         InfoLabel.Height = 36
         DetailLabel.Height = 36
         NoteLabel.Height = 36
         CommentTextBox.Height = 22
         FilterTextBox.Height = 22
         SearchTextBox.Height = 22
         NameTextBox.Height = 22
         PathTextBox.Height = 22
         'Set control width
         CommentTextBox.Width = 60
         FilterTextBox.Width = 40
         SearchTextBox.Width = 60
         NameTextBox.Width = 40
         PathTextBox.Width = 30
         'Set vertical control center
         Dim vgap As Integer = CInt((.Height - UnitLabel.Height) * 0.5)
         UnitLabel.Top = vgap
         CaptionLabel.Top = vgap
         InfoLabel.Top = vgap
         DetailLabel.Top = vgap
         NoteLabel.Top = vgap
         ' For example, (40 - 22) * 0.5 = 9, which centres the 22-pixel text boxes.
         vgap = CInt((.Height - 22) * 0.5)
         CommentTextBox.Top = vgap
         FilterTextBox.Top = vgap
         SearchTextBox.Top = vgap
         NameTextBox.Top = vgap
         PathTextBox.Top = vgap
         'Set control gap
         'Set left margin of first control
         Dim lgap As Integer = CInt(((.Width - (UnitLabel.Width + CaptionLabel.Width + InfoLabel.Width + DetailLabel.Width + NoteLabel.Width + (CommentTextBox.Width + FilterTextBox.Width + SearchTextBox.Width + NameTextBox.Width + PathTextBox.Width))) - 50) / 6)
         If lgap < 0 Then
            lgap = 0
         End If
         ' On screen the pairs run Info/Search, Unit/Comment, Caption/Filter, Note/Path,
         ' Detail/Name, which is not the tab order set below.
         InfoLabel.Left = lgap
         SearchTextBox.Left = InfoLabel.Right + 10
         UnitLabel.Left = SearchTextBox.Right + lgap
         CommentTextBox.Left = UnitLabel.Right + 10
         CaptionLabel.Left = CommentTextBox.Right + lgap
         FilterTextBox.Left = CaptionLabel.Right + 10
         NoteLabel.Left = FilterTextBox.Right + lgap
         PathTextBox.Left = NoteLabel.Right + 10
         DetailLabel.Left = PathTextBox.Right + lgap
         NameTextBox.Left = DetailLabel.Right + 10
         .ResumeLayout()
      End With

      With ContentRichTextBox
         .SuspendLayout()
         .Left = 10
         .Top = ContentPanel.Bottom + 10
         ' The 30 is the three 10-pixel gaps above SidePanel, ContentPanel and this box. What is
         ' left fills the form down to the frame border.
         .Height = Me.Height - (30 + SystemInformation.FrameBorderSize.Height + SidePanel.Height + ContentPanel.Height + MainToolStrip.Height + TopMenuStrip.Height + SystemInformation.CaptionHeight + SystemInformation.VerticalResizeBorderThickness * 2)
         .Width = SidePanel.Width + 1
         AutoLogCheckBox.Checked = True
         SaveLogsCheckBox.Checked = True
         AutoLogCheckBox.AutoSize = True
         SaveLogsCheckBox.AutoSize = True
         AutoLogCheckBox.Height = 20
         SaveLogsCheckBox.Height = 20
         ' AutoSize is set first, so the widths compared below follow the text. Both boxes sit
         ' over the top right of the rich text box and line up on the wider one, clear of its
         ' scroll bar.
         AutoLogCheckBox.Top = (.Top + 5)
         SaveLogsCheckBox.Top = .Top + 5 + AutoLogCheckBox.Height + 5
         If AutoLogCheckBox.Width >= SaveLogsCheckBox.Width Then
            AutoLogCheckBox.Left = ContentRichTextBox.Right - 5 - AutoLogCheckBox.Width - SystemInformation.VerticalScrollBarWidth
         Else
            AutoLogCheckBox.Left = ContentRichTextBox.Right - 5 - SaveLogsCheckBox.Width - SystemInformation.VerticalScrollBarWidth
         End If
         SaveLogsCheckBox.Left = AutoLogCheckBox.Left
         .ResumeLayout()
      End With

      With HeaderPanel
         .SuspendLayout()
         'y
         .Top = SidePanel.Top
         'x
         .Left = SidePanel.Right + 10
         'h
         .Height = (ContentRichTextBox.Bottom - SidePanel.Top) - 1
         .Width = 372
         .BorderStyle = BorderStyle.FixedSingle
         .BackColor = Color.LightCyan
         .ResumeLayout()

      End With

      With MainPanel
         .SuspendLayout()
         'y
         .Top = 10
         'x
         .Left = 10
         'w
         .Width = 350
         .BorderStyle = BorderStyle.FixedSingle
         'h
         .Height = 24
         .BackColor = Color.White
         'Set height
         FourthRadioButton.Height = 20
         ThirdRadioButton.Height = 20
         SecondRadioButton.Height = 20
         FirstRadioButton.Height = 20
         'General Options
         FourthRadioButton.AutoSize = True
         ThirdRadioButton.AutoSize = True
         SecondRadioButton.AutoSize = True
         FirstRadioButton.AutoSize = True
         'set control top
         Dim vgap = (MainPanel.Height - 20) * 0.5
         FourthRadioButton.Top = CInt(vgap)
         ThirdRadioButton.Top = CInt(vgap)
         SecondRadioButton.Top = CInt(vgap)
         FirstRadioButton.Top = CInt(vgap)
         'set control left
         Dim hgap As Integer = CInt(((.Width - (FourthRadioButton.Width + ThirdRadioButton.Width + SecondRadioButton.Width + FirstRadioButton.Width)) * 0.2))
         FourthRadioButton.Left = hgap
         ThirdRadioButton.Left = FourthRadioButton.Right + hgap
         SecondRadioButton.Left = ThirdRadioButton.Right + hgap
         FirstRadioButton.Left = SecondRadioButton.Right + hgap
         .ResumeLayout()
      End With

      With LogoPictureBox
         .SuspendLayout()
         .Width = 350
         .Height = 230
         .Left = 10
         .Top = MainPanel.Bottom - 1
         .ResumeLayout()
      End With

      With ShowHiddenCheckBox
         .SuspendLayout()
         .Width = 80
         .Height = 35
         .Left = LogoPictureBox.Left + 10
         .Top = LogoPictureBox.Top + 5
         .BackColor = Color.White
         .ResumeLayout()
      End With

      With AllCheckBox
         .SuspendLayout()
         .Width = 30
         .Height = 35
         .Left = LogoPictureBox.Left + 10
         .Top = ShowHiddenCheckBox.Bottom + 1
         .BackColor = Color.White
         .Checked = True
         .ResumeLayout()
      End With

      With GreenPictureBox
         .SuspendLayout()
         .Width = 20
         .Height = 20
         .Left = LogoPictureBox.Right - 5 - .Width
         .Top = LogoPictureBox.Bottom - .Height - 5
         .ResumeLayout()
      End With

      With TrackBarPanel
         .BackColor = Color.White
         .BorderStyle = BorderStyle.FixedSingle
         .Width = MainPanel.Width
         .Height = 26
         .Top = LogoPictureBox.Bottom - 1
         .Left = MainPanel.Left
      End With
      With SpeedTrackBar
         .Value = _bandWidth
         .Minimum = 1
         .Maximum = 50
         .BackColor = Color.White
         .Width = TrackBarPanel.Width - 4
         .Left = 1
         .Height = 22
         .Top = 1
      End With

      With PreviewPictureBox
         .SuspendLayout()
         .Width = 350
         .Height = 252
         .Top = TrackBarPanel.Bottom + 10
         .Left = 10
         NotesTextBox.TextAlign = HorizontalAlignment.Right
         DetailsTextBox.TextAlign = HorizontalAlignment.Right
         NotesTextBox.AutoSize = False
         DetailsTextBox.AutoSize = False
         NotesTextBox.Height = 20
         DetailsTextBox.Height = 20
         NotesTextBox.Width = 35
         DetailsTextBox.Width = 35
         ' Four characters allow values up to 9999.
         NotesTextBox.MaxLength = 4
         DetailsTextBox.MaxLength = 4
         NotesTextBox.BorderStyle = BorderStyle.FixedSingle
         DetailsTextBox.BorderStyle = BorderStyle.FixedSingle

         NotesTextBox.Top = PreviewPictureBox.Top + 9
         DetailsTextBox.Top = NotesTextBox.Bottom + 8
         ' Both boxes align 15 pixels in from the preview's right edge. Their labels sit just to
         ' the left, centred vertically on each box.
         NotesTextBox.Left = PreviewPictureBox.Right - NotesTextBox.Width - 5 - 10
         DetailsTextBox.Left = PreviewPictureBox.Right - DetailsTextBox.Width - 5 - 10
         LevelLabel.Left = NotesTextBox.Left - LevelLabel.Width
         ModeLabel.Left = DetailsTextBox.Left - ModeLabel.Width
         LevelLabel.Top = NotesTextBox.Top + CInt((NotesTextBox.Height - LevelLabel.Height) / 2)
         ModeLabel.Top = DetailsTextBox.Top + CInt((DetailsTextBox.Height - ModeLabel.Height) / 2)
         .ResumeLayout()
      End With

      With ReadOnlyCheckBox
         .SuspendLayout()
         .Width = 80
         .Height = 35
         .Left = PreviewPictureBox.Left + 10
         .Top = PreviewPictureBox.Top + 5
         .BackColor = Color.White
         .ResumeLayout()
      End With

      With RedPictureBox
         .SuspendLayout()
         .Width = 20
         .Height = 20
         ' LogoPictureBox has the same left edge and width as PreviewPictureBox, so both icons
         ' share one right edge.
         .Left = LogoPictureBox.Right - 5 - .Width
         .Top = PreviewPictureBox.Bottom - .Height - 5
         .ResumeLayout()
      End With

      With FooterPanel
         .SuspendLayout()
         .Top = PreviewPictureBox.Bottom + 10
         .Left = 10
         .Width = 350
         .Height = 105
         .BackColor = Color.LightGray

         .ResumeLayout()
         InputLabel.AutoSize = True
         TotalLabel.AutoSize = True
         ErrorLabel.AutoSize = True
         TitleLabel.AutoSize = True
         ResultLabel.AutoSize = True
         SubtitleLabel.AutoSize = True
         EnableCheckBox.AutoSize = True

         WarningLabel.AutoSize = False
         OutputLabel.AutoSize = False
         StatusLabel.AutoSize = False
         HintLabel.AutoSize = False
         NameLabel.AutoSize = False
         ValueLabel.AutoSize = False
         WarningLabel.Width = 50
         OutputLabel.Width = 50
         StatusLabel.Width = 150
         HintLabel.Width = 50
         NameLabel.Width = 50
         ValueLabel.Width = 70
         ' A bordered label of 15 pixels leaves 13 for the text, too little for one line of the
         ' 8.25 point font, so nothing is drawn (seen under Mono); 16 leaves room for it.
         WarningLabel.Height = 16
         OutputLabel.Height = 16
         StatusLabel.Height = 16
         HintLabel.Height = 16
         NameLabel.Height = 16
         ValueLabel.Height = 16
         WarningLabel.BackColor = Color.White
         OutputLabel.BackColor = Color.White
         StatusLabel.BackColor = Color.White
         HintLabel.BackColor = Color.White
         NameLabel.BackColor = Color.White
         ValueLabel.BackColor = Color.White

         EnableCheckBox.BackColor = Color.LightGray

         'Top margin
         Dim tgap As Integer = 10

         'Set size and position of Panels

         With TagsFlowPanel
            ' The rows stack at tops 11, 44 and 77. With a height of 23 the last row ends at 100,
            ' inside the 105-pixel panel.
            .Left = 0
            .Width = 350
            .Height = 23
            .Top = (tgap + 1)
            ' Turning off wrapping keeps each row on one line within its 23-pixel height.
            .WrapContents = False
         End With

         With ButtonsFlowPanel
            .Left = 0
            .Width = 350
            .Height = 23
            .Top = (TagsFlowPanel.Bottom + tgap)
            .WrapContents = False
         End With

         With ItemsFlowPanel
            .Left = 0
            .Width = 350
            .Height = 23
            .Top = (ButtonsFlowPanel.Bottom + tgap)
            .WrapContents = False
         End With

      End With

      'Set visibility of tray icon
      TrayNotifyIcon.Visible = False
      TrayNotifyIcon.Icon = Icon

      Me.ResumeLayout()
      Me.Visible = True
      Me.Show()
      Me.ShowInTaskbar = True

      _autoRefresh = True

      UpdateMenuItems()

      'set sizes of all objects
      WindowHelper.ResizeForm(Me)

      'do not accept tab in output text
      ContentRichTextBox.AcceptsTab = False

      'Tabstops
      CloseButton.TabStop = True
      OpenButton.TabStop = True
      SaveButton.TabStop = True
      RefreshButton.TabStop = True
      SearchTextBox.TabStop = True
      CommentTextBox.TabStop = True
      FilterTextBox.TabStop = True
      PathTextBox.TabStop = True
      NameTextBox.TabStop = True
      ContentRichTextBox.TabStop = True
      AutoLogCheckBox.TabStop = True
      SaveLogsCheckBox.TabStop = True
      FourthRadioButton.TabStop = True
      ThirdRadioButton.TabStop = True
      SecondRadioButton.TabStop = True
      FirstRadioButton.TabStop = True
      ShowHiddenCheckBox.TabStop = True
      AllCheckBox.TabStop = True
      SpeedTrackBar.TabStop = True
      ReadOnlyCheckBox.TabStop = True
      NotesTextBox.TabStop = True
      DetailsTextBox.TabStop = True
      EnableCheckBox.TabStop = True
      MainToolStrip.TabStop = True

      'Tab order
      SidePanel.TabIndex = 3
      CloseButton.TabIndex = 6
      OpenButton.TabIndex = 9
      SaveButton.TabIndex = 12
      RefreshButton.TabIndex = 15
      ContentPanel.TabIndex = 18
      SearchTextBox.TabIndex = 21
      CommentTextBox.TabIndex = 24
      FilterTextBox.TabIndex = 27
      PathTextBox.TabIndex = 30
      NameTextBox.TabIndex = 33
      ContentRichTextBox.TabIndex = 36
      AutoLogCheckBox.TabIndex = 39
      SaveLogsCheckBox.TabIndex = 42
      MainPanel.TabIndex = 45
      FourthRadioButton.TabIndex = 48
      ThirdRadioButton.TabIndex = 51
      SecondRadioButton.TabIndex = 54
      FirstRadioButton.TabIndex = 57
      HeaderPanel.TabIndex = 60
      ShowHiddenCheckBox.TabIndex = 63
      AllCheckBox.TabIndex = 66
      TrackBarPanel.TabIndex = 69
      SpeedTrackBar.TabIndex = 72
      ReadOnlyCheckBox.TabIndex = 75
      NotesTextBox.TabIndex = 78
      DetailsTextBox.TabIndex = 81
      EnableCheckBox.TabIndex = 84
      FooterPanel.TabIndex = 87
      EnableCheckBox.TabIndex = 90
      MainToolStrip.TabIndex = 93


      'go to a target if specified by user
      If _targetHost <> String.Empty Then
         If SharedState2._itemsById(_gridSpacing).GetTargets().ContainsKey(_targetHost) Then

            Dim thishost As RunStatistics = SharedState2._itemsById(_gridSpacing).GetTargets().Item(_targetHost)

            If thishost.ErrorCodes.Count > 0 And thishost.Messages.Count > 0 Then

               Dim last As Integer
               ' The loop stops at the shorter of Messages and ErrorCodes. For example, 8 messages
               ' and 10 codes give last = 7.
               If thishost.Messages.Count < thishost.ErrorCodes.Count Then
                  last = thishost.Messages.Count - 1
               Else
                  last = thishost.ErrorCodes.Count - 1
               End If

               'Create a String Builder to collect the target data
               Dim hostBuilder As New System.Text.StringBuilder
               hostBuilder.Append("Target ip or domain: ")
               hostBuilder.Append(_targetHost)
               hostBuilder.Append(ControlChars.NewLine)
               hostBuilder.Append(ControlChars.NewLine)
               hostBuilder.Append(ResourceStrings.Texts(531).Replace("XXX", _targetHost))

               ' The name is shown only when it differs from the target, ignoring case.
               If thishost.GetReference() <> String.Empty And thishost.GetReference().ToLower <> _targetHost.ToLower Then
                  hostBuilder.Append("Name: ")
                  hostBuilder.Append(thishost.GetReference())
                  hostBuilder.Append("]"c)
               End If

               hostBuilder.Append(" "c)
               ' Rounds equal to 1 picks a different text from any other count.
               If Rounds <> 1 Then
                  hostBuilder.Append(ResourceStrings.Texts(532).Replace("XXX", Rounds.ToString))
               Else : hostBuilder.Append(ResourceStrings.Texts(533).Replace("XXX", Rounds.ToString))
               End If
               hostBuilder.Append(":"c)
               hostBuilder.Append(ControlChars.NewLine)

               'track best, worst, sum and total rtt
               Dim achbrt As Integer = 9999999
               Dim achwrt As Integer = -9999999
               Dim ach3rt As Long
               Dim achfrt As Integer

               'clear / add graph datas
               Scores.Clear()
               Timestamps.Clear()

               For X As Integer = 0 To last

                  hostBuilder.Append("["c)
                  hostBuilder.Append(thishost.Messages(X))
                  hostBuilder.Append("]-")
                  'Get result data and address if available
                  If thishost.Errors(X) <> String.Empty And thishost.Warnings(X) <> String.Empty Then

                     achfrt += 1

                     'lowest value
                     If thishost.ErrorCodes(X) < achbrt Then
                        achbrt = thishost.ErrorCodes(X)
                     End If

                     'highest value
                     If thishost.ErrorCodes(X) > achwrt Then
                        achwrt = thishost.ErrorCodes(X)
                     End If

                     'sum for average
                     ach3rt += CLng(thishost.ErrorCodes(X))

                     hostBuilder.Append(ResourceStrings.Texts(535))
                     hostBuilder.Append(" "c)
                     hostBuilder.Append(thishost.Errors(X))
                     hostBuilder.Append(StringLookup.GetString2(-118228491))
                     hostBuilder.Append(ResourceStrings.Texts(536))
                     hostBuilder.Append("="c)
                     hostBuilder.Append(Rounds)
                     hostBuilder.Append(" "c)
                     hostBuilder.Append(ResourceStrings.Texts(537))
                     hostBuilder.Append("="c)
                     hostBuilder.Append(thishost.ErrorCodes(X).ToString)
                     hostBuilder.Append(ResourceStrings.Texts(363))
                     hostBuilder.Append(" "c)
                     hostBuilder.Append("IP")
                     hostBuilder.Append("="c)
                     hostBuilder.Append(thishost.Warnings(X))
                  Else
                     hostBuilder.Append(thishost.Paths(X))
                  End If
                  hostBuilder.Append(ControlChars.NewLine)

                  'add data to final graph
                  Scores.Add(CDbl(thishost.ErrorCodes(X)))
                  Timestamps.Add(thishost.Messages(X))

                  ' Each bucket gets 100/(X+1) percent per count, X samples coming before this
                  ' one. For example, X = 3 gives 25 per count. For the first, one count fills 100.
                  Dim perc As Double
                  If X > 0 Then
                     perc = 100 / (X + 1)
                  Else
                     perc = 100
                  End If

                  LowerPercent = 0
                  MidPercent = 0
                  UpperPercent = 0

                  If thishost.Errors(X) <> String.Empty And thishost.Warnings(X) <> String.Empty Then
                     ' Below LowerBound goes to the lower bucket, below UpperBound to the middle
                     ' one, and anything else to the upper one. A sample without a reply counts as
                     ' failed.
                     If thishost.ErrorCodes(X) < LowerBound Then
                        LowerCount += 1
                     ElseIf thishost.ErrorCodes(X) < UpperBound Then
                        MidCount += 1
                     Else : UpperCount += 1
                     End If
                  Else : FailedCount += 1
                  End If
                  LowerPercent = LowerCount * perc
                  MidPercent = MidCount * perc
                  UpperPercent = UpperCount * perc
                  FailedPercent = FailedCount * perc
                  PercentBuckets(0) = LowerPercent
                  PercentBuckets(1) = MidPercent
                  PercentBuckets(2) = UpperPercent
                  PercentBuckets(3) = FailedPercent

               Next

               'redraw graph data
               RenderChart()
               RenderSummaryImage()

               Dim bstr As Double
               ' The / operator divides as Double, so the average keeps its fraction. For example,
               ' a sum of 95 over 3 replies gives 31.67. With zero replies the average is 0, which
               ' avoids dividing by zero.
               If achfrt > 0 Then bstr = CDbl(ach3rt / achfrt) Else bstr = 0

               hostBuilder.Append(ControlChars.NewLine)
               If thishost.GetReference() <> String.Empty Then
                  hostBuilder.Append(ResourceStrings.Texts(539).Replace("XXX", thishost.GetReference()))
               Else : hostBuilder.Append(ResourceStrings.Texts(539).Replace("XXX", _targetHost))
               End If
               hostBuilder.Append(":"c)
               hostBuilder.Append(ControlChars.NewLine)

               hostBuilder.Append(ResourceStrings.Texts(374))
               hostBuilder.Append(StringLookup.GetString2(-118228491))
               hostBuilder.Append(ResourceStrings.Texts(295))
               hostBuilder.Append("=")
               hostBuilder.Append(thishost.ErrorCodes.Count)
               hostBuilder.Append(StringLookup.GetString2(-118228528))
               hostBuilder.Append(ResourceStrings.Texts(375))
               hostBuilder.Append("=")
               hostBuilder.Append(achfrt)
               hostBuilder.Append(StringLookup.GetString2(-118228528))
               hostBuilder.Append(StringLookup.GetString2(-118230770))
               hostBuilder.Append("=")
               hostBuilder.Append(thishost.ErrorCodes.Count - achfrt)
               hostBuilder.Append(StringLookup.GetString2(-118228733))
               hostBuilder.Append(FormatNumber(((thishost.ErrorCodes.Count - achfrt) / thishost.ErrorCodes.Count) * 100, 2, TriState.True, TriState.False, TriState.True))
               hostBuilder.Append("%")
               hostBuilder.Append(ResourceStrings.Texts(377))
               hostBuilder.Append(")"c)
               hostBuilder.Append(ControlChars.NewLine)

               hostBuilder.Append(ResourceStrings.Texts(378))
               hostBuilder.Append(":"c)
               hostBuilder.Append(ControlChars.NewLine)

               hostBuilder.Append(ResourceStrings.Texts(297))
               hostBuilder.Append("=")
               If achfrt > 0 Then hostBuilder.Append(achbrt) Else hostBuilder.Append("0"c)
               hostBuilder.Append(" "c)
               hostBuilder.Append(ResourceStrings.Texts(363))
               hostBuilder.Append(StringLookup.GetString2(-118228528))

               hostBuilder.Append(ResourceStrings.Texts(298))
               hostBuilder.Append("=")
               If achfrt > 0 Then hostBuilder.Append(achwrt) Else hostBuilder.Append("0"c)
               hostBuilder.Append(" "c)
               hostBuilder.Append(ResourceStrings.Texts(363))
               hostBuilder.Append(StringLookup.GetString2(-118228528))

               hostBuilder.Append(ResourceStrings.Texts(379))
               hostBuilder.Append("=")
               hostBuilder.Append(FormatNumber(bstr, 2, TriState.True, TriState.False, TriState.True))
               hostBuilder.Append(" "c)
               hostBuilder.Append(ResourceStrings.Texts(363))
               hostBuilder.Append("."c)
               hostBuilder.Append(ControlChars.NewLine)

               hostBuilder.Append(ResourceStrings.Texts(380))
               hostBuilder.Append(StringLookup.GetString2(-118228491))
               ' The value is shown with two decimals and digit grouping. For example, 12345 is
               ' shown as 12.35.
               hostBuilder.Append(FormatNumber(_elapsedTicks / 1000, 2, TriState.True, TriState.False, TriState.True))
               hostBuilder.Append(" "c)
               hostBuilder.Append(ResourceStrings.Texts(540))
               hostBuilder.Append("."c)
               hostBuilder.Append(ControlChars.NewLine)

               hostBuilder.Append(ControlChars.NewLine)
               hostBuilder.Append(StringLookup.GetString2(-118228699))

               'clear richtextbox
               ContentRichTextBox.Clear()
               'append data
               ContentRichTextBox.AppendText(hostBuilder.ToString)

            End If
            thishost = Nothing
         End If
         ' This exit is reached whenever _targetHost is not empty, even when the host is missing
         ' or has no data, so StartRun below runs only when no target host is set.
         Exit Sub
      End If

      ' Posted, so the run starts once the form is shown (Mono shows it only after Load returns).
      BeginInvoke(New EventHandler(AddressOf StartRun), sender, e)

   End Sub

#End Region

#End Region

End Class
