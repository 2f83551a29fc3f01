Imports System.Threading
Imports System.Drawing.Printing

Partial Friend NotInheritable Class MainWindow
    Inherits Form

    Private _currentCount As Integer
    ''' <summary>
    ''' This is the page number of the page being printed. It is reset to 0 after the last page.
    ''' </summary>
    Private _pageNumber As Integer
    Private _printStamp As String

    ''' <summary>
    ''' This saves the report under a date-stamped default name, in one of three formats chosen by
    ''' the dialog's filter: plain text, a web page with two chart image files, or rich text with
    ''' both charts embedded.
    ''' </summary>
    Private Sub SaveReport()
        Try
            Dim dialog As SaveFileDialog = _saveDialog
            Dim reportBox As New RichTextBox()
            reportBox.AppendText(BuildReport(False))
            Dim dayText As String = DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547))
            Dim monthText As String = Month(Now).ToString(StringLookup.GetString2(-118228547))
            Dim yearText As String = Year(Now).ToString(StringLookup.GetString2(-118228547))
            Dim hourText As String = Hour(Now).ToString(StringLookup.GetString2(-118228547))
            Dim minuteText As String = Minute(Now).ToString(StringLookup.GetString2(-118228547))
            Dim secondText As String = Second(Now).ToString(StringLookup.GetString2(-118228547))
            Dim stamp As String
            Dim builder As Text.StringBuilder

            ' This timestamp, in year-month-day hour:minute:second order, is reused in the web
            ' page title.
            builder = New Text.StringBuilder()
            builder.Append(yearText)
            builder.Append("-"c)
            builder.Append(monthText)
            builder.Append("-"c)
            builder.Append(dayText)
            builder.Append(" "c)
            builder.Append(hourText)
            builder.Append(":"c)
            builder.Append(minuteText)
            builder.Append(":"c)
            builder.Append(secondText)
            stamp = builder.ToString()

            ' The default file name carries the date and the hour and minute, but not the seconds.
            builder = New Text.StringBuilder()
            builder.Append(ResourceStrings.Texts(389))
            builder.Append(StringLookup.GetString2(-118299259))
            builder.Append("_"c)
            builder.Append(yearText)
            builder.Append("-"c)
            builder.Append(monthText)
            builder.Append("-"c)
            builder.Append(dayText)
            builder.Append("_"c)
            builder.Append(hourText)
            builder.Append(ResourceStrings.Texts(391))
            builder.Append(minuteText)
            Dim defaultName As String = builder.ToString.Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(189))

            dialog.FileName = defaultName
            dialog.InitialDirectory = dialog.FileName

            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' FilterIndex is one-based. The third filter writes plain text, but only after the
                ' user confirms the warning.
                If dialog.FilterIndex = 3 Then
                    If MsgBox(ResourceStrings.Texts(269), MsgBoxStyle.OkCancel, StringLookup.GetString2(-118237672) & ResourceStrings.Texts(270)) = MsgBoxResult.Cancel Then
                        ' Cancel reopens the dialog through a fresh call, which builds a new
                        ' default name. The Return keeps this call from saving as well.
                        SaveReport()
                        Return
                    End If
                End If
                If dialog.FilterIndex = 3 Then
                    ' reportBox holds only the report text from BuildReport(False), so no charts go into
                    ' this format.
                    reportBox.SaveFile(dialog.FileName, RichTextBoxStreamType.TextTextOleObjs)
                ElseIf dialog.FilterIndex = 2 Then
                    ' Both image paths take the place of the chosen file name's extension, so they
                    ' never equal the page path.
                    Dim lineChartPath As String = IO.Path.ChangeExtension(dialog.FileName, Nothing) & StringLookup.GetString2(-118228980) & ResourceStrings.Texts(392) & StringLookup.GetString2(-118228748)
                    Dim pieChartPath As String = IO.Path.ChangeExtension(dialog.FileName, Nothing) & StringLookup.GetString2(-118228980) & ResourceStrings.Texts(393) & StringLookup.GetString2(-118228748)

                    ' Only the last path segment goes into the page. The images must therefore be
                    ' saved in the same folder as the page for its references to resolve.
                    Dim parts As String() = lineChartPath.Split("\"c)
                    Dim lineChartFileName As String = parts(parts.Count - 1)
                    parts = pieChartPath.Split("\"c)
                    Dim pieChartFileName As String = parts(parts.Count - 1)

                    Dim page As New Text.StringBuilder()
                    Dim titleBuilder As Text.StringBuilder
                    Dim title As String

                    With page
                        .Append(StringLookup.GetString2(-118228767))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228828))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228845))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228834))
                        .Append(ResourceStrings.Texts(394))
                        .Append(StringLookup.GetString2(-118228158))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228147))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228190))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228014))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228033))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228088))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228375))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228395))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228228))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228288))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228275))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228291))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228309))
                        .Append(ResourceStrings.Texts(395))
                        .Append(StringLookup.GetString2(-118228324))
                        .Append(StringLookup.GetString2(-118243313))
                        titleBuilder = New Text.StringBuilder()
                        If _mainTable.Items.Count > 0 Then
                            titleBuilder.Append(ResourceStrings.Texts(400).Replace(StringLookup.GetString2(-118242308), _mainTable.Items.Count.ToString))
                        Else
                            titleBuilder.Append(ResourceStrings.Texts(401).Replace(StringLookup.GetString2(-118242308), _mainTable.Items.Count.ToString))
                        End If
                        titleBuilder.Append(StringLookup.GetString2(-118243281))
                        titleBuilder.Append(stamp)
                        title = titleBuilder.ToString
                        .Append(StringLookup.GetString2(-118227630))
                        .Append(title)
                        .Append(StringLookup.GetString2(-118227634))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227672))
                        .Append(lineChartFileName)
                        .Append(StringLookup.GetString2(-118227685))
                        .Append(ResourceStrings.Texts(396))
                        .Append(StringLookup.GetString2(-118227701))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227672))
                        .Append(pieChartFileName)
                        .Append(StringLookup.GetString2(-118227685))
                        .Append(ResourceStrings.Texts(397))
                        .Append(StringLookup.GetString2(-118227489))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227564))
                        .Append(BuildReport(True))
                        .Append(StringLookup.GetString2(-118227850))
                        .Append(StringLookup.GetString2(-118243313))
                        titleBuilder = New Text.StringBuilder()
                        titleBuilder.Append(ResourceStrings.Texts(193) & StringLookup.GetString2(-118237091))
                        title = titleBuilder.ToString
                        .Append(StringLookup.GetString2(-118227860))
                        .Append(title)
                        .Append(StringLookup.GetString2(-118227634))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227891))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227909))
                    End With

                    ' The page is written before the two images. A failure while saving an image
                    ' leaves the page on disk without it.
                    FileWriter.WriteText(dialog.FileName, page.ToString)
                    SaveImageFile(_lineChartBox, lineChartPath, lineChartPath)
                    SaveImageFile(_pieChartBox, pieChartPath, pieChartPath)
                Else
                    ' The clipboard is about to be used to paste both charts into the rich text
                    ' box. Its current contents are kept so they can be restored afterwards. Only
                    ' the first matching format, checked in this order, is saved and put back.
                    Dim clipboardData As Object = Nothing
                    Dim clipboardFormat As Integer
                    If Clipboard.ContainsText Then
                        clipboardData = Clipboard.GetText()
                        clipboardFormat = 1
                    ElseIf Clipboard.ContainsImage Then
                        clipboardData = Clipboard.GetImage()
                        clipboardFormat = 2
                    ElseIf Clipboard.ContainsAudio Then
                        clipboardData = Clipboard.GetAudioStream()
                        clipboardFormat = 3
                    ElseIf Clipboard.ContainsFileDropList Then
                        clipboardData = Clipboard.GetFileDropList()
                        clipboardFormat = 4
                    Else
                        clipboardFormat = 0
                    End If
                    ' The second chart is redrawn scaled to the first chart's picture size, so
                    ' both images appear at the same size.
                    Dim chartImage As New Bitmap(_pieChartBox.Width, _pieChartBox.Height)
                    Dim chartGraphics As Graphics = Graphics.FromImage(chartImage)
                    chartGraphics.DrawImage(_lineChartBox.Image, 0, 0, _pieChartBox.Width, _pieChartBox.Height)
                    Dim targetBox As New RichTextBox()
                    With targetBox
                        .Font = reportBox.Font
                        .Clear()
                        Clipboard.SetImage(chartImage)
                        ' Moving the caret to the end before each paste keeps the images and text
                        ' in the order they were added.
                        .SelectionStart = .TextLength
                        .SelectionLength = 0
                        .Paste()
                        Application.DoEvents()
                        .AppendText(StringLookup.GetString2(-118236826))
                        Clipboard.SetImage(_pieChartBox.Image)
                        .SelectionStart = .TextLength
                        .SelectionLength = 0
                        .Paste()
                        Application.DoEvents()
                        .SelectionStart = .TextLength
                        .SelectionLength = 0
                        Application.DoEvents()

                        .AppendText(StringLookup.GetString2(-118243313))
                        .AppendText(StringLookup.GetString2(-118243313))
                        .AppendText(reportBox.Text)
                        ' Saving as RichText keeps the pasted images. The plain text of the report
                        ' follows them.
                        .SaveFile(dialog.FileName, RichTextBoxStreamType.RichText)
                    End With
                    targetBox.Dispose()

                    ' The clipboard is restored whatever format was saved. If no known format was
                    ' found, it is cleared so the chart image does not remain there.
                    If clipboardFormat = 1 Then
                        Clipboard.SetText(CType(clipboardData, String))
                    ElseIf clipboardFormat = 2 Then
                        Clipboard.SetImage(CType(clipboardData, Image))
                    ElseIf clipboardFormat = 3 Then
                        Clipboard.SetAudio(CType(clipboardData, Byte()))
                    ElseIf clipboardFormat = 4 Then
                        Clipboard.SetFileDropList(CType(clipboardData, Specialized.StringCollection))
                    Else
                        Clipboard.Clear()
                    End If
                End If
            End If
            dialog = Nothing
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub
    ''' <summary>
    ''' Every menu handler below forwards to an action with On Error Resume Next. An exception in
    ''' the action is ignored and the click returns normally.
    ''' </summary>
    Private Sub OnStartPingClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _startPingMenuItem.Click, _startPingButton.Click, _pingButton.Click
        On Error Resume Next
        StartScan(sender, e)
    End Sub
    Private Sub OnPausePingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pausePingsMenuItem.Click, _pausePingButton.Click, _pauseButton.Click
        On Error Resume Next
        TogglePause(sender, e)
    End Sub
    Private Sub OnStopPingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _stopPingsMenuItem.Click, _stopPingButton.Click, _stopButton.Click
        On Error Resume Next
        CancelScan(sender, e)
    End Sub
    Private Sub OnPingHostMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pingHostMenuItem.Click
        On Error Resume Next
        OpenSelectedForPing(sender, e)
    End Sub
    Private Sub OnTraceRouteMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _traceRouteMenuItem.Click
        On Error Resume Next
        OnToolBarTraceRouteClick(sender, e)
    End Sub
    Private Sub OnResolveDnsMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _resolveDnsMenuItem.Click
        On Error Resume Next
        OnToolBarResolveDnsClick(sender, e)
    End Sub
    Private Sub OnWhoisMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _whoisMenuItem.Click
        On Error Resume Next
        OnToolBarWhoisClick(sender, e)
    End Sub
    Private Sub OnPortScanMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _portScanMenuItem.Click
        On Error Resume Next
        OnToolBarPortScanClick(sender, e)
    End Sub
    Private Sub OnTextEditorMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _textEditorMenuItem.Click
        On Error Resume Next
        OpenReportInEditor(sender, e)
    End Sub
    Private Sub OnWmiQueriesMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _wmiQueriesMenuItem.Click
        On Error Resume Next
        OpenSelectedForWmi(sender, e)
    End Sub
    Private Sub OnSaveMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveMenuItem.Click
        On Error Resume Next
        OnSaveReportClick(sender, e)
    End Sub
    Private Sub OnPrintPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _printMenuItem.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub
    Private Sub OnPrintPreviewMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _previewMenuItem.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub
    Private Sub OnExitMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _exitMenuItem.Click
        On Error Resume Next
        OnExitClick(sender, e)
    End Sub
    Private Sub OnCopyMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _copyMenuItem.Click
        On Error Resume Next
        OnToolBarCopyClick(sender, e)
    End Sub
    Private Sub OnSelectAllMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _selectAllMenuItem.Click
        On Error Resume Next
        OnToolBarSelectAllClick(sender, e)
    End Sub
    Private Sub OnFindMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _findMenuItem.Click
        On Error Resume Next
        FindInList(sender, e)
    End Sub
    Private Sub OnHelpMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpSubMenuItem.Click
        On Error Resume Next
        OnToolBarHelpClick(sender, e)
    End Sub
    Private Sub ShowInfoMessage(ByVal sender As Object, ByVal e As System.EventArgs) Handles _aboutMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub
    Private Sub OnBrowseMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _browseMenuItem.Click
        On Error Resume Next
        OpenSelectedForBrowse(sender, e)
    End Sub
    Private Sub OnRemoteDesktopMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _remoteDesktopMenuItem.Click
        On Error Resume Next
        LaunchRemoteDesktopForSelected(sender, e)
    End Sub
    Private Sub OnSshMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _sshMenuItem.Click
        On Error Resume Next
        LaunchSshForSelected(sender, e)
    End Sub
    Private Sub OnTelnetMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _telnetMenuItem.Click
        On Error Resume Next
        LaunchTelnetForSelected(sender, e)
    End Sub
    Private Sub OnRloginMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _rloginMenuItem.Click
        On Error Resume Next
        LaunchRloginForSelected(sender, e)
    End Sub
    Private Sub OnRawMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _rawMenuItem.Click
        On Error Resume Next
        LaunchRawForSelected(sender, e)
    End Sub
    Private Sub OnAlexaMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _alexaMenuItem.Click
        On Error Resume Next
        OpenSelectedForAlexa(sender, e)
    End Sub
    Private Sub OnInternetArchiveMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _internetArchiveMenuItem.Click
        On Error Resume Next
        OpenSelectedForInternetArchive(sender, e)
    End Sub
    Private Sub OnSearchEngineMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchEngineMenuItem.Click
        On Error Resume Next
        OpenSelectedForSearchEngine(sender, e)
    End Sub
    ''' <summary>
    ''' This brings the window back from the tray. Clearing the flag ends the wait loop started by
    ''' HideToTrayAndWait.
    ''' </summary>
    Private Sub RestoreFromTray(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _notifyIcon.MouseClick
        On Error Resume Next
        _notifyIcon.Visible = False
        _isInitialized = False
        Show()
    End Sub
    ''' <summary>
    ''' This hides the window to the tray and does not return until RestoreFromTray clears the
    ''' flag. Messages keep being pumped meanwhile, and Sleep keeps the loop from running at full
    ''' CPU.
    ''' </summary>
    Private Sub HideToTrayAndWait(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolBarSystemTrayButton.Click
        On Error Resume Next
        _isInitialized = True
        _notifyIcon.Text = Me.Text
        _notifyIcon.Visible = True
        Hide()
        While _isInitialized
            Thread.Sleep(10)
            Application.DoEvents()
        End While
    End Sub
    Private Sub OnSystemTrayMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _systemTrayMenuItem.Click
        On Error Resume Next
        HideToTrayAndWait(sender, e)
    End Sub
    ''' <summary>
    ''' This shows the preview for _printDocument in a fixed 900 by 700 dialog at 100 percent zoom. A failure
    ''' shows a single error message.
    ''' </summary>
    Private Sub ShowPrintPreview(ByVal sender As Object, ByVal e As System.EventArgs) Handles _printContextItem.Click
        Try
            Dim previewDialog As New PrintPreviewDialog()
            With previewDialog
                .Width = 900
                .Height = 700
                .Document = _printDocument
                .Text = ResourceStrings.Texts(196)
                .PrintPreviewControl.Zoom = 1
                .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
                PrintFromToolBar(previewDialog)
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try
    End Sub
    ''' <summary>
    ''' This prepares a print job. The start index is reset to 0, and the report, preceded by two
    ''' blank lines, is appended to _printBox. The charts are then pasted at the top. The
    ''' content is appended rather than replaced, so the box must be cleared after each job.
    ''' </summary>
    Private Sub PreparePrintJob(ByVal sender As Object, ByVal e As PrintEventArgs) Handles _printDocument.BeginPrint
        On Error Resume Next
        _printOffset = 0
        With _printBox
            .Font = New Drawing.Font(StringLookup.GetString2(-118229929), 9, FontStyle.Bold)
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(StringLookup.GetString2(-118243313))
            .AppendText(BuildReport(False))
            .DetectUrls = False
            .AppendText(StringLookup.GetString2(-118243313))
            Dim pageSettings As Drawing.Printing.PageSettings = _printDocument.DefaultPageSettings
            ' Each margin is capped independently, at 35 on the right and 70 on the left, in
            ' hundredths of an inch. Smaller margins are left as they are.
            If pageSettings.Margins.Right > 35 Then pageSettings.Margins.Right = 35
            If pageSettings.Margins.Left > 70 Then pageSettings.Margins.Left = 70
            ' For example, a printable width of 827 with margins of 70 and 35 gives printWidth = 722.
            Dim printWidth As Integer = (pageSettings.PrintableArea.Width - (pageSettings.Margins.Left + pageSettings.Margins.Right))
            pageSettings = Nothing
            Dim gap As Integer = 5
            ' Each chart gets half the width left after the gap, clamped to 200..350. VB's "/"
            ' divides as floating point and rounds to even on assignment. For example, printWidth = 600
            ' gives pictureWidth = 297.5, which rounds to 298.
            Dim pictureWidth As Integer = ((printWidth - gap) / 2)
            If pictureWidth > 350 Then pictureWidth = 350
            If pictureWidth < 200 Then pictureWidth = 200
            Dim pictureHeight As Integer
            ' When pictureWidth already matches the first picture's width, that picture's current height is
            ' used instead of the ratio.
            If pictureWidth <> _lineChartBox.Width Then
                ' The height keeps the 350:230 proportion of the full-size chart. For example, pictureWidth
                ' = 298 gives 298 * 230 / 350 = 195.8, so pictureHeight = 196.
                pictureHeight = CInt(pictureWidth * 230 / 350)
            Else
                pictureHeight = _lineChartBox.Height
            End If
            Dim lineChart As New Bitmap(_lineChartBox.Image)
            Dim lineChartResized As Bitmap = New Bitmap(ImageHelper.ResizeImage(lineChart, pictureWidth, pictureHeight))
            Dim pieChart As Bitmap = New Bitmap(_pieChartBox.Image)
            Dim pieChartResized As Bitmap = New Bitmap(ImageHelper.ResizeImage(pieChart, pictureWidth, pictureHeight))
            Dim combinedImage As Bitmap = ImageHelper.CombineImages(lineChartResized, pieChartResized, gap, pictureWidth, pictureHeight, False)
            Dim clipboardData As Object = Nothing
            Dim clipboardFormat As Integer
            If Clipboard.ContainsText Then
                clipboardData = Clipboard.GetText()
                clipboardFormat = 1
            ElseIf Clipboard.ContainsImage Then
                clipboardData = Clipboard.GetImage()
                clipboardFormat = 2
            ElseIf Clipboard.ContainsAudio Then
                clipboardData = Clipboard.GetAudioStream()
                clipboardFormat = 3
            ElseIf Clipboard.ContainsFileDropList Then
                clipboardData = Clipboard.GetFileDropList()
                clipboardFormat = 4
            Else
                clipboardFormat = 0
            End If
            ' The combined chart bitmap goes in through the clipboard and is pasted at position 0.
            ' This puts it above the two blank lines and the report text.
            Clipboard.SetImage(combinedImage)
            .SelectionStart = 0
            .SelectionLength = 0
            .Paste()
            Application.DoEvents()
            ' The clipboard is put back after pasting. When nothing was recognized earlier, it is
            ' cleared so the chart bitmap does not stay there.
            If clipboardFormat = 1 Then
                Clipboard.SetText(CType(clipboardData, String))
            ElseIf clipboardFormat = 2 Then
                Clipboard.SetImage(CType(clipboardData, Image))
            ElseIf clipboardFormat = 3 Then
                Clipboard.SetAudio(CType(clipboardData, Byte()))
            ElseIf clipboardFormat = 4 Then
                Clipboard.SetFileDropList(CType(clipboardData, Specialized.StringCollection))
            Else
                Clipboard.Clear()
            End If
            Application.DoEvents()
            combinedImage.Dispose()
            pieChartResized.Dispose()
            pieChart.Dispose()
            lineChartResized.Dispose()
            lineChart.Dispose()
        End With
        ' The logo is loaded once per job. _logoImage is set only when HasImage() returns True, and it
        ' keeps its previous value otherwise.
        If Preferences.OptionEnabledD Then
            _logoSource = New ImageSource(Preferences.SecondaryHost)
            If _logoSource.HasImage() Then
                _logoImage = New Bitmap(_logoSource.GetImagePath())
            End If
        End If
    End Sub
    ''' <summary>
    ''' This runs once per printed page. _pageNumber is incremented before anything is drawn, so
    ''' the first page is numbered 1.
    ''' </summary>
    Private Sub DrawPageContent(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles _printDocument.PrintPage
        On Error Resume Next
        Dim areaHeight As Integer
        Dim printFont As Drawing.Font
        Dim lineFormat As New StringFormat(StringFormatFlags.LineLimit)
        _pageNumber += 1
        Dim areaWidth As Integer
        Dim pageText As String
        ' The title stamp is built only on the first page and reused on later pages, so every page
        ' shows the same time.
        If _pageNumber = 1 Then
            Dim stampBuilder As New Text.StringBuilder
            With stampBuilder
                .Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(" "c)
                .Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
                _printStamp = .ToString
                _printStamp = DateTime.Now.ToString
            End With

        End If
        _printDocument.DefaultPageSettings.Landscape = False
        Dim textBuilder As New Text.StringBuilder
        ' The singular or plural wording is chosen by whether the list has more than one item.
        If _mainTable.Items.Count > 1 Then
            textBuilder.Append(ResourceStrings.Texts(402).Replace(StringLookup.GetString2(-118242308), _mainTable.Items.Count.ToString))
        Else
            textBuilder.Append(ResourceStrings.Texts(403).Replace(StringLookup.GetString2(-118242308), _mainTable.Items.Count.ToString))
        End If
        textBuilder.Append(StringLookup.GetString2(-118243281))
        textBuilder.Append(_printStamp)
        pageText = textBuilder.ToString
        _printDocument.DocumentName = pageText
        printFont = New Drawing.Font(StringLookup.GetString2(-118237614), 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim textSize As SizeF = e.Graphics.MeasureString(pageText, printFont, New System.Drawing.SizeF(areaWidth, areaHeight), lineFormat, pageText.Length, 1)
        ' The header is centered horizontally at 10 from the top. For example, paper 850 wide and
        ' text 200 wide gives x = 425 - 100 = 325.
        e.Graphics.DrawString(pageText, printFont, Brushes.Black, CInt(_printDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(textSize.Width * 0.5), 10, lineFormat)
        textBuilder = New Text.StringBuilder()
        textBuilder.Append(ResourceStrings.Texts(193))
        textBuilder.Append(StringLookup.GetString2(-118237091))
        pageText = textBuilder.ToString
        textSize = e.Graphics.MeasureString(pageText, printFont, New System.Drawing.SizeF(areaWidth, areaHeight), lineFormat, pageText.Length, 1)
        ' The footer is centered and placed 55 above the paper's bottom edge.
        e.Graphics.DrawString(pageText, printFont, Brushes.Black, CInt(_printDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(textSize.Width * 0.5), _printDocument.DefaultPageSettings.PaperSize.Height - textSize.Height - 55, lineFormat)
        textBuilder = New Text.StringBuilder()
        textBuilder.Append(ResourceStrings.Texts(199))
        textBuilder.Append(" "c)
        textBuilder.Append(_pageNumber.ToString)
        pageText = textBuilder.ToString
        printFont.Dispose()
        printFont = New Drawing.Font(StringLookup.GetString2(-118237614), 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        textSize = e.Graphics.MeasureString(pageText, printFont, New System.Drawing.SizeF(areaWidth, areaHeight), lineFormat, pageText.Length, 1)
        ' The page number is right-aligned 65 from the paper's right edge, on the same line as the
        ' footer.
        e.Graphics.DrawString(pageText, printFont, Brushes.Black, _printDocument.DefaultPageSettings.PaperSize.Width - textSize.Width - 65, _printDocument.DefaultPageSettings.PaperSize.Height - textSize.Height - 55, lineFormat)
        printFont.Dispose()
        lineFormat.Dispose()
        ' The returned value becomes the start index for the next page. Pages continue while it is
        ' still below the text length.
        _printOffset = _printBox.PrintPage(False, e, _printOffset, _printBox.TextLength)
        If _printOffset < _printBox.TextLength Then
            e.HasMorePages = True
        Else
            ' Both counters are reset after the last page, so the next preview or print starts
            ' again at page 1.
            _currentCount = 0
            _pageNumber = 0
            e.HasMorePages = False
        End If
        If Preferences.OptionEnabledD And _logoSource.HasImage() Then
            Dim imX1, imY1 As Integer
            ' Width and height are capped separately, so an oversized logo can be drawn with a
            ' different aspect ratio.
            If _logoImage.Width <= SharedState2.LogoMaxWidth Then imX1 = _logoImage.Width Else imX1 = SharedState2.LogoMaxWidth
            If _logoImage.Height <= SharedState2.LogoMaxHeight Then imY1 = _logoImage.Height Else imY1 = SharedState2.LogoMaxHeight
            e.Graphics.DrawImage(_logoImage, 70, 10, imX1, imY1)
        End If

    End Sub
    ''' <summary>
    ''' After a job the renderer is emptied, because PreparePrintJob appends to whatever text is
    ''' already there.
    ''' </summary>
    Private Sub ResetPrintSource(ByVal sender As Object, ByVal e As PrintEventArgs) Handles _printDocument.EndPrint
        On Error Resume Next
        With _printBox
            .FlushPrintCache()
            .Clear()
        End With

    End Sub
    ''' <summary>
    ''' With a selection, this sets the host commands for the first column of the first selected
    ''' row. With no selection, it sets them for no host.
    ''' </summary>
    Private Sub UpdateHostCommandsForSelection(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _mainTable.MouseUp
        On Error Resume Next
        If _mainTable.SelectedItems.Count > 0 Then
            UpdateHostCommands(_mainTable.SelectedItems(0).SubItems(0).Text)
        Else
            UpdateHostCommands(String.Empty)
        End If
    End Sub
    ''' <summary>
    ''' This acts only when _pingSelectedButton is enabled and _wordListBox has a selected item whose text is
    ''' not empty.
    ''' </summary>
    Private Sub OnPingSelectedClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pingSelectedButton.Click
        On Error Resume Next
        If _pingSelectedButton.Enabled Then
            If _wordListBox.SelectedItems.Count > 0 Then
                If _wordListBox.SelectedItems.Item(0).ToString <> "" Then
                    UpdateHostCommandsForSelection(sender, Nothing)
                End If
            End If
        End If
    End Sub

End Class
