' Holds the program's settings as module-level fields with built-in defaults, and copies them from
' the controls of the default SettingsWindow instance. It also renders them, together with related
' state, into one text report. A report reflects edited values only after LoadSettingsFromForm has
' moved them into the fields. BuildSettingsReport reads those fields and five checkboxes straight
' from the form, then appends a record string for each entry in SharedState2's handler and item
' dictionaries. Labels and separators are fetched at run time through StringLookup.GetString2.
Imports System.Text

Friend Module Preferences

    ''' <summary>
    ''' Display flags filled from three alert checkboxes by LoadSettingsFromForm; they stay False
    ''' until then.
    ''' </summary>
    Friend OptionEnabledA As Boolean
    Friend OptionEnabledB As Boolean
    Friend OptionEnabledC As Boolean

    ''' <summary>
    ''' Report labels and host values are fetched through StringLookup when the module is first
    ''' used. NoneLabel, EmptyLabel, NoneValue and BlankValue all use the same lookup key, so they
    ''' start out equal.
    ''' </summary>
    Friend ReportHeader As String = StringLookup.GetString2(-118237042)
    Friend ProfileLabel As String = StringLookup.GetString2(-118236368)
    Friend HostLabel As String = StringLookup.GetString2(-118236356)
    Friend NoneLabel As String = StringLookup.GetString2(-118236400)
    Friend ModeLabel As String = StringLookup.GetString2(-118236388)
    Friend EmptyLabel As String = StringLookup.GetString2(-118236400)
    Friend LogLabel As String = StringLookup.GetString2(-118236174)
    Friend NoneValue As String = StringLookup.GetString2(-118236400)
    Friend OutputLabel As String = StringLookup.GetString2(-118236179)
    Friend BlankValue As String = StringLookup.GetString2(-118236400)
    Friend FilterLabel As String = StringLookup.GetString2(-118236220)
    Friend PrimaryHost As String = StringLookup.GetString2(-118236230)
    Friend SecondaryHost As String = StringLookup.GetString2(-118236245)

    ''' <summary>
    ''' These defaults apply until LoadSettingsFromForm overwrites them. DelayMilliseconds and
    ''' BatchLimit are not written by that method, so they keep these values.
    ''' </summary>
    Friend OptionEnabledD As Boolean = True
    Friend LowThreshold As Integer = 50
    Friend HighThreshold As Integer = 90
    Friend DelayMilliseconds As Double = 1000
    ''' <summary>
    ''' Stored as the inverse of CheckResolverNomesPersistente.Checked.
    ''' </summary>
    Friend SkipValidation As Boolean = True
    Friend IntervalSeconds As Integer = 30
    Friend RetryCount As Integer = 2
    Friend BatchLimit As Integer = 10
    Friend BatchSize As Integer = 200
    Friend TimeoutSeconds As Long = 60

    ''' <summary>
    ''' elementCount and details are written near the top of the report. Every value is followed by
    ''' the same separator string from StringLookup.
    ''' </summary>
    Friend Function BuildSettingsReport(ByVal elementCount As Integer, ByVal details As String) As String

        On Error Resume Next

        Dim result As New StringBuilder
        Dim handlerKey As String
        Dim itemKey As String

        With result

            .Append(ReportHeader)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236257))
            .Append(elementCount.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236553))
            .Append(details)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236561))
            ' These five values are the live checkbox states of the default SettingsWindow instance,
            ' not stored settings.
            .Append(My.Forms.SettingsWindow.CheckAutoLimpar.Checked.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236604))
            .Append(My.Forms.SettingsWindow.CheckAutoColar.Checked.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236613))
            .Append(My.Forms.SettingsWindow.CheckExtraccaoAutomatica.Checked.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236647))
            .Append(My.Forms.SettingsWindow.CheckSacarIPs.Checked.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236431))
            .Append(My.Forms.SettingsWindow.CheckSacarDominios.Checked.ToString)
            .Append(StringLookup.GetString2(-118243313))

            ' These come from fields, not the form, so they show the values stored by the last
            ' LoadSettingsFromForm call, or the defaults.
            .Append(StringLookup.GetString2(-118236446))
            .Append(OptionEnabledA.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236473))
            .Append(OptionEnabledB.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236503))
            .Append(OptionEnabledC.ToString)
            .Append(StringLookup.GetString2(-118243313))

            .Append(StringLookup.GetString2(-118236536))
            .Append(PrimaryHost)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118235809))
            .Append(SecondaryHost)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118235858))
            .Append(OptionEnabledD.ToString)
            .Append(StringLookup.GetString2(-118243313))

            .Append(StringLookup.GetString2(-118235654))
            .Append(LowThreshold.ToString)
            .Append(StringLookup.GetString2(-118243313))

            .Append(StringLookup.GetString2(-118235703))
            .Append(HighThreshold.ToString)
            .Append(StringLookup.GetString2(-118243313))

            .Append(StringLookup.GetString2(-118235753))
            .Append(DelayMilliseconds.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118235770))
            ' Negated again, so the report shows the checkbox's sense rather than the stored
            ' inverse.
            .Append((Not SkipValidation).ToString)
            .Append(StringLookup.GetString2(-118243313))

            .Append(StringLookup.GetString2(-118236055))
            .Append(IntervalSeconds.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236094))
            .Append(RetryCount.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236100))
            .Append(BatchLimit.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236143))
            .Append(BatchSize.ToString)
            .Append(StringLookup.GetString2(-118243313))
            .Append(StringLookup.GetString2(-118236150))
            .Append(TimeoutSeconds.ToString)
            .Append(StringLookup.GetString2(-118243313))

            .Append(StringLookup.GetString2(-118235928))
            .Append(ResourceStrings.LogType.ToString)
            .Append(StringLookup.GetString2(-118243313))

            ' Handler records come first, then item records, each in the order its dictionary
            ' enumerates its keys.
            For Each handlerKey In SharedState2._handlersByName.Keys

                ' handlerStringBuilder is just another reference to result, so appends through it
                ' go into the same report.
                Dim handlerStringBuilder As StringBuilder = result

                ' The builder already holds the header section, whose elementCount text is never
                ' empty, so this test is always true and a separator precedes every record.
                If handlerStringBuilder.Length > 0 Then
                    handlerStringBuilder.Append(StringLookup.GetString2(-118243313))
                End If

                handlerStringBuilder.Append(SharedState2._handlersByName(handlerKey).ToRecordString)

                handlerStringBuilder = Nothing

            Next

            For Each itemKey In SharedState2._itemsByName.Keys

                Dim itemStringBuilder As StringBuilder = result

                If itemStringBuilder.Length > 0 Then
                    itemStringBuilder.Append(StringLookup.GetString2(-118243313))
                End If

                result.Append(SharedState2._itemsByName(itemKey).ToRecordString)

                itemStringBuilder = Nothing

            Next

        End With

        Return result.ToString

    End Function

    ''' <summary>
    ''' Copies the form's values into the module fields. Visual Basic creates the default
    ''' SettingsWindow instance on first access if none exists.
    ''' </summary>
    Friend Function LoadSettingsFromForm() As Boolean

        On Error Resume Next

        Dim numServerPort As Integer

        With My.Forms.SettingsWindow

            ' Under On Error Resume Next, a parse that raises an error skips its assignment. The
            ' next line then copies whatever numServerPort held before: 0 on the first parse, or
            ' the previous field's parsed value later.
            numServerPort = IntegerParser.ParseInteger(.ComboPingsLaranja.Text)
            RetryCount = numServerPort

            numServerPort = IntegerParser.ParseInteger(.ComboPingsVermelhos.Text)
            IntervalSeconds = numServerPort

            OptionEnabledA = .CheckTabMostrarAlertasVermelhos.Checked
            OptionEnabledB = .CheckTabMostrarAlertasAmarelos.Checked
            OptionEnabledC = .CheckTabMostrarAlertasBrancos.Checked

            PrimaryHost = .BoxFicheiroLogoPrincipal.Text
            SecondaryHost = .BoxFicheiroLogoImpressao.Text

            OptionEnabledD = .CheckImprimirLogo.Checked

            SkipValidation = Not .CheckResolverNomesPersistente.Checked

            numServerPort = IntegerParser.ParseInteger(.BoxTempoLaranjaQueijo.Text)
            LowThreshold = numServerPort

            numServerPort = IntegerParser.ParseInteger(.BoxTempoVermelhoQueijo.Text)
            HighThreshold = numServerPort

            numServerPort = IntegerParser.ParseInteger(.BoxNumMaxThreads.Text)
            BatchSize = numServerPort

            numServerPort = IntegerParser.ParseInteger(.BoxTimeoutAberturaPaginas.Text)
            ' TimeoutSeconds is a Long, so the Integer result widens without loss.
            TimeoutSeconds = numServerPort

        End With

    End Function

End Module
