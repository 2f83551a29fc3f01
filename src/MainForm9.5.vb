Partial Friend NotInheritable Class MainForm9
    Inherits Form

    Private Sub LoadSelectedEntry(ByVal sender As Object, ByVal e As EventArgs)
        ' Any failing statement is skipped and execution continues with the next one.
        On Error Resume Next

        ' The mode is reset to the enum's default value before the scan check, so it is reset even
        ' when the method exits there.
        _currentMode = Nothing
        ' While scanning, changing the selection does not reload the fields.
        If _isScanning Then Exit Sub

        Dim milliseconds, hours, minutes, totalSeconds, seconds As Integer
        Dim entry As GeneratorOptions

        If GetItemList.Items.Count > 0 Then
            Dim key As String
            key = GetItemList.SelectedItems(0).ToString
            If SharedState2._handlersByName.ContainsKey(key) Then
                ' ActiveEntry receives a copy, while entry refers to the stored object itself.
                ' UpdateSaveState later reads ActiveEntry.Title.
                ActiveEntry.CopyFrom(SharedState2._handlersByName(key))
                entry = SharedState2._handlersByName(key)
                If entry.Locked Then
                    GetRadioButton25.Checked = True
                    GetRadioButton13.Checked = False
                Else
                    GetRadioButton25.Checked = False
                    GetRadioButton13.Checked = True
                End If
                GetTextBox15.Text = entry.Caption
                GetTextBox14.Text = entry.Tooltip
                If entry.Hidden Then
                    GetRadioButton30.Checked = True
                    GetRadioButton29.Checked = False
                Else
                    GetRadioButton30.Checked = False
                    GetRadioButton29.Checked = True
                End If
                ' These two boxes are only ever set to checked here. A False value leaves the box
                ' as it was.
                If entry.ReadOnly Then GetCheckBox31.Checked = True
                If entry.IsDefault Then GetCheckBox32.Checked = True
                GetTextBox13.Text = entry.Offset.ToString
                GetTextBox12.Text = entry.Prefix
                GetTextBox11.Text = entry.Suffix
                GetSearchTextBox.Text = entry.Separator
                GetTextBox102.Text = entry.Spacing.ToString
                GetTextBox9.Text = entry.Columns.ToString
                GetTextBox8.Text = entry.Rows.ToString
                GetTextBox7.Text = entry.Header
                GetTextBox82.Text = entry.Footer
                GetTextBox72.Text = entry.Body
                GetTextBox10.Text = entry.Note
                GetSizeComboBox.Text = entry.MaxLength.ToString
                GetPathTextBox.Text = entry.Title
                ' Delay is in milliseconds and is split into display fields. For example, 3723456
                ' splits into 3723 whole seconds, then 1 hour, 2 minutes, 3 seconds and 456 ms.
                ' Hours are not capped at 24.
                totalSeconds = CInt(Math.Floor(entry.Delay / 1000))
                hours = CInt(Math.Floor(totalSeconds / 60 / 60))
                minutes = CInt(Math.Floor((totalSeconds - (hours * 60 * 60)) / 60))
                seconds = totalSeconds - (hours * 60 * 60) - (minutes * 60)
                milliseconds = CInt(entry.Delay - (totalSeconds * 1000))
                InputTextBox.Text = hours.ToString
                ThirdComboBox.Text = PlaceholderA.PadText(minutes.ToString, StringLookup.GetString2(-118234831), 2, 1, 0)
                SecondComboBox.Text = PlaceholderA.PadText(seconds.ToString, StringLookup.GetString2(-118234831), 2, 1, 0)
                FirstComboBox.Text = PlaceholderA.PadText(milliseconds.ToString, StringLookup.GetString2(-118234831), 3, 1, 0)
                GetCheckBox2.Checked = entry.Enabled
                GetLimitTextBox.Text = entry.Padding.ToString
                entry = Nothing
                With GetButton8()
                    .BackColor = Color.Red
                    .Enabled = True
                End With
                With GetNewButton()
                    .BackColor = Color.DarkSlateBlue
                    .Enabled = True
                End With
                With GetButton26()
                    .BackColor = Color.DarkSlateBlue
                    .Enabled = True
                End With
                With GetActionButton()
                    .BackColor = Color.DarkSlateBlue
                    .Enabled = True
                End With
                With GetEditorPanel()
                    .Enabled = False
                End With
                With GetSaveButton()
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With
                With GetButton16()
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With
                With GetPanel2()
                    .Enabled = False
                End With
                With GetPanel3()
                    .Enabled = False
                End With
                With GetPanel23()
                    .Enabled = False
                End With
            End If
            ' This exits even when the key is not found, so the state below applies only to an
            ' empty list.
            Exit Sub
        End If


        ' With no entries, New is the only enabled action.
        With GetButton8()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetNewButton()
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
        With GetButton26()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetActionButton()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetEditorPanel()
            .Enabled = False
        End With
        With GetSaveButton()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetButton16()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetPanel2()
            .Enabled = False
        End With
        With GetPanel3()
            .Enabled = False
        End With
        With GetPanel23()
            .Enabled = False
        End With
    End Sub

    Private Sub DeleteSelectedEntry(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        If GetItemList.Items.Count <= 0 Or GetItemList.SelectedItem.ToString = String.Empty Then
            If GetItemList.Items.Count <= 0 Then ClearInputs()
            Exit Sub
        End If

        If GetItemList.Items.Count > 0 Then
            If SharedState2._handlersByName.ContainsKey(GetItemList.SelectedItem.ToString) Then
                ' The confirmation text and title have their placeholders replaced by the selected
                ' entry's name.
                If MsgBox(ResourceStrings.Texts(204).Replace(StringLookup.GetString2(-118243327), StringLookup.GetString2(-118243313)).Replace(StringLookup.GetString2(-118242308), GetItemList.SelectedItem.ToString), MsgBoxStyle.YesNo, ResourceStrings.Texts(205).Replace(StringLookup.GetString2(-118242308), GetItemList.SelectedItem.ToString)) = MsgBoxResult.Yes Then
                    ' The entry is removed before ExportEntries runs, so the exported set no
                    ' longer holds it. RefreshEntryList then rebuilds the list from the
                    ' dictionary.
                    SharedState2._handlersByName.Remove(GetItemList.SelectedItem.ToString)
                    ExportEntries()
                    RefreshEntryList()
                End If
            End If
        End If
    End Sub

    Private Sub ClearInputs()
        On Error Resume Next

        GetRadioButton25.Checked = True
        GetRadioButton13.Checked = False
        GetTextBox15.Text = String.Empty
        GetTextBox14.Text = String.Empty
        GetRadioButton29.Checked = False
        GetCheckBox31.Checked = True
        GetCheckBox32.Checked = True
        GetRadioButton30.Checked = True
        GetTextBox13.Text = String.Empty
        GetTextBox102.Text = String.Empty
        GetTextBox12.Text = String.Empty
        GetTextBox11.Text = String.Empty
        GetTextBox9.Text = String.Empty
        GetTextBox8.Text = String.Empty
        GetTextBox7.Text = String.Empty
        GetTextBox82.Text = String.Empty
        GetTextBox72.Text = String.Empty
        GetTextBox10.Text = String.Empty
        GetSizeComboBox.Text = String.Empty
        GetPathTextBox.Text = String.Empty
        InputTextBox.Text = StringLookup.GetString2(-118234831)
        ThirdComboBox.Text = StringLookup.GetString2(-118228547)
        SecondComboBox.Text = StringLookup.GetString2(-118228547)
        FirstComboBox.Text = StringLookup.GetString2(-118397882)
        GetCheckBox2.Checked = False
        GetLimitTextBox.Text = String.Empty
    End Sub

    Private Sub RefreshEntryList()
        On Error Resume Next

        Dim list1 As New List(Of String)
        list1 = SharedState2._handlersByName.Keys.ToList
        ' Keys are sorted so the list order does not depend on dictionary order.
        list1.Sort()

        GetItemList.Items.Clear()

        For Each key As String In list1
            GetItemList.Items.Add(key)
            If SharedState2._handlersByName(key).Enabled Then GetItemList.SelectedIndex = GetItemList.Items.Count - 1
        Next

        ' When any entries exist, selection always ends on the first sorted key, replacing
        ' whatever the loop selected.
        If GetItemList.Items.Count > 0 Then
            GetItemList.SelectedIndex = 0
        Else
            ClearInputs()
        End If
    End Sub

    Private Sub NormalizeFirstNumber(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        With GetTextBox13()
            ' An empty field is left alone, and any value below 1 is reset to a fixed text. The
            ' three methods below follow the same rule.
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    Private Sub NormalizeSecondNumber(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        With GetTextBox102()
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    Private Sub NormalizeThirdNumber(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        With GetTextBox9()
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    Private Sub NormalizeFourthNumber(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        With GetTextBox8()
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each rule that fails disables Save and returns. Save is enabled only when every rule for the
    ''' current mode passes.
    ''' </summary>
    Private Sub UpdateSaveState()
        On Error Resume Next

        If GetPathTextBox.Text = String.Empty Then
            With GetSaveButton()
                .BackColor = Color.LightGray
                .Enabled = False
            End With

            Exit Sub
        End If

        Dim cont As Boolean
        For Each item As String In GetItemList.Items
            ' This compares case-insensitively against the listed names. The dictionary check
            ' below uses the dictionary's own key comparison.
            If item.ToLower = GetPathTextBox.Text.ToLower Then
                cont = True
                Exit For
            End If
        Next

        If SharedState2._handlersByName.ContainsKey(GetPathTextBox.Text) Or cont Then
            Dim isSameEntry As Boolean
            ' Editing may keep the entry's own name, but only if the title matches exactly.
            ' Editing "Host" into "host" still hits the case-insensitive list match above, so Save
            ' stays disabled.
            isSameEntry = _currentMode = EditMode.Edit And ActiveEntry.Title = GetPathTextBox.Text

            If isSameEntry = False Then
                With GetSaveButton()
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With

                Exit Sub
            End If
        End If

        ' The limit field must be filled and must not be negative.
        If GetLimitTextBox.Text = String.Empty Or IntegerParser.ParseInteger(GetLimitTextBox.Text) < 0 Then
            With GetSaveButton()
                .BackColor = Color.LightGray
                .Enabled = False
            End With

            Exit Sub
        End If


        ' In this mode both range fields must be filled and must pass the address pattern.
        If GetRadioButton13.Checked = True Then
            If GetTextBox82.Text = String.Empty Or GetTextBox72.Text = String.Empty Or TextPatterns.MatchesIpAddress(GetTextBox72.Text) = False Or TextPatterns.MatchesIpAddress(GetTextBox82.Text) = False Then
                With GetSaveButton()
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With

                Exit Sub
            End If

        Else
            If GetTextBox15.Text = String.Empty Then
                With GetSaveButton()
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With

                Exit Sub
            End If

            If GetRadioButton30.Checked Then
                ' TextBox13 is checked only through its parsed value. The other three must also be
                ' non-empty.
                If IntegerParser.ParseInteger(GetTextBox13.Text) < 1 Or GetTextBox102.Text = String.Empty Or IntegerParser.ParseInteger(GetTextBox102.Text) < 1 Or GetTextBox9.Text = String.Empty Or IntegerParser.ParseInteger(GetTextBox9.Text) < 1 Or GetTextBox8.Text = String.Empty Or IntegerParser.ParseInteger(GetTextBox8.Text) < 1 Then
                    With GetSaveButton()
                        .BackColor = Color.LightGray
                        .Enabled = False
                    End With

                    Exit Sub
                End If

                ' Filling any one of these three fields makes all of them, plus TextBox13,
                ' required.
                If GetTextBox12.Text <> String.Empty Or GetTextBox11.Text <> String.Empty Or GetSearchTextBox.Text <> String.Empty Then
                    If GetTextBox13.Text = String.Empty Or GetTextBox12.Text = String.Empty Or GetTextBox11.Text = String.Empty Or GetSearchTextBox.Text = String.Empty Then
                        With GetSaveButton()
                            .BackColor = Color.LightGray
                            .Enabled = False
                        End With

                        Exit Sub
                    End If
                End If
            Else
                ' In this branch at least one of the two boxes must stay checked.
                If GetCheckBox31.Checked = False And GetCheckBox32.Checked = False Then
                    With GetSaveButton()
                        .BackColor = Color.LightGray
                        .Enabled = False
                    End With

                    Exit Sub
                End If
            End If
        End If

        With GetSaveButton()
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
    End Sub

    Private Sub OnFieldsChanged(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        UpdateSaveState()
    End Sub

    Private Sub BeginNewEntry(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        ' The mode is set before ClearInputs and validation run, so UpdateSaveState sees Add.
        _currentMode = EditMode.Add
        ClearInputs()

        With GetItemList()
            .Enabled = False
        End With

        With GetNewButton()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetButton26()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetActionButton()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetEditorPanel()
            .Enabled = True
        End With
        With GetSaveButton()
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
        With GetButton16()
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With

        ' ClearInputs has just checked RadioButton25, so this branch enables Panel2. The check of
        ' RadioButton13 below then changes the choice.
        If GetRadioButton25.Checked Then
            With GetPanel2()
                .Enabled = True
            End With
            With GetPanel3()
                .Enabled = False
            End With
        Else
            With GetPanel2()
                .Enabled = False
            End With
            With GetPanel3()
                .Enabled = True
            End With
        End If

        With GetPanel23()
            .Enabled = True
        End With

        GetRadioButton13.Checked = True

        GetTextBox13.Text = StringLookup.GetString2(-118234807)
        GetTextBox102.Text = StringLookup.GetString2(-118234807)
        GetTextBox12.Text = StringLookup.GetString2(-118399177)
        GetTextBox11.Text = StringLookup.GetString2(-118399198)
        GetTextBox9.Text = StringLookup.GetString2(-118234807)
        GetTextBox8.Text = StringLookup.GetString2(-118234807)
        GetSizeComboBox.Text = StringLookup.GetString2(-118334599)
        GetLimitTextBox.Text = StringLookup.GetString2(-118234831)

        ' Save was forced on above, so it is re-evaluated once the defaults are filled in.
        UpdateSaveState()
    End Sub

    Private Sub BeginEditEntry(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        _currentMode = EditMode.Edit
        GetItemList.Enabled = False

        With GetButton8()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetNewButton()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetButton26()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetActionButton()
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With GetEditorPanel()
            .Enabled = True
        End With
        With GetSaveButton()
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
        With GetButton16()
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With

        ' If neither radio button is checked, Panel2 and Panel3 keep their current state.
        If GetRadioButton25.Checked Then
            With GetPanel3()
                .Enabled = False
            End With
            With GetPanel2()
                .Enabled = True
            End With
        End If

        If GetRadioButton13.Checked Then
            With GetPanel3()
                .Enabled = True
            End With
            With GetPanel2()
                .Enabled = False
            End With
        End If

        With GetPanel23()
            .Enabled = True
        End With
    End Sub

    Private Sub OnPrimaryModeChecked(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        If GetRadioButton25.Checked Then
            GetPanel3.Enabled = False

            ' Panel2 is enabled only while the editor is open. Panel3 is disabled either way.
            If GetEditorPanel.Enabled Then
                GetPanel2.Enabled = True

                If GetRadioButton30.Checked Then
                    GetPanel33.Enabled = True
                    GetPanel34.Enabled = False
                Else
                    GetPanel33.Enabled = False
                    GetPanel34.Enabled = True
                End If
            End If
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnSecondaryModeChecked(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        ' Panel3 is enabled only while the editor is open. Panel2 is disabled either way.
        If GetRadioButton13.Checked Then
            If GetEditorPanel.Enabled Then
                GetPanel3.Enabled = True
            End If

            GetPanel2.Enabled = False
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnIntervalToggled(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        If GetRadioButton30.Checked Then
            GetPanel33.Enabled = True
            GetPanel34.Enabled = False
        Else
            GetPanel33.Enabled = False
            GetPanel34.Enabled = True
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnIntervalToggleRefresh(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        If GetRadioButton30.Checked Then
            GetPanel33.Enabled = True
            GetPanel34.Enabled = False
        Else
            GetPanel33.Enabled = False
            GetPanel34.Enabled = True
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnRangeStartChanged(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        EnforceRangeLimits()
    End Sub

    Private Sub OnRangeEndChanged(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        EnforceRangeLimits()
    End Sub

    Private Sub EnforceRangeLimits()
        On Error Resume Next

        Dim startValue As Long
        Dim endValue As Long

        ' Emptying the start also empties the end, so an end is never left without a start.
        If GetTextBox82.Text = String.Empty Then GetTextBox72.Text = String.Empty

        startValue = LongParser.ConvertAddress(GetTextBox82.Text)
        endValue = LongParser.ConvertAddress(GetTextBox72.Text)

        ' An end below the start is replaced by the start text. The function returns before the
        ' size cap, which cannot apply here anyway.
        If endValue < startValue Then
            If GetTextBox72.Text <> String.Empty Then GetTextBox72.Text = GetTextBox82.Text
            Exit Sub
        End If

        ' The end is capped at 65534 above the start, so a range covers at most 65535 addresses.
        ' For example, a start value of 100 and an end value of 70000 sets the end to 65634.
        If (endValue - startValue) > 65534 Then
            Dim limit As Long
            limit = startValue + 65534
            ' 4294967295 is the largest 32-bit value, so the capped end never goes past the top of
            ' the address space.
            If limit > 4294967295L Then limit = 4294967295L
            GetTextBox72.Text = LongParser.ConvertAddress(limit)
        End If
    End Sub

    Private Sub OnValueEdited(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        UpdateSaveState()
    End Sub

    Private Sub OnFormatKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        On Error Resume Next

        Dim cb As ComboBox
        cb = GetSizeComboBox()

        KeyInputFilter.FilterKeyPress(cb, e, 2, 30L)
        SetComboBox11(cb)
    End Sub

    Private Sub ValidateFormatInput(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        Dim cb As ComboBox
        cb = GetSizeComboBox()

        With cb
            ' The size must be between 16 and 30. Otherwise it falls back to the last selected
            ' value, or to a fixed default if none was stored.
            If .Text = String.Empty Or IntegerParser.ParseInteger(.Text) < 16 Or IntegerParser.ParseInteger(.Text) > 30 Then
                If _lastFilePath <> String.Empty Then
                    .Text = _lastFilePath
                Else
                    .Text = StringLookup.GetString2(-118334599)
                End If
            End If
        End With
    End Sub

    Private Sub OnFormatSelected(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        Dim cb As ComboBox
        cb = GetSizeComboBox()

        ' A non-empty selection is kept as the fallback for ValidateFormatInput.
        If cb.Text <> String.Empty Then _lastFilePath = cb.Text
        RecalculateTotals()
        UpdateSaveState()
    End Sub

    Private Sub OnFormatEdited(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next

        RecalculateTotals()
        UpdateSaveState()
    End Sub

End Class
