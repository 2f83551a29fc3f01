Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds every counter, chart series and summary label by rescanning the whole history list,
    ''' so repeated calls give the same counts. Each row adds three cells, so Values.Count is three
    ''' times the row count.
    ''' </summary>
    Private Sub MetodoEstatistica()
        ' Any failing line is skipped and the next line runs, so one bad cell does not stop the
        ' scan.
        On Error Resume Next

        Dim TmpMaior As Double
        Dim TmpMedia As Double
        Dim TmpMenor As Double
        Dim StaMedia As Double


        ' These starting values are replaced by the first numeric reply. If none is found they
        ' stay, and the range checks further down keep them off the labels.
        TmpMaior = -9999999
        StaMedia = 0
        TmpMenor = 9999999

        'zerando todos os contadores superiores
        ProcessedCount = 0
        SkippedCount = 0
        RetryCount = 0
        ErrorCount = 0

        Values.Clear()
        Labels.Clear()
        _totalCount = 0

        For LinhasTabela As Integer = 1 To ResultsView.Items.Count
            For j = 1 To 3
                ' An empty cell (a probe not sent yet) is neither counted nor plotted.
                If (ResultsView.Items(LinhasTabela - 1).SubItems(j).Text) = String.Empty Then
                    TmpMedia = 0
                    Continue For
                ElseIf (ResultsView.Items(LinhasTabela - 1).SubItems(j).Text = StringLookup.GetString2(-118300009)) Then
                    _totalCount += 1
                    TmpMedia = 0
                    ErrorCount += 1
                Else

                    TmpMedia = CInt(ResultsView.Items(LinhasTabela - 1).SubItems(j).Text)

                    _totalCount += 1

                    If FourteenthLabel.Text <> String.Empty Then
                        ' Running mean over n = ProcessedCount + SkippedCount + RetryCount cells
                        ' before this one. For example, mean 20, n 3 and reply 40 gives (60 + 40)
                        ' / 4 = 25.
                        StaMedia = ((StaMedia * (ProcessedCount + SkippedCount + RetryCount)) + TmpMedia) / (ProcessedCount + SkippedCount + RetryCount + 1)
                    Else
                        StaMedia = TmpMedia
                    End If

                    ' With LowLimit 100 and EndIndex 300, a reply of 50 counts as Processed, 150
                    ' as Skipped, and 300 as Retry, because a boundary value goes to the higher
                    ' bucket.
                    If TmpMedia < LowLimit Then
                        ProcessedCount += 1
                    ElseIf TmpMedia < EndIndex Then
                        SkippedCount += 1
                    Else
                        RetryCount += 1
                    End If

                    If TmpMedia < TmpMenor Then
                        TmpMenor = TmpMedia
                    End If

                    If TmpMedia > TmpMaior Then
                        TmpMaior = TmpMedia
                    End If

                End If

                ' The row number is used as the label, so each row's label appears three times.
                Values.Add(TmpMedia)
                Labels.Add(LinhasTabela.ToString)
            Next j
        Next LinhasTabela

        If SecondCheckBox.Checked Then
            RenderChart()
        End If
        If ThirdCheckBox.Checked Then
            Dim TotalGeral As Integer
            Dim PercAux As Double
            TotalGeral = Values.Count
            ' Every cell falls in exactly one of the four counters, so the shares add up to 100.
            ' For example, 12 cells gives 8.333 per cell.
            PercAux = 100 / TotalGeral

            SumFirst = ProcessedCount * PercAux
            SumSecond = SkippedCount * PercAux
            SumThird = RetryCount * PercAux
            SumFourth = ErrorCount * PercAux

            ' Weights needs at least four slots, filled in counter order.
            Weights(0) = SumFirst
            Weights(1) = SumSecond
            Weights(2) = SumThird
            Weights(3) = SumFourth

            BuildChartImage()
        End If

        If FirstCheckBox.Checked Or IsPaused Or Not IsRunning Then
            FourteenthLabel.Text = (ProcessedCount + SkippedCount + RetryCount).ToString
            TwelfthLabel.Text = _totalCount.ToString
            ThirdLabel.Text = ErrorCount.ToString

            ' After the lookup text is removed, a shown maximum is only ever raised, so it
            ' persists across scans. A first value is shown only if a reply was found.
            If FifthLabel.Text.Replace(StringLookup.GetString2(-118236826), String.Empty) <> String.Empty Then
                Dim maior As Integer
                maior = IntegerParser.ParseInteger(FifthLabel.Text)
                If TmpMaior > maior Then
                    FifthLabel.Text = TmpMaior.ToString
                End If
            ElseIf TmpMaior >= 0 Then
                FifthLabel.Text = TmpMaior.ToString
            End If

            ' A shown minimum is only ever lowered. The 99999 check keeps the 9999999 starting
            ' value off the label.
            If FourthLabel.Text.Replace(StringLookup.GetString2(-118236826), String.Empty) <> String.Empty Then
                Dim menor As Integer
                menor = IntegerParser.ParseInteger(FourthLabel.Text)
                If TmpMenor < menor Then
                    FourthLabel.Text = TmpMenor.ToString
                End If
            ElseIf TmpMenor <= 99999 Then
                FourthLabel.Text = TmpMenor.ToString
            End If

            SixthLabel.Text = FormatNumber(StaMedia.ToString, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        End If


    End Sub

    Private Sub ConfirmarIdentidade()

        On Error Resume Next

        ' If resolving fails, the assignment is skipped and OriginalTarget keeps its previous
        ' value.
        OriginalTarget = NetworkHelper.ResolveHostName(DocumentName)

    End Sub

End Class
