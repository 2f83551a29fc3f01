Option Explicit On

Partial Friend NotInheritable Class MainForm8
    Inherits Form

    ''' <summary>
    ''' Sizes and places every control of the main window from fixed pixel metrics. Each block reads
    ''' positions set by earlier blocks, so the order of the blocks matters.
    ''' </summary>
    Private Sub InitializeLayout() '// Perform Layout Options
        ' With this in force, a statement that raises an error is skipped and the layout carries
        ' on, using whatever values the earlier steps left.
        On Error Resume Next
        ' Paired with the ResumeLayout at the end, so the form lays itself out once instead of
        ' after every change.
        SuspendLayout()

        Toolbar.Height = 32
        Dim iAtFooter As Integer = 700

        ' The starting height is also the minimum, so the window can only grow from 1200 by 700.
        MinimumSize = New Size(1200, iAtFooter)
        Width = 1200
        Height = iAtFooter

        Toolbar.Stretch = True

        Toolbar.Top = MainMenu.Bottom


        With pnTopHeader
            .SuspendLayout()

            .Left = 10
            .Top = Toolbar.Bottom + 10
            .Height = 33
            ' The 402 pixels are the 10 left margin, the 10 gap, the 372-wide summary panel and a
            ' 10 right margin. With Width 1200 and a 4-pixel border this gives 790.
            .Width = Width - 402 - SystemInformation.HorizontalResizeBorderThickness * 2

            ' Each of the four buttons gets a quarter of the width less 50. For example, (790 -
            ' 50) * 0.25 = 185.
            Dim iExtraSpacing As Integer = CType((.Width - 50) * 0.25, Integer)
            Dim iExtra As Integer

            GetActionButton04.Width = iExtraSpacing
            GetActionButton03.Width = iExtraSpacing
            GetActionButton02.Width = iExtraSpacing
            GetActionButton01.Width = iExtraSpacing
            GetActionButton04.Height = 27
            GetActionButton03.Height = 27
            GetActionButton02.Height = 27
            GetActionButton01.Height = 27

            iExtra = CType((.Height - GetActionButton04.Height) * 0.5, Integer)
            GetActionButton04.Top = 2
            GetActionButton03.Top = GetActionButton04.Top
            GetActionButton02.Top = GetActionButton04.Top
            GetActionButton01.Top = GetActionButton04.Top
            ' The leftover width is split into the three gaps between four buttons: (790 - 740) /
            ' 3 rounds to 17. Rounding can push the last button a pixel past the panel's edge.
            iExtraSpacing = CType((.Width - GetActionButton04.Width * 4) * 0.3333333, Integer)

            GetActionButton04.Left = 0
            GetActionButton03.Left = GetActionButton04.Right + iExtraSpacing
            GetActionButton02.Left = GetActionButton03.Right + iExtraSpacing
            GetActionButton01.Left = GetActionButton02.Right + iExtraSpacing

            .ResumeLayout()
        End With

        With GetHostPanel04
            .SuspendLayout()
            .Left = 10
            .Top = pnTopHeader.Bottom + 10
            .Height = 34
            .Width = pnTopHeader.Width

            With GetCaptionLabel09
                .AutoSize = True
            End With

            With Label4
                .AutoSize = True
            End With

            With Label5
                .AutoSize = True
            End With

            With Label6
                .AutoSize = True
            End With
            With GetCaptionLabel10
                .AutoSize = True
            End With
            With GetCheckOption05
                .AutoSize = True
            End With

            ' The AutoSize settings above must come first, because these widths are read back
            ' right after.
            Dim iTotalLabelsAndCheckbox As Integer = GetCheckOption05.Width + GetCaptionLabel09.Width + Label4.Width + Label5.Width + Label6.Width + GetCaptionLabel10.Width
            Dim iTempSpace As Integer = .Width - iTotalLabelsAndCheckbox
            ' Five value labels share the space. Each is clamped to 40 to 70 pixels, so long
            ' captions can push the row past the panel.
            Dim iValueWidth As Integer = CType(Math.Floor((iTempSpace - GetCheckOption05.Width - 15 - 60) / 5), Integer)
            If iValueWidth < 40 Then iValueWidth = 40
            If iValueWidth > 70 Then iValueWidth = 70

            Dim iValueSpacing As Integer

            iTempSpace = iTempSpace - iValueWidth * 5 - GetCheckOption05.Width

            iValueSpacing = CType((iTempSpace - 15) / 7, Integer)
            If iValueSpacing < 6 Then iValueSpacing = 7

            ' The wider gap goes before each caption. The space left after seven of these gaps
            ' sets the smaller gap between a caption and its value, clamped to 3 to 5.
            Dim iLabelSpacing As Integer = iValueSpacing
            iTempSpace -= iValueSpacing * 7
            iValueSpacing = CType(iTempSpace / 6, Integer)
            If iValueSpacing < 3 Then iValueSpacing = 3
            If iValueSpacing > 5 Then iValueSpacing = 5

            With GetCaptionLabel09
                .Top = 6
                .Left = iLabelSpacing
            End With

            ' The other value labels copy this Top, so they stay on one line with it.
            With lbl_PingCount
                .Width = iValueWidth
                .Left = GetCaptionLabel09.Right + iValueSpacing
                .Top = 6
                .Height = 20
            End With

            With Label4
                .Top = 6
                .Left = lbl_PingCount.Right + iLabelSpacing
            End With
            With GetCaptionLabel11
                .Width = iValueWidth
                .Left = Label4.Right + iValueSpacing
                .Top = lbl_PingCount.Top
                .Height = 20
            End With

            With Label5
                .Top = 6
                .Left = GetCaptionLabel11.Right + iLabelSpacing
            End With
            With lbl_PcFailedPing
                .Width = iValueWidth
                .Left = Label5.Right + iValueSpacing
                .Top = lbl_PingCount.Top
                .Height = 20
            End With

            With Label6
                .Top = 6
                .Left = lbl_PcFailedPing.Right + iLabelSpacing
            End With
            With lbl_LineCount
                .Width = iValueWidth
                .Left = Label6.Right + iValueSpacing
                .Top = lbl_PingCount.Top
                .Height = 20
            End With

            With GetCaptionLabel10
                .Top = 6
                .Left = lbl_LineCount.Right + iLabelSpacing
            End With
            With GetCaptionLabel12
                .Width = iValueWidth
                .Left = GetCaptionLabel10.Right + iValueSpacing
                .Top = lbl_PingCount.Top
                .Height = 20
            End With

            With GetCheckOption05
                .Left = GetCaptionLabel12.Right + iLabelSpacing
                .Top = lbl_PingCount.Top
            End With
            .ResumeLayout()
        End With

        With ContentPanel
            .SuspendLayout()
            .Left = 10
            .Top = GetHostPanel04.Bottom + 10
            ' This uses StatusBar.Height as it stands here. The status bar is resized only near
            ' the end, so a change in its initial height changes this panel.
            .Height = (Height - GetHostPanel04.Bottom - 20 - StatusBar.Height - Toolbar.Height - 4)
            .Width = 200

            With Label1
                .AutoSize = True
                .Top = 10
                .Left = 10
            End With

            With SearchBox
                .Top = 10
                .Height = 20
                ' The search box fills the width left after Label1 and is right-aligned with a
                ' 12-pixel margin.
                .Width = (ContentPanel.Width - Label1.Width - 30)
                .Left = ContentPanel.Width - 10 - 2 - .Width
            End With

            With ItemList
                .Top = SearchBox.Bottom + 10
                .Left = 10
                .Width = ContentPanel.Width - 20 - 2
                ' The 190 pixels below the list hold the button, the centred checkbox and the
                ' 68-pixel button panel, with their gaps.
                .Height = ContentPanel.Height - 190 - 3
            End With

            With FirstButton
                .Top = ItemList.Bottom + 10
                .Left = 10
                .Width = ItemList.Width
                .Height = 20
            End With

            With GetCheckOption04
                .AutoSize = True
                .Top = FirstButton.Bottom + 10 + 1
                ' The division yields a Double that is converted on assignment, which centres the
                ' checkbox to the nearest pixel.
                .Left = (ContentPanel.Width - .Width - 2) / 2
            End With

            With GetHostPanel06
                .Top = GetCheckOption04.Bottom + 10
                .Left = 10
                .Width = ItemList.Width
                .Height = 68

                With SecondButton
                    .Top = 9
                    .Left = 10
                    .Width = GetHostPanel06.Width - 20
                    .Height = 20
                End With

                With ThirdButton
                    .Top = SecondButton.Bottom + 10 - 2
                    .Left = 10
                    .Width = GetHostPanel06.Width - 20
                    .Height = 20
                End With

            End With

            .ResumeLayout()
        End With

        With tpMain
            .SuspendLayout()

            .Top = ContentPanel.Top
            .Left = ContentPanel.Right + 10
            .Height = ContentPanel.Height + 1
            ' The tab control fills the space from the host list to the header's right edge.
            .Width = pnTopHeader.Right - 10 - (ContentPanel.Right) + 2

            With ThirdTab
                .SuspendLayout()
                With objShowResp_Tab1
                    .SuspendLayout()
                    .Height = ThirdTab.Height - 3
                    .Width = ThirdTab.Width - 2
                    .Top = 2
                    .Left = 0
                    .ResumeLayout()
                End With

                With objShowResp_Tab2
                    .SuspendLayout()

                    With c_fastPerform
                        .AutoSize = True
                        .Left = 0
                        .Top = 5
                    End With

                    With OptionTwo
                        .AutoSize = True
                        .Left = c_fastPerform.Right + 10
                        .Top = c_fastPerform.Top
                    End With

                    With OptionOne
                        .AutoSize = True
                        .Left = OptionTwo.Right + 10
                        .Top = c_fastPerform.Top
                    End With

                    ' The second tab's view starts under the row of option checkboxes. Its height
                    ' loses that row plus two 5-pixel margins.
                    .Top = c_fastPerform.Bottom + 5 - 1
                    .Left = 0
                    .Height = ThirdTab.Height - c_fastPerform.Height - 5 - 5
                    .Width = ThirdTab.Width - 2
                    .ResumeLayout()
                End With

                With objShowResp_Tab3
                    .SuspendLayout()
                    .Height = ThirdTab.Height - 3
                    .Width = ThirdTab.Width - 2
                    .Top = 2
                    .Left = 0
                    .ResumeLayout()
                End With

                .ResumeLayout()
            End With

        End With

        With cTcpControlPanel
            With cTcpAlwaysKeepTopMost
                .AutoSize = True
            End With

            .Height = 21
            ' The width depends on the checkbox's auto-sized width, so AutoSize is set before this
            ' line.
            .Width = cTcpAlwaysKeepTopMost.Width + 10

            ' This is 5 pixels above the tab control's top, so the panel sits at the tab strip's
            ' level, right-aligned to the tab control.
            .Top = GetHostPanel04.Bottom + 5
            .Left = tpMain.Right - .Width - 2

            With cTcpAlwaysKeepTopMost
                .AutoSize = True
                .Top = CType((cTcpControlPanel.Height - .Height) / 2, Integer)
                .Left = 5
            End With

        End With


        With pnPckSummary
            .SuspendLayout()
            .Top = pnTopHeader.Top
            .Left = pnTopHeader.Right + 10
            ' The summary panel spans from the header's top down to the content panel's bottom.
            .Height = ContentPanel.Height + (ContentPanel.Top - pnTopHeader.Top)
            .Width = 372
            .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            .BackColor = Color.LightCyan
            .ResumeLayout()
        End With

        With pnSubDetailsContainer
            .SuspendLayout()

            .Top = 10
            .Left = 10
            .Width = 350
            .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            .Height = 24
            .BackColor = Color.White

            GetChoiceButton04.Height = 20
            GetChoiceButton03.Height = 20
            GetChoiceButton02.Height = 20
            GetChoiceButton01.Height = 20

            GetChoiceButton04.AutoSize = True
            GetChoiceButton03.AutoSize = True
            GetChoiceButton02.AutoSize = True
            GetChoiceButton01.AutoSize = True
            ' This centres the 20-pixel buttons vertically: (24 - 20) * 0.5 = 2.
            Dim iExtra As Integer = CType(((.Height - 20) * 0.5), Integer)
            GetChoiceButton04.Top = iExtra
            GetChoiceButton03.Top = iExtra
            GetChoiceButton02.Top = iExtra
            GetChoiceButton01.Top = iExtra

            ' The leftover width is split into five equal gaps: before, between and after the four
            ' auto-sized buttons.
            Dim iExtraSpacing As Integer = CType((.Width - (GetChoiceButton04.Width + GetChoiceButton03.Width + GetChoiceButton02.Width + GetChoiceButton01.Width)) * 0.2, Integer)

            GetChoiceButton04.Left = iExtraSpacing
            GetChoiceButton03.Left = GetChoiceButton04.Right + iExtraSpacing
            GetChoiceButton02.Left = GetChoiceButton03.Right + iExtraSpacing
            GetChoiceButton01.Left = GetChoiceButton02.Right + iExtraSpacing

            .ResumeLayout()
        End With

        With GetImageView04

            .SuspendLayout()
            .Left = 10
            ' The 1-pixel overlap makes the two single borders meet as one line.
            .Top = pnSubDetailsContainer.Bottom - 1
            .Width = 350
            .Height = 230
            .ResumeLayout()
        End With

        With GetCheckOption02
            .SuspendLayout()

            .AutoSize = True

            .Left = GetImageView04.Left + 10
            .Top = GetImageView04.Top + 5
            .BackColor = Color.White

            .ResumeLayout()
        End With

        With GetCheckOption01

            .SuspendLayout()

            .AutoSize = True
            .Left = GetImageView04.Left + 10
            .Top = GetCheckOption02.Bottom + 1
            .BackColor = Color.White
            .Checked = True
            .ResumeLayout()
        End With


        With GetImageView01
            .SuspendLayout()
            .Width = 20
            .Height = 20
            .Left = GetImageView04.Right - 5 - .Width
            .Top = GetImageView04.Bottom - .Height - 5

            .ResumeLayout()
        End With


        With radioPanel
            .SuspendLayout()

            .AutoSize = False
            .Width = 70
            .Height = 45
            .Left = GetImageView04.Right - .Width - 5 - 1
            .Top = GetImageView04.Top + 5

            With radioIsPc
                .SuspendLayout()
                .AutoSize = True
                ' The spare height is split into three equal gaps around two radios. For example,
                ' with 17-pixel radios, (45 - 34) / 3 rounds to 4.
                .Top = (radioPanel.Height - .Height * 2) / 3
                .Left = 10
                .ResumeLayout()
            End With

            With RadioIsHost
                .SuspendLayout()
                .AutoSize = True
                .Top = radioIsPc.Bottom + CType((radioPanel.Height - .Height * 2) / 3, Integer)
                .Left = radioIsPc.Left

                .ResumeLayout()
            End With

            .ResumeLayout()
        End With

        With GetHostPanel02
            .BackColor = Color.White
            .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            .Width = pnSubDetailsContainer.Width
            .Height = 26
            .Top = GetImageView04.Bottom - 1
            .Left = pnSubDetailsContainer.Left

            With GetScrollTrack01
                .Value = _chartSpacing
                .Minimum = 1
                .Maximum = 50
                .BackColor = Color.White
                .Width = GetHostPanel02.Width - 4
                .Left = 1
                .Height = 22
                .Top = 1
            End With

        End With

        With GetImageView03
            .SuspendLayout()
            .Width = 350
            .Height = 252
            .Top = GetHostPanel02.Bottom + 10
            .Left = 10
            ' Sent to back so the checkbox, captions and input boxes placed over it stay visible.
            .SendToBack()
            GetInputBox02.TextAlign = HorizontalAlignment.Right
            GetInputBox01.TextAlign = HorizontalAlignment.Right
            GetInputBox02.AutoSize = False
            GetInputBox01.AutoSize = False
            GetInputBox02.Height = 20
            GetInputBox01.Height = 20
            GetInputBox02.Width = 35
            GetInputBox01.Width = 35
            ' These allow at most two and three characters.
            GetInputBox02.MaxLength = 2
            GetInputBox01.MaxLength = 3
            GetInputBox02.BorderStyle = BorderStyle.FixedSingle
            GetInputBox01.BorderStyle = BorderStyle.FixedSingle
            ' Positions are taken from GetImageView03's Top and Right, so the boxes are placed in
            ' the same parent as the image, not inside it.
            GetInputBox02.Top = GetImageView03.Top + 9
            GetInputBox01.Top = GetInputBox02.Bottom + 8
            GetInputBox02.Left = GetImageView03.Right - GetInputBox02.Width - 5 - 10
            GetInputBox01.Left = GetImageView03.Right - (GetInputBox01.Width) - 5 - 10
            ' Each caption ends where its box starts and is centred on the box vertically.
            GetCaptionLabel02.Left = GetInputBox02.Left - GetCaptionLabel02.Width
            GetCaptionLabel01.Left = GetInputBox01.Left - GetCaptionLabel01.Width
            GetCaptionLabel02.Top = GetInputBox02.Top + CType(((GetInputBox02.Height - GetCaptionLabel02.Height) / 2), Integer)
            GetCaptionLabel01.Top = GetInputBox01.Top + CType(((GetInputBox01.Height - GetCaptionLabel01.Height) / 2), Integer)

            .ResumeLayout()
        End With

        With GetCheckOption03
            .SuspendLayout()

            .Width = 80
            .Height = 35
            .Left = GetImageView03.Left + 10
            .Top = GetImageView03.Top + 5
            .BackColor = Color.White

            .ResumeLayout()
        End With

        With GetImageView02
            .SuspendLayout()

            .Width = 20
            .Height = 20
            .Left = GetImageView03.Right - 5 - .Width
            .Top = GetImageView03.Bottom - .Height - 5


            .ResumeLayout()
        End With

        With PnRadio
            .SuspendLayout()

            .AutoSize = False
            .Width = 80
            .Height = 45
            ' The 45-pixel inset leaves room for the 20-pixel GetImageView02 icon in the corner.
            .Left = GetImageView03.Right - .Width - 45 - 1
            .Top = GetImageView03.Bottom - .Height - 2

            With Rad_onlySetValues
                .SuspendLayout()
                .AutoSize = True
                .Top = (PnRadio.Height - .Height * 2) / 3
                .Left = 10
                .ResumeLayout()
            End With

            With Rad_autoAutoValues
                .SuspendLayout()
                .AutoSize = True
                .Top = Rad_onlySetValues.Bottom + CType((PnRadio.Height - .Height * 2) / 3, Integer)
                .Left = Rad_onlySetValues.Left

                .ResumeLayout()
            End With

            .ResumeLayout()
        End With

        With StatusBar
            .Height = 20
            .AutoSize = False
            .Stretch = True
            .Top = Me.Bottom - .Height
            .Left = 0
        End With

        ResumeLayout()

    End Sub


End Class
