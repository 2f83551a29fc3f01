Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form

#Region "   Variables   "
#End Region

    ''' <summary>
    ''' Every relay handler uses On Error Resume Next, so an error in the handler it forwards to
    ''' never reaches the event source.
    ''' </summary>
    Private Sub ForwardToOpenWindowForMenuItem13(ByVal sender As Object, ByVal e As EventArgs) Handles PopupMenuItem13.Click
        On Error Resume Next
        OpenWindowForMenuItem13(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem14(ByVal sender As Object, ByVal e As EventArgs) Handles PopupMenuItem14.Click
        On Error Resume Next
        OpenWindowForMenuItem14(sender, e)
    End Sub

    Private Sub ForwardToOpenWindowForMenuItem15(ByVal sender As Object, ByVal e As EventArgs) Handles PopupMenuItem15.Click
        On Error Resume Next
        OpenWindowForMenuItem15(sender, e)
    End Sub

    Private Sub ZoomOut(ByVal sender As Object, ByVal e As EventArgs) Handles TwelfthToolStripButton.Click
        On Error Resume Next
        ' Zoom moves in whole steps between 1 and 10. Starting from a whole number, it never
        ' leaves that range.
        If MainRichTextBox.ZoomFactor > 1 Then
            MainRichTextBox.ZoomFactor -= 1
        End If
    End Sub

    Private Sub ZoomIn(ByVal sender As Object, ByVal e As EventArgs) Handles SecondToolStripButton.Click
        On Error Resume Next
        If MainRichTextBox.ZoomFactor < 10 Then
            MainRichTextBox.ZoomFactor += 1
        End If
    End Sub

    Private Sub SelectAllText(ByVal sender As Object, ByVal e As EventArgs) Handles SeventhToolStripButton.Click
        On Error Resume Next
        ' Focus is set first so the selection is shown highlighted.
        MainRichTextBox.Focus()
        MainRichTextBox.SelectionStart = 0
        MainRichTextBox.SelectionLength = MainRichTextBox.TextLength

    End Sub

    Private Sub CopyText(ByVal sender As Object, ByVal e As EventArgs) Handles ThirdToolStripButton.Click
        On Error Resume Next
        MainRichTextBox.Copy()

    End Sub

    Private Sub ShowFindDialog(ByVal sender As Object, ByVal e As EventArgs) Handles FifthToolStripButton.Click
        On Error Resume Next
        MainRichTextBox.Focus()
        ' An empty selection clears the search box instead of leaving the previous term in it.
        If String.CompareOrdinal(MainRichTextBox.SelectedText, String.Empty) <> 0 Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = MainRichTextBox.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If
        ' The search window is pointed at this text box and form before it is shown, so the first
        ' search runs against this window's results.
        My.Forms.FindDialog.AsignaRichtextBox(MainRichTextBox)
        My.Forms.FindDialog.AsignaForm(Me)
        MainRichTextBox.Focus()
        My.Forms.FindDialog.TopMost = True
        My.Forms.FindDialog.Show()
        My.Forms.FindDialog.TextBoxDescripcion.Focus()
    End Sub

    Private Sub SaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles FourthToolStripButton.Click
        On Error Resume Next
        ' SaveDocument catches its own exceptions and reports them. Errors from it never reach
        ' this handler.
        Me.SaveDocument()
    End Sub

    Private Sub OpenReportInEditor(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        Dim captureForm As New EditorWindow()
        _dataStore = New PrintableRichTextBox()
        Dim worker As System.Threading.Thread
        Dim clippy As Object
        Dim clip As Integer
        Dim launcher As PublishWorker = Nothing

        With _dataStore
            .Font = MainRichTextBox.Font
            .AppendText(vbCrLf)
            .AppendText(vbCrLf)
            .AppendText(MainRichTextBox.Text)

            ' Paste only works through the clipboard, so the user's clipboard is saved here and
            ' put back after the pastes. Only the first matching format is kept, checked in the
            ' order text, image, audio, file list. When none matches (clip = 0), the clipboard is
            ' cleared at the end.
            clippy = Nothing
            If Clipboard.ContainsText() Then
                clippy = Clipboard.GetText()
                clip = 1
            ElseIf Clipboard.ContainsImage() Then
                clippy = Clipboard.GetImage()
                clip = 2
            ElseIf Clipboard.ContainsAudio() Then
                clippy = Clipboard.GetAudioStream()
                clip = 3
            ElseIf Clipboard.ContainsFileDropList() Then
                clippy = Clipboard.GetFileDropList()
                clip = 4
            Else
                clip = 0
            End If

            .SelectionStart = 0
            .SelectionLength = 0
            ' Each Paste inserts at the caret, which then moves past what was pasted. Starting at
            ' 0, the finished page reads: first graph, separator text, second graph, two blank
            ' lines, then the results text.
            Clipboard.SetImage(FirstPictureBox.Image)
            .Paste()
            Application.DoEvents()
            Clipboard.SetText(StringLookup.GetString2(-118236826))
            .Paste()
            Application.DoEvents()
            Dim pageBitmap As New Bitmap(SecondPictureBox.Image)
            ' The second graph is scaled to SecondPictureBox's width but FirstPictureBox's height,
            ' so both graphs come out the same height on the page.
            Clipboard.SetImage(ImageHelper.ResizeImage(pageBitmap, SecondPictureBox.Width, FirstPictureBox.Height))
            .Paste()
            Application.DoEvents()

            If clip = 1 Then
                Clipboard.SetText(CStr(clippy))
            ElseIf clip = 2 Then
                Clipboard.SetImage(DirectCast(clippy, System.Drawing.Image))
            ElseIf clip = 3 Then
                Clipboard.SetAudio(DirectCast(clippy, Byte()))
            ElseIf clip = 4 Then
                Clipboard.SetFileDropList(DirectCast(clippy, System.Collections.Specialized.StringCollection))
            Else
                Clipboard.Clear()
            End If
            Application.DoEvents()
        End With

        ' _dataStore is cleared and disposed right after this call. CaptureRtf must take
        ' everything it needs from the box before returning.
        captureForm.CaptureRtf(_dataStore)
        With _dataStore
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With

        captureForm._fileName = ResourceStrings.Texts(455).Replace(StringLookup.GetString2(-118242308), DocumentName)
        launcher = New PublishWorker(launcher)
        launcher._dialog = captureForm
        worker = New System.Threading.Thread(AddressOf launcher.OpenDialog)
        ' The capture window runs on its own thread, and Windows Forms windows need a
        ' single-threaded apartment. Without STA the launch fails on that thread.
        worker.SetApartmentState(System.Threading.ApartmentState.STA)
        worker.Start()
    End Sub

    Private Sub ExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles EleventhToolStripButton.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub ShowHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles FirstToolStripButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

    Private Sub RelayStartTrace(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlayStartHideTraceroute.Click, btnHideTraceroutePlayStart.Click
        On Error Resume Next
        StartTrace(sender, e)
    End Sub

    Private Sub RelayToggleClick(ByVal sender As Object, ByVal e As EventArgs) Handles SecondButtonMenuItem.Click
        On Error Resume Next
        OnToggleClick(sender, e)
    End Sub

    Private Sub RelayResetClick(ByVal sender As Object, ByVal e As EventArgs) Handles FirstButtonMenuItem.Click
        On Error Resume Next
        OnResetClick(sender, e)
    End Sub

    Private Sub RelayOpenWindowForFirstMenuItem(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem1.Click
        On Error Resume Next
        OpenWindowForFirstMenuItem(sender, e)
    End Sub

    Private Sub RelayOpenWindowForSecondMenuItem(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem2.Click
        On Error Resume Next
        ForwardToOpenWindowForSecondMenuItem(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem3(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem3.Click
        On Error Resume Next
        ForwardToOpenWindowForMenuItem3(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem4(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem4.Click
        On Error Resume Next
        ForwardToOpenWindowForMenuItem4(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem5(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem5.Click
        On Error Resume Next
        ForwardToOpenWindowForMenuItem5(sender, e)
    End Sub

    Private Sub RelayOpenReportInEditor(ByVal sender As Object, ByVal e As EventArgs) Handles EditorDeTextoToolStripMenuItem.Click
        On Error Resume Next
        OpenReportInEditor(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem6(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem6.Click
        On Error Resume Next
        OpenWindowForMenuItem6(sender, e)
    End Sub

    Private Sub RelaySaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles GravarToolStripMenuItem.Click
        On Error Resume Next
        SaveClick(sender, e)
    End Sub

    Private Sub RelaySaveSecondaryImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles GravarGrafLinhasToolStripMenuItem.Click
        On Error Resume Next
        SaveSecondaryImageClick(sender, e)
    End Sub

    Private Sub RelaySavePrimaryImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles GravarGrafQueijoToolStripMenuItem.Click
        On Error Resume Next
        SavePrimaryImageClick(sender, e)
    End Sub

    Private Sub RelayPrintPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        On Error Resume Next
        PrintPreviewClick(sender, e)
    End Sub

    ''' <summary>
    ''' Two menu entries lead to the same preview, one through this handler and one through
    ''' RelayPrintPreviewClick.
    ''' </summary>
    Private Sub RelayPrintPreviewClickFromContextMenu(ByVal sender As Object, ByVal e As EventArgs) Handles MenuImprimir.Click
        On Error Resume Next
        PrintPreviewClick(sender, e)
    End Sub

    Private Sub RelayExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles SairToolStripMenuItem.Click
        On Error Resume Next
        ExitClick(sender, e)
    End Sub

    Private Sub RelayCopyText(ByVal sender As Object, ByVal e As EventArgs) Handles CopiarToolStripMenuItem.Click
        On Error Resume Next
        CopyText(sender, e)
    End Sub

    Private Sub RelaySelectAllText(ByVal sender As Object, ByVal e As EventArgs) Handles SeleccionarTudoToolStripMenuItem.Click
        On Error Resume Next
        SelectAllText(sender, e)
    End Sub

    Private Sub RelayShowFindDialog(ByVal sender As Object, ByVal e As EventArgs) Handles LocalizarToolStripMenuItem.Click
        On Error Resume Next
        ShowFindDialog(sender, e)
    End Sub

    Private Sub RelayZoomIn(ByVal sender As Object, ByVal e As EventArgs) Handles AmpliarToolStripMenuItem.Click
        On Error Resume Next
        ZoomIn(sender, e)
    End Sub

    Private Sub RelayZoomOut(ByVal sender As Object, ByVal e As EventArgs) Handles ReduzirToolStripMenuItem.Click
        On Error Resume Next
        ZoomOut(sender, e)
    End Sub

    Private Sub RelayShowHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles AjudaSubToolStripMenuItem.Click
        On Error Resume Next
        ShowHelpClick(sender, e)
    End Sub

    Private Sub ShowAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles AcercaToolStripMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub

    Private Sub RelayOpenWindowForMenuItem7(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem7.Click
        On Error Resume Next
        OpenWindowForMenuItem7(sender, e)
    End Sub

    Private Sub RelayLaunchToolForMenuItem8(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem8.Click
        On Error Resume Next
        LaunchToolForMenuItem8(sender, e)
    End Sub

    Private Sub RelayLaunchToolForMenuItem9(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem9.Click
        On Error Resume Next
        LaunchToolForMenuItem9(sender, e)
    End Sub

    Private Sub RelayLaunchToolForMenuItem10(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem10.Click
        On Error Resume Next
        LaunchToolForMenuItem10(sender, e)
    End Sub

    Private Sub RelayLaunchToolForMenuItem11(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem11.Click
        On Error Resume Next
        LaunchToolForMenuItem11(sender, e)
    End Sub

    Private Sub RelayLaunchToolForMenuItem12(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem12.Click
        On Error Resume Next
        LaunchToolForMenuItem12(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem13(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem13.Click
        On Error Resume Next
        OpenWindowForMenuItem13(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem14(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem14.Click
        On Error Resume Next
        OpenWindowForMenuItem14(sender, e)
    End Sub

    Private Sub RelayOpenWindowForMenuItem15(ByVal sender As Object, ByVal e As EventArgs) Handles ToolMenuItem15.Click
        On Error Resume Next
        OpenWindowForMenuItem15(sender, e)
    End Sub

    '   Save Picture #1
    Private Sub SavePrimaryImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles FourthPictureBox.Click
        On Error Resume Next
        ' The file name is emptied so SaveImage takes its dialog path and builds a fresh default
        ' name.
        ImageSaveDialog.FileName = String.Empty
        Me.SaveImage(SecondPictureBox, ResourceStrings.Texts(387), String.Empty)
    End Sub

    '   Save Picture #2
    Private Sub SaveSecondaryImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles ThirdPictureBox.Click
        On Error Resume Next
        ImageSaveDialog.FileName = String.Empty
        Me.SaveImage(FirstPictureBox, ResourceStrings.Texts(388), String.Empty)
    End Sub

    Private Sub SaveImage(ByVal picture As PictureBox, ByVal label As String, ByVal path As String)
        Try
            With Me.ImageSaveDialog

                ' A non-empty path means the caller already chose the file. The image is saved
                ' straight to it without showing the dialog.
                If path <> String.Empty Then
                    .FileName = path
                    .InitialDirectory = .FileName
                    picture.Image.Save(.FileName)



                Else
                    ' Default name pattern: prefix_label_name_year-month-week_hour separator
                    ' minute. For example, DocumentName "a.b" becomes "ab". The year keeps all
                    ' four digits, and the third date part is the week of the year, not the day.
                    Dim strSaveName As New System.Text.StringBuilder()
                    strSaveName.Append(ResourceStrings.Texts(456))
                    strSaveName.Append("_"c)
                    strSaveName.Append(label)
                    strSaveName.Append("_"c)
                    strSaveName.Append(DocumentName.Replace(".", String.Empty))
                    strSaveName.Append("_"c)
                    strSaveName.Append(Year(Now).ToString("00"))
                    strSaveName.Append("-"c)
                    strSaveName.Append(Month(Now).ToString("00"))
                    strSaveName.Append("-"c)
                    strSaveName.Append(DatePart("d", Now).ToString("00"))
                    strSaveName.Append("_"c)
                    strSaveName.Append(Hour(Now).ToString("00"))
                    strSaveName.Append(ResourceStrings.Texts(391))
                    strSaveName.Append(Minute(Now).ToString("00"))

                    .FileName = strSaveName.ToString()
                    .InitialDirectory = .FileName
                    ' If OK is returned with an empty file name, the dialog is shown again. Cancel
                    ' saves nothing.
                    If .ShowDialog() = DialogResult.OK Then
                        If .FileName = String.Empty Then
                            Me.SaveImage(picture, label, String.Empty)
                        Else
                            picture.Image.Save(.FileName)
                        End If
                    End If
                    ' The file name is reset so the next save starts from a freshly built default.
                    .FileName = String.Empty
                End If
            End With
        Catch ex As Exception
            ' Every failure ends here with the same message, including a PictureBox with no image.
            MsgBox(ResourceStrings.Texts(390), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub

    '   Save RichTextBox
    Private Sub SaveDocument()
        Try
            With Me.SaveDialog
                ' strSecond holds the day of the month from DatePart("d"). It fills the third
                ' date slot in both the report timestamp and the default file name.
                Dim strSecond As String = DatePart("d", Now).ToString("00")
                Dim strMonth As String = Month(Now).ToString("00")
                Dim strYear As String = Year(Now).ToString("00")
                Dim strHours As String = Hour(Now).ToString("00")
                Dim strMin As String = Minute(Now).ToString("00")
                Dim strSec As String = Second(Now).ToString("00")

                Dim strFullTime As New System.Text.StringBuilder()
                strFullTime.Append(strYear)
                strFullTime.Append("-"c)
                strFullTime.Append(strMonth)
                strFullTime.Append("-"c)
                strFullTime.Append(strSecond)
                strFullTime.Append(" "c)
                strFullTime.Append(strHours)
                strFullTime.Append(":"c)
                strFullTime.Append(strMin)
                strFullTime.Append(":"c)
                strFullTime.Append(strSec)

                Dim strFullTime2 As String = strFullTime.ToString()

                Dim strShort As String = DocumentName.Replace(".", String.Empty)
                Dim strDefault As New System.Text.StringBuilder()
                strDefault.Append(ResourceStrings.Texts(456))
                strDefault.Append("_All_")
                strDefault.Append(strShort)
                strDefault.Append("_"c)
                strDefault.Append(strYear)
                strDefault.Append("-"c)
                strDefault.Append(strMonth)
                strDefault.Append("-"c)
                strDefault.Append(strSecond)
                strDefault.Append("_"c)
                strDefault.Append(strHours)
                strDefault.Append(ResourceStrings.Texts(391))
                strDefault.Append(strMin)

                ' "/" is not allowed in Windows file names, so it is swapped for a resource text
                ' before the name reaches the dialog.
                Dim strDefaultG As String = strDefault.ToString().Replace("/", ResourceStrings.Texts(189))

                Me.SaveDialog.FileName = strDefaultG
                .InitialDirectory = .FileName
                If .ShowDialog() = DialogResult.OK Then

                    ' FilterIndex is 1-based: 3 is plain text, 2 is HTML, and any other value is
                    ' RTF. For plain text the user must confirm first. Cancel reopens the save
                    ' dialog through recursion rather than abandoning the save.
                    If (.FilterIndex = 3) AndAlso ((MsgBox(ResourceStrings.Texts(269), MsgBoxStyle.OkCancel, StringLookup.GetString2(-118237672) + ResourceStrings.Texts(270)) = MsgBoxResult.Cancel)) Then
                        Me.SaveDocument()
                        Return
                    ElseIf (.FilterIndex = 3) Then

                        MainRichTextBox.SaveFile(.FileName, RichTextBoxStreamType.TextTextOleObjs)

                    ElseIf (.FilterIndex = 2) Then

                        Dim strFileNamePic As String = .FileName

                        ' The two graph file names take the place of the chosen name's extension,
                        ' so they never equal the report's own name.
                        Dim strFileNamePic2 As String = IO.Path.ChangeExtension(strFileNamePic, Nothing) + StringLookup.GetString2(-118228980) + ResourceStrings.Texts(392) + ".png"
                        Dim strSaveX_Name As String = IO.Path.ChangeExtension(strFileNamePic, Nothing) + StringLookup.GetString2(-118228980) + ResourceStrings.Texts(393) + ".png"

                        ' The HTML refers to the images by file name only, the last segment after
                        ' "\". The report and both PNGs must stay in the same folder for the links
                        ' to resolve.
                        Dim vaPathSplited() As String = strFileNamePic2.Split("\")
                        Dim vaImageNameOnly As String = vaPathSplited(vaPathSplited.Count() - 1)

                        Dim vaPathSplited2() As String = strSaveX_Name.Split("\")
                        Dim vaImageNameOnly2 As String = vaPathSplited2(vaPathSplited2.Count() - 1)

                        Dim strReport As New System.Text.StringBuilder()

                        ' The results text is split on line feeds, and each line is written
                        ' followed by the same markup string. A trailing CR from a CRLF stays at
                        ' the end of its line.
                        Dim statsB() As String = MainRichTextBox.Text.Split(vbLf)
                        strReport.Append("<!DOCTYPE html>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<html>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<head>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<title>" + ResourceStrings.Texts(394) + "</title>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<style>")
                        strReport.Append(vbCrLf)
                        strReport.Append("th,td,p,body")
                        strReport.Append(vbCrLf)
                        strReport.Append("{")
                        strReport.Append(vbCrLf)
                        strReport.Append("font-family:Tahoma;")
                        strReport.Append(vbCrLf)
                        strReport.Append("text-align:center;")
                        strReport.Append(vbCrLf)
                        strReport.Append("}")
                        strReport.Append(vbCrLf)
                        strReport.Append("</style>")
                        strReport.Append(vbCrLf)
                        strReport.Append("</head>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<body>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<br>")
                        strReport.Append(vbCrLf)
                        strReport.Append("<p>")
                        strReport.Append(vbCrLf)
                        strReport.Append(StringLookup.GetString2(-118228309))
                        strReport.Append(ResourceStrings.Texts(395))
                        strReport.Append(StringLookup.GetString2(-118228324))
                        strReport.Append(vbCrLf)

                        Dim strRexStats As New System.Text.StringBuilder()
                        strRexStats.Append(ResourceStrings.Texts(457))
                        strRexStats.Append("<a href=")
                        strRexStats.Append(DocumentName)
                        strRexStats.Append("> ")
                        strRexStats.Append(strFullTime2)
                        Dim strResStats As String = strRexStats.ToString()

                        strReport.Append(StringLookup.GetString2(-118227630))
                        strReport.Append(strResStats)
                        strReport.Append(StringLookup.GetString2(-118227634))
                        strReport.Append(vbCrLf)
                        strReport.Append(StringLookup.GetString2(-118227672))
                        strReport.Append(vaImageNameOnly)
                        strReport.Append(StringLookup.GetString2(-118227685))
                        strReport.Append(ResourceStrings.Texts(396))
                        strReport.Append(StringLookup.GetString2(-118227701))
                        strReport.Append(vbCrLf)
                        strReport.Append(StringLookup.GetString2(-118227672))
                        strReport.Append(vaImageNameOnly2)
                        strReport.Append(StringLookup.GetString2(-118227685))
                        strReport.Append(ResourceStrings.Texts(397))
                        strReport.Append(StringLookup.GetString2(-118227489))
                        strReport.Append(vbCrLf)
                        strReport.Append(StringLookup.GetString2(-118227564))

                        For Each s As String In statsB
                            strReport.Append(System.Net.WebUtility.HtmlEncode(s))
                            strReport.Append(StringLookup.GetString2(-118227571))
                            strReport.Append(vbLf)
                        Next

                        strReport.Append(StringLookup.GetString2(-118227850))
                        strReport.Append(vbCrLf)

                        strRexStats = New System.Text.StringBuilder()
                        strRexStats.Append(ResourceStrings.Texts(193))
                        strRexStats.Append(StringLookup.GetString2(-118237091))
                        strResStats = strRexStats.ToString()

                        strReport.Append(StringLookup.GetString2(-118227860))
                        strReport.Append(strResStats)
                        strReport.Append(StringLookup.GetString2(-118227634))
                        strReport.Append(vbCrLf)
                        strReport.Append("</body>")
                        strReport.Append(vbCrLf)
                        strReport.Append("</html>")

                        Dim strReportToSave As String = strReport.ToString()
                        FileWriter.WriteText(.FileName, strReportToSave)
                        ' The images are written after the report, each with an explicit path.
                        ' That makes SaveImage write directly and never open its dialog.
                        Me.SaveImage(FirstPictureBox, strFileNamePic2, strFileNamePic2)
                        Me.SaveImage(SecondPictureBox, strSaveX_Name, strSaveX_Name)


                    Else

                        Dim clippy As Object = Nothing
                        Dim clip As Integer
                        If Clipboard.ContainsText() Then
                            clippy = Clipboard.GetText()
                            clip = 1
                        ElseIf Clipboard.ContainsImage() Then
                            clippy = Clipboard.GetImage()
                            clip = 2
                        ElseIf Clipboard.ContainsAudio() Then
                            clippy = Clipboard.GetAudioStream()
                            clip = 3
                        ElseIf Clipboard.ContainsFileDropList() Then
                            clippy = Clipboard.GetFileDropList()
                            clip = 4
                        Else
                            clip = 0
                        End If

                        ' The first graph is drawn scaled into a bitmap the size of
                        ' SecondPictureBox, so both graphs in the RTF share one size.
                        Dim bmp As New Bitmap(SecondPictureBox.Width, SecondPictureBox.Height)
                        Dim g As Graphics = Graphics.FromImage(bmp)
                        g.DrawImage(FirstPictureBox.Image, 0, 0, SecondPictureBox.Width, SecondPictureBox.Height)

                        Dim TestRichTextBox As New RichTextBox()
                        Dim er = TestRichTextBox

                        er.Font = MainRichTextBox.Font
                        er.Clear()
                        Clipboard.SetImage(bmp)
                        ' The caret is moved to the end before every paste, so each image is
                        ' appended after the content already there.
                        er.SelectionStart = er.TextLength
                        er.SelectionLength = 0
                        er.Paste()
                        Application.DoEvents()
                        er.AppendText(StringLookup.GetString2(-118236826))


                        Clipboard.SetImage(SecondPictureBox.Image)
                        er.SelectionStart = er.TextLength
                        er.SelectionLength = 0
                        er.Paste()
                        Application.DoEvents()
                        er.SelectionStart = er.TextLength
                        er.SelectionLength = 0
                        Application.DoEvents()
                        er.AppendText(vbCrLf)

                        er.AppendText(vbCrLf)
                        er.AppendText(MainRichTextBox.Text)

                        er.SaveFile(Me.SaveDialog.FileName, RichTextBoxStreamType.RichText)

                        er = Nothing
                        TestRichTextBox.Dispose()

                        ' The user's clipboard is restored only when everything above succeeds. If
                        ' an exception jumps to the Catch, the clipboard keeps the last pasted
                        ' graph.
                        If clip = 1 Then
                            Clipboard.SetText(CStr(clippy))
                        ElseIf clip = 2 Then
                            Clipboard.SetImage(DirectCast(clippy, System.Drawing.Image))
                        ElseIf clip = 3 Then
                            Clipboard.SetAudio(DirectCast(clippy, Byte()))
                        ElseIf clip = 4 Then
                            Clipboard.SetFileDropList(DirectCast(clippy, System.Collections.Specialized.StringCollection))
                        Else
                            Clipboard.Clear()
                        End If

                    End If
                End If
            End With


        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub

    Private Sub PrintPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles SixthToolStripButton.Click

        Try
            Dim kk As New PrintPreviewDialog()

            With kk
                .Width = 900
                .Height = 700
                .Document = Me.PrintDocument1
                .Text = ResourceStrings.Texts(196)
                ' Zoom 1 shows the page at 100 percent.
                .PrintPreviewControl.Zoom = 1
                ' Fixed3D stops the preview window from being resized away from 900 by 700.
                .FormBorderStyle = FormBorderStyle.Fixed3D
                PrintFromToolBar(kk)
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try
    End Sub


End Class
