Partial Friend NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the arguments of a mouse event. With On Error Resume Next, a statement that throws
    ''' is skipped and the next one runs, so an error while moving the selection does not end the
    ''' handler.
    ''' </summary>
    Private Sub ShowWordMenu(ByVal e As Object, ByVal as1 As System.Windows.Forms.MouseEventArgs)
        'On right-click, move the selection onto the text beneath the cursor,
        'refresh the options and show the options menu at the cursor.

        On Error Resume Next '<-- in case of an error.

        Dim stt As String '<-- for a variable

        Dim str_selectedText As String = ContentRichTextBox.SelectedText

        ' Any other button leaves the selection and the menus untouched.
        If as1.Button = Windows.Forms.MouseButtons.Right Then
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
            i4mnu_options.Show _
            (Me.PointToScreen(Me.PointToClient(System.Windows.Forms.Cursor.Position)))
            Exit Sub
        End If

    End Sub
    Private Sub SelectWordOnClick(ByVal e As Object, ByVal as1 As System.Windows.Forms.MouseEventArgs)
        'On a left mouse button, normalize an empty selection and refresh the options.

        On Error Resume Next '<--just in case...

        If as1.Button = Windows.Forms.MouseButtons.Left Then
            ' Only an empty selection is passed to NormalizeSelection, so a selection the user
            ' dragged out is kept as made.
            If ContentRichTextBox.SelectionLength = 0 Then RichTextHelper.NormalizeSelection(ContentRichTextBox)
            ' This runs on every left click, so the menus match the current selection even when it
            ' did not change.
            UpdateMenuItems()
        End If
    End Sub
    Private Sub RunSearchItem(ByVal e As Object, ByVal as1 As System.EventArgs)
        'The sender's Name is an Integer identifying the entry to launch
        'with the selected text of the RichTextBox.

        On Error Resume Next

        ' CInt throws when the sender's Name is not a number, and CType throws when the sender is
        ' not a ToolStripMenuItem. In both cases On Error Resume Next skips this whole statement,
        ' so nothing is launched.
        ProcessLauncher.LaunchSavedEntry(CInt(CType(e, System.Windows.Forms.ToolStripMenuItem).Name), ContentRichTextBox.SelectedText)
    End Sub
    ''' <summary>
    ''' Each action has three items that always get the same text and Enabled state, e.g.
    ''' i4mnu_ping_one, i4mnu_futureupdate_3 and i4tsmi_perform_ping. Keep all three in step when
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

        ' Texts 136 and 137 give i4btn_perform its text with and without a selection.
        If str_selectedText.Length > 0 Then
            'If the current selection is not zero-length...
            i4btn_perform.Text = ResourceStrings.Texts(136)
        Else
            'If the current selection is zero-length...
            i4btn_perform.Text = ResourceStrings.Texts(137)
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

            With i4mnu_options.Items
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
                    i4mnu_futureback_3.Text = sbs.ToString
                    i4mnu_futureback_3.Enabled = True
                    i4tsmi_perform_copy.Text = sbs.ToString
                    i4tsmi_perform_copy.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), str_focus))
                    SettingsMenuItem.Text = sbs.ToString
                    SettingsMenuItem.Enabled = True
                    i4mnu_futureupdate_1.Text = sbs.ToString
                    i4mnu_futureupdate_1.Enabled = True
                    i4tsmi_perform_concatenate.Text = sbs.ToString
                    i4tsmi_perform_concatenate.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_replace.Text = sbs.ToString
                    i4mnu_replace.Enabled = True
                    i4mnu_futureupdate_2.Text = sbs.ToString
                    i4mnu_futureupdate_2.Enabled = True
                    i4tsmi_perform_replace.Text = sbs.ToString
                    i4tsmi_perform_replace.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_setcid.Text = sbs.ToString
                    i4mnu_setcid.Enabled = True
                    i4mnu_futureback_2.Text = sbs.ToString
                    i4mnu_futureback_2.Enabled = True
                    i4tsmi_perform_setas.Text = sbs.ToString
                    i4tsmi_perform_setas.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_ping_one.Text = sbs.ToString
                    i4mnu_ping_one.Enabled = True
                    i4mnu_futureupdate_3.Text = sbs.ToString
                    i4mnu_futureupdate_3.Enabled = True
                    i4tsmi_perform_ping.Text = sbs.ToString
                    i4tsmi_perform_ping.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_nxbrws.Text = sbs.ToString
                    i4mnu_nxbrws.Enabled = True
                    i4mnu_futureback_1.Text = sbs.ToString
                    i4mnu_futureback_1.Enabled = True
                    i4tsmi_perform_browsenext.Text = sbs.ToString
                    i4tsmi_perform_browsenext.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_nquery.Text = sbs.ToString
                    i4mnu_nquery.Enabled = True
                    i4mnu_futureupdate_4.Text = sbs.ToString
                    i4mnu_futureupdate_4.Enabled = True
                    i4tsmi_perform_nslookup.Text = sbs.ToString
                    i4tsmi_perform_nslookup.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_findy.Text = sbs.ToString
                    i4mnu_findy.Enabled = True
                    i4mnu_futureupdate_5.Text = sbs.ToString
                    i4mnu_futureupdate_5.Enabled = True
                    i4tsmi_perform_ipdetect.Text = sbs.ToString
                    i4tsmi_perform_ipdetect.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtsubnet.Text = sbs.ToString
                    i4mnu_updtsubnet.Enabled = True
                    i4mnu_futureupdate_6.Text = sbs.ToString
                    i4mnu_futureupdate_6.Enabled = True
                    i4tsmi_perform_updatestart.Text = sbs.ToString
                    i4tsmi_perform_updatestart.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtgatewy.Text = sbs.ToString
                    i4mnu_updtgatewy.Enabled = True
                    i4mnu_futureupdate_7.Text = sbs.ToString
                    i4mnu_futureupdate_7.Enabled = True
                    i4tsmi_perform_updatelast.Text = sbs.ToString
                    i4tsmi_perform_updatelast.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtmyname.Text = sbs.ToString
                    i4mnu_updtmyname.Enabled = True
                    i4mnu_futureupdate_8.Text = sbs.ToString
                    i4mnu_futureupdate_8.Enabled = True
                    i4tsmi_perform_rename.Text = sbs.ToString
                    i4tsmi_perform_rename.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtmydscr.Text = sbs.ToString
                    i4mnu_updtmydscr.Enabled = True
                    i4mnu_futureupdate_9.Text = sbs.ToString
                    i4mnu_futureupdate_9.Enabled = True
                    i4tsmi_perform_redescribe.Text = sbs.ToString
                    i4tsmi_perform_redescribe.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtdevc.Text = sbs.ToString
                    ' For an address the credential actions get texts 150 to 152 but stay
                    ' disabled. Only a host name enables them, which also keeps i4mnu_updtcreds
                    ' disabled for addresses.
                    i4mnu_updtdevc.Enabled = False
                    i4mnu_futureupdate_10.Text = sbs.ToString
                    i4mnu_futureupdate_10.Enabled = False
                    i4tsmi_perform_retools.Text = sbs.ToString
                    i4tsmi_perform_retools.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtusrnme.Text = sbs.ToString
                    i4mnu_updtusrnme.Enabled = False
                    i4mnu_futureupdate_11.Text = sbs.ToString
                    i4mnu_futureupdate_11.Enabled = False
                    i4tsmi_perform_reusrnme.Text = sbs.ToString
                    i4tsmi_perform_reusrnme.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updatepw.Text = sbs.ToString
                    i4mnu_updatepw.Enabled = False
                    i4mnu_futureupdate_12.Text = sbs.ToString
                    i4mnu_futureupdate_12.Enabled = False
                    i4tsmi_perform_repass.Text = sbs.ToString
                    i4tsmi_perform_repass.Enabled = False

                ElseIf TextPatterns.HostNamePattern.IsMatch(str_focus) Then
                    'The current selection is a host name.

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ExitMenuItem.Text = sbs.ToString
                    ExitMenuItem.Enabled = True
                    i4mnu_futureback_3.Text = sbs.ToString
                    i4mnu_futureback_3.Enabled = True
                    i4tsmi_perform_copy.Text = sbs.ToString
                    i4tsmi_perform_copy.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), str_focus))
                    SettingsMenuItem.Text = sbs.ToString
                    SettingsMenuItem.Enabled = True
                    i4mnu_futureupdate_1.Text = sbs.ToString
                    i4mnu_futureupdate_1.Enabled = True
                    i4tsmi_perform_concatenate.Text = sbs.ToString
                    i4tsmi_perform_concatenate.Enabled = True

                    sbs = New Text.StringBuilder
                    ' For a host name, i4mnu_replace and i4mnu_setcid use texts 153 and 154
                    ' instead of the address texts 140 and 141. The other texts are shared with
                    ' the address branch.
                    sbs.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_replace.Text = sbs.ToString
                    i4mnu_replace.Enabled = True
                    i4mnu_futureupdate_2.Text = sbs.ToString
                    i4mnu_futureupdate_2.Enabled = True
                    i4tsmi_perform_replace.Text = sbs.ToString
                    i4tsmi_perform_replace.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_setcid.Text = sbs.ToString
                    i4mnu_setcid.Enabled = True
                    i4mnu_futureback_2.Text = sbs.ToString
                    i4mnu_futureback_2.Enabled = True
                    i4tsmi_perform_setas.Text = sbs.ToString
                    i4tsmi_perform_setas.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_ping_one.Text = sbs.ToString
                    i4mnu_ping_one.Enabled = True
                    i4mnu_futureupdate_3.Text = sbs.ToString
                    i4mnu_futureupdate_3.Enabled = True
                    i4tsmi_perform_ping.Text = sbs.ToString
                    i4tsmi_perform_ping.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_nxbrws.Text = sbs.ToString
                    i4mnu_nxbrws.Enabled = True
                    i4mnu_futureback_1.Text = sbs.ToString
                    i4mnu_futureback_1.Enabled = True
                    i4tsmi_perform_browsenext.Text = sbs.ToString
                    i4tsmi_perform_browsenext.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_nquery.Text = sbs.ToString
                    i4mnu_nquery.Enabled = True
                    i4mnu_futureupdate_4.Text = sbs.ToString
                    i4mnu_futureupdate_4.Enabled = True
                    i4tsmi_perform_nslookup.Text = sbs.ToString
                    i4tsmi_perform_nslookup.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_findy.Text = sbs.ToString
                    i4mnu_findy.Enabled = True
                    i4mnu_futureupdate_5.Text = sbs.ToString
                    i4mnu_futureupdate_5.Enabled = True
                    i4tsmi_perform_ipdetect.Text = sbs.ToString
                    i4tsmi_perform_ipdetect.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtsubnet.Text = sbs.ToString
                    i4mnu_updtsubnet.Enabled = True
                    i4mnu_futureupdate_6.Text = sbs.ToString
                    i4mnu_futureupdate_6.Enabled = True
                    i4tsmi_perform_updatestart.Text = sbs.ToString
                    i4tsmi_perform_updatestart.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtgatewy.Text = sbs.ToString
                    i4mnu_updtgatewy.Enabled = True
                    i4mnu_futureupdate_7.Text = sbs.ToString
                    i4mnu_futureupdate_7.Enabled = True
                    i4tsmi_perform_updatelast.Text = sbs.ToString
                    i4tsmi_perform_updatelast.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtmyname.Text = sbs.ToString
                    i4mnu_updtmyname.Enabled = True
                    i4mnu_futureupdate_8.Text = sbs.ToString
                    i4mnu_futureupdate_8.Enabled = True
                    i4tsmi_perform_rename.Text = sbs.ToString
                    i4tsmi_perform_rename.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtmydscr.Text = sbs.ToString
                    i4mnu_updtmydscr.Enabled = True
                    i4mnu_futureupdate_9.Text = sbs.ToString
                    i4mnu_futureupdate_9.Enabled = True
                    i4tsmi_perform_redescribe.Text = sbs.ToString
                    i4tsmi_perform_redescribe.Enabled = True

                    sbs = New Text.StringBuilder
                    ' Host names use texts 155 to 157 for the credential items and, unlike
                    ' addresses, enable them.
                    sbs.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtdevc.Text = sbs.ToString
                    i4mnu_updtdevc.Enabled = True
                    i4mnu_futureupdate_10.Text = sbs.ToString
                    i4mnu_futureupdate_10.Enabled = True
                    i4tsmi_perform_retools.Text = sbs.ToString
                    i4tsmi_perform_retools.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtusrnme.Text = sbs.ToString
                    i4mnu_updtusrnme.Enabled = True
                    i4mnu_futureupdate_11.Text = sbs.ToString
                    i4mnu_futureupdate_11.Enabled = True
                    i4tsmi_perform_reusrnme.Text = sbs.ToString
                    i4tsmi_perform_reusrnme.Enabled = True

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updatepw.Text = sbs.ToString
                    i4mnu_updatepw.Enabled = True
                    i4mnu_futureupdate_12.Text = sbs.ToString
                    i4mnu_futureupdate_12.Enabled = True
                    i4tsmi_perform_repass.Text = sbs.ToString
                    i4tsmi_perform_repass.Enabled = True

                Else
                    'The current selection is neither an address nor a host name.

                    sbs = New Text.StringBuilder
                    ' Text that is neither an address nor a host name gets texts 158 to 169, with
                    ' the last three reusing 150 to 152, and every item is disabled.
                    sbs.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), str_focus))
                    ExitMenuItem.Text = sbs.ToString
                    ExitMenuItem.Enabled = False
                    i4mnu_futureback_3.Text = sbs.ToString
                    i4mnu_futureback_3.Enabled = False
                    i4tsmi_perform_copy.Text = sbs.ToString
                    i4tsmi_perform_copy.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), str_focus))
                    SettingsMenuItem.Text = sbs.ToString
                    SettingsMenuItem.Enabled = False
                    i4mnu_futureupdate_1.Text = sbs.ToString
                    i4mnu_futureupdate_1.Enabled = False
                    i4tsmi_perform_concatenate.Text = sbs.ToString
                    i4tsmi_perform_concatenate.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_replace.Text = sbs.ToString
                    i4mnu_replace.Enabled = False
                    i4mnu_futureupdate_2.Text = sbs.ToString
                    i4mnu_futureupdate_2.Enabled = False
                    i4tsmi_perform_replace.Text = sbs.ToString
                    i4tsmi_perform_replace.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_setcid.Text = sbs.ToString
                    i4mnu_setcid.Enabled = False
                    i4mnu_futureback_2.Text = sbs.ToString
                    i4mnu_futureback_2.Enabled = False
                    i4tsmi_perform_setas.Text = sbs.ToString
                    i4tsmi_perform_setas.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_ping_one.Text = sbs.ToString
                    i4mnu_ping_one.Enabled = False
                    i4mnu_futureupdate_3.Text = sbs.ToString
                    i4mnu_futureupdate_3.Enabled = False
                    i4tsmi_perform_ping.Text = sbs.ToString
                    i4tsmi_perform_ping.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_nxbrws.Text = sbs.ToString
                    i4mnu_nxbrws.Enabled = False
                    i4mnu_futureback_1.Text = sbs.ToString
                    i4mnu_futureback_1.Enabled = False
                    i4tsmi_perform_browsenext.Text = sbs.ToString
                    i4tsmi_perform_browsenext.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_nquery.Text = sbs.ToString
                    i4mnu_nquery.Enabled = False
                    i4mnu_futureupdate_4.Text = sbs.ToString
                    i4mnu_futureupdate_4.Enabled = False
                    i4tsmi_perform_nslookup.Text = sbs.ToString
                    i4tsmi_perform_nslookup.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_findy.Text = sbs.ToString
                    i4mnu_findy.Enabled = False
                    i4mnu_futureupdate_5.Text = sbs.ToString
                    i4mnu_futureupdate_5.Enabled = False
                    i4tsmi_perform_ipdetect.Text = sbs.ToString
                    i4tsmi_perform_ipdetect.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtsubnet.Text = sbs.ToString
                    i4mnu_updtsubnet.Enabled = False
                    i4mnu_futureupdate_6.Text = sbs.ToString
                    i4mnu_futureupdate_6.Enabled = False
                    i4tsmi_perform_updatestart.Text = sbs.ToString
                    i4tsmi_perform_updatestart.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtgatewy.Text = sbs.ToString
                    i4mnu_updtgatewy.Enabled = False
                    i4mnu_futureupdate_7.Text = sbs.ToString
                    i4mnu_futureupdate_7.Enabled = False
                    i4tsmi_perform_updatelast.Text = sbs.ToString
                    i4tsmi_perform_updatelast.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtmyname.Text = sbs.ToString
                    i4mnu_updtmyname.Enabled = False
                    i4mnu_futureupdate_8.Text = sbs.ToString
                    i4mnu_futureupdate_8.Enabled = False
                    i4tsmi_perform_rename.Text = sbs.ToString
                    i4tsmi_perform_rename.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtmydscr.Text = sbs.ToString
                    i4mnu_updtmydscr.Enabled = False
                    i4mnu_futureupdate_9.Text = sbs.ToString
                    i4mnu_futureupdate_9.Enabled = False
                    i4tsmi_perform_redescribe.Text = sbs.ToString
                    i4tsmi_perform_redescribe.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtdevc.Text = sbs.ToString
                    i4mnu_updtdevc.Enabled = False
                    i4mnu_futureupdate_10.Text = sbs.ToString
                    i4mnu_futureupdate_10.Enabled = False
                    i4tsmi_perform_retools.Text = sbs.ToString
                    i4tsmi_perform_retools.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updtusrnme.Text = sbs.ToString
                    i4mnu_updtusrnme.Enabled = False
                    i4mnu_futureupdate_11.Text = sbs.ToString
                    i4mnu_futureupdate_11.Enabled = False
                    i4tsmi_perform_reusrnme.Text = sbs.ToString
                    i4tsmi_perform_reusrnme.Enabled = False

                    sbs = New Text.StringBuilder
                    sbs.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), str_focus))
                    i4mnu_updatepw.Text = sbs.ToString
                    i4mnu_updatepw.Enabled = False
                    i4mnu_futureupdate_12.Text = sbs.ToString
                    i4mnu_futureupdate_12.Enabled = False
                    i4tsmi_perform_repass.Text = sbs.ToString
                    i4tsmi_perform_repass.Enabled = False

                End If
            End With
        Else
            'The selection IS zero-length, and retains the default
            'text for all options accordingly.
            With i4mnu_options.Items
                ' With no selection the texts come from 170 to 184, no focus text is inserted, and
                ' every item is disabled.
                ExitMenuItem.Text = ResourceStrings.Texts(170)
                ExitMenuItem.Enabled = False
                i4mnu_futureback_3.Text = ResourceStrings.Texts(170)
                i4mnu_futureback_3.Enabled = False
                i4tsmi_perform_copy.Text = ResourceStrings.Texts(170)
                i4tsmi_perform_copy.Enabled = False

                SettingsMenuItem.Text = ResourceStrings.Texts(171)
                SettingsMenuItem.Enabled = False
                i4mnu_futureupdate_1.Text = ResourceStrings.Texts(171)
                i4mnu_futureupdate_1.Enabled = False
                i4tsmi_perform_concatenate.Text = ResourceStrings.Texts(171)
                i4tsmi_perform_concatenate.Enabled = False

                i4mnu_replace.Text = ResourceStrings.Texts(172)
                i4mnu_replace.Enabled = False
                i4mnu_futureupdate_2.Text = ResourceStrings.Texts(172)
                i4mnu_futureupdate_2.Enabled = False
                i4tsmi_perform_replace.Text = ResourceStrings.Texts(172)
                i4tsmi_perform_replace.Enabled = False

                i4mnu_setcid.Text = ResourceStrings.Texts(173)
                i4mnu_setcid.Enabled = False
                i4mnu_futureback_2.Text = ResourceStrings.Texts(173)
                i4mnu_futureback_2.Enabled = False
                i4tsmi_perform_setas.Text = ResourceStrings.Texts(173)
                i4tsmi_perform_setas.Enabled = False

                i4mnu_ping_one.Text = ResourceStrings.Texts(174)
                i4mnu_ping_one.Enabled = False
                i4mnu_futureupdate_3.Text = ResourceStrings.Texts(174)
                i4mnu_futureupdate_3.Enabled = False
                i4tsmi_perform_ping.Text = ResourceStrings.Texts(174)
                i4tsmi_perform_ping.Enabled = False

                i4mnu_nxbrws.Text = ResourceStrings.Texts(175)
                i4mnu_nxbrws.Enabled = False
                i4mnu_futureback_1.Text = ResourceStrings.Texts(175)
                i4mnu_futureback_1.Enabled = False
                i4tsmi_perform_browsenext.Text = ResourceStrings.Texts(175)
                i4tsmi_perform_browsenext.Enabled = False

                i4mnu_nquery.Text = ResourceStrings.Texts(176)
                i4mnu_nquery.Enabled = False
                i4mnu_futureupdate_4.Text = ResourceStrings.Texts(176)
                i4mnu_futureupdate_4.Enabled = False
                i4tsmi_perform_nslookup.Text = ResourceStrings.Texts(176)
                i4tsmi_perform_nslookup.Enabled = False

                i4mnu_findy.Text = ResourceStrings.Texts(177)
                i4mnu_findy.Enabled = False
                i4mnu_futureupdate_5.Text = ResourceStrings.Texts(177)
                i4mnu_futureupdate_5.Enabled = False
                i4tsmi_perform_ipdetect.Text = ResourceStrings.Texts(177)
                i4tsmi_perform_ipdetect.Enabled = False

                i4mnu_updtsubnet.Text = ResourceStrings.Texts(178)
                i4mnu_updtsubnet.Enabled = False
                i4mnu_futureupdate_6.Text = ResourceStrings.Texts(178)
                i4mnu_futureupdate_6.Enabled = False
                i4tsmi_perform_updatestart.Text = ResourceStrings.Texts(178)
                i4tsmi_perform_updatestart.Enabled = False

                i4mnu_updtgatewy.Text = ResourceStrings.Texts(179)
                i4mnu_updtgatewy.Enabled = False
                i4mnu_futureupdate_7.Text = ResourceStrings.Texts(179)
                i4mnu_futureupdate_7.Enabled = False
                i4tsmi_perform_updatelast.Text = ResourceStrings.Texts(179)
                i4tsmi_perform_updatelast.Enabled = False

                i4mnu_updtmyname.Text = ResourceStrings.Texts(180)
                i4mnu_updtmyname.Enabled = False
                i4mnu_futureupdate_8.Text = ResourceStrings.Texts(180)
                i4mnu_futureupdate_8.Enabled = False
                i4tsmi_perform_rename.Text = ResourceStrings.Texts(180)
                i4tsmi_perform_rename.Enabled = False

                i4mnu_updtmydscr.Text = ResourceStrings.Texts(181)
                i4mnu_updtmydscr.Enabled = False
                i4mnu_futureupdate_9.Text = ResourceStrings.Texts(181)
                i4mnu_futureupdate_9.Enabled = False
                i4tsmi_perform_redescribe.Text = ResourceStrings.Texts(181)
                i4tsmi_perform_redescribe.Enabled = False

                i4mnu_updtdevc.Text = ResourceStrings.Texts(182)
                i4mnu_updtdevc.Enabled = False
                i4mnu_futureupdate_10.Text = ResourceStrings.Texts(182)
                i4mnu_futureupdate_10.Enabled = False
                i4tsmi_perform_retools.Text = ResourceStrings.Texts(182)
                i4tsmi_perform_retools.Enabled = False

                i4mnu_updtusrnme.Text = ResourceStrings.Texts(183)
                i4mnu_updtusrnme.Enabled = False
                i4mnu_futureupdate_11.Text = ResourceStrings.Texts(183)
                i4mnu_futureupdate_11.Enabled = False
                i4tsmi_perform_reusrnme.Text = ResourceStrings.Texts(183)
                i4tsmi_perform_reusrnme.Enabled = False

                i4mnu_updatepw.Text = ResourceStrings.Texts(184)
                i4mnu_updatepw.Enabled = False
                i4mnu_futureupdate_12.Text = ResourceStrings.Texts(184)
                i4mnu_futureupdate_12.Enabled = False
                i4tsmi_perform_repass.Text = ResourceStrings.Texts(184)
                i4tsmi_perform_repass.Enabled = False
            End With

        End If

        'Activate the submenus if any of their items are enabled.
        If i4mnu_findy.Enabled _
        Or i4mnu_updtsubnet.Enabled _
        Or i4mnu_updtgatewy.Enabled _
        Or i4mnu_updtmyname.Enabled _
        Or i4mnu_updtmydscr.Enabled Then
            ' A parent is enabled when at least one of its five children is enabled. This must
            ' come after the branches above, which set those states.
            i4mnu_updtvnet.Enabled = True
            i4tsmi_perform_revpn.Enabled = True
        Else
            i4mnu_updtvnet.Enabled = False
            i4tsmi_perform_revpn.Enabled = False
        End If

        ' Only the host-name branch enables any of these three, so the credential parents are
        ' enabled for host names only.
        If i4mnu_updtdevc.Enabled _
        Or i4mnu_updtusrnme.Enabled _
        Or i4mnu_updatepw.Enabled Then
            i4mnu_updtcreds.Enabled = True
            i4tsmi_perform_recreds.Enabled = True
        Else
            i4mnu_updtcreds.Enabled = False
            i4tsmi_perform_recreds.Enabled = False
        End If

        ' UpdateMenuItems2 runs last, after every item here has its final text and state.
        UpdateMenuItems2()
    End Sub

    ''' <summary>
    ''' These handlers only forward to another method. An error raised in the called method and not
    ''' handled there comes back here and is swallowed by On Error Resume Next, so it goes no
    ''' further.
    ''' </summary>
    Private Sub HandleLeftMouseUp(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        StartRun(e, as1)
    End Sub

    Private Sub HandleRightMouseUp(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        TogglePause(e, as1)
    End Sub

    ''' <summary>
    ''' RunAction01 stops the run. RunAction02 to RunAction16 call the search one place lower, e.g.
    ''' RunAction05 calls SearchSelectedTextFourth and RunAction16 calls
    ''' SearchSelectedTextFifteenth.
    ''' </summary>
    Private Sub RunAction01(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        StopRun(e, as1)
    End Sub

    Private Sub RunAction02(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextFirst(e, as1)
    End Sub

    Private Sub RunAction03(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextSecond(e, as1)
    End Sub

    Private Sub RunAction04(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextThird(e, as1)
    End Sub

    Private Sub RunAction05(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextFourth(e, as1)
    End Sub

    Private Sub RunAction06(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextFifth(e, as1)
    End Sub

    Private Sub RunAction07(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextSixth(e, as1)
    End Sub

    Private Sub RunAction08(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextSeventh(e, as1)
    End Sub

    Private Sub RunAction09(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextEighth(e, as1)
    End Sub

    Private Sub RunAction10(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextNinth(e, as1)
    End Sub

    Private Sub RunAction11(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextTenth(e, as1)
    End Sub

    Private Sub RunAction12(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextEleventh(e, as1)
    End Sub

    Private Sub RunAction13(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextTwelfth(e, as1)
    End Sub

    Private Sub RunAction14(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextThirteenth(e, as1)
    End Sub

    Private Sub RunAction15(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextFourteenth(e, as1)
    End Sub

    Private Sub RunAction16(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        SearchSelectedTextFifteenth(e, as1)
    End Sub

    Private Sub ZoomOut(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        ' The zoom moves in whole steps between 1 and 10: 3 becomes 2, and at 1 nothing changes.
        If ContentRichTextBox.ZoomFactor > 1 Then ContentRichTextBox.ZoomFactor = ContentRichTextBox.ZoomFactor - 1
    End Sub

    Private Sub ZoomIn(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        ' At 10 nothing changes, so 9 becomes 10 and goes no higher.
        If ContentRichTextBox.ZoomFactor < 10 Then ContentRichTextBox.ZoomFactor = ContentRichTextBox.ZoomFactor + 1
    End Sub

    Private Sub SelectAllText(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        With ContentRichTextBox
            ' Focus comes first so the selection is visible, because with the default
            ' HideSelection a RichTextBox does not draw its selection while it lacks focus.
            .Focus()
            .SelectionStart = 0
            .SelectionLength = .TextLength
        End With
    End Sub

    Private Sub CopySelection(ByVal e As Object, ByVal as1 As System.EventArgs)
        On Error Resume Next
        ' An error raised by the copy is swallowed by On Error Resume Next, so a failed copy gives
        ' no message.
        ContentRichTextBox.Copy()
    End Sub

End Class
