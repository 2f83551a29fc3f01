Partial Friend NotInheritable Class PingWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the arguments of a mouse event. With On Error Resume Next, a statement that throws
    ''' is skipped and the next one runs, so an error while moving the selection does not end the
    ''' handler.
    ''' </summary>
    Private Sub ShowWordMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContentRichTextBox.MouseUp
        'On right-click, move the selection onto the text beneath the cursor,
        'refresh the options and show the options menu at the cursor.

        On Error Resume Next '<-- in case of an error.

        Dim stt As String '<-- for a variable

        Dim str_selectedText As String = ContentRichTextBox.SelectedText

        ' Any other button leaves the selection and the menus untouched.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'If the user right-clicked, analyze the text at the click point
            'before showing the menu of options.
            With ContentRichTextBox
                ' Substring(.SelectionStart, 1) below needs at least one character after the
                ' start, so with the caret at the end of the text no adjustment is tried.
                If .SelectionStart < .TextLength Then
                    'If the selection range isn't at the end of the text, check
                    'for whether the point beneath the cursor is part of a string.
                    stt = .SelectedText.Replace(StringLookup.GetString2(-118236826), String.Empty).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty)
                    If stt.Length > 0 Then
                        'If the character beneath the cursor is at least one recognized
                        'character of a string, check the rest of the string...
                        If .Text.Substring(.SelectionStart, 1).Replace(Chr(32), Chr(0)) <> String.Empty Then
                            stt = .Text.Substring(.SelectionStart, 1)
                            ' These are the same three strings removed above. The loop below
                            ' advances the start past any run of them while keeping the end of the
                            ' selection in place.
                            If stt = StringLookup.GetString2(-118236826) Or stt = StringLookup.GetString2(-118236818) Or stt = StringLookup.GetString2(-118237532) Then
                                'The character beneath the cursor is a string-delimiter. Disregard.
                                Do Until .Text.Substring(.SelectionStart, 1) <> StringLookup.GetString2(-118236826) And .Text.Substring(.SelectionStart, 1) <> StringLookup.GetString2(-118236818) And .Text.Substring(.SelectionStart, 1) <> StringLookup.GetString2(-118237532)
                                    If .SelectionStart <= .TextLength Then .SelectionStart += 1
                                    ' Stops the walk at the end of the text, before the loop
                                    ' condition would read a character at TextLength.
                                    If .SelectionStart = .TextLength Then
                                        'If the cursor is at the very end of the text, exit the loop.
                                        Exit Do
                                    Else
                                        ' Setting SelectionStart keeps the selection length, so
                                        ' the end moved forward by one as well. Taking one off the
                                        ' length puts the end back where it was. Example: start 5
                                        ' and length 8 end at 13; after the step, start 6 and
                                        ' length 7 still end at 13. When the end already sits at
                                        ' the end of the text, the length is not reduced.
                                        If .SelectionStart + .SelectionLength < .TextLength Then .SelectionLength -= 1
                                    End If
                                Loop
                            End If
                        End If
                    End If
                    ' The first selected character must pass IsNotReservedName. Otherwise the
                    ' start is walked forward one character at a time, keeping the end fixed,
                    ' until a character passes or the text ends.
                    If RichTextHelper.IsNotReservedName(.SelectedText.Substring(0, 1)) = False Then
                        'If the first character of the selection is not part of a string, move the
                        'start point of the selection forward until a character is encountered that is,
                        'or until the end of the text has been reached.
                        Do Until RichTextHelper.IsNotReservedName(.Text.Substring(.SelectionStart, 1)) <> False Or Not .SelectionStart < .TextLength
                            .SelectionStart += 1
                            ' This is the same end-keeping step as in the loop above: the start
                            ' advances and the end stays put.
                            If .SelectionStart + .SelectionLength < .TextLength Then .SelectionLength -= 1
                            If .SelectionStart = .TextLength Then
                                'If the end of the text has been reached, exit the loop.
                                Exit Do
                            End If
                        Loop
                    End If
                End If
            End With

            ' Menu texts are built from the selection, so this must run after the selection has
            ' been adjusted above.
            UpdateMenuItems()
            ' Converting the cursor position to client coordinates and back gives the cursor's
            ' screen position, which is where Show places the menu.
            ContextMenu.Show _
            (Me.PointToScreen(Me.PointToClient(System.Windows.Forms.Cursor.Position)))
            Exit Sub
        End If

    End Sub
    Private Sub SelectWordOnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContentRichTextBox.MouseUp
        'On a left mouse button, normalize an empty selection and refresh the options.

        On Error Resume Next '<--just in case...

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only an empty selection is passed to NormalizeSelection, so a selection the user
            ' dragged out is kept as made.
            If ContentRichTextBox.SelectionLength = 0 Then RichTextHelper.NormalizeSelection(ContentRichTextBox)
            ' This runs on every left click, so the menus match the current selection even when it
            ' did not change.
            UpdateMenuItems()
        End If
    End Sub
    Private Sub RunSearchItem(ByVal sender As Object, ByVal e As System.EventArgs)
        'The sender's Name is an Integer identifying the entry to launch
        'with the selected text of the RichTextBox.

        On Error Resume Next

        ' CInt throws when the sender's Name is not a number, and CType throws when the sender is
        ' not a ToolStripMenuItem. In both cases On Error Resume Next skips this whole statement,
        ' so nothing is launched.
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, System.Windows.Forms.ToolStripMenuItem).Name), ContentRichTextBox.SelectedText)
    End Sub
    ''' <summary>
    ''' Each action has three items that always get the same text and Enabled state, e.g.
    ''' ContextItem3, ToolButton5 and Menu2Item8. Keep all three in step when
    ''' changing an action, because the parent items at the end only check the i4mnu_ items. If a
    ''' lookup or assignment throws, only that statement is skipped, and the item keeps its previous
    ''' text or state while the rest are still updated.
    ''' </summary>
    Private Sub UpdateMenuItems()
        'Sets the text and availability of the option items according to
        'the current selection of the RichTextBox.

        On Error Resume Next

        Dim sbs As Text.StringBuilder
        Dim str_selectedText As String = ContentRichTextBox.SelectedText

        ' Texts 136 and 137 give ThemeToolButton its text with and without a selection.
        If str_selectedText.Length > 0 Then
            'If the current selection is not zero-length...
            ThemeToolButton.Text = ResourceStrings.Texts(136)
        Else
            'If the current selection is zero-length...
            ThemeToolButton.Text = ResourceStrings.Texts(137)
        End If

        If str_selectedText.Length > 0 Then
            'If the current selection is not zero-length, use the word
            'details at the selection to find the text to act upon.
            Dim ss, ee As Int32
            Dim str_focus As String
            Dim selOb As CurrentWordInfo = New CurrentWordInfo(ContentRichTextBox)

            ss = selOb.GetWordStart()
            ' ee is one past the last character of the word: a word starting at 4 with length 7
            ' gives ee = 11.
            ee = selOb.GetWordStart() + selOb.GetWordLength()
            Dim ln As Int32 = selOb.GetWordLength()
            str_focus = selOb.GetWord()

            ' The comparison ignores case. When the selection lies inside the word, the selection
            ' itself, in its own case, becomes the focus text. Example: word "Gateway01" with
            ' selection "gateway" gives focus "gateway", while a selection running past the word
            ' leaves the whole word as the focus.
            If LCase(str_focus).Contains(LCase(ContentRichTextBox.SelectedText)) Then
                'Use the selection itself if the word contains it.
                str_focus = ContentRichTextBox.SelectedText
            End If

            With ContextMenu.Items
                ' The address test comes first, so text matching both patterns gets the address
                ' texts, and the three credential items stay disabled. The second test compares
                ' the lowercased focus text, so it can only match if the looked-up string has no
                ' capital letters.
                If TextPatterns.IpAddressPattern.IsMatch(str_focus) Or LCase(str_focus) = StringLookup.GetString2(-118236842) Then
                    'The current selection matches the address pattern.

                    sbs = New Text.StringBuilder()
                    ' Every text is a resource template in which each occurrence of the looked-up
                    ' marker string is replaced by the focus text. A template without the marker
                    ' is shown unchanged.
                    sbs.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ExitMenuItem.Text = sbs.ToString
                    ExitMenuItem.Enabled = True
                    ToolButton1.Text = sbs.ToString
                    ToolButton1.Enabled = True
                    Menu2Item4.Text = sbs.ToString
                    Menu2Item4.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), str_focus))
                    SettingsMenuItem.Text = sbs.ToString
                    SettingsMenuItem.Enabled = True
                    ToolButton2.Text = sbs.ToString
                    ToolButton2.Enabled = True
                    Menu2Item5.Text = sbs.ToString
                    Menu2Item5.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem1.Text = sbs.ToString
                    ContextItem1.Enabled = True
                    ToolButton3.Text = sbs.ToString
                    ToolButton3.Enabled = True
                    Menu2Item6.Text = sbs.ToString
                    Menu2Item6.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem2.Text = sbs.ToString
                    ContextItem2.Enabled = True
                    ToolButton4.Text = sbs.ToString
                    ToolButton4.Enabled = True
                    Menu2Item7.Text = sbs.ToString
                    Menu2Item7.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem3.Text = sbs.ToString
                    ContextItem3.Enabled = True
                    ToolButton5.Text = sbs.ToString
                    ToolButton5.Enabled = True
                    Menu2Item8.Text = sbs.ToString
                    Menu2Item8.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem4.Text = sbs.ToString
                    ContextItem4.Enabled = True
                    ToolButton6.Text = sbs.ToString
                    ToolButton6.Enabled = True
                    Menu2Item9.Text = sbs.ToString
                    Menu2Item9.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem5.Text = sbs.ToString
                    ContextItem5.Enabled = True
                    ToolButton7.Text = sbs.ToString
                    ToolButton7.Enabled = True
                    Menu2Item10.Text = sbs.ToString
                    Menu2Item10.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item1.Text = sbs.ToString
                    ContextGroup1Item1.Enabled = True
                    ToolButton8.Text = sbs.ToString
                    ToolButton8.Enabled = True
                    Menu2Group1Item1.Text = sbs.ToString
                    Menu2Group1Item1.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item2.Text = sbs.ToString
                    ContextGroup1Item2.Enabled = True
                    ToolButton9.Text = sbs.ToString
                    ToolButton9.Enabled = True
                    Menu2Group1Item2.Text = sbs.ToString
                    Menu2Group1Item2.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item3.Text = sbs.ToString
                    ContextGroup1Item3.Enabled = True
                    ToolButton10.Text = sbs.ToString
                    ToolButton10.Enabled = True
                    Menu2Group1Item3.Text = sbs.ToString
                    Menu2Group1Item3.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item4.Text = sbs.ToString
                    ContextGroup1Item4.Enabled = True
                    ToolButton11.Text = sbs.ToString
                    ToolButton11.Enabled = True
                    Menu2Group1Item4.Text = sbs.ToString
                    Menu2Group1Item4.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item5.Text = sbs.ToString
                    ContextGroup1Item5.Enabled = True
                    ToolButton12.Text = sbs.ToString
                    ToolButton12.Enabled = True
                    Menu2Group1Item5.Text = sbs.ToString
                    Menu2Group1Item5.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item1.Text = sbs.ToString
                    ' For an address the credential actions get texts 150 to 152 but stay
                    ' disabled. Only a host name enables them, which also keeps ContextGroup2
                    ' disabled for addresses.
                    ContextGroup2Item1.Enabled = False
                    ToolButton13.Text = sbs.ToString
                    ToolButton13.Enabled = False
                    Menu2Group2Item1.Text = sbs.ToString
                    Menu2Group2Item1.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item2.Text = sbs.ToString
                    ContextGroup2Item2.Enabled = False
                    ToolButton14.Text = sbs.ToString
                    ToolButton14.Enabled = False
                    Menu2Group2Item2.Text = sbs.ToString
                    Menu2Group2Item2.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item3.Text = sbs.ToString
                    ContextGroup2Item3.Enabled = False
                    ToolButton15.Text = sbs.ToString
                    ToolButton15.Enabled = False
                    Menu2Group2Item3.Text = sbs.ToString
                    Menu2Group2Item3.Enabled = False

                ElseIf TextPatterns.HostNamePattern.IsMatch(str_focus) Then
                    'The current selection is a host name.

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ExitMenuItem.Text = sbs.ToString
                    ExitMenuItem.Enabled = True
                    ToolButton1.Text = sbs.ToString
                    ToolButton1.Enabled = True
                    Menu2Item4.Text = sbs.ToString
                    Menu2Item4.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), str_focus))
                    SettingsMenuItem.Text = sbs.ToString
                    SettingsMenuItem.Enabled = True
                    ToolButton2.Text = sbs.ToString
                    ToolButton2.Enabled = True
                    Menu2Item5.Text = sbs.ToString
                    Menu2Item5.Enabled = True

                    sbs = New Text.StringBuilder
                    ' For a host name, ContextItem1 and ContextItem2 use texts 153 and 154
                    ' instead of the address texts 140 and 141. The other texts are shared with
                    ' the address branch.
                    sbs.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem1.Text = sbs.ToString
                    ContextItem1.Enabled = True
                    ToolButton3.Text = sbs.ToString
                    ToolButton3.Enabled = True
                    Menu2Item6.Text = sbs.ToString
                    Menu2Item6.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem2.Text = sbs.ToString
                    ContextItem2.Enabled = True
                    ToolButton4.Text = sbs.ToString
                    ToolButton4.Enabled = True
                    Menu2Item7.Text = sbs.ToString
                    Menu2Item7.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem3.Text = sbs.ToString
                    ContextItem3.Enabled = True
                    ToolButton5.Text = sbs.ToString
                    ToolButton5.Enabled = True
                    Menu2Item8.Text = sbs.ToString
                    Menu2Item8.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem4.Text = sbs.ToString
                    ContextItem4.Enabled = True
                    ToolButton6.Text = sbs.ToString
                    ToolButton6.Enabled = True
                    Menu2Item9.Text = sbs.ToString
                    Menu2Item9.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem5.Text = sbs.ToString
                    ContextItem5.Enabled = True
                    ToolButton7.Text = sbs.ToString
                    ToolButton7.Enabled = True
                    Menu2Item10.Text = sbs.ToString
                    Menu2Item10.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item1.Text = sbs.ToString
                    ContextGroup1Item1.Enabled = True
                    ToolButton8.Text = sbs.ToString
                    ToolButton8.Enabled = True
                    Menu2Group1Item1.Text = sbs.ToString
                    Menu2Group1Item1.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item2.Text = sbs.ToString
                    ContextGroup1Item2.Enabled = True
                    ToolButton9.Text = sbs.ToString
                    ToolButton9.Enabled = True
                    Menu2Group1Item2.Text = sbs.ToString
                    Menu2Group1Item2.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item3.Text = sbs.ToString
                    ContextGroup1Item3.Enabled = True
                    ToolButton10.Text = sbs.ToString
                    ToolButton10.Enabled = True
                    Menu2Group1Item3.Text = sbs.ToString
                    Menu2Group1Item3.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item4.Text = sbs.ToString
                    ContextGroup1Item4.Enabled = True
                    ToolButton11.Text = sbs.ToString
                    ToolButton11.Enabled = True
                    Menu2Group1Item4.Text = sbs.ToString
                    Menu2Group1Item4.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item5.Text = sbs.ToString
                    ContextGroup1Item5.Enabled = True
                    ToolButton12.Text = sbs.ToString
                    ToolButton12.Enabled = True
                    Menu2Group1Item5.Text = sbs.ToString
                    Menu2Group1Item5.Enabled = True

                    sbs = New Text.StringBuilder
                    ' Host names use texts 155 to 157 for the credential items and, unlike
                    ' addresses, enable them.
                    sbs.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item1.Text = sbs.ToString
                    ContextGroup2Item1.Enabled = True
                    ToolButton13.Text = sbs.ToString
                    ToolButton13.Enabled = True
                    Menu2Group2Item1.Text = sbs.ToString
                    Menu2Group2Item1.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item2.Text = sbs.ToString
                    ContextGroup2Item2.Enabled = True
                    ToolButton14.Text = sbs.ToString
                    ToolButton14.Enabled = True
                    Menu2Group2Item2.Text = sbs.ToString
                    Menu2Group2Item2.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item3.Text = sbs.ToString
                    ContextGroup2Item3.Enabled = True
                    ToolButton15.Text = sbs.ToString
                    ToolButton15.Enabled = True
                    Menu2Group2Item3.Text = sbs.ToString
                    Menu2Group2Item3.Enabled = True

                Else
                    'The current selection is neither an address nor a host name.

                    sbs = New Text.StringBuilder
                    ' Text that is neither an address nor a host name gets texts 158 to 169, with
                    ' the last three reusing 150 to 152, and every item is disabled.
                    sbs.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ExitMenuItem.Text = sbs.ToString
                    ExitMenuItem.Enabled = False
                    ToolButton1.Text = sbs.ToString
                    ToolButton1.Enabled = False
                    Menu2Item4.Text = sbs.ToString
                    Menu2Item4.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), str_focus))
                    SettingsMenuItem.Text = sbs.ToString
                    SettingsMenuItem.Enabled = False
                    ToolButton2.Text = sbs.ToString
                    ToolButton2.Enabled = False
                    Menu2Item5.Text = sbs.ToString
                    Menu2Item5.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem1.Text = sbs.ToString
                    ContextItem1.Enabled = False
                    ToolButton3.Text = sbs.ToString
                    ToolButton3.Enabled = False
                    Menu2Item6.Text = sbs.ToString
                    Menu2Item6.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem2.Text = sbs.ToString
                    ContextItem2.Enabled = False
                    ToolButton4.Text = sbs.ToString
                    ToolButton4.Enabled = False
                    Menu2Item7.Text = sbs.ToString
                    Menu2Item7.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem3.Text = sbs.ToString
                    ContextItem3.Enabled = False
                    ToolButton5.Text = sbs.ToString
                    ToolButton5.Enabled = False
                    Menu2Item8.Text = sbs.ToString
                    Menu2Item8.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem4.Text = sbs.ToString
                    ContextItem4.Enabled = False
                    ToolButton6.Text = sbs.ToString
                    ToolButton6.Enabled = False
                    Menu2Item9.Text = sbs.ToString
                    Menu2Item9.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextItem5.Text = sbs.ToString
                    ContextItem5.Enabled = False
                    ToolButton7.Text = sbs.ToString
                    ToolButton7.Enabled = False
                    Menu2Item10.Text = sbs.ToString
                    Menu2Item10.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item1.Text = sbs.ToString
                    ContextGroup1Item1.Enabled = False
                    ToolButton8.Text = sbs.ToString
                    ToolButton8.Enabled = False
                    Menu2Group1Item1.Text = sbs.ToString
                    Menu2Group1Item1.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item2.Text = sbs.ToString
                    ContextGroup1Item2.Enabled = False
                    ToolButton9.Text = sbs.ToString
                    ToolButton9.Enabled = False
                    Menu2Group1Item2.Text = sbs.ToString
                    Menu2Group1Item2.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item3.Text = sbs.ToString
                    ContextGroup1Item3.Enabled = False
                    ToolButton10.Text = sbs.ToString
                    ToolButton10.Enabled = False
                    Menu2Group1Item3.Text = sbs.ToString
                    Menu2Group1Item3.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item4.Text = sbs.ToString
                    ContextGroup1Item4.Enabled = False
                    ToolButton11.Text = sbs.ToString
                    ToolButton11.Enabled = False
                    Menu2Group1Item4.Text = sbs.ToString
                    Menu2Group1Item4.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup1Item5.Text = sbs.ToString
                    ContextGroup1Item5.Enabled = False
                    ToolButton12.Text = sbs.ToString
                    ToolButton12.Enabled = False
                    Menu2Group1Item5.Text = sbs.ToString
                    Menu2Group1Item5.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item1.Text = sbs.ToString
                    ContextGroup2Item1.Enabled = False
                    ToolButton13.Text = sbs.ToString
                    ToolButton13.Enabled = False
                    Menu2Group2Item1.Text = sbs.ToString
                    Menu2Group2Item1.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item2.Text = sbs.ToString
                    ContextGroup2Item2.Enabled = False
                    ToolButton14.Text = sbs.ToString
                    ToolButton14.Enabled = False
                    Menu2Group2Item2.Text = sbs.ToString
                    Menu2Group2Item2.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ContextGroup2Item3.Text = sbs.ToString
                    ContextGroup2Item3.Enabled = False
                    ToolButton15.Text = sbs.ToString
                    ToolButton15.Enabled = False
                    Menu2Group2Item3.Text = sbs.ToString
                    Menu2Group2Item3.Enabled = False

                End If
            End With
        Else
            'The selection IS zero-length, and retains the default
            'text for all options accordingly.
            With ContextMenu.Items
                ' With no selection the texts come from 170 to 184, no focus text is inserted, and
                ' every item is disabled.
                ExitMenuItem.Text = ResourceStrings.Texts(170)
                ExitMenuItem.Enabled = False
                ToolButton1.Text = ResourceStrings.Texts(170)
                ToolButton1.Enabled = False
                Menu2Item4.Text = ResourceStrings.Texts(170)
                Menu2Item4.Enabled = False

                SettingsMenuItem.Text = ResourceStrings.Texts(171)
                SettingsMenuItem.Enabled = False
                ToolButton2.Text = ResourceStrings.Texts(171)
                ToolButton2.Enabled = False
                Menu2Item5.Text = ResourceStrings.Texts(171)
                Menu2Item5.Enabled = False

                ContextItem1.Text = ResourceStrings.Texts(172)
                ContextItem1.Enabled = False
                ToolButton3.Text = ResourceStrings.Texts(172)
                ToolButton3.Enabled = False
                Menu2Item6.Text = ResourceStrings.Texts(172)
                Menu2Item6.Enabled = False

                ContextItem2.Text = ResourceStrings.Texts(173)
                ContextItem2.Enabled = False
                ToolButton4.Text = ResourceStrings.Texts(173)
                ToolButton4.Enabled = False
                Menu2Item7.Text = ResourceStrings.Texts(173)
                Menu2Item7.Enabled = False

                ContextItem3.Text = ResourceStrings.Texts(174)
                ContextItem3.Enabled = False
                ToolButton5.Text = ResourceStrings.Texts(174)
                ToolButton5.Enabled = False
                Menu2Item8.Text = ResourceStrings.Texts(174)
                Menu2Item8.Enabled = False

                ContextItem4.Text = ResourceStrings.Texts(175)
                ContextItem4.Enabled = False
                ToolButton6.Text = ResourceStrings.Texts(175)
                ToolButton6.Enabled = False
                Menu2Item9.Text = ResourceStrings.Texts(175)
                Menu2Item9.Enabled = False

                ContextItem5.Text = ResourceStrings.Texts(176)
                ContextItem5.Enabled = False
                ToolButton7.Text = ResourceStrings.Texts(176)
                ToolButton7.Enabled = False
                Menu2Item10.Text = ResourceStrings.Texts(176)
                Menu2Item10.Enabled = False

                ContextGroup1Item1.Text = ResourceStrings.Texts(177)
                ContextGroup1Item1.Enabled = False
                ToolButton8.Text = ResourceStrings.Texts(177)
                ToolButton8.Enabled = False
                Menu2Group1Item1.Text = ResourceStrings.Texts(177)
                Menu2Group1Item1.Enabled = False

                ContextGroup1Item2.Text = ResourceStrings.Texts(178)
                ContextGroup1Item2.Enabled = False
                ToolButton9.Text = ResourceStrings.Texts(178)
                ToolButton9.Enabled = False
                Menu2Group1Item2.Text = ResourceStrings.Texts(178)
                Menu2Group1Item2.Enabled = False

                ContextGroup1Item3.Text = ResourceStrings.Texts(179)
                ContextGroup1Item3.Enabled = False
                ToolButton10.Text = ResourceStrings.Texts(179)
                ToolButton10.Enabled = False
                Menu2Group1Item3.Text = ResourceStrings.Texts(179)
                Menu2Group1Item3.Enabled = False

                ContextGroup1Item4.Text = ResourceStrings.Texts(180)
                ContextGroup1Item4.Enabled = False
                ToolButton11.Text = ResourceStrings.Texts(180)
                ToolButton11.Enabled = False
                Menu2Group1Item4.Text = ResourceStrings.Texts(180)
                Menu2Group1Item4.Enabled = False

                ContextGroup1Item5.Text = ResourceStrings.Texts(181)
                ContextGroup1Item5.Enabled = False
                ToolButton12.Text = ResourceStrings.Texts(181)
                ToolButton12.Enabled = False
                Menu2Group1Item5.Text = ResourceStrings.Texts(181)
                Menu2Group1Item5.Enabled = False

                ContextGroup2Item1.Text = ResourceStrings.Texts(182)
                ContextGroup2Item1.Enabled = False
                ToolButton13.Text = ResourceStrings.Texts(182)
                ToolButton13.Enabled = False
                Menu2Group2Item1.Text = ResourceStrings.Texts(182)
                Menu2Group2Item1.Enabled = False

                ContextGroup2Item2.Text = ResourceStrings.Texts(183)
                ContextGroup2Item2.Enabled = False
                ToolButton14.Text = ResourceStrings.Texts(183)
                ToolButton14.Enabled = False
                Menu2Group2Item2.Text = ResourceStrings.Texts(183)
                Menu2Group2Item2.Enabled = False

                ContextGroup2Item3.Text = ResourceStrings.Texts(184)
                ContextGroup2Item3.Enabled = False
                ToolButton15.Text = ResourceStrings.Texts(184)
                ToolButton15.Enabled = False
                Menu2Group2Item3.Text = ResourceStrings.Texts(184)
                Menu2Group2Item3.Enabled = False
            End With

        End If

        'Activate the submenus if any of their items are enabled.
        If ContextGroup1Item1.Enabled _
        Or ContextGroup1Item2.Enabled _
        Or ContextGroup1Item3.Enabled _
        Or ContextGroup1Item4.Enabled _
        Or ContextGroup1Item5.Enabled Then
            ' A parent is enabled when at least one of its five children is enabled. This must
            ' come after the branches above, which set those states.
            ContextGroup1.Enabled = True
            Menu2Group1.Enabled = True
        Else
            ContextGroup1.Enabled = False
            Menu2Group1.Enabled = False
        End If

        ' Only the host-name branch enables any of these three, so the credential parents are
        ' enabled for host names only.
        If ContextGroup2Item1.Enabled _
        Or ContextGroup2Item2.Enabled _
        Or ContextGroup2Item3.Enabled Then
            ContextGroup2.Enabled = True
            Menu2Group2.Enabled = True
        Else
            ContextGroup2.Enabled = False
            Menu2Group2.Enabled = False
        End If

        ' UpdateMenuItems2 runs last, after every item here has its final text and state.
        UpdateMenuItems2()
    End Sub

    ''' <summary>
    ''' These handlers only forward to another method. An error raised in the called method and not
    ''' handled there comes back here and is swallowed by On Error Resume Next, so it goes no
    ''' further.
    ''' </summary>
    Private Sub OnStartPingClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click, CutToolButton.Click, Menu2Item1.Click
        On Error Resume Next
        StartRun(sender, e)
    End Sub

    Private Sub OnPauseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click, PasteToolButton.Click, Menu2Item2.Click
        On Error Resume Next
        TogglePause(sender, e)
    End Sub

    ''' <summary>
    ''' OnStopClick stops the run. OnPingHostClick to OnSearchEngineClick each call the routine of
    ''' their tool, e.g. OnWhoisClick calls OpenSelectedTextForWhois and OnSearchEngineClick calls
    ''' OpenSelectedTextForSearchEngine.
    ''' </summary>
    Private Sub OnStopClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenButton.Click, CopyToolButton.Click, Menu2Item3.Click
        On Error Resume Next
        StopRun(sender, e)
    End Sub

    Private Sub OnPingHostClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click, ToolButton1.Click, Menu2Item4.Click
        On Error Resume Next
        OpenSelectedTextForPing(sender, e)
    End Sub

    Private Sub OnTraceRouteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsMenuItem.Click, ToolButton2.Click, Menu2Item5.Click
        On Error Resume Next
        OpenSelectedTextForTraceRoute(sender, e)
    End Sub

    Private Sub OnResolveDnsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextItem1.Click, ToolButton3.Click, Menu2Item6.Click
        On Error Resume Next
        OpenSelectedTextForResolveDns(sender, e)
    End Sub

    Private Sub OnWhoisClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextItem2.Click, ToolButton4.Click, Menu2Item7.Click
        On Error Resume Next
        OpenSelectedTextForWhois(sender, e)
    End Sub

    Private Sub OnPortScanClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextItem3.Click, ToolButton5.Click, Menu2Item8.Click
        On Error Resume Next
        OpenSelectedTextForPortScan(sender, e)
    End Sub

    Private Sub OnWmiQueriesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextItem4.Click, ToolButton6.Click, Menu2Item9.Click
        On Error Resume Next
        OpenSelectedTextForWmiQueries(sender, e)
    End Sub

    Private Sub OnBrowserClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextItem5.Click, ToolButton7.Click, Menu2Item10.Click
        On Error Resume Next
        OpenSelectedTextForBrowser(sender, e)
    End Sub

    Private Sub OnRemoteDesktopClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup1Item1.Click, ToolButton8.Click, Menu2Group1Item1.Click
        On Error Resume Next
        LaunchRemoteDesktopForSelectedText(sender, e)
    End Sub

    Private Sub OnSshClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup1Item2.Click, ToolButton9.Click, Menu2Group1Item2.Click
        On Error Resume Next
        LaunchSshForSelectedText(sender, e)
    End Sub

    Private Sub OnTelnetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup1Item3.Click, ToolButton10.Click, Menu2Group1Item3.Click
        On Error Resume Next
        LaunchTelnetForSelectedText(sender, e)
    End Sub

    Private Sub OnRloginClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup1Item4.Click, ToolButton11.Click, Menu2Group1Item4.Click
        On Error Resume Next
        LaunchRloginForSelectedText(sender, e)
    End Sub

    Private Sub OnRawClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup1Item5.Click, ToolButton12.Click, Menu2Group1Item5.Click
        On Error Resume Next
        LaunchRawForSelectedText(sender, e)
    End Sub

    Private Sub OnAlexaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup2Item1.Click, ToolButton13.Click, Menu2Group2Item1.Click
        On Error Resume Next
        OpenSelectedTextForAlexa(sender, e)
    End Sub

    Private Sub OnInternetArchiveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup2Item2.Click, ToolButton14.Click, Menu2Group2Item2.Click
        On Error Resume Next
        OpenSelectedTextForInternetArchive(sender, e)
    End Sub

    Private Sub OnSearchEngineClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextGroup2Item3.Click, ToolButton15.Click, Menu2Group2Item3.Click
        On Error Resume Next
        OpenSelectedTextForSearchEngine(sender, e)
    End Sub

    Private Sub ZoomOut(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsToolButton.Click, Menu4Item2.Click
        On Error Resume Next
        ' The zoom moves in whole steps between 1 and 10: 3 becomes 2, and at 1 nothing changes.
        If ContentRichTextBox.ZoomFactor > 1 Then ContentRichTextBox.ZoomFactor = ContentRichTextBox.ZoomFactor - 1
    End Sub

    Private Sub ZoomIn(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolButton.Click, Menu4Item1.Click
        On Error Resume Next
        ' At 10 nothing changes, so 9 becomes 10 and goes no higher.
        If ContentRichTextBox.ZoomFactor < 10 Then ContentRichTextBox.ZoomFactor = ContentRichTextBox.ZoomFactor + 1
    End Sub

    Private Sub SelectAllText(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedoToolButton.Click, Menu3Item2.Click
        On Error Resume Next
        With ContentRichTextBox
            ' Focus comes first so the selection is visible, because with the default
            ' HideSelection a RichTextBox does not draw its selection while it lacks focus.
            .Focus()
            .SelectionStart = 0
            .SelectionLength = .TextLength
        End With
    End Sub

    Private Sub CopySelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolButton.Click, Menu3Item1.Click
        On Error Resume Next
        ' An error raised by the copy is swallowed by On Error Resume Next, so a failed copy gives
        ' no message.
        ContentRichTextBox.Copy()
    End Sub

End Class
