Partial Friend NotInheritable Class SettingsWindow
    Inherits Form

    Private Sub LoadSelectedEntry(ByVal sender As Object, ByVal e As EventArgs) Handles ListBoxSitesConfig.SelectedIndexChanged
        ' Any failing statement is skipped and execution continues with the next one.
        On Error Resume Next

        ' The mode is reset to the enum's default value before the scan check, so it is reset even
        ' when the method exits there.
        _currentMode = Nothing
        ' While scanning, changing the selection does not reload the fields.
        If _isScanning Then Exit Sub

        Dim milliseconds, hours, minutes, totalSeconds, seconds As Integer
        Dim entry As GeneratorOptions

        If ListBoxSitesConfig.Items.Count > 0 Then
            Dim key As String
            key = ListBoxSitesConfig.SelectedItems(0).ToString
            If SharedState2._handlersByName.ContainsKey(key) Then
                ' ActiveEntry receives a copy, while entry refers to the stored object itself.
                ' UpdateSaveState later reads ActiveEntry.Title.
                ActiveEntry.CopyFrom(SharedState2._handlersByName(key))
                entry = SharedState2._handlersByName(key)
                If entry.Locked Then
                    RadioSessoesAutoBrowsing.Checked = True
                    RadioSessoesIntervaloManual.Checked = False
                Else
                    RadioSessoesAutoBrowsing.Checked = False
                    RadioSessoesIntervaloManual.Checked = True
                End If
                BoxSessoesEndereco.Text = entry.Caption
                BoxSessoesProxy.Text = entry.Tooltip
                If entry.Hidden Then
                    RadioSessoesComAutomacao.Checked = True
                    RadioSessoesSemAutomacao.Checked = False
                Else
                    RadioSessoesComAutomacao.Checked = False
                    RadioSessoesSemAutomacao.Checked = True
                End If
                CheckSessoesExtrairIPS.Checked = entry.ReadOnly
                CheckSessoesExtrairDominios.Checked = entry.IsDefault
                BoxSessoesNumForm.Text = entry.Offset.ToString
                BoxSessoesNomeCampoPrimario.Text = entry.Prefix
                BoxSessoesNomeCampoSecundario.Text = entry.Suffix
                BoxSessoesNomeDoCampo.Text = entry.Separator
                BoxSessoesNumTabelaSacar.Text = entry.Spacing.ToString
                BoxSessoesColunaIP.Text = entry.Columns.ToString
                BoxSessoesLinhaHeader.Text = entry.Rows.ToString
                BoxSessoesCelulaEscolhida.Text = entry.Header
                BoxSessoesIPInicial.Text = entry.Footer
                BoxSessoesIPFinal.Text = entry.Body
                BoxSessoesEnderecoIPMascara.Text = entry.Note
                ComboSessoesMascaraMascara.Text = entry.MaxLength.ToString
                BoxSessoesDadosComunsNomeSessao.Text = entry.Title
                ' Delay is in milliseconds and is split into display fields. For example, 3723456
                ' splits into 3723 whole seconds, then 1 hour, 2 minutes, 3 seconds and 456 ms.
                ' Hours are not capped at 24.
                totalSeconds = CInt(Math.Floor(entry.Delay / 1000))
                hours = CInt(Math.Floor(totalSeconds / 60 / 60))
                minutes = CInt(Math.Floor((totalSeconds - (hours * 60 * 60)) / 60))
                seconds = totalSeconds - (hours * 60 * 60) - (minutes * 60)
                milliseconds = CInt(entry.Delay - (totalSeconds * 1000))
                BoxSessoesDadosComunsHora.Text = hours.ToString
                ComboSessoesDadosComunsMinutos.Text = TextPadding.PadText(minutes.ToString, StringLookup.GetString2(-118234831), 2, 1, 0)
                ComboSessoesDadosComunsSegundos.Text = TextPadding.PadText(seconds.ToString, StringLookup.GetString2(-118234831), 2, 1, 0)
                ComboSessoesDadosComunsMs.Text = TextPadding.PadText(milliseconds.ToString, StringLookup.GetString2(-118234831), 3, 1, 0)
                CheckSessoesActivoNoArranque.Checked = entry.Enabled
                BoxSessoesDadosComunsNumeroPings.Text = entry.Padding.ToString
                entry = Nothing
                With BotSessoesApagarSessao
                    .BackColor = Color.Red
                    .Enabled = True
                End With
                With BotSessoesNovaSessao
                    .BackColor = Color.DarkSlateBlue
                    .Enabled = True
                End With
                With BotSessoesModificarSessao
                    .BackColor = Color.DarkSlateBlue
                    .Enabled = True
                End With
                With BotMassPingCelula
                    .BackColor = Color.DarkSlateBlue
                    .Enabled = True
                End With
                With PainelSessoesDadosComuns
                    .Enabled = False
                End With
                With BotSessoesGuardarSessao
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With
                With BotSessoesCancelar
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With
                With PainelSessoesNavegacaoAutomatizada
                    .Enabled = False
                End With
                With PainelSessoesRangeManual
                    .Enabled = False
                End With
                With PainelSessoesAlterarGravar
                    .Enabled = False
                End With
            End If
            ' This exits even when the key is not found, so the state below applies only to an
            ' empty list.
            Exit Sub
        End If


        ' With no entries, New is the only enabled action.
        With BotSessoesApagarSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotSessoesNovaSessao
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
        With BotSessoesModificarSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotMassPingCelula
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With PainelSessoesDadosComuns
            .Enabled = False
        End With
        With BotSessoesGuardarSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotSessoesCancelar
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With PainelSessoesNavegacaoAutomatizada
            .Enabled = False
        End With
        With PainelSessoesRangeManual
            .Enabled = False
        End With
        With PainelSessoesAlterarGravar
            .Enabled = False
        End With
    End Sub

    Private Sub DeleteSelectedEntry(ByVal sender As Object, ByVal e As EventArgs) Handles BotSessoesApagarSessao.Click
        On Error Resume Next

        If ListBoxSitesConfig.Items.Count <= 0 Or ListBoxSitesConfig.SelectedItem.ToString = String.Empty Then
            If ListBoxSitesConfig.Items.Count <= 0 Then ClearInputs()
            Exit Sub
        End If

        If ListBoxSitesConfig.Items.Count > 0 Then
            If SharedState2._handlersByName.ContainsKey(ListBoxSitesConfig.SelectedItem.ToString) Then
                ' The confirmation text and title have their placeholders replaced by the selected
                ' entry's name.
                If MsgBox(ResourceStrings.Texts(204).Replace(StringLookup.GetString2(-118243327), StringLookup.GetString2(-118243313)).Replace(StringLookup.GetString2(-118242308), ListBoxSitesConfig.SelectedItem.ToString), MsgBoxStyle.YesNo, ResourceStrings.Texts(205).Replace(StringLookup.GetString2(-118242308), ListBoxSitesConfig.SelectedItem.ToString)) = MsgBoxResult.Yes Then
                    ' The entry is removed before ExportEntries runs, so the exported set no
                    ' longer holds it. RefreshEntryList then rebuilds the list from the
                    ' dictionary.
                    SharedState2._handlersByName.Remove(ListBoxSitesConfig.SelectedItem.ToString)
                    ExportEntries()
                    RefreshEntryList()
                    LoadSelectedEntry(sender, e)
                End If
            End If
        End If
    End Sub

    Private Sub ClearInputs()
        On Error Resume Next

        RadioSessoesAutoBrowsing.Checked = True
        RadioSessoesIntervaloManual.Checked = False
        BoxSessoesEndereco.Text = String.Empty
        BoxSessoesProxy.Text = String.Empty
        RadioSessoesSemAutomacao.Checked = False
        CheckSessoesExtrairIPS.Checked = True
        CheckSessoesExtrairDominios.Checked = True
        RadioSessoesComAutomacao.Checked = True
        BoxSessoesNumForm.Text = String.Empty
        BoxSessoesNumTabelaSacar.Text = String.Empty
        BoxSessoesNomeCampoPrimario.Text = String.Empty
        BoxSessoesNomeCampoSecundario.Text = String.Empty
        BoxSessoesColunaIP.Text = String.Empty
        BoxSessoesLinhaHeader.Text = String.Empty
        BoxSessoesCelulaEscolhida.Text = String.Empty
        BoxSessoesIPInicial.Text = String.Empty
        BoxSessoesIPFinal.Text = String.Empty
        BoxSessoesEnderecoIPMascara.Text = String.Empty
        ComboSessoesMascaraMascara.Text = String.Empty
        BoxSessoesDadosComunsNomeSessao.Text = String.Empty
        BoxSessoesDadosComunsHora.Text = StringLookup.GetString2(-118234831)
        ComboSessoesDadosComunsMinutos.Text = StringLookup.GetString2(-118228547)
        ComboSessoesDadosComunsSegundos.Text = StringLookup.GetString2(-118228547)
        ComboSessoesDadosComunsMs.Text = StringLookup.GetString2(-118397882)
        CheckSessoesActivoNoArranque.Checked = False
        BoxSessoesDadosComunsNumeroPings.Text = String.Empty
    End Sub

    Private Sub RefreshEntryList()
        On Error Resume Next

        Dim list1 As New List(Of String)
        list1 = SharedState2._handlersByName.Keys.ToList
        ' Keys are sorted so the list order does not depend on dictionary order.
        list1.Sort()

        ListBoxSitesConfig.Items.Clear()

        For Each key As String In list1
            ListBoxSitesConfig.Items.Add(key)
            If SharedState2._handlersByName(key).Enabled Then ListBoxSitesConfig.SelectedIndex = ListBoxSitesConfig.Items.Count - 1
        Next

        ' When any entries exist, selection always ends on the first sorted key, replacing
        ' whatever the loop selected.
        If ListBoxSitesConfig.Items.Count > 0 Then
            ListBoxSitesConfig.SelectedIndex = 0
        Else
            ClearInputs()
        End If
    End Sub

    Private Sub NormalizeFirstNumber(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesNumForm.Leave
        On Error Resume Next

        With BoxSessoesNumForm
            ' An empty field is left alone, and any value below 1 is reset to a fixed text. The
            ' three methods below follow the same rule.
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    Private Sub NormalizeSecondNumber(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesNumTabelaSacar.Leave
        On Error Resume Next

        With BoxSessoesNumTabelaSacar
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    Private Sub NormalizeThirdNumber(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesColunaIP.Leave
        On Error Resume Next

        With BoxSessoesColunaIP
            If .Text <> String.Empty Then
                Dim value As Integer
                value = IntegerParser.ParseInteger(.Text)
                If value < 1 Then .Text = StringLookup.GetString2(-118234807)
            End If
        End With
    End Sub

    Private Sub NormalizeFourthNumber(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesLinhaHeader.Leave
        On Error Resume Next

        With BoxSessoesLinhaHeader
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

        If BoxSessoesDadosComunsNomeSessao.Text = String.Empty Then
            With BotSessoesGuardarSessao
                .BackColor = Color.LightGray
                .Enabled = False
            End With

            Exit Sub
        End If

        Dim cont As Boolean
        For Each item As String In ListBoxSitesConfig.Items
            ' This compares case-insensitively against the listed names. The dictionary check
            ' below uses the dictionary's own key comparison.
            If item.ToLower = BoxSessoesDadosComunsNomeSessao.Text.ToLower Then
                cont = True
                Exit For
            End If
        Next

        If SharedState2._handlersByName.ContainsKey(BoxSessoesDadosComunsNomeSessao.Text) Or cont Then
            Dim isSameEntry As Boolean
            ' Editing may keep the entry's own name, but only if the title matches exactly.
            ' Editing "Host" into "host" still hits the case-insensitive list match above, so Save
            ' stays disabled.
            isSameEntry = _currentMode = EditMode.Edit And ActiveEntry.Title = BoxSessoesDadosComunsNomeSessao.Text

            If isSameEntry = False Then
                With BotSessoesGuardarSessao
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With

                Exit Sub
            End If
        End If

        ' The limit field must be filled and must not be negative.
        If BoxSessoesDadosComunsNumeroPings.Text = String.Empty Or IntegerParser.ParseInteger(BoxSessoesDadosComunsNumeroPings.Text) < 0 Then
            With BotSessoesGuardarSessao
                .BackColor = Color.LightGray
                .Enabled = False
            End With

            Exit Sub
        End If


        ' In this mode both range fields must be filled and must pass the address pattern.
        If RadioSessoesIntervaloManual.Checked = True Then
            If BoxSessoesIPInicial.Text = String.Empty Or BoxSessoesIPFinal.Text = String.Empty Or TextPatterns.MatchesIpAddress(BoxSessoesIPFinal.Text) = False Or TextPatterns.MatchesIpAddress(BoxSessoesIPInicial.Text) = False Then
                With BotSessoesGuardarSessao
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With

                Exit Sub
            End If

        Else
            If BoxSessoesEndereco.Text = String.Empty Then
                With BotSessoesGuardarSessao
                    .BackColor = Color.LightGray
                    .Enabled = False
                End With

                Exit Sub
            End If

            If RadioSessoesComAutomacao.Checked Then
                ' TextBox13 is checked only through its parsed value. The other three must also be
                ' non-empty.
                If IntegerParser.ParseInteger(BoxSessoesNumForm.Text) < 1 Or BoxSessoesNumTabelaSacar.Text = String.Empty Or IntegerParser.ParseInteger(BoxSessoesNumTabelaSacar.Text) < 1 Or BoxSessoesColunaIP.Text = String.Empty Or IntegerParser.ParseInteger(BoxSessoesColunaIP.Text) < 1 Or BoxSessoesLinhaHeader.Text = String.Empty Or IntegerParser.ParseInteger(BoxSessoesLinhaHeader.Text) < 1 Then
                    With BotSessoesGuardarSessao
                        .BackColor = Color.LightGray
                        .Enabled = False
                    End With

                    Exit Sub
                End If

                ' Filling any one of these three fields makes all of them, plus TextBox13,
                ' required.
                If BoxSessoesNomeCampoPrimario.Text <> String.Empty Or BoxSessoesNomeCampoSecundario.Text <> String.Empty Or BoxSessoesNomeDoCampo.Text <> String.Empty Then
                    If BoxSessoesNumForm.Text = String.Empty Or BoxSessoesNomeCampoPrimario.Text = String.Empty Or BoxSessoesNomeCampoSecundario.Text = String.Empty Or BoxSessoesNomeDoCampo.Text = String.Empty Then
                        With BotSessoesGuardarSessao
                            .BackColor = Color.LightGray
                            .Enabled = False
                        End With

                        Exit Sub
                    End If
                End If
            Else
                ' In this branch at least one of the two boxes must stay checked.
                If CheckSessoesExtrairIPS.Checked = False And CheckSessoesExtrairDominios.Checked = False Then
                    With BotSessoesGuardarSessao
                        .BackColor = Color.LightGray
                        .Enabled = False
                    End With

                    Exit Sub
                End If
            End If
        End If

        With BotSessoesGuardarSessao
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
    End Sub

    Private Sub OnFieldsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesDadosComunsNomeSessao.TextChanged, BoxSessoesDadosComunsNumeroPings.TextChanged, BoxSessoesEndereco.TextChanged, CheckSessoesExtrairIPS.CheckedChanged, CheckSessoesExtrairDominios.CheckedChanged
        On Error Resume Next

        UpdateSaveState()
    End Sub

    Private Sub BeginNewEntry(ByVal sender As Object, ByVal e As EventArgs) Handles BotSessoesNovaSessao.Click
        On Error Resume Next

        ' The mode is set before ClearInputs and validation run, so UpdateSaveState sees Add.
        _currentMode = EditMode.Add
        ClearInputs()

        With ListBoxSitesConfig
            .Enabled = False
        End With

        With BotSessoesNovaSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotSessoesModificarSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotMassPingCelula
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With PainelSessoesDadosComuns
            .Enabled = True
        End With
        With BotSessoesGuardarSessao
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
        With BotSessoesCancelar
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With

        ' ClearInputs has just checked RadioButton25, so this branch enables Panel2. The check of
        ' RadioButton13 below then changes the choice.
        If RadioSessoesAutoBrowsing.Checked Then
            With PainelSessoesNavegacaoAutomatizada
                .Enabled = True
            End With
            With PainelSessoesRangeManual
                .Enabled = False
            End With
        Else
            With PainelSessoesNavegacaoAutomatizada
                .Enabled = False
            End With
            With PainelSessoesRangeManual
                .Enabled = True
            End With
        End If

        With PainelSessoesAlterarGravar
            .Enabled = True
        End With

        RadioSessoesIntervaloManual.Checked = True

        BoxSessoesNumForm.Text = StringLookup.GetString2(-118234807)
        BoxSessoesNumTabelaSacar.Text = StringLookup.GetString2(-118234807)
        BoxSessoesNomeCampoPrimario.Text = StringLookup.GetString2(-118399177)
        BoxSessoesNomeCampoSecundario.Text = StringLookup.GetString2(-118399198)
        BoxSessoesColunaIP.Text = StringLookup.GetString2(-118234807)
        BoxSessoesLinhaHeader.Text = StringLookup.GetString2(-118234807)
        ComboSessoesMascaraMascara.Text = StringLookup.GetString2(-118334599)
        BoxSessoesDadosComunsNumeroPings.Text = StringLookup.GetString2(-118234831)

        ' Save was forced on above, so it is re-evaluated once the defaults are filled in.
        UpdateSaveState()
    End Sub

    Private Sub BeginEditEntry(ByVal sender As Object, ByVal e As EventArgs) Handles BotSessoesModificarSessao.Click
        On Error Resume Next

        _currentMode = EditMode.Edit
        ListBoxSitesConfig.Enabled = False

        With BotSessoesApagarSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotSessoesNovaSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotSessoesModificarSessao
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With BotMassPingCelula
            .BackColor = Color.LightGray
            .Enabled = False
        End With
        With PainelSessoesDadosComuns
            .Enabled = True
        End With
        With BotSessoesGuardarSessao
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With
        With BotSessoesCancelar
            .BackColor = Color.DarkSlateBlue
            .Enabled = True
        End With

        ' If neither radio button is checked, Panel2 and Panel3 keep their current state.
        If RadioSessoesAutoBrowsing.Checked Then
            With PainelSessoesRangeManual
                .Enabled = False
            End With
            With PainelSessoesNavegacaoAutomatizada
                .Enabled = True
            End With
        End If

        If RadioSessoesIntervaloManual.Checked Then
            With PainelSessoesRangeManual
                .Enabled = True
            End With
            With PainelSessoesNavegacaoAutomatizada
                .Enabled = False
            End With
        End If

        With PainelSessoesAlterarGravar
            .Enabled = True
        End With
    End Sub

    Private Sub OnPrimaryModeChecked(ByVal sender As Object, ByVal e As EventArgs) Handles RadioSessoesAutoBrowsing.CheckedChanged
        On Error Resume Next

        If RadioSessoesAutoBrowsing.Checked Then
            PainelSessoesRangeManual.Enabled = False

            ' Panel2 is enabled only while the editor is open. Panel3 is disabled either way.
            If PainelSessoesDadosComuns.Enabled Then
                PainelSessoesNavegacaoAutomatizada.Enabled = True

                If RadioSessoesComAutomacao.Checked Then
                    PainelSessoesComAutoNavegacao.Enabled = True
                    PainelSessoesSemAutoNavegacao.Enabled = False
                Else
                    PainelSessoesComAutoNavegacao.Enabled = False
                    PainelSessoesSemAutoNavegacao.Enabled = True
                End If
            End If
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnSecondaryModeChecked(ByVal sender As Object, ByVal e As EventArgs) Handles RadioSessoesIntervaloManual.CheckedChanged
        On Error Resume Next

        ' Panel3 is enabled only while the editor is open. Panel2 is disabled either way.
        If RadioSessoesIntervaloManual.Checked Then
            If PainelSessoesDadosComuns.Enabled Then
                PainelSessoesRangeManual.Enabled = True
            End If

            PainelSessoesNavegacaoAutomatizada.Enabled = False
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnIntervalToggled(ByVal sender As Object, ByVal e As EventArgs) Handles RadioSessoesComAutomacao.CheckedChanged
        On Error Resume Next

        If RadioSessoesComAutomacao.Checked Then
            PainelSessoesComAutoNavegacao.Enabled = True
            PainelSessoesSemAutoNavegacao.Enabled = False
        Else
            PainelSessoesComAutoNavegacao.Enabled = False
            PainelSessoesSemAutoNavegacao.Enabled = True
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnIntervalToggleRefresh(ByVal sender As Object, ByVal e As EventArgs) Handles RadioSessoesSemAutomacao.CheckedChanged
        On Error Resume Next

        If RadioSessoesComAutomacao.Checked Then
            PainelSessoesComAutoNavegacao.Enabled = True
            PainelSessoesSemAutoNavegacao.Enabled = False
        Else
            PainelSessoesComAutoNavegacao.Enabled = False
            PainelSessoesSemAutoNavegacao.Enabled = True
        End If

        UpdateSaveState()
    End Sub

    Private Sub OnRangeStartChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesIPInicial.Leave
        On Error Resume Next

        EnforceRangeLimits()
    End Sub

    Private Sub OnRangeEndChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesIPFinal.Leave
        On Error Resume Next

        EnforceRangeLimits()
    End Sub

    Private Sub EnforceRangeLimits()
        On Error Resume Next

        Dim startValue As Long
        Dim endValue As Long

        ' Emptying the start also empties the end, so an end is never left without a start.
        If BoxSessoesIPInicial.Text = String.Empty Then BoxSessoesIPFinal.Text = String.Empty

        startValue = AddressNumber.ConvertAddress(BoxSessoesIPInicial.Text)
        endValue = AddressNumber.ConvertAddress(BoxSessoesIPFinal.Text)

        ' An end below the start is replaced by the start text. The function returns before the
        ' size cap, which cannot apply here anyway.
        If endValue < startValue Then
            If BoxSessoesIPFinal.Text <> String.Empty Then BoxSessoesIPFinal.Text = BoxSessoesIPInicial.Text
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
            BoxSessoesIPFinal.Text = AddressNumber.ConvertAddress(limit)
        End If
    End Sub

    Private Sub OnValueEdited(ByVal sender As Object, ByVal e As EventArgs) Handles BoxSessoesIPInicial.TextChanged, BoxSessoesIPFinal.TextChanged, BoxSessoesNumForm.TextChanged, BoxSessoesNumTabelaSacar.TextChanged, BoxSessoesColunaIP.TextChanged, BoxSessoesLinhaHeader.TextChanged, BoxSessoesNomeCampoPrimario.TextChanged, BoxSessoesNomeCampoSecundario.TextChanged, BoxSessoesNomeDoCampo.TextChanged
        On Error Resume Next

        UpdateSaveState()
    End Sub

    Private Sub OnFormatKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboSessoesMascaraMascara.KeyDown
        On Error Resume Next

        Dim cb As ComboBox
        cb = ComboSessoesMascaraMascara

        KeyInputFilter.FilterKeyPress(cb, e, 2, 30L)
        SetComboBox11(cb)
    End Sub

    Private Sub ValidateFormatInput(ByVal sender As Object, ByVal e As EventArgs) Handles ComboSessoesMascaraMascara.Leave
        On Error Resume Next

        Dim cb As ComboBox
        cb = ComboSessoesMascaraMascara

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

    Private Sub OnFormatSelected(ByVal sender As Object, ByVal e As EventArgs) Handles ComboSessoesMascaraMascara.SelectedIndexChanged
        On Error Resume Next

        Dim cb As ComboBox
        cb = ComboSessoesMascaraMascara

        ' A non-empty selection is kept as the fallback for ValidateFormatInput.
        If cb.Text <> String.Empty Then _lastFilePath = cb.Text
        RecalculateTotals()
        UpdateSaveState()
    End Sub

    Private Sub OnFormatEdited(ByVal sender As Object, ByVal e As EventArgs) Handles ComboSessoesMascaraMascara.TextChanged, BoxSessoesEnderecoIPMascara.TextChanged
        On Error Resume Next

        RecalculateTotals()
        UpdateSaveState()
    End Sub

    ''' <summary>
    ''' Writes the settings file: the report of every setting, session and saved command,
    ''' encrypted.
    ''' </summary>
    Private Sub ExportEntries()
        FileWriter.WriteText(StringLookup.GetString2(-118242847), New TripleDesCipher().Encrypt(Preferences.BuildSettingsReport(SelectedDay, DateStamp)))
    End Sub

    ''' <summary>
    ''' The range of the address and mask typed in the manual range panel: the first and the last
    ''' host address go into the start and end boxes, and the number of hosts under them.
    ''' </summary>
    Private Sub RecalculateTotals()
        On Error Resume Next

        Dim bits As Integer = IntegerParser.ParseInteger(ComboSessoesMascaraMascara.Text)
        Dim address As Long = AddressNumber.ConvertAddress(BoxSessoesEnderecoIPMascara.Text)
        If address >= 0 And bits >= 16 And bits <= 30 Then
            Dim size As Long = CLng(2 ^ (32 - bits))
            Dim network As Long = address - (address Mod size)
            BoxSessoesIPInicial.Text = AddressNumber.ConvertAddress(network + 1)
            BoxSessoesIPFinal.Text = AddressNumber.ConvertAddress(network + size - 2)
        End If

        Dim first As Long = AddressNumber.ConvertAddress(BoxSessoesIPInicial.Text)
        Dim last As Long = AddressNumber.ConvertAddress(BoxSessoesIPFinal.Text)
        If first >= 0 And last >= first Then
            LabSessoesNumeroDeHosts.Text = (last - first + 1).ToString
        Else
            LabSessoesNumeroDeHosts.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Keeps a mask typed into the box as the fallback of ValidateFormatInput once it is one of the
    ''' accepted sizes.
    ''' </summary>
    Private Sub SetComboBox11(ByVal box As ComboBox)
        Dim bits As Integer = IntegerParser.ParseInteger(box.Text)
        If bits >= 16 And bits <= 30 Then _lastFilePath = box.Text
    End Sub

    ''' <summary>
    ''' The number shown in one of the delay boxes, without the padding in front of it.
    ''' </summary>
    Private Function ReadPaddedNumber(ByVal text As String) As Integer
        Dim fill As String = StringLookup.GetString2(-118234831)
        While text.StartsWith(fill) And text.Length > fill.Length
            text = text.Substring(fill.Length)
        End While
        Return IntegerParser.ParseInteger(text)
    End Function

    ''' <summary>
    ''' Stores the session in the editor under its name (replacing the edited one), writes the
    ''' settings file and lists the sessions again with this one selected.
    ''' </summary>
    Private Sub SaveEntry(ByVal sender As Object, ByVal e As EventArgs) Handles BotSessoesGuardarSessao.Click
        On Error Resume Next

        Dim entry As New GeneratorOptions
        With entry
            .Title = BoxSessoesDadosComunsNomeSessao.Text
            .Locked = RadioSessoesAutoBrowsing.Checked
            .Caption = BoxSessoesEndereco.Text
            .Tooltip = BoxSessoesProxy.Text
            .Hidden = RadioSessoesComAutomacao.Checked
            .ReadOnly = CheckSessoesExtrairIPS.Checked
            .IsDefault = CheckSessoesExtrairDominios.Checked
            .Offset = IntegerParser.ParseInteger(BoxSessoesNumForm.Text)
            .Prefix = BoxSessoesNomeCampoPrimario.Text
            .Suffix = BoxSessoesNomeCampoSecundario.Text
            .Separator = BoxSessoesNomeDoCampo.Text
            .Spacing = IntegerParser.ParseInteger(BoxSessoesNumTabelaSacar.Text)
            .Columns = IntegerParser.ParseInteger(BoxSessoesColunaIP.Text)
            .Rows = IntegerParser.ParseInteger(BoxSessoesLinhaHeader.Text)
            .Header = BoxSessoesCelulaEscolhida.Text
            .Footer = BoxSessoesIPInicial.Text
            .Body = BoxSessoesIPFinal.Text
            .Note = BoxSessoesEnderecoIPMascara.Text
            .MaxLength = IntegerParser.ParseInteger(ComboSessoesMascaraMascara.Text)
            .Delay = CLng(IntegerParser.ParseInteger(BoxSessoesDadosComunsHora.Text)) * 3600000 + ReadPaddedNumber(ComboSessoesDadosComunsMinutos.Text) * 60000 + ReadPaddedNumber(ComboSessoesDadosComunsSegundos.Text) * 1000 + ReadPaddedNumber(ComboSessoesDadosComunsMs.Text)
            .Enabled = CheckSessoesActivoNoArranque.Checked
            .Padding = IntegerParser.ParseInteger(BoxSessoesDadosComunsNumeroPings.Text)
        End With

        If _currentMode = EditMode.Edit Then SharedState2._handlersByName.Remove(ActiveEntry.Title)
        SharedState2._handlersByName(entry.Title) = entry
        ExportEntries()

        _currentMode = EditMode.GrowUp
        ListBoxSitesConfig.Enabled = True
        RefreshEntryList()
        ListBoxSitesConfig.SelectedItem = entry.Title
        LoadSelectedEntry(sender, e)
    End Sub

    ''' <summary>
    ''' Leaves the editor without saving and shows the selected session again.
    ''' </summary>
    Private Sub CancelEntry(ByVal sender As Object, ByVal e As EventArgs) Handles BotSessoesCancelar.Click
        On Error Resume Next

        _currentMode = EditMode.GrowUp
        ListBoxSitesConfig.Enabled = True
        If ListBoxSitesConfig.Items.Count > 0 And ListBoxSitesConfig.SelectedIndex < 0 Then ListBoxSitesConfig.SelectedIndex = 0
        If ListBoxSitesConfig.Items.Count = 0 Then ClearInputs()
        LoadSelectedEntry(sender, e)
    End Sub
End Class
