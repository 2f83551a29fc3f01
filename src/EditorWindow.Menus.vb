Imports System.Text

Partial Friend NotInheritable Class EditorWindow
    Inherits Form

#Region " RichTextBox Input Fixing "

    Private Sub HandleLeftMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TextBox1.MouseUp

        ' Under On Error Resume Next, a runtime error skips only the failing statement. Later
        ' steps, such as the caret restore below, still run.
        On Error Resume Next

        ' The start is captured before the wrap, so the check below can tell when the caret has
        ' been reset to 0.
        Dim selStart = TextBox1.SelectionStart
        Dim selected = TextBox1.SelectedText

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The wrap is skipped when the selection already contains the wrapper string, so a
            ' second mouse-up doesn't wrap the text again. Otherwise the same string is added on
            ' both sides of the selection.
            If selected.Contains(StringLookup.GetString2(-118237532)) Or selected.Contains(StringLookup.GetString2(-118237532)) Then
                'Do Nothing
            Else
                DelimitedRange.SelectEnclosedText(TextBox1, StringLookup.GetString2(-118237532), StringLookup.GetString2(-118237532))
            End If
        End If

        With TextBox1
            ' This runs only when the caret has moved to 0 from a nonzero position. It puts the
            ' caret back one past its original start. For example, start 10 in a 50-character text
            ' becomes 11. When the original start was already at TextLength, it stays there, so
            ' the caret never goes beyond the text.
            If .SelectionStart = 0 And selStart <> 0 Then
                If selStart = .TextLength Then
                    .SelectionStart = selStart
                Else
                    .SelectionStart = selStart + 1
                End If
                ' The selection is normalized and the status refreshed only after the caret has
                ' been restored, so both see the final position.
                RichTextHelper.NormalizeSelection(TextBox1)
                RefreshEditorStatus(TextBox1)
            End If
        End With

    End Sub

    ''' <summary>
    ''' This only does anything for the right button. It trims the selection first, then rebuilds
    ''' the menu from the trimmed selection, then shows it. The editor status is refreshed for every
    ''' button.
    ''' </summary>
    Private Sub HandleRightMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TextBox1.MouseUp

        On Error Resume Next

        Dim selected = TextBox1.SelectedText
        Dim trimmed As String

        If e.Button = Windows.Forms.MouseButtons.Right Then
            With TextBox1

                ' The selection must start before the end of the text, so
                ' Substring(SelectionStart, 1) has a character to read.
                If .SelectionStart < .TextLength Then
                    ' trimmed is the selection with all three lookup strings removed. Trimming
                    ' goes ahead only if something else remains.
                    trimmed = .SelectedText.Replace(StringLookup.GetString2(-118236826), String.Empty).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty)

                    If trimmed.Length > 0 Then
                        ' The character at the start must not be a space. Replacing a single space
                        ' with "" leaves an empty string only for a space.
                        If .Text.Substring(.SelectionStart, 1).Replace(" "c, "") <> String.Empty Then
                            trimmed = .Text.Substring(.SelectionStart, 1)
                            If trimmed = StringLookup.GetString2(-118236826) Or trimmed = StringLookup.GetString2(-118236818) Or trimmed = StringLookup.GetString2(-118237532) Then
                                ' This loop moves the selection start past leading characters that
                                ' match any of the three lookup strings. SelectionLength shrinks
                                ' by one per step only while the selection ends before TextLength,
                                ' so the end stays fixed. For example, start 4 and length 6 (end
                                ' 10) becomes start 5 and length 5, still ending at 10.
                                While .Text.Substring(.SelectionStart, 1) = StringLookup.GetString2(-118236826) Or .Text.Substring(.SelectionStart, 1) = StringLookup.GetString2(-118236818) Or .Text.Substring(.SelectionStart, 1) = StringLookup.GetString2(-118237532)
                                    If .SelectionStart <= .TextLength Then
                                        .SelectionStart += 1
                                    End If
                                    ' Substring(TextLength, 1) would throw, so the loop has to
                                    ' stop as soon as the start reaches the end of the text.
                                    If .SelectionStart = .TextLength Then Exit While
                                    If .SelectionStart + .SelectionLength < .TextLength Then
                                        .SelectionLength -= 1
                                    End If
                                End While
                            End If
                        End If
                    End If

                    If Not RichTextHelper.IsNotReservedName(.SelectedText.Substring(0, 1)) Then
                        ' The selection can begin with a character that IsNotReservedName rejects.
                        ' This loop skips such characters the same way as the loop above. The
                        ' condition uses And, which evaluates both sides, so Substring is still
                        ' read when SelectionStart equals TextLength. The Exit While below is what
                        ' stops the loop before that read.
                        While RichTextHelper.IsNotReservedName(.Text.Substring(.SelectionStart, 1)) = False And .SelectionStart < .TextLength
                            .SelectionStart += 1
                            If .SelectionStart + .SelectionLength < .TextLength Then
                                .SelectionLength -= 1
                            End If
                            If .SelectionStart = .TextLength Then Exit While
                        End While
                    End If

                End If

            End With

            ' The menu is rebuilt after the trim, so its labels name the trimmed selection rather
            ' than what the mouse covered.
            UpdateMenuItems()

            ' Converting the cursor to client coordinates and back gives its screen position
            ' again, so the menu opens at the pointer.
            ContextMenuStrip1.Show(PointToScreen(PointToClient(Cursor.Position)))

        End If

        RefreshEditorStatus(TextBox1)

    End Sub

    ''' <summary>
    ''' Only a left click with nothing selected normalizes the selection. The menu state follows
    ''' every left click, and the status follows every button.
    ''' </summary>
    Private Sub HandleSelectionMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TextBox1.MouseUp

        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' NormalizeSelection runs only for an empty selection, so a range the user dragged is
            ' never changed here.
            If TextBox1.SelectionLength = 0 Then
                RichTextHelper.NormalizeSelection(TextBox1)
            End If
            UpdateMenuItems()
        End If

        RefreshEditorStatus(TextBox1)

    End Sub

#End Region

#Region " Context Menu Builder "

    Private Sub OnLookupMenuItemClick(ByVal sender As Object, ByVal e As EventArgs)

        On Error Resume Next

        ' The sender is cast to ToolStripMenuItem, and its Name is parsed as the saved-entry number,
        ' so each item wired here must have an integer Name. A non-numeric Name or another sender
        ' type throws, and the launch is skipped.
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, ToolStripMenuItem).Name), TextBox1.SelectedText)

    End Sub

    ''' <summary>
    ''' This sets the text and enabled state of every selection action from one of four cases. The
    ''' cases are an IP address (or the single literal matched next to it), a host name, any other
    ''' non-empty selection, and no selection. Each action exists as two menu items, and both always
    ''' get the same text and state. Each resource text has its placeholder replaced by the chosen
    ''' word.
    ''' </summary>
    Private Sub UpdateMenuItems()

        On Error Resume Next

        Dim menuText As StringBuilder

        Dim selected = TextBox1.SelectedText

        If selected.Length > 0 Then

            ' The word is read from the caret position at the time of the call. This method
            ' therefore has to run after any selection change it should reflect.
            Dim wordInfo = New CurrentWordInfo(TextBox1)

            Dim start = wordInfo.GetWordStart()
            Dim length = wordInfo.GetWordStart() + wordInfo.GetWordLength()
            Dim qty = wordInfo.GetWordLength()
            Dim ActiveLine = wordInfo.GetWord()

            ' Lowercasing both sides makes the comparison case-insensitive. If the selection lies
            ' inside the word under the caret, the selection itself is matched. For example, the
            ' word "host01.lan" with "host01" selected matches only "host01". Otherwise the whole
            ' word is matched.
            If LCase(ActiveLine).Contains(LCase(TextBox1.SelectedText)) Then
                ActiveLine = TextBox1.SelectedText
            End If

            Dim Config = ContextMenuStrip1.Items

            ' The IP test comes before the host-name test, so text that fits both patterns gets
            ' the IP texts and states.
            If TextPatterns.IpAddressPattern.IsMatch(ActiveLine) Or LCase(ActiveLine) = StringLookup.GetString2(-118236842) Then

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem52
                    .Text = menuText.ToString
                    .Enabled = True
                End With
                With MenuItem24
                    .Text = menuText.ToString
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem53
                    .Text = menuText.ToString
                    .Enabled = True
                End With
                With MenuItem25
                    .Text = menuText.ToString
                    .Enabled = True
                End With

                menuText = New StringBuilder

                ' IPs use texts 140 and 141 for this pair and the next. Host names use 153 and
                ' 154, so the labels differ between the two cases while the actions enabled stay
                ' the same.
                menuText.Append(ResourceStrings.Texts(140).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem20
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem26
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(141).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem21
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem27
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem22
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem28
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuQueriesWmi
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With QueriesWmiMenuItem
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem30
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem41
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem32
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem43
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem33
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem44
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem34
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem45
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem35
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem46
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem36
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem47
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                ' For an IP, the last three action pairs are shown but disabled and use texts 150
                ' to 152. Those are the same texts the fallback case uses. The host-name case
                ' enables them with 155 to 157 instead.
                With MenuItem38
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem49
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem39
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem50
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem40
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem51
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

            ElseIf TextPatterns.HostNamePattern.IsMatch(ActiveLine) Then

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(138).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem52
                    .Text = menuText.ToString
                    .Enabled = True
                End With
                With MenuItem24
                    .Text = menuText.ToString
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(139).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem53
                    .Text = menuText.ToString
                    .Enabled = True
                End With
                With MenuItem25
                    .Text = menuText.ToString
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(153).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem20
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem26
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(154).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem21
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem27
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(142).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem22
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem28
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(143).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuQueriesWmi
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With QueriesWmiMenuItem
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(144).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem30
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem41
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(145).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem32
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem43
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(146).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem33
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem44
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(147).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem34
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem45
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(148).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem35
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem46
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(149).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem36
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem47
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(155).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem38
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem49
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(156).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem39
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem50
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(157).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem40
                    .Text = menuText.ToString()
                    .Enabled = True
                End With
                With MenuItem51
                    .Text = menuText.ToString()
                    .Enabled = True
                End With

            Else

                ' This is a non-empty selection that is neither an IP nor a host name. Every
                ' action is disabled, but its label still shows the selected text through texts
                ' 158 to 169.
                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(158).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem52
                    .Text = menuText.ToString
                    .Enabled = False
                End With
                With MenuItem24
                    .Text = menuText.ToString
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(159).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem53
                    .Text = menuText.ToString
                    .Enabled = False
                End With
                With MenuItem25
                    .Text = menuText.ToString
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(160).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem20
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem26
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(161).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem21
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem27
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(162).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem22
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem28
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(163).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuQueriesWmi
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With QueriesWmiMenuItem
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(164).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem30
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem41
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(165).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem32
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem43
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(166).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem33
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem44
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(167).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem34
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem45
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(168).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem35
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem46
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(169).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem36
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem47
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(150).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem38
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem49
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(151).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem39
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem50
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

                menuText = New StringBuilder

                menuText.Append(ResourceStrings.Texts(152).Replace(StringLookup.GetString2(-118242308), ActiveLine))
                With MenuItem40
                    .Text = menuText.ToString()
                    .Enabled = False
                End With
                With MenuItem51
                    .Text = menuText.ToString()
                    .Enabled = False
                End With

            End If

        Else

            ' With nothing selected, the labels come straight from texts 170 to 184. There is no
            ' placeholder to fill, so ActiveLine isn't needed here.
            Dim Config = ContextMenuStrip1.Items

            With MenuItem52
                .Text = ResourceStrings.Texts(170)
                .Enabled = False
            End With
            With MenuItem24
                .Text = ResourceStrings.Texts(170)
                .Enabled = False
            End With

            With MenuItem53
                .Text = ResourceStrings.Texts(171)
                .Enabled = False
            End With
            With MenuItem25
                .Text = ResourceStrings.Texts(171)
                .Enabled = False
            End With

            With MenuItem20
                .Text = ResourceStrings.Texts(172)
                .Enabled = False
            End With
            With MenuItem26
                .Text = ResourceStrings.Texts(172)
                .Enabled = False
            End With

            With MenuItem21
                .Text = ResourceStrings.Texts(173)
                .Enabled = False
            End With
            With MenuItem27
                .Text = ResourceStrings.Texts(173)
                .Enabled = False
            End With

            With MenuItem22
                .Text = ResourceStrings.Texts(174)
                .Enabled = False
            End With
            With MenuItem28
                .Text = ResourceStrings.Texts(174)
                .Enabled = False
            End With

            With MenuQueriesWmi
                .Text = ResourceStrings.Texts(175)
                .Enabled = False
            End With
            With QueriesWmiMenuItem
                .Text = ResourceStrings.Texts(175)
                .Enabled = False
            End With

            With MenuItem30
                .Text = ResourceStrings.Texts(176)
                .Enabled = False
            End With
            With MenuItem41
                .Text = ResourceStrings.Texts(176)
                .Enabled = False
            End With

            With MenuItem32
                .Text = ResourceStrings.Texts(177)
                .Enabled = False
            End With
            With MenuItem43
                .Text = ResourceStrings.Texts(177)
                .Enabled = False
            End With

            With MenuItem33
                .Text = ResourceStrings.Texts(178)
                .Enabled = False
            End With
            With MenuItem44
                .Text = ResourceStrings.Texts(178)
                .Enabled = False
            End With

            With MenuItem34
                .Text = ResourceStrings.Texts(179)
                .Enabled = False
            End With
            With MenuItem45
                .Text = ResourceStrings.Texts(179)
                .Enabled = False
            End With

            With MenuItem35
                .Text = ResourceStrings.Texts(180)
                .Enabled = False
            End With
            With MenuItem46
                .Text = ResourceStrings.Texts(180)
                .Enabled = False
            End With

            With MenuItem36
                .Text = ResourceStrings.Texts(181)
                .Enabled = False
            End With
            With MenuItem47
                .Text = ResourceStrings.Texts(181)
                .Enabled = False
            End With

            With MenuItem38
                .Text = ResourceStrings.Texts(182)
                .Enabled = False
            End With
            With MenuItem49
                .Text = ResourceStrings.Texts(182)
                .Enabled = False
            End With

            With MenuItem39
                .Text = ResourceStrings.Texts(183)
                .Enabled = False
            End With
            With MenuItem50
                .Text = ResourceStrings.Texts(183)
                .Enabled = False
            End With

            With MenuItem40
                .Text = ResourceStrings.Texts(184)
                .Enabled = False
            End With
            With MenuItem51
                .Text = ResourceStrings.Texts(184)
                .Enabled = False
            End With

        End If

        ' This has to run after all the child items are set. A group parent is enabled when any of
        ' its children is enabled. Only one item of each pair is read, which relies on both items
        ' of a pair always having the same state.
        Dim v1 = MenuItem32.Enabled
        Dim v2 = MenuItem33.Enabled
        Dim v3 = MenuItem34.Enabled
        Dim v4 = MenuItem35.Enabled
        Dim v5 = MenuItem36.Enabled

        If v1 Or v2 Or v3 Or v4 Or v5 Then
            MenuItem31.Enabled = True
            MenuItem42.Enabled = True
        Else
            MenuItem31.Enabled = False
            MenuItem42.Enabled = False
        End If

        Dim v6 = MenuItem38.Enabled
        Dim v7 = MenuItem39.Enabled
        Dim v8 = MenuItem40.Enabled

        ' The second group parent follows MenuItem38 to MenuItem40. In the IP and fallback cases
        ' all three are disabled, so this parent is disabled too.
        If v6 Or v7 Or v8 Then
            MenuItem37.Enabled = True
            MenuItem48.Enabled = True
        Else
            MenuItem37.Enabled = False
            MenuItem48.Enabled = False
        End If

        ' This runs after every Enabled flag above is final, so any state it derives sees the
        ' finished menu.
        RefreshMenuState()

    End Sub

    ''' <summary>
    ''' Rebuilds the saved custom entries in both Custom submenus from SharedState2._itemsByName,
    ''' each caption with the placeholder replaced by the selected word, and enables each entry by its
    ''' kind and what is selected. The statics keep the last build, so it is redone only when the
    ''' selection or the number of entries has changed.
    ''' </summary>
    Private Sub RefreshMenuState()
        Dim index, enabledCount As Integer
        Static _isBuilt As Boolean
        Static _lastSelectedText As String
        On Error Resume Next
        If _isBuilt And (TextBox1.SelectedText <> _lastSelectedText Or SharedState2._itemsByName.Count <> CustomizedMenuItem.DropDownItems.Count) Then
            _isBuilt = False
            CustomizedMenuItem.DropDownItems.Clear()
            MenuCustom.DropDownItems.Clear()
        End If
        If Not _isBuilt Then
            _isBuilt = True
            _lastSelectedText = TextBox1.SelectedText
            Dim enable As Boolean
            Dim word As String = String.Empty
            Dim kind As Integer
            Dim caption As String
            If TextBox1.SelectedText.Length > 0 Then
                word = New CurrentWordInfo(TextBox1).GetWord()
                If LCase(word).Contains(LCase(TextBox1.SelectedText)) Then
                    word = TextBox1.SelectedText
                End If
                ' kind 1 is an IP address or the special word, 2 a host name, 3 any other text,
                ' 0 no selection.
                If TextPatterns.IpAddressPattern.IsMatch(word) Or LCase(word) = StringLookup.GetString2(-118236842) Then
                    kind = 1
                ElseIf TextPatterns.HostNamePattern.IsMatch(word) Then
                    kind = 2
                Else
                    kind = 3
                End If
            End If
            For Each item As SavedItem In SharedState2._itemsByName.Values
                caption = TextReplacer.ReplaceIgnoreCase(item.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty)
                CustomizedMenuItem.DropDownItems.Add(New ToolStripMenuItem(caption, ImageResources.GetBitmap47(), AddressOf OnLookupMenuItemClick, index.ToString()))
                MenuCustom.DropDownItems.Add(New ToolStripMenuItem(caption, ImageResources.GetBitmap47(), AddressOf OnLookupMenuItemClick, index.ToString()))
                enable = False
                If item.Kind = SavedItem.ItemKind.Always Then
                    enable = True
                ElseIf item.Kind = SavedItem.ItemKind.Disabled Then
                    enable = False
                ElseIf word <> String.Empty Then
                    If item.Kind = SavedItem.ItemKind.AnyText Then
                        enable = True
                    ElseIf kind = 1 Then
                        enable = (item.Kind = SavedItem.ItemKind.IpOrHost Or item.Kind = SavedItem.ItemKind.IpAddress)
                    ElseIf kind = 2 Then
                        enable = (item.Kind = SavedItem.ItemKind.IpOrHost Or item.Kind = SavedItem.ItemKind.HostName)
                    End If
                End If
                CustomizedMenuItem.DropDownItems(index).Enabled = enable
                MenuCustom.DropDownItems(index).Enabled = enable
                If enable Then enabledCount += 1
                index += 1
            Next
            CustomizedMenuItem.Enabled = enabledCount > 0
            MenuCustom.Enabled = enabledCount > 0
        End If
    End Sub

#End Region

#Region "User Action"

    Private Sub OnCutClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem55.Click

        On Error Resume Next

        TextBox1.Cut()

    End Sub

    Private Sub OnCopyClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem54.Click

        On Error Resume Next

        With TextBox1
            If .SelectionLength > 0 Then
                TextBox1.Copy()
            End If
        End With

    End Sub

    Private Sub OnPasteClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem56.Click

        On Error Resume Next

        TextBox1.Paste()

    End Sub

    Private Sub OnDeleteClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem57.Click

        On Error Resume Next

        ' Assigning an empty string removes the selected text without touching the clipboard. With
        ' an empty selection, nothing changes.
        TextBox1.SelectedText = String.Empty

    End Sub

    Private Sub OnSelectAllClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem58.Click

        On Error Resume Next

        TextBox1.SelectAll()

    End Sub

    Private Sub OnFormatBoldClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem59.Click

        On Error Resume Next

        ' The style is picked by a lookup key, and the same call toggles or applies it depending
        ' on that key. Bold, italic and underline differ only in the key.
        RichTextHelper.ApplyFontStyle(TextBox1, StringLookup.GetString2(-118237524))

    End Sub

    Private Sub OnFormatItalicClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem60.Click

        On Error Resume Next

        RichTextHelper.ApplyFontStyle(TextBox1, StringLookup.GetString2(-118237539))

    End Sub

    Private Sub OnFormatUnderlineClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem15.Click

        On Error Resume Next

        RichTextHelper.ApplyFontStyle(TextBox1, StringLookup.GetString2(-118237558))

    End Sub

    ''' <summary>
    ''' Each handler from here on passes its sender and arguments unchanged to another handler. What
    ''' it does is whatever the target does, whatever its own name says.
    ''' </summary>
    Private Sub OnInsertHeadingClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem61.Click

        On Error Resume Next

        OnFontDialogClick(sender, e)

    End Sub

    Private Sub OnInsertVerseClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem14.Click

        On Error Resume Next

        OnColorClick(sender, e)

    End Sub

    Private Sub OnInsertNoteClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintMenuItem.Click

        On Error Resume Next

        OnZoomInMenuClick(sender, e)

    End Sub

    Private Sub OnInsertCrossReferenceClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem29.Click

        On Error Resume Next

        OnSaveClick(sender, e)

    End Sub

#End Region

#Region "Utility"

    Private Sub OnSearchWordClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem52.Click, MenuItem24.Click

        On Error Resume Next

        ' Each search passes a lookup key and the raw selected text to OpenWindow. An empty
        ' selection is passed through as it is.
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchPhraseClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem53.Click, MenuItem25.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchStrongClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem20.Click, MenuItem26.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchDictionaryClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem21.Click, MenuItem27.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchConcordanceClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem22.Click, MenuItem28.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), TextBox1.SelectedText)

    End Sub

    ''' <summary>
    ''' This handler and the next both end up in the same OpenWindow call, so they behave the same.
    ''' </summary>
    Private Sub OnInsertImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuQueriesWmi.Click

        On Error Resume Next

        OnInsertLinkClick(sender, e)

    End Sub

    Private Sub OnInsertLinkClick(ByVal sender As Object, ByVal e As EventArgs) Handles QueriesWmiMenuItem.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchCommentaryClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem30.Click, MenuItem41.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), TextBox1.SelectedText)

    End Sub

    Private Sub OnOpenTranslationClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem32.Click, MenuItem43.Click

        On Error Resume Next

        ' These tools get the selected text through LaunchTool rather than OpenWindow, each with
        ' its own lookup key.
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), TextBox1.SelectedText)

    End Sub

    Private Sub OnOpenInterlinearClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem33.Click, MenuItem44.Click

        On Error Resume Next

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), TextBox1.SelectedText)

    End Sub

    Private Sub OnOpenLexiconClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem34.Click, MenuItem45.Click

        On Error Resume Next

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), TextBox1.SelectedText)

    End Sub

    Private Sub OnOpenAtlasClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem35.Click, MenuItem46.Click

        On Error Resume Next

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), TextBox1.SelectedText)

    End Sub

    Private Sub OnOpenTimelineClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem36.Click, MenuItem47.Click

        On Error Resume Next

        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchNameClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem38.Click, MenuItem49.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchPlaceClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem39.Click, MenuItem50.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), TextBox1.SelectedText)

    End Sub

    Private Sub OnSearchTopicClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem40.Click, MenuItem51.Click

        On Error Resume Next

        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), TextBox1.SelectedText)

    End Sub

    ''' <summary>
    ''' Like the handlers above, each handler from here passes its sender and arguments to the named
    ''' target, so edits to the target change every handler that calls it.
    ''' </summary>
    Private Sub OnShowHistoryClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem63.Click

        On Error Resume Next

        OnNewClick(sender, e)

    End Sub

    Private Sub OnEditorMouseDownRight(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem64.Click

        On Error Resume Next

        OnOpenClick(sender, e)

    End Sub

    Private Sub OnToggleWrapClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem65.Click

        On Error Resume Next

        OnSaveClick(sender, e)

    End Sub

    Private Sub OnToggleNumbersClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem16.Click

        On Error Resume Next

        OnSaveAsClick(sender, e)

    End Sub

    ''' <summary>
    ''' This goes to OnZoomInMenuClick, while OnUndoClick2 below goes to OnZoomInClick. These are
    ''' two different targets.
    ''' </summary>
    Private Sub OnZoomInClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem19.Click

        On Error Resume Next

        OnZoomInMenuClick(sender, e)

    End Sub

    Private Sub OnZoomOutClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem01.Click

        On Error Resume Next

        OnZoomOutMenuClick(sender, e)

    End Sub

    Private Sub OnShowSettingsClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem66.Click

        On Error Resume Next

        OnPrintClick(sender, e)

    End Sub

    Private Sub OnShowAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem02.Click

        On Error Resume Next

        OnExitClick(sender, e)

    End Sub

    Private Sub OnShowHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem17.Click

        On Error Resume Next

        OnUndoClick(sender, e)

    End Sub

    Private Sub OnCloseTabClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem18.Click

        On Error Resume Next

        OnRedoClick(sender, e)

    End Sub

    Private Sub OnNewTabClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem03.Click

        On Error Resume Next

        OnCopyClick(sender, e)

    End Sub

    Private Sub OnSaveClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem05.Click

        On Error Resume Next

        OnCutClick(sender, e)

    End Sub

    Private Sub OnOpenFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem04.Click

        On Error Resume Next

        OnPasteClick(sender, e)

    End Sub

    Private Sub OnPrintClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem06.Click

        On Error Resume Next

        OnDeleteClick(sender, e)

    End Sub

    Private Sub OnExportClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem07.Click

        On Error Resume Next

        OnSelectAllClick(sender, e)

    End Sub

    Private Sub OnImportClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem13.Click

        On Error Resume Next

        OnFindClick(sender, e)

    End Sub

    Private Sub OnUndoClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem08.Click

        On Error Resume Next

        OnZoomInClick(sender, e)

    End Sub

    Private Sub OnRedoClick2(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem09.Click

        On Error Resume Next

        OnZoomOutClick(sender, e)

    End Sub

    ''' <summary>
    ''' This and the next handler go to the same targets as OnInsertHeadingClick and
    ''' OnInsertVerseClick.
    ''' </summary>
    Private Sub OnInsertHeadingMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem70.Click

        On Error Resume Next

        OnFontDialogClick(sender, e)

    End Sub

    Private Sub OnInsertVerseMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem71.Click

        On Error Resume Next

        OnColorClick(sender, e)

    End Sub

#End Region

End Class
