''' <summary>
''' Filters KeyDown events so that TextBox and ComboBox controls accept only keys that keep their
''' text within given rules. Each method saves the text and selection, removes a selection that a
''' typed character would replace, and builds the text as it would look after the key. It then sets
''' allow from length and value limits and from a list of navigation, editing and clipboard keys.
''' When allow stays False, the key press is suppressed and the saved text and selection are written
''' back, which also undoes the early removal. The IP and binary variants extend the saved text so
''' that this write-back inserts a separator automatically.
''' </summary>
Friend NotInheritable Class KeyInputFilter
    ''' <summary>
    ''' ComboBox filter that accepts top-row digits with no modifier while the text stays within
    ''' lengthLimit characters and its parsed value within valueLimit. It also accepts paste, cut,
    ''' copy and the navigation keys listed below.
    ''' </summary>
    Friend Shared Sub FilterKeyPress(ByRef box As ComboBox, ByRef keyArgs As KeyEventArgs, ByVal lengthLimit As Integer, ByVal valueLimit As Long)
        On Error Resume Next

        Dim allow As Boolean
        Dim savedLength As Integer
        Dim savedStart As Integer
        Dim savedText As String

        With box
            savedText = .Text
            savedStart = .SelectionStart
            savedLength = .SelectionLength

            If .SelectionLength > 0 Then
                ' A typed digit replaces the selection, so the selected text is cut out first. The
                ' limits below then see the text the digit will actually land in.
                If CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing Then
                    Dim withoutSelection As Text.StringBuilder = New Text.StringBuilder
                    withoutSelection.Append(.Text.Substring(0, .SelectionStart))
                    withoutSelection.Append(.Text.Substring(.SelectionStart + .SelectionLength, .Text.Length - (.SelectionStart + .SelectionLength)))
                    .Text = withoutSelection.ToString
                    ' Assigning Text moves the caret, so it is put back where the selection began,
                    ' which is where the digit goes.
                    .SelectionStart = savedStart

                End If
            End If

            ' Keys.D0 to Keys.D9 are codes 48 to 57, the ASCII codes of the characters 0 to 9, so
            ' Chr of the key code is the digit typed. Keypad digits have other codes, are not in
            ' any accepted set and are rejected.
            If CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing Then

                ' The text here no longer has the removed selection, so a full box accepts a digit
                ' only when the digit overwrites selected text.
                If .Text.Length < lengthLimit Then

                    allow = True

                    ' The text is rebuilt as the part before the caret, then the new digit, then
                    ' the rest.
                    Dim candidate As Text.StringBuilder = New Text.StringBuilder
                    Dim character As String
                    For index As Integer = 0 To .SelectionStart - 1
                        character = .Text.Substring(index, 1)
                        candidate.Append(character)
                    Next
                    candidate.Append(Chr(CInt(keyArgs.KeyCode)))

                    If .SelectionStart < .Text.Length Then
                        For tailIndex As Integer = .SelectionStart To .Text.Length - 1
                            character = .Text.Substring(tailIndex, 1)
                            candidate.Append(character)
                        Next
                    End If

                    ' For example, with lengthLimit 3 and valueLimit 255, text 25 with the caret
                    ' at the end and key 6 gives 256, which is over 255, so the key is rejected
                    ' and the text restored.
                    If candidate.Length > lengthLimit Or LongParser.ParseLongOrZero(candidate.ToString) > valueLimit Then allow = False

                End If

            End If

            ' This check accepts only Control. A paste passes when the clipboard parses to a
            ' non-zero number and the resulting text stays within the length and value limits, or
            ' when the clipboard equals the lookup string.
            If keyArgs.KeyCode = Keys.V And keyArgs.Modifiers = Keys.Control Then
                Dim clipText As String = Clipboard.GetText
                Dim pasted As String = .Text.Substring(0, .SelectionStart) & clipText & .Text.Substring(.SelectionStart + .SelectionLength, .Text.Length - (.SelectionStart + .SelectionLength))
                If (LongParser.ParseLongOrZero(clipText) <> Nothing And pasted.Length <= lengthLimit And LongParser.ParseLongOrZero(pasted) <= valueLimit) Or clipText.ToString = StringLookup.GetString2(-118234831) Then
                    allow = True
                End If
            End If
            If (keyArgs.KeyCode = Keys.X And keyArgs.Modifiers = Keys.Control) Or (keyArgs.KeyCode = Keys.C And keyArgs.Modifiers = Keys.Control) Then
                allow = True
            End If

            ' Arrows, Back, Delete, Home, End, paging, Shift and Escape are accepted without any
            ' limit check.
            If keyArgs.KeyCode = Keys.Left Or keyArgs.KeyCode = Keys.Right Or keyArgs.KeyCode = Keys.Up Or keyArgs.KeyCode = Keys.Down Then allow = True
            If keyArgs.KeyCode = Keys.Back Or keyArgs.KeyCode = Keys.Delete Then allow = True
            If keyArgs.KeyCode = Keys.Home Or keyArgs.KeyCode = Keys.End Or keyArgs.KeyCode = Keys.Shift Or keyArgs.KeyCode = Keys.ShiftKey Then allow = True
            If keyArgs.KeyCode = Keys.PageUp Or keyArgs.KeyCode = Keys.PageDown Then allow = True

            If keyArgs.KeyCode = Keys.ShiftKey Or keyArgs.KeyCode = Keys.Escape Then allow = True

            ' Suppressing stops the KeyPress that would insert the character. Writing back the
            ' values saved on entry undoes the selection removal made above.
            If Not allow Then
                keyArgs.SuppressKeyPress = True
                .Text = savedText
                .SelectionStart = savedStart
                .SelectionLength = savedLength
            End If

        End With
    End Sub
    ''' <summary>
    ''' TextBox form of the ComboBox overload, with the same digit, limit and clipboard rules.
    ''' </summary>
    Friend Shared Sub FilterKeyPress(ByRef box As TextBox, ByRef keyArgs As KeyEventArgs, ByVal lengthLimit As Integer, ByVal valueLimit As Long)
        On Error Resume Next

        Dim allow As Boolean
        Dim savedLength As Integer
        Dim savedStart As Integer
        Dim savedText As String

        With box
            savedText = .Text
            savedStart = .SelectionStart
            savedLength = .SelectionLength

            If .SelectionLength > 0 Then
                If CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing Then
                    Dim withoutSelection As Text.StringBuilder = New Text.StringBuilder
                    withoutSelection.Append(.Text.Substring(0, .SelectionStart))
                    withoutSelection.Append(.Text.Substring(.SelectionStart + .SelectionLength, .Text.Length - (.SelectionStart + .SelectionLength)))
                    .Text = withoutSelection.ToString
                    .SelectionStart = savedStart

                End If
            End If

            If CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing Then

                If .Text.Length < lengthLimit Then

                    allow = True

                    Dim candidate As Text.StringBuilder = New Text.StringBuilder
                    Dim character As String
                    For index As Integer = 0 To .SelectionStart - 1
                        character = .Text.Substring(index, 1)
                        candidate.Append(character)
                    Next
                    candidate.Append(Chr(CInt(keyArgs.KeyCode)))

                    If .SelectionStart < .Text.Length Then
                        For tailIndex As Integer = .SelectionStart To .Text.Length - 1
                            character = .Text.Substring(tailIndex, 1)
                            candidate.Append(character)
                        Next
                    End If

                    If candidate.Length > lengthLimit Or LongParser.ParseLongOrZero(candidate.ToString) > valueLimit Then allow = False

                End If

            End If

            ' Paste follows the ComboBox overload's rule. For example, with lengthLimit 5, text 12
            ' and clipboard 345 the result 12345 has five characters and passes if 12345 is within
            ' valueLimit.
            If keyArgs.KeyCode = Keys.V And keyArgs.Modifiers = Keys.Control Then
                Dim clipText As String = Clipboard.GetText
                Dim pasted As String = .Text.Substring(0, .SelectionStart) & clipText & .Text.Substring(.SelectionStart + .SelectionLength, .Text.Length - (.SelectionStart + .SelectionLength))
                If (LongParser.ParseLongOrZero(clipText) <> Nothing And pasted.Length <= lengthLimit And LongParser.ParseLongOrZero(pasted) <= valueLimit) Or clipText.ToString = StringLookup.GetString2(-118234831) Then
                    allow = True
                End If
            End If
            If (keyArgs.KeyCode = Keys.X And keyArgs.Modifiers = Keys.Control) Or (keyArgs.KeyCode = Keys.C And keyArgs.Modifiers = Keys.Control) Then
                allow = True
            End If

            If keyArgs.KeyCode = Keys.Left Or keyArgs.KeyCode = Keys.Right Or keyArgs.KeyCode = Keys.Up Or keyArgs.KeyCode = Keys.Down Then allow = True
            If keyArgs.KeyCode = Keys.Back Or keyArgs.KeyCode = Keys.Delete Then allow = True
            If keyArgs.KeyCode = Keys.Home Or keyArgs.KeyCode = Keys.End Or keyArgs.KeyCode = Keys.Shift Or keyArgs.KeyCode = Keys.ShiftKey Then allow = True
            If keyArgs.KeyCode = Keys.PageUp Or keyArgs.KeyCode = Keys.PageDown Then allow = True

            If keyArgs.KeyCode = Keys.ShiftKey Or keyArgs.KeyCode = Keys.Escape Then allow = True

            ' As in the ComboBox overload, rejection restores the text and selection saved on
            ' entry.
            If Not allow Then
                keyArgs.SuppressKeyPress = True
                .Text = savedText
                .SelectionStart = savedStart
                .SelectionLength = savedLength
            End If

        End With
    End Sub
    ''' <summary>
    ''' Length-only TextBox filter. It accepts digits, letters, the two looked-up characters, the
    ''' period, decimal and minus keys and key codes 97 to 122 while the result stays within
    ''' lengthLimit; no value limit applies.
    ''' </summary>
    Friend Shared Sub FilterKeyPress(ByRef box As TextBox, ByRef keyArgs As KeyEventArgs, ByVal lengthLimit As Integer)
        On Error Resume Next

        Dim allow As Boolean
        Dim savedStart As Integer
        Dim savedText As String
        Dim savedLength As Integer

        With box
            savedText = .Text
            savedStart = .SelectionStart
            savedLength = .SelectionLength

            ' This removal runs even with no selection, where it rebuilds the same text. Letters
            ' count here only without Control, so a Ctrl+letter press keeps the selection intact.
            If (CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing) Or _
            (Chr(CInt(keyArgs.KeyCode)) = StringLookup.GetString2(-118237023) Or Chr(CInt(keyArgs.KeyCode)) = StringLookup.GetString2(-118243149)) Or _
            (keyArgs.KeyCode >= Keys.A And keyArgs.KeyCode <= Keys.Z And Not keyArgs.Control) Or _
            (CInt(keyArgs.KeyCode) >= 97 And CInt(keyArgs.KeyCode) <= 122) Or _
            ((keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal Or keyArgs.KeyCode = Keys.OemMinus) And keyArgs.Modifiers = Nothing) Then
                Dim withoutSelection As Text.StringBuilder = New Text.StringBuilder
                withoutSelection.Append(.Text.Substring(0, .SelectionStart))
                withoutSelection.Append(.Text.Substring(.SelectionStart + .SelectionLength, .Text.Length - (.SelectionStart + .SelectionLength)))
                .Text = withoutSelection.ToString
                .SelectionStart = savedStart
            End If

            ' The same key set decides acceptance, except that letters are accepted here with
            ' Control held as well.
            If (CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing) Or _
            (Chr(CInt(keyArgs.KeyCode)) = StringLookup.GetString2(-118237023) Or Chr(CInt(keyArgs.KeyCode)) = StringLookup.GetString2(-118243149)) Or _
            (keyArgs.KeyCode >= Keys.A And keyArgs.KeyCode <= Keys.Z) Or _
            (CInt(keyArgs.KeyCode) >= 97 And CInt(keyArgs.KeyCode) <= 122) Or _
            ((keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal Or keyArgs.KeyCode = Keys.OemMinus) And keyArgs.Modifiers = Nothing) Then

                If .Text.Length < lengthLimit Then

                    allow = True

                    ' The candidate serves only the length test, so the character that Chr yields
                    ' for a letter or punctuation code does not affect the result.
                    Dim candidate As Text.StringBuilder = New Text.StringBuilder
                    Dim character As String
                    For index As Integer = 0 To .SelectionStart - 1
                        character = .Text.Substring(index, 1)
                        candidate.Append(character)
                    Next
                    candidate.Append(Chr(CInt(keyArgs.KeyCode)))

                    If .SelectionStart < .Text.Length Then
                        For tailIndex As Integer = .SelectionStart To .Text.Length - 1
                            character = .Text.Substring(tailIndex, 1)
                            candidate.Append(character)
                        Next
                    End If

                    If candidate.Length > lengthLimit Then allow = False

                End If

            End If

            ' Here V with any modifier counts as paste. The clipboard is accepted when it parses
            ' to a non-zero number or equals the lookup string, and the resulting length is not
            ' tested.
            If keyArgs.KeyCode = Keys.V And Not keyArgs.Modifiers = Nothing Then
                Dim clipText As String = Clipboard.GetText
                If LongParser.ParseLongOrZero(clipText) <> Nothing Or clipText.ToString = StringLookup.GetString2(-118234831) Then
                    allow = True
                End If
            End If
            ' X or C with any modifier is likewise accepted.
            If (keyArgs.KeyCode = Keys.X And Not keyArgs.Modifiers = Nothing) Or (keyArgs.KeyCode = Keys.C And Not keyArgs.Modifiers = Nothing) Then
                allow = True
            End If

            If keyArgs.KeyCode = Keys.Left Or keyArgs.KeyCode = Keys.Right Or keyArgs.KeyCode = Keys.Up Or keyArgs.KeyCode = Keys.Down Then allow = True
            If keyArgs.KeyCode = Keys.Back Or keyArgs.KeyCode = Keys.Delete Then allow = True
            If keyArgs.KeyCode = Keys.Home Or keyArgs.KeyCode = Keys.End Or keyArgs.KeyCode = Keys.Shift Or keyArgs.KeyCode = Keys.ShiftKey Then allow = True
            If keyArgs.KeyCode = Keys.PageUp Or keyArgs.KeyCode = Keys.PageDown Then allow = True

            If keyArgs.KeyCode = Keys.ShiftKey Or keyArgs.KeyCode = Keys.Escape Then allow = True

            If Not allow Then
                keyArgs.SuppressKeyPress = True
                .Text = savedText
                .SelectionStart = savedStart
                .SelectionLength = savedLength
            End If

        End With
    End Sub
    ''' <summary>
    ''' IP address filter. Digits are grouped by the separator string, each group is held to at most
    ''' three digits and a value of 255, and a separator is added automatically once a group cannot
    ''' grow further.
    ''' </summary>
    Friend Shared Sub FilterKeyPress(ByRef box As TextBox, ByRef keyArgs As KeyEventArgs)
        On Error Resume Next

        Dim allow As Boolean
        Dim savedLength As Integer
        Dim savedStart As Integer
        Dim savedText As String

        With box
            savedText = .Text
            savedStart = .SelectionStart
            savedLength = .SelectionLength

            If .SelectionLength > 0 Then
                ' Digits and the period and decimal keys replace a selection, so the selection is
                ' cut out first.
                If ((CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9) Or keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal) And keyArgs.Modifiers = Nothing Then
                    Dim withoutSelection As Text.StringBuilder = New Text.StringBuilder
                    withoutSelection.Append(.Text.Substring(0, .SelectionStart))
                    withoutSelection.Append(.Text.Substring(.SelectionStart + .SelectionLength, .TextLength - (.SelectionStart + .SelectionLength)))
                    .Text = withoutSelection.ToString
                    .SelectionStart = savedStart
                End If
            End If
        End With

        If CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D9 And keyArgs.Modifiers = Nothing Then
            With box
                ' 15 characters fit four three-digit groups and three one-character separators.
                If .TextLength < 15 Then

                    allow = True

                    ' Collects the current group. The scan before the caret starts over at each
                    ' separator, the scan after it stops at the next separator, and the typed
                    ' digit goes in between.
                    Dim octet As Text.StringBuilder = New Text.StringBuilder
                    Dim character As String
                    For index As Integer = 0 To .SelectionStart - 1
                        character = .Text.Substring(index, 1)
                        If character = StringLookup.GetString2(-118237023) Then
                            octet = New Text.StringBuilder
                        Else
                            octet.Append(character)
                        End If
                    Next
                    octet.Append(Chr(CInt(keyArgs.KeyCode)))

                    If .SelectionStart < .TextLength Then
                        For tailIndex As Integer = .SelectionStart To .TextLength - 1
                            character = .Text.Substring(tailIndex, 1)
                            If character = StringLookup.GetString2(-118237023) Then
                                Exit For
                            Else
                                octet.Append(character)
                            End If
                        Next
                    End If

                    ' For example, group 25 with key 6 gives 256, which is over 255 and rejected;
                    ' a fourth digit in any group is rejected by length.
                    If octet.Length > 3 Or LongParser.ParseLongOrZero(octet.ToString) > 255 Then
                        allow = False
                    ElseIf octet.Length = 3 Then
                        ' A complete group typed at the end of the text, with fewer than three
                        ' separators so far, appends the digit and a separator to savedText and
                        ' moves the caret two places. allow is set False so the restore step below
                        ' writes this text and the key is not inserted again. For example, 192.16
                        ' with the caret at 6 and key 8 becomes 192.168 plus a separator, with the
                        ' caret at 8.
                        If box.SelectionStart >= box.TextLength Then
                            If OccurrenceCounter.CountOccurrences(box.Text, StringLookup.GetString2(-118237023)) < 3 Then
                                savedText = savedText & Chr(CInt(keyArgs.KeyCode)) & StringLookup.GetString2(-118237023)
                                savedStart += 2
                                allow = False
                            End If
                        End If
                    ElseIf octet.Length = 2 Then
                        ' A two-digit group above 25 cannot take a third digit without passing
                        ' 255, since 26 followed by any digit is at least 260. It therefore
                        ' advances the same way after two digits.
                        If LongParser.ParseLongOrZero(octet.ToString) > 25 Then
                            If box.SelectionStart >= box.TextLength Then
                                If OccurrenceCounter.CountOccurrences(box.Text, StringLookup.GetString2(-118237023)) < 3 Then
                                    savedText = savedText & Chr(CInt(keyArgs.KeyCode)) & StringLookup.GetString2(-118237023)
                                    savedStart += 2
                                    allow = False
                                End If
                            End If
                        End If
                    End If

                End If
            End With
        End If

        ' A paste is accepted only when the whole resulting text matches the IP pattern and holds
        ' at most three separators.
        If keyArgs.KeyCode = Keys.V And keyArgs.Modifiers = Keys.Control Then
            With box
                Dim paste As String = Clipboard.GetText
                Dim pasted As String
                pasted = .Text.Substring(0, .SelectionStart) & paste & .Text.Substring(.SelectionStart + .SelectionLength, .TextLength - (.SelectionStart + .SelectionLength))
                If TextPatterns.MatchesIpAddress(pasted) = True And (OccurrenceCounter.CountOccurrences(pasted, StringLookup.GetString2(-118237023)) <= 3) Then
                    allow = True
                End If
            End With
        End If
        If (keyArgs.KeyCode = Keys.X And keyArgs.Modifiers = Keys.Control) Or (keyArgs.KeyCode = Keys.C And keyArgs.Modifiers = Keys.Control) Then allow = True

        If keyArgs.KeyCode = Keys.Left Or keyArgs.KeyCode = Keys.Right Or keyArgs.KeyCode = Keys.Up Or keyArgs.KeyCode = Keys.Down Then allow = True
        If keyArgs.KeyCode = Keys.Back Or keyArgs.KeyCode = Keys.Delete Then allow = True
        If keyArgs.KeyCode = Keys.Home Or keyArgs.KeyCode = Keys.End Or keyArgs.KeyCode = Keys.Shift Or keyArgs.KeyCode = Keys.ShiftKey Then allow = True
        If keyArgs.KeyCode = Keys.PageUp Or keyArgs.KeyCode = Keys.PageDown Then allow = True

        If keyArgs.KeyCode = Keys.ShiftKey Or keyArgs.KeyCode = Keys.Escape Then allow = True

        ' The period and decimal keys are accepted only when the caret is past the start and the
        ' character before it is not the separator.
        If (keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal) And keyArgs.Modifiers = Nothing Then
            With box
                If .SelectionStart > 0 Then
                    If .Text.Substring(.SelectionStart - 1, 1) <> StringLookup.GetString2(-118237023) Then allow = True
                End If
            End With
        End If

        ' This check comes after the rule above so it overrides it: once three separators are
        ' present, no more period or decimal presses are accepted.
        If OccurrenceCounter.CountOccurrences(box.Text, StringLookup.GetString2(-118237023)) > 2 Then
            If (keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal) And keyArgs.Modifiers = Nothing Then allow = False
        End If

        ' savedText may have been extended by the automatic-separator steps, so a rejection here
        ' can also write a completed group plus its separator.
        If Not allow Then
            keyArgs.SuppressKeyPress = True
            box.Text = savedText
            box.SelectionStart = savedStart
            box.SelectionLength = savedLength
        End If
    End Sub
    ''' <summary>
    ''' Binary form of the IP filter. Only the 0 and 1 keys count as digits, each group holds up to
    ''' eight of them, and the box holds at most 35 characters: four eight-digit groups and three
    ''' separators.
    ''' </summary>
    Friend Shared Sub FilterDigitsKeyPress(ByRef box As TextBox, ByRef keyArgs As KeyEventArgs)
        On Error Resume Next

        Dim allow As Boolean
        Dim savedLength As Integer
        Dim savedStart As Integer
        Dim savedText As String

        With box
            savedText = .Text
            savedStart = .SelectionStart
            savedLength = .SelectionLength

            If .SelectionLength > 0 Then
                If ((CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D1) Or keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal) And keyArgs.Modifiers = Nothing Then
                    Dim sb As Text.StringBuilder = New Text.StringBuilder
                    sb.Append(.Text.Substring(0, .SelectionStart))
                    sb.Append(.Text.Substring(.SelectionStart + .SelectionLength, .TextLength - (.SelectionStart + .SelectionLength)))
                    .Text = sb.ToString
                    .SelectionStart = savedStart
                End If
            End If
        End With

        ' Keys.D0 to Keys.D1 covers just the 0 and 1 keys.
        If CInt(keyArgs.KeyCode) >= Keys.D0 And CInt(keyArgs.KeyCode) <= Keys.D1 And keyArgs.Modifiers = Nothing Then
            With box
                If .TextLength < 35 Then

                    allow = True

                    Dim sb As Text.StringBuilder = New Text.StringBuilder
                    Dim item As String
                    For index As Integer = 0 To .SelectionStart - 1
                        item = .Text.Substring(index, 1)
                        If item = StringLookup.GetString2(-118237023) Then
                            sb = New Text.StringBuilder
                        Else
                            sb.Append(item)
                        End If
                    Next
                    sb.Append(Chr(CInt(keyArgs.KeyCode)))

                    If .SelectionStart < .TextLength Then
                        For tailIndex As Integer = .SelectionStart To .TextLength - 1
                            item = .Text.Substring(tailIndex, 1)
                            If item = StringLookup.GetString2(-118237023) Then
                                Exit For
                            Else
                                sb.Append(item)
                            End If
                        Next
                    End If

                    ' The group is compared as a decimal number. 11111111 is the largest value an
                    ' eight-character group of ones and zeros can have.
                    If sb.Length > 8 Or LongParser.ParseLongOrZero(sb.ToString) > 11111111 Then
                        allow = False
                    ElseIf sb.Length = 8 Then
                        ' Eight digits typed at the end, with fewer than three separators present,
                        ' append the digit and a separator as in the IP filter. For example,
                        ' 1100000 with key 1 gives 11000001 plus a separator, and the caret moves
                        ' from 7 to 9.
                        If box.SelectionStart >= box.TextLength Then
                            If OccurrenceCounter.CountOccurrences(box.Text, StringLookup.GetString2(-118237023)) < 3 Then
                                savedText = savedText & Chr(CInt(keyArgs.KeyCode)) & StringLookup.GetString2(-118237023)
                                savedStart += 2
                                allow = False
                            End If
                        End If
                    ElseIf sb.Length = 7 Then
                        If LongParser.ParseLongOrZero(sb.ToString) > 1111111 Then
                            If box.SelectionStart >= box.TextLength Then
                                If OccurrenceCounter.CountOccurrences(box.Text, StringLookup.GetString2(-118237023)) < 3 Then
                                    savedText = savedText & Chr(CInt(keyArgs.KeyCode)) & StringLookup.GetString2(-118237023)
                                    savedStart += 2
                                    allow = False
                                End If
                            End If
                        End If
                    End If

                End If
            End With
        End If

        ' Ctrl+V is in no accepted set here, so paste is suppressed.
        If (keyArgs.KeyCode = Keys.X And keyArgs.Modifiers = Keys.Control) Or (keyArgs.KeyCode = Keys.C And keyArgs.Modifiers = Keys.Control) Then allow = True

        If keyArgs.KeyCode = Keys.Left Or keyArgs.KeyCode = Keys.Right Or keyArgs.KeyCode = Keys.Up Or keyArgs.KeyCode = Keys.Down Then allow = True
        If keyArgs.KeyCode = Keys.Back Or keyArgs.KeyCode = Keys.Delete Then allow = True
        If keyArgs.KeyCode = Keys.Home Or keyArgs.KeyCode = Keys.End Or keyArgs.KeyCode = Keys.Shift Or keyArgs.KeyCode = Keys.ShiftKey Then allow = True
        If keyArgs.KeyCode = Keys.PageUp Or keyArgs.KeyCode = Keys.PageDown Then allow = True

        If keyArgs.KeyCode = Keys.ShiftKey Or keyArgs.KeyCode = Keys.Escape Then allow = True

        ' Separator placement follows the same two rules as the IP overload.
        If (keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal) And keyArgs.Modifiers = Nothing Then
            With box
                If .SelectionStart > 0 Then
                    If .Text.Substring(.SelectionStart - 1, 1) <> StringLookup.GetString2(-118237023) Then allow = True
                End If
            End With
        End If

        If OccurrenceCounter.CountOccurrences(box.Text, StringLookup.GetString2(-118237023)) > 2 Then
            If (keyArgs.KeyCode = Keys.OemPeriod Or keyArgs.KeyCode = Keys.Decimal) And keyArgs.Modifiers = Nothing Then allow = False
        End If

        If Not allow Then
            keyArgs.SuppressKeyPress = True
            box.Text = savedText
            box.SelectionStart = savedStart
            box.SelectionLength = savedLength
        End If
    End Sub
End Class
