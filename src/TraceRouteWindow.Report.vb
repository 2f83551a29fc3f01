Imports System.Text
Imports System.Management

Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the HTML-style report on every call and shows it in MainRichTextBox unless _isPaused
    ''' is set.
    ''' </summary>
    Private Function BuildReport() As Boolean

        ' A statement that throws is skipped and the rest still runs, so a single bad entry or
        ' label cannot stop the refresh.
        On Error Resume Next

        Dim statusLine As String = String.Empty
        If Not IsComplete Then
            _messageIndex += 1
            ' The index goes up before it is read, so it cycles 1..7, 0, and the four-frame
            ' spinner repeats twice per cycle. It moves one frame per call.
            If _messageIndex >= 8 Then
                _messageIndex = 0
            End If
            Dim spinner As String = String.Empty
            Select Case _messageIndex
                Case 0
                    spinner = "\"
                Case 1
                    spinner = "|"
                Case 2
                    spinner = "/"
                Case 3
                    spinner = "-"
                Case 4
                    spinner = "\"
                Case 5
                    spinner = "|"
                Case 6
                    spinner = "/"
                Case 7
                    spinner = "-"
            End Select
            statusLine = ResourceStrings.Texts(418) + " " + spinner
        Else
            statusLine = ResourceStrings.Texts(419) + " "
        End If

        Dim report As New StringBuilder

        With report
            .Append("<html>")
            .Append(DocumentName)
            .Append("<br>")
            .Append("<br>")
            .Append(ResourceStrings.Texts(420).Replace("@computer", OriginalTarget).Replace("@user", ResolvedTarget).Replace("@port", RangeEnd.ToString))
            .Append(":")
            .Append("<br>")
            .Append("<br>")

            Dim wrapWidth As Integer = 38
            ' Entries is keyed from 1 to match list item positions. Positions with no entry are
            ' left out.
            For i = 1 To Me.ResultsView.Items.Count
                If Entries.ContainsKey(i) Then
                    .Append(TextPadding.PadText(Entries(i).GetId().ToString, "#", 3, 1, 0))
                    With Entries(i)
                        ' In each of the three slots, Marks(k) means Counts(k) holds a reply time.
                        ' Otherwise Flags(k) chooses between "FAILED" and the "#" filler.
                        If .GetMarks()(0) Then
                            report.Append(TextPadding.PadText(.GetCounts()(0).ToString, "#", 6, 1, 0))
                            report.Append(" ")
                            report.Append(ResourceStrings.Texts(363))
                        Else
                            If .GetFlags()(0) Then
                                report.Append(TextPadding.PadText("FAILED", "#", 9, 1, 3))
                            Else
                                report.Append(TextPadding.PadText("#", "#", 9, 1, 3))
                            End If
                        End If
                        If .GetMarks()(1) Then
                            report.Append(TextPadding.PadText(.GetCounts()(1).ToString, "#", 6, 1, 0))
                            report.Append(" ")
                            report.Append(ResourceStrings.Texts(363))
                        Else
                            If .GetFlags()(1) Then
                                report.Append(TextPadding.PadText("FAILED", "#", 9, 1, 3))
                            Else
                                report.Append(TextPadding.PadText("#", "#", 9, 1, 3))
                            End If
                        End If
                        If .GetMarks()(2) Then
                            report.Append(TextPadding.PadText(.GetCounts()(2).ToString, "#", 6, 1, 0))
                            report.Append(" ")
                            report.Append(ResourceStrings.Texts(363))
                            report.Append("  ")
                        Else
                            If .GetFlags()(2) Then
                                ' This slot gets a width of 11 instead of 9 to match the two extra
                                ' spaces added after a reply in this slot.
                                report.Append(TextPadding.PadText("FAILED", "#", 11, 1, 5))
                            Else
                                report.Append(TextPadding.PadText("#", "#", 11, 1, 5))
                            End If
                        End If

                        ' The note is shown only when at least one attempt replied. The label goes
                        ' in brackets unless the note is empty or equals the label.
                        If .GetMarks()(0) Or .GetMarks()(1) Or .GetMarks()(2) Then
                            If .GetNote() <> String.Empty And .GetNote() <> .GetLabel() Then
                                Dim noteBuilder As New StringBuilder
                                With noteBuilder
                                    .Append(Entries(i).GetNote())
                                    .Append(" [")
                                    .Append(Entries(i).GetLabel().ToString())
                                    .Append("]")
                                End With
                                ' Notes wrap at 38 characters, and continuation lines are indented
                                ' by eight spaces.
                                Dim wrappedLines As String() = TextWrapper.Cwrapline(noteBuilder.ToString(), wrapWidth).ToArray()
                                report.Append(wrappedLines(0))
                                If wrappedLines.Count() > 1 Then
                                    For lineIndex = 1 To wrappedLines.Count() - 1
                                        report.Append("<br>")
                                        report.Append("        ")
                                        report.Append(wrappedLines(lineIndex))
                                    Next
                                End If
                            Else
                                report.Append(.GetLabel().ToString())
                            End If
                        Else
                            report.Append(ResourceStrings.Texts(421))
                            report.Append("...")
                        End If
                        report.Append("<br>")
                    End With
                End If
            Next

            .Append("<br>")
            .Append(statusLine)
            .Append("<br>")
            .Append("<br>")
            .Append(ResourceStrings.Texts(422).Replace("@computer", ResolvedTarget))
            .Append("<br>")
            ' The sent total adds processed, skipped and retried attempts. ErrorCount is reported
            ' as the received count.
            Dim sentTotal As Long = ProcessedCount + SkippedCount + RetryCount
            Dim percent As Double = 0

            ' With a zero total, the percentage stays 0 rather than 0/0 giving NaN. For example, 8
            ' of 10 gives 80.00.
            If _totalCount > 0 Then
                percent = (ErrorCount / _totalCount) * 100
            End If

            .Append(ResourceStrings.Texts(423).Replace("@total", _totalCount.ToString).Replace("@sent", sentTotal.ToString).Replace("@recv", ErrorCount.ToString).Replace("@percent", FormatNumber(percent, 2, TriState.True, TriState.False, TriState.True)))
            .Append("<br>")

            ' Statistics always appear once the run is paused or complete, and appear before that
            ' only if the checkbox is ticked.
            If Me.FirstCheckBox.Checked Or IsPaused Or IsComplete Then
                .Append(ResourceStrings.Texts(378))
                .Append(":")
                .Append("<br>")
                .Append(ResourceStrings.Texts(424).Replace("@up", Me.FourthLabel.Text).Replace("@down", Me.FifthLabel.Text).Replace("@ul", Me.SixthLabel.Text))
                .Append(".")
                .Append("<br>")
            End If

            Dim uptimeSeconds As Double
            If IsComplete Then
                ' Ticks are 100 ns, so *0.0001 gives ms and *0.001 gives seconds. For example,
                ' 25,000,000 ticks is 2.50 s.
                uptimeSeconds = (PausedTicks * 0.0001 * 0.001)
            Else
                ' While running, the time since LastTickMark is added to the accumulated ticks.
                uptimeSeconds = ((PausedTicks + (Now.Ticks - LastTickMark)) * 0.0001 * 0.001)
            End If

            .Append(ResourceStrings.Texts(425).Replace("@computer", FormatNumber(uptimeSeconds, 2, TriState.True, TriState.False, TriState.True)))
            .Append(".")
            .Append("<br>")
            .Append("<br>")
            .Append("</html>")
        End With

        If Not _isPaused Then
            Me.MainRichTextBox.Text = report.ToString
            ' Moving the caret to the end keeps the newest lines in view.
            Me.MainRichTextBox.SelectionStart = Me.MainRichTextBox.TextLength
        End If

    End Function

    Private Sub HandleFormClosing(ByVal e As Object, ByVal s As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        ' An enabled FirstButton means work is still pending, so it is reset before the window
        ' closes.
        If Me.FirstButton.Enabled Then
            Me.OnResetClick(e, s)
        End If

        If Me.TrayIcon.Visible Then
            Me.TrayIcon.Visible = False
        End If

    End Sub

End Class
