Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form

#Region "   Events   "

#Region "Mouse"

    'Launch the saved entry of the clicked menu item with the selected text
    Private Sub MenuItemClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        ' An invalid cast or a Name that CInt cannot convert raises an error that is skipped here,
        ' so the click launches nothing and reports nothing.
        On Error Resume Next

        ' The menu item's Name must hold the integer that identifies the saved entry, for example
        ' Name "3" launches entry 3. The selection is passed untrimmed; ShowContextMenu trims it
        ' before the menu opens.
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, ToolStripMenuItem).Name), MainRichTextBox.SelectedText)

    End Sub

    'Adjust the selection after a left click
    Private Sub HandleLeftClickSelection(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainRichTextBox.MouseUp

        ' Each statement that fails is skipped and the handler carries on with the next one, so
        ' the position restore below still runs after an error.
        On Error Resume Next

        'Get the current position of the RichTextBox
        Dim ridx As Integer = MainRichTextBox.SelectionStart()

        'Get the selected text of the RichTextBox
        Dim sText As String = MainRichTextBox.SelectedText

        ' Only a left click runs the replace. The position restore in the With block below runs
        ' for every button.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not ((sText.Contains("CopyOn") = True) Or (sText.Contains("CopyOn") = True)) Then
                DelimitedRange.SelectEnclosedText(MainRichTextBox, "CopyOn", "CopyOn")
            End If
        End If

        With MainRichTextBox
            ' This runs only when the caret has ended at 0 but was elsewhere before, so a click
            ' that really lands at the start of the text is left alone.
            If (.SelectionStart = 0) And (ridx <> 0) Then
                ' At the end of the text there is no position after ridx, so the saved value is
                ' used as it is.
                If ridx = .TextLength Then
                    .SelectionStart = ridx
                Else
                    ' Otherwise the caret goes one past the saved start, for example ridx 5 in a
                    ' 20 character text gives a start of 6.
                    .SelectionStart = ridx + 1
                End If
                ' The selection is normalized only after a restore, not on every click.
                RichTextHelper.NormalizeSelection(MainRichTextBox)
            End If
        End With

    End Sub

    'On right click, trim the selection and show the context menu
    Private Sub ShowContextMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainRichTextBox.MouseUp

        ' A failing statement, such as a Substring past the end, is skipped, so UpdateMenuItems
        ' and the menu display below still run.
        On Error Resume Next

        ' sText is only a scratch value here. It is overwritten below, and the menu is built from
        ' the control's own selection.
        Dim sText As String = MainRichTextBox.SelectedText

        If e.Button = Windows.Forms.MouseButtons.Right Then

            With MainRichTextBox

                ' A caret at the end of the text has no character to inspect, and
                ' Substring(SelectionStart, 1) would throw there, so trimming is skipped.
                If .SelectionStart < .TextLength Then

                    'Remove all tags
                    sText = .SelectedText.Replace("CopyOn", String.Empty). _
                    Replace("CopyOff", String.Empty). _
                    Replace("CopyOn", String.Empty)

                    ' With the tag markers removed, a selection made only of tags has length 0 and
                    ' is left untrimmed.
                    If sText.Length > 0 Then
                        If .Text.Substring(.SelectionStart, 1).Replace(" "c, ControlChars.NullChar) <> String.Empty Then
                            sText = .Text.Substring(.SelectionStart, 1)
                            If (String.CompareOrdinal(sText, "CopyOn") = 0) Or (String.CompareOrdinal(sText, "CopyOff") = 0) Or (String.CompareOrdinal(sText, "CopyOn") = 0) Then
                                ' This steps the start forward over tag characters, one character
                                ' per pass, while the end of the selection stays where it was.
                                Do While (String.CompareOrdinal(.Text.Substring(.SelectionStart, 1), "CopyOn") = 0) Or (String.CompareOrdinal(.Text.Substring(.SelectionStart, 1), "CopyOff") = 0) Or (String.CompareOrdinal(.Text.Substring(.SelectionStart, 1), "CopyOn") = 0)
                                    ' Moving SelectionStart keeps SelectionLength, which also
                                    ' pushes the end of the selection forward one character.
                                    If .SelectionStart <= .TextLength Then .SelectionStart += 1
                                    ' This stops at the end of the text so that the next loop test
                                    ' does not call Substring at TextLength.
                                    If (.SelectionStart = .TextLength) Then
                                        Exit Do
                                    ElseIf (.SelectionStart + .SelectionLength) < .TextLength Then
                                        ' Shrinking the length by one undoes the move of the end
                                        ' caused by the start moving. When the end already touches
                                        ' the text end it is not shrunk.
                                        .SelectionLength -= 1
                                    End If
                                Loop
                            End If
                        End If
                    End If

                    'Move the start of the selection past leading characters
                    If Not RichTextHelper.IsNotReservedName(.SelectedText.Substring(0, 1)) Then
                        ' And evaluates both sides, so the bounds test does not guard the
                        ' Substring. Only the Exit Do below keeps the start from being read at
                        ' TextLength.
                        Do While (Not RichTextHelper.IsNotReservedName(.Text.Substring(.SelectionStart, 1))) And (.SelectionStart < .TextLength)
                            ' This skips each leading character that fails IsNotReservedName.
                            .SelectionStart += 1
                            ' As in the loop above, the length is reduced by one so that the end
                            ' of the selection does not move while the start advances.
                            If ((.SelectionStart + .SelectionLength) < .TextLength) Then
                                .SelectionLength -= 1
                            End If
                            ' The start has run off the text, so there is nothing left to inspect.
                            If .SelectionStart = .TextLength Then
                                Exit Do
                            End If
                        Loop
                    End If

                End If
            End With

            'Set the context menu items
            UpdateMenuItems()

            'Display the context menu
            ContextMenu.Show(Me.PointToScreen(Me.PointToClient(Cursor.Position)))

        End If

    End Sub

    'Normalize an empty selection and set the menu items
    Private Sub HandleLeftClickRelease(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainRichTextBox.MouseUp

        ' A failing statement is skipped, so UpdateMenuItems still runs after an error in
        ' normalization.
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            ' Only a plain caret click with nothing selected is normalized. A dragged selection is
            ' kept as the user made it.
            If MainRichTextBox.SelectionLength = 0 Then
                RichTextHelper.NormalizeSelection(MainRichTextBox)
            End If
            ' The menus are refreshed on every left release, whether or not the selection changed.
            UpdateMenuItems()
        End If

    End Sub

#End Region

#Region "Context Strips"

    'Configure the context menu items
    'If no text selected, disable menu items
    Private Sub UpdateMenuItems()

        ' A failing statement, such as a missing resource index, is skipped. That item keeps its
        ' previous text or enabled state and the rest of the menu is still set.
        On Error Resume Next

        Dim items As ToolStripItemCollection
        Dim sText As String = MainRichTextBox.SelectedText
        Dim sb As System.Text.StringBuilder

        ' The heading text depends only on whether something is selected, not on what kind of
        ' value it is.
        If sText.Length > 0 Then
            SelectionMenuItem.Text = ResourceStrings.Texts(136)
        Else
            SelectionMenuItem.Text = ResourceStrings.Texts(137)
        End If

        'A valid selection was made, so setup the context menu items
        If sText.Length > 0 Then

            'Get the value in the selection, could be the word the user clicked, or the word and non-words
            Dim sStartText As String
            Dim ridx As Integer
            Dim ridx1 As Integer
            Dim iSelectionLength As Integer
            ' This reads the word at the caret. Only GetWord feeds the menu text below.
            With New CurrentWordInfo(MainRichTextBox)
                ridx = .GetWordStart()
                ridx1 = .GetWordStart() + .GetWordLength()
                iSelectionLength = .GetWordLength()
                sStartText = .GetWord()
            End With

            'Use the selected text if the current word contains it
            If LCase(sStartText).Contains(LCase(MainRichTextBox.SelectedText)) Then sStartText = MainRichTextBox.SelectedText

            items = ContextMenu.Items

            'Based on the current selection, set the context menu item text
            If (TextPatterns.IpAddressPattern.IsMatch(sStartText) = True) Or (LCase(sStartText) = "val") Then

                ' This is the IP branch, which also covers the literal "val" in any letter case.
                ' The IP test comes first, so text that also matches HostNamePattern gets this
                ' menu. Items 1 to 12 are enabled and items 13 to 15 are disabled.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(138).Replace("sString", sStartText))
                ' Every entry exists three times, as MenuItemN, PopupMenuItemN and ToolMenuItemN.
                ' All three get the same text and state so that the menus stay in step.
                FirstMenuItem.Text = sb.ToString
                FirstMenuItem.Enabled = True
                PopupMenuItem1.Text = sb.ToString
                PopupMenuItem1.Enabled = True
                ToolMenuItem1.Text = sb.ToString
                ToolMenuItem1.Enabled = True

                ' Items 1, 2 and 5 to 12 use the same texts as the host branch. Only items 3, 4
                ' and 13 to 15 differ.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(139).Replace("sString", sStartText))
                SecondMenuItem.Text = sb.ToString
                SecondMenuItem.Enabled = True
                PopupMenuItem2.Text = sb.ToString
                PopupMenuItem2.Enabled = True
                ToolMenuItem2.Text = sb.ToString
                ToolMenuItem2.Enabled = True

                ' For an IP address, items 3 and 4 use texts 140 and 141. The host branch uses 153
                ' and 154 for the same items.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(140).Replace("sString", sStartText))
                MenuItem3.Text = sb.ToString
                MenuItem3.Enabled = True
                PopupMenuItem3.Text = sb.ToString
                PopupMenuItem3.Enabled = True
                ToolMenuItem3.Text = sb.ToString
                ToolMenuItem3.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(141).Replace("sString", sStartText))
                MenuItem4.Text = sb.ToString
                MenuItem4.Enabled = True
                PopupMenuItem4.Text = sb.ToString
                PopupMenuItem4.Enabled = True
                ToolMenuItem4.Text = sb.ToString
                ToolMenuItem4.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(142).Replace("sString", sStartText))
                MenuItem5.Text = sb.ToString
                MenuItem5.Enabled = True
                PopupMenuItem5.Text = sb.ToString
                PopupMenuItem5.Enabled = True
                ToolMenuItem5.Text = sb.ToString
                ToolMenuItem5.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(143).Replace("sString", sStartText))
                MenuItem6.Text = sb.ToString
                MenuItem6.Enabled = True
                PopupMenuItem6.Text = sb.ToString
                PopupMenuItem6.Enabled = True
                ToolMenuItem6.Text = sb.ToString
                ToolMenuItem6.Enabled = True


                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(144).Replace("sString", sStartText))
                MenuItem7.Text = sb.ToString
                MenuItem7.Enabled = True
                PopupMenuItem7.Text = sb.ToString
                PopupMenuItem7.Enabled = True
                ToolMenuItem7.Text = sb.ToString
                ToolMenuItem7.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(145).Replace("sString", sStartText))
                MenuItem8.Text = sb.ToString
                MenuItem8.Enabled = True
                PopupMenuItem8.Text = sb.ToString
                PopupMenuItem8.Enabled = True
                ToolMenuItem8.Text = sb.ToString
                ToolMenuItem8.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(146).Replace("sString", sStartText))
                MenuItem9.Text = sb.ToString
                MenuItem9.Enabled = True
                PopupMenuItem9.Text = sb.ToString
                PopupMenuItem9.Enabled = True
                ToolMenuItem9.Text = sb.ToString
                ToolMenuItem9.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(147).Replace("sString", sStartText))
                MenuItem10.Text = sb.ToString
                MenuItem10.Enabled = True
                PopupMenuItem10.Text = sb.ToString
                PopupMenuItem10.Enabled = True
                ToolMenuItem10.Text = sb.ToString
                ToolMenuItem10.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(148).Replace("sString", sStartText))
                MenuItem11.Text = sb.ToString
                MenuItem11.Enabled = True
                PopupMenuItem11.Text = sb.ToString
                PopupMenuItem11.Enabled = True
                ToolMenuItem11.Text = sb.ToString
                ToolMenuItem11.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(149).Replace("sString", sStartText))
                MenuItem12.Text = sb.ToString
                MenuItem12.Enabled = True
                PopupMenuItem12.Text = sb.ToString
                PopupMenuItem12.Enabled = True
                ToolMenuItem12.Text = sb.ToString
                ToolMenuItem12.Enabled = True

                ' Items 13 to 15 are disabled for an IP address but still labelled with texts 150
                ' to 152, which the branch for neither pattern also uses.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(150).Replace("sString", sStartText))
                MenuItem13.Text = sb.ToString
                MenuItem13.Enabled = False
                PopupMenuItem13.Text = sb.ToString
                PopupMenuItem13.Enabled = False
                ToolMenuItem13.Text = sb.ToString
                ToolMenuItem13.Enabled = False
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(151).Replace("sString", sStartText))
                MenuItem14.Text = sb.ToString
                MenuItem14.Enabled = False
                PopupMenuItem14.Text = sb.ToString
                PopupMenuItem14.Enabled = False
                ToolMenuItem14.Text = sb.ToString
                ToolMenuItem14.Enabled = False
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(152).Replace("sString", sStartText))
                MenuItem15.Text = sb.ToString
                MenuItem15.Enabled = False
                PopupMenuItem15.Text = sb.ToString
                PopupMenuItem15.Enabled = False
                ToolMenuItem15.Text = sb.ToString
                ToolMenuItem15.Enabled = False

            ElseIf TextPatterns.HostNamePattern.IsMatch(sStartText) Then

                ' This is the host name branch. It runs only when IpAddressPattern did not match,
                ' and it is the only branch that enables all 15 items.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(138).Replace("sString", sStartText))
                FirstMenuItem.Text = sb.ToString
                FirstMenuItem.Enabled = True
                PopupMenuItem1.Text = sb.ToString
                PopupMenuItem1.Enabled = True
                ToolMenuItem1.Text = sb.ToString
                ToolMenuItem1.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(139).Replace("sString", sStartText))
                SecondMenuItem.Text = sb.ToString
                SecondMenuItem.Enabled = True
                PopupMenuItem2.Text = sb.ToString
                PopupMenuItem2.Enabled = True
                ToolMenuItem2.Text = sb.ToString
                ToolMenuItem2.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(153).Replace("sString", sStartText))
                MenuItem3.Text = sb.ToString
                MenuItem3.Enabled = True
                PopupMenuItem3.Text = sb.ToString
                PopupMenuItem3.Enabled = True
                ToolMenuItem3.Text = sb.ToString
                ToolMenuItem3.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(154).Replace("sString", sStartText))
                MenuItem4.Text = sb.ToString
                MenuItem4.Enabled = True
                PopupMenuItem4.Text = sb.ToString
                PopupMenuItem4.Enabled = True
                ToolMenuItem4.Text = sb.ToString
                ToolMenuItem4.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(142).Replace("sString", sStartText))
                MenuItem5.Text = sb.ToString
                MenuItem5.Enabled = True
                PopupMenuItem5.Text = sb.ToString
                PopupMenuItem5.Enabled = True
                ToolMenuItem5.Text = sb.ToString
                ToolMenuItem5.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(143).Replace("sString", sStartText))
                MenuItem6.Text = sb.ToString
                MenuItem6.Enabled = True
                PopupMenuItem6.Text = sb.ToString
                PopupMenuItem6.Enabled = True
                ToolMenuItem6.Text = sb.ToString
                ToolMenuItem6.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(144).Replace("sString", sStartText))
                MenuItem7.Text = sb.ToString
                MenuItem7.Enabled = True
                PopupMenuItem7.Text = sb.ToString
                PopupMenuItem7.Enabled = True
                ToolMenuItem7.Text = sb.ToString
                ToolMenuItem7.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(145).Replace("sString", sStartText))
                MenuItem8.Text = sb.ToString
                MenuItem8.Enabled = True
                PopupMenuItem8.Text = sb.ToString
                PopupMenuItem8.Enabled = True
                ToolMenuItem8.Text = sb.ToString
                ToolMenuItem8.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(146).Replace("sString", sStartText))
                MenuItem9.Text = sb.ToString
                MenuItem9.Enabled = True
                PopupMenuItem9.Text = sb.ToString
                PopupMenuItem9.Enabled = True
                ToolMenuItem9.Text = sb.ToString
                ToolMenuItem9.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(147).Replace("sString", sStartText))
                MenuItem10.Text = sb.ToString
                MenuItem10.Enabled = True
                PopupMenuItem10.Text = sb.ToString
                PopupMenuItem10.Enabled = True
                ToolMenuItem10.Text = sb.ToString
                ToolMenuItem10.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(148).Replace("sString", sStartText))
                MenuItem11.Text = sb.ToString
                MenuItem11.Enabled = True
                PopupMenuItem11.Text = sb.ToString
                PopupMenuItem11.Enabled = True
                ToolMenuItem11.Text = sb.ToString
                ToolMenuItem11.Enabled = True

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(149).Replace("sString", sStartText))
                MenuItem12.Text = sb.ToString
                MenuItem12.Enabled = True
                PopupMenuItem12.Text = sb.ToString
                PopupMenuItem12.Enabled = True
                ToolMenuItem12.Text = sb.ToString
                ToolMenuItem12.Enabled = True

                ' Items 13 to 15 are enabled only here, which makes MenuItemGroup2 enabled only
                ' for host names.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(155).Replace("sString", sStartText))
                MenuItem13.Text = sb.ToString
                MenuItem13.Enabled = True
                PopupMenuItem13.Text = sb.ToString
                PopupMenuItem13.Enabled = True
                ToolMenuItem13.Text = sb.ToString
                ToolMenuItem13.Enabled = True
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(156).Replace("sString", sStartText))
                MenuItem14.Text = sb.ToString
                MenuItem14.Enabled = True
                PopupMenuItem14.Text = sb.ToString
                PopupMenuItem14.Enabled = True
                ToolMenuItem14.Text = sb.ToString
                ToolMenuItem14.Enabled = True
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(157).Replace("sString", sStartText))
                MenuItem15.Text = sb.ToString
                MenuItem15.Enabled = True
                PopupMenuItem15.Text = sb.ToString
                PopupMenuItem15.Enabled = True
                ToolMenuItem15.Text = sb.ToString
                ToolMenuItem15.Enabled = True

            Else

                ' The selection matches neither pattern, so every item is disabled. The labels
                ' still carry the selection through texts 158 to 169.
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(158).Replace("sString", sStartText))
                FirstMenuItem.Text = sb.ToString
                FirstMenuItem.Enabled = False
                PopupMenuItem1.Text = sb.ToString
                PopupMenuItem1.Enabled = False
                ToolMenuItem1.Text = sb.ToString
                ToolMenuItem1.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(159).Replace("sString", sStartText))
                SecondMenuItem.Text = sb.ToString
                SecondMenuItem.Enabled = False
                PopupMenuItem2.Text = sb.ToString
                PopupMenuItem2.Enabled = False
                ToolMenuItem2.Text = sb.ToString
                ToolMenuItem2.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(160).Replace("sString", sStartText))
                MenuItem3.Text = sb.ToString
                MenuItem3.Enabled = False
                PopupMenuItem3.Text = sb.ToString
                PopupMenuItem3.Enabled = False
                ToolMenuItem3.Text = sb.ToString
                ToolMenuItem3.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(161).Replace("sString", sStartText))
                MenuItem4.Text = sb.ToString
                MenuItem4.Enabled = False
                PopupMenuItem4.Text = sb.ToString
                PopupMenuItem4.Enabled = False
                ToolMenuItem4.Text = sb.ToString
                ToolMenuItem4.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(162).Replace("sString", sStartText))
                MenuItem5.Text = sb.ToString
                MenuItem5.Enabled = False
                PopupMenuItem5.Text = sb.ToString
                PopupMenuItem5.Enabled = False
                ToolMenuItem5.Text = sb.ToString
                ToolMenuItem5.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(163).Replace("sString", sStartText))
                MenuItem6.Text = sb.ToString
                MenuItem6.Enabled = False
                PopupMenuItem6.Text = sb.ToString
                PopupMenuItem6.Enabled = False
                ToolMenuItem6.Text = sb.ToString
                ToolMenuItem6.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(164).Replace("sString", sStartText))
                MenuItem7.Text = sb.ToString
                MenuItem7.Enabled = False
                PopupMenuItem7.Text = sb.ToString
                PopupMenuItem7.Enabled = False
                ToolMenuItem7.Text = sb.ToString
                ToolMenuItem7.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(165).Replace("sString", sStartText))
                MenuItem8.Text = sb.ToString
                MenuItem8.Enabled = False
                PopupMenuItem8.Text = sb.ToString
                PopupMenuItem8.Enabled = False
                ToolMenuItem8.Text = sb.ToString
                ToolMenuItem8.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(166).Replace("sString", sStartText))
                MenuItem9.Text = sb.ToString
                MenuItem9.Enabled = False
                PopupMenuItem9.Text = sb.ToString
                PopupMenuItem9.Enabled = False
                ToolMenuItem9.Text = sb.ToString
                ToolMenuItem9.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(167).Replace("sString", sStartText))
                MenuItem10.Text = sb.ToString
                MenuItem10.Enabled = False
                PopupMenuItem10.Text = sb.ToString
                PopupMenuItem10.Enabled = False
                ToolMenuItem10.Text = sb.ToString
                ToolMenuItem10.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(168).Replace("sString", sStartText))
                MenuItem11.Text = sb.ToString
                MenuItem11.Enabled = False
                PopupMenuItem11.Text = sb.ToString
                PopupMenuItem11.Enabled = False
                ToolMenuItem11.Text = sb.ToString
                ToolMenuItem11.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(169).Replace("sString", sStartText))
                MenuItem12.Text = sb.ToString
                MenuItem12.Enabled = False
                PopupMenuItem12.Text = sb.ToString
                PopupMenuItem12.Enabled = False
                ToolMenuItem12.Text = sb.ToString
                ToolMenuItem12.Enabled = False

                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(150).Replace("sString", sStartText))
                MenuItem13.Text = sb.ToString
                MenuItem13.Enabled = False
                PopupMenuItem13.Text = sb.ToString
                PopupMenuItem13.Enabled = False
                ToolMenuItem13.Text = sb.ToString
                ToolMenuItem13.Enabled = False
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(151).Replace("sString", sStartText))
                MenuItem14.Text = sb.ToString
                MenuItem14.Enabled = False
                PopupMenuItem14.Text = sb.ToString
                PopupMenuItem14.Enabled = False
                ToolMenuItem14.Text = sb.ToString
                ToolMenuItem14.Enabled = False
                sb = New System.Text.StringBuilder
                sb.Append(ResourceStrings.Texts(152).Replace("sString", sStartText))
                MenuItem15.Text = sb.ToString
                MenuItem15.Enabled = False
                PopupMenuItem15.Text = sb.ToString
                PopupMenuItem15.Enabled = False
                ToolMenuItem15.Text = sb.ToString
                ToolMenuItem15.Enabled = False

            End If

            items = Nothing

        Else    'disable the context menu
            ' With nothing selected, the labels are fixed texts 170 to 184 with no placeholder
            ' replacement.
            items = ContextMenu.Items

            FirstMenuItem.Text = ResourceStrings.Texts(170)
            FirstMenuItem.Enabled = False
            PopupMenuItem1.Text = ResourceStrings.Texts(170)
            PopupMenuItem1.Enabled = False
            ToolMenuItem1.Text = ResourceStrings.Texts(170)
            ToolMenuItem1.Enabled = False

            SecondMenuItem.Text = ResourceStrings.Texts(171)
            SecondMenuItem.Enabled = False
            PopupMenuItem2.Text = ResourceStrings.Texts(171)
            PopupMenuItem2.Enabled = False
            ToolMenuItem2.Text = ResourceStrings.Texts(171)
            ToolMenuItem2.Enabled = False

            MenuItem3.Text = ResourceStrings.Texts(172)
            MenuItem3.Enabled = False
            PopupMenuItem3.Text = ResourceStrings.Texts(172)
            PopupMenuItem3.Enabled = False
            ToolMenuItem3.Text = ResourceStrings.Texts(172)
            ToolMenuItem3.Enabled = False

            MenuItem4.Text = ResourceStrings.Texts(173)
            MenuItem4.Enabled = False
            PopupMenuItem4.Text = ResourceStrings.Texts(173)
            PopupMenuItem4.Enabled = False
            ToolMenuItem4.Text = ResourceStrings.Texts(173)
            ToolMenuItem4.Enabled = False

            MenuItem5.Text = ResourceStrings.Texts(174)
            MenuItem5.Enabled = False
            PopupMenuItem5.Text = ResourceStrings.Texts(174)
            PopupMenuItem5.Enabled = False
            ToolMenuItem5.Text = ResourceStrings.Texts(174)
            ToolMenuItem5.Enabled = False

            MenuItem6.Text = ResourceStrings.Texts(175)
            MenuItem6.Enabled = False
            PopupMenuItem6.Text = ResourceStrings.Texts(175)
            PopupMenuItem6.Enabled = False
            ToolMenuItem6.Text = ResourceStrings.Texts(175)
            ToolMenuItem6.Enabled = False

            MenuItem7.Text = ResourceStrings.Texts(176)
            MenuItem7.Enabled = False
            PopupMenuItem7.Text = ResourceStrings.Texts(176)
            PopupMenuItem7.Enabled = False
            ToolMenuItem7.Text = ResourceStrings.Texts(176)
            ToolMenuItem7.Enabled = False

            MenuItem8.Text = ResourceStrings.Texts(177)
            MenuItem8.Enabled = False
            PopupMenuItem8.Text = ResourceStrings.Texts(177)
            PopupMenuItem8.Enabled = False
            ToolMenuItem8.Text = ResourceStrings.Texts(177)
            ToolMenuItem8.Enabled = False

            MenuItem9.Text = ResourceStrings.Texts(178)
            MenuItem9.Enabled = False
            PopupMenuItem9.Text = ResourceStrings.Texts(178)
            PopupMenuItem9.Enabled = False
            ToolMenuItem9.Text = ResourceStrings.Texts(178)
            ToolMenuItem9.Enabled = False

            MenuItem10.Text = ResourceStrings.Texts(179)
            MenuItem10.Enabled = False
            PopupMenuItem10.Text = ResourceStrings.Texts(179)
            PopupMenuItem10.Enabled = False
            ToolMenuItem10.Text = ResourceStrings.Texts(179)
            ToolMenuItem10.Enabled = False

            MenuItem11.Text = ResourceStrings.Texts(180)
            MenuItem11.Enabled = False
            PopupMenuItem11.Text = ResourceStrings.Texts(180)
            PopupMenuItem11.Enabled = False
            ToolMenuItem11.Text = ResourceStrings.Texts(180)
            ToolMenuItem11.Enabled = False

            MenuItem12.Text = ResourceStrings.Texts(181)
            MenuItem12.Enabled = False
            PopupMenuItem12.Text = ResourceStrings.Texts(181)
            PopupMenuItem12.Enabled = False
            ToolMenuItem12.Text = ResourceStrings.Texts(181)
            ToolMenuItem12.Enabled = False

            MenuItem13.Text = ResourceStrings.Texts(182)
            MenuItem13.Enabled = False
            PopupMenuItem13.Text = ResourceStrings.Texts(182)
            PopupMenuItem13.Enabled = False
            ToolMenuItem13.Text = ResourceStrings.Texts(182)
            ToolMenuItem13.Enabled = False

            MenuItem14.Text = ResourceStrings.Texts(183)
            MenuItem14.Enabled = False
            PopupMenuItem14.Text = ResourceStrings.Texts(183)
            PopupMenuItem14.Enabled = False
            ToolMenuItem14.Text = ResourceStrings.Texts(183)
            ToolMenuItem14.Enabled = False

            MenuItem15.Text = ResourceStrings.Texts(184)
            MenuItem15.Enabled = False
            PopupMenuItem15.Text = ResourceStrings.Texts(184)
            PopupMenuItem15.Enabled = False
            ToolMenuItem15.Text = ResourceStrings.Texts(184)
            ToolMenuItem15.Enabled = False

            items = Nothing
        End If

        ' Group states are read from the item states set above, so this check must run after every
        ' branch. Items 8 to 12 always share one state, so this group is enabled for IP addresses
        ' and host names and disabled otherwise.
        If (MenuItem8.Enabled = True) Or (MenuItem9.Enabled = True) Or (MenuItem10.Enabled = True) Or (MenuItem11.Enabled = True) Or (MenuItem12.Enabled = True) Then
            MenuItemGroup1.Enabled = True
            ToolMenuItemGroup1.Enabled = True
        Else
            MenuItemGroup1.Enabled = False
            ToolMenuItemGroup1.Enabled = False
        End If

        ' Items 13 to 15 are enabled only in the host name branch, so this group is enabled only
        ' for host names.
        If (MenuItem13.Enabled = True) Or (MenuItem14.Enabled = True) Or (MenuItem15.Enabled = True) Then
            MenuItemGroup2.Enabled = True
            ToolMenuItemGroup2.Enabled = True
        Else
            MenuItemGroup2.Enabled = False
            ToolMenuItemGroup2.Enabled = False
        End If

        ' UpdateMenuState runs last so that it sees the final item and group states.
        UpdateMenuState()

    End Sub

#End Region

    ''' <summary>
    ''' The forwarders below pass sender and e on unchanged. An error in the target handler stops
    ''' that handler and is swallowed by this On Error Resume Next, so nothing is reported.
    ''' </summary>
    Private Sub ForwardToStartTrace(ByVal sender As Object, ByVal e As System.EventArgs) Handles EighthToolStripButton.Click
        On Error Resume Next
        StartTrace(sender, e)
    End Sub

    Private Sub ForwardToToggleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondButtonToolStripItem.Click
        On Error Resume Next
        OnToggleClick(sender, e)
    End Sub

    Private Sub ForwardToResetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstButtonToolStripItem.Click
        On Error Resume Next
        OnResetClick(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForFirstMenuItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem1.Click
        On Error Resume Next
        OpenWindowForFirstMenuItem(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForSecondMenuItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem2.Click
        On Error Resume Next
        OpenWindowForSecondMenuItem(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem3(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem3.Click
        On Error Resume Next
        OpenWindowForMenuItem3(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem4(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem4.Click
        On Error Resume Next
        OpenWindowForMenuItem4(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem5(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem5.Click
        On Error Resume Next
        OpenWindowForMenuItem5(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem6(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem6.Click
        On Error Resume Next
        OpenWindowForMenuItem6(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem7(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem7.Click
        On Error Resume Next
        OpenWindowForMenuItem7(sender, e)
    End Sub

    Private Sub ForwardToLaunchToolForMenuItem8(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem8.Click
        On Error Resume Next
        LaunchToolForMenuItem8(sender, e)
    End Sub

    Private Sub ForwardToLaunchToolForMenuItem9(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem9.Click
        On Error Resume Next
        LaunchToolForMenuItem9(sender, e)
    End Sub

    Private Sub ForwardToLaunchToolForMenuItem10(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem10.Click
        On Error Resume Next
        LaunchToolForMenuItem10(sender, e)
    End Sub

    Private Sub ForwardToLaunchToolForMenuItem11(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem11.Click
        On Error Resume Next
        LaunchToolForMenuItem11(sender, e)
    End Sub

    Private Sub ForwardToLaunchToolForMenuItem12(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuItem12.Click
        On Error Resume Next
        LaunchToolForMenuItem12(sender, e)
    End Sub

#End Region

End Class
