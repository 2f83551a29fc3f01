Imports System.Text

Partial Friend NotInheritable Class PingWindow
    Inherits Form

#Region "Printing functions"
    ''' <summary>
    ''' Prints one page: a centered caption, a centered footer, a page number at bottom right, the
    ''' next run of editor text and, optionally, the chart.
    ''' </summary>
    Private Sub DrawPrintPage(ByVal e As Object, ByVal Ev As System.Drawing.Printing.PrintPageEventArgs) Handles LogPrintDocument.PrintPage
        On Error Resume Next
        Dim fp As Font

        Dim sf As New StringFormat(StringFormatFlags.LineLimit)

        ' Static locals keep their values between pages, which is how the page number and
        ' timestamp span a whole job.
        Static _pendingTitle As String
        Static _printPageNumberReset As Integer
        Static _defaultTtl As Integer
        Dim E_Height As Integer
        Dim E_Width As Integer
        Dim szf As SizeF
        Dim MyString As String

        ' Counts pages within the current job; the first page of a job sees 1.
        _defaultTtl += 1

        ' The timestamp is taken only on page 1, so every page of a job shows the same time.
        If _defaultTtl = 1 Then
            Dim DINFODATA As New StringBuilder
            DINFODATA.Append(Year(Now()).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append("-"c)
            DINFODATA.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append("-"c)
            DINFODATA.Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append(" "c)
            DINFODATA.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append(":"c)
            DINFODATA.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
            DINFODATA.Append(":"c)
            DINFODATA.Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
            _pendingTitle = DINFODATA.ToString
            _pendingTitle = DateTime.Now.ToString
            DINFODATA = Nothing
        End If

        ' Set on every page, so the report always prints portrait whatever the page setup held.
        LogPrintDocument.DefaultPageSettings.Landscape = False

        Dim Dtxt As New StringBuilder
        ' The caption is localized text 546 with the placeholder replaced by DocumentTitle,
        ' followed by a separator and the job timestamp.
        Dtxt.Append(ResourceStrings.Texts(546).Replace(StringLookup.GetString2(-118242308), DocumentTitle))
        Dtxt.Append(StringLookup.GetString2(-118243281))
        Dtxt.Append(_pendingTitle)
        MyString = Dtxt.ToString

        'SET DOCUMENT NAME
        LogPrintDocument.DocumentName = MyString

        'Draw CAPTION
        Dim F As New Font(StringLookup.GetString2(-118237614), 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)
        szf = Ev.Graphics.MeasureString(MyString, F, New SizeF(E_Width, E_Height), sf, MyString.Length, 1)
        ' Centered across the paper: half the paper width minus half the text width. With a paper
        ' width of 850 and text 300 wide, x = 425 - 150 = 275.
        Ev.Graphics.DrawString(MyString, F, Brushes.Black, CInt(LogPrintDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(szf.Width * 0.5), 10, sf)

        Dtxt = New StringBuilder
        Dtxt.Append(ResourceStrings.Texts(193))
        Dtxt.Append(StringLookup.GetString2(-118237091))
        MyString = Dtxt.ToString
        szf = Ev.Graphics.MeasureString(MyString, F, New SizeF(E_Width, E_Height), sf, MyString.Length, 1)
        ' The footer sits 55 units above the bottom edge, after subtracting its own height.
        Ev.Graphics.DrawString(MyString, F, Brushes.Black, CInt(LogPrintDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(szf.Width * 0.5), LogPrintDocument.DefaultPageSettings.PaperSize.Height - szf.Height - 55, sf)

        Dtxt = New StringBuilder
        Dtxt.Append(ResourceStrings.Texts(199))
        Dtxt.Append(" "c)
        Dtxt.Append(_defaultTtl.ToString())
        MyString = Dtxt.ToString

        F.Dispose()
        fp = New Font(StringLookup.GetString2(-118237614), 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)

        szf = Ev.Graphics.MeasureString(MyString, fp, New SizeF(E_Width, E_Height), sf, MyString.Length, 1)
        ' Right-aligned: the page number ends 65 units inside the right edge, level with the
        ' footer.
        Ev.Graphics.DrawString(MyString, fp, Brushes.Black, LogPrintDocument.DefaultPageSettings.PaperSize.Width - szf.Width - 65, LogPrintDocument.DefaultPageSettings.PaperSize.Height - szf.Height - 55, sf)
        fp.Dispose()
        sf.Dispose()

        ' PrintPage returns the index where the next page must resume; it is kept in a field
        ' because each page is a separate call.
        _printCharIndex = _editor.PrintPage(False, Ev, _printCharIndex, _editor.TextLength)

        ' Pages continue until the resume index reaches the end of the editor text.
        If _printCharIndex < _editor.TextLength Then
            Ev.HasMorePages = True
        Else
            ' Resetting the index and the static counter makes the next job start at the first
            ' character, number its pages from 1 again and take a new timestamp.
            _printCharIndex = 0
            _defaultTtl = 0
            Ev.HasMorePages = False
        End If

        ' This runs after HasMorePages is decided, so the chart is drawn on every page, not just
        ' the first.
        If Preferences.OptionEnabledD And _logoSource.HasImage() Then
            Dim IMAGE_WIDTH As Integer
            Dim IMAGE_HEIGHT As Integer
            ' Width and height are capped separately, so an oversized chart is squeezed rather
            ' than scaled to keep its shape. A 900 x 300 image with a width cap of 700 prints at
            ' 700 x 300.
            If _logoImage.Width <= SharedState2.LogoMaxWidth Then
                IMAGE_WIDTH = _logoImage.Width
            Else
                IMAGE_WIDTH = SharedState2.LogoMaxWidth
            End If

            If _logoImage.Height <= SharedState2.LogoMaxHeight Then
                IMAGE_HEIGHT = _logoImage.Height
            Else
                IMAGE_HEIGHT = SharedState2.LogoMaxHeight
            End If

            Ev.Graphics.DrawImage(_logoImage, 70, 10, IMAGE_WIDTH, IMAGE_HEIGHT)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the print job ends, because the editor must stay alive until the last page has
    ''' been drawn.
    ''' </summary>
    Private Sub OnPrintEnd(ByVal SenderObject As Object, _
                           ByVal EventArguments As System.Drawing.Printing.PrintEventArgs) Handles LogPrintDocument.EndPrint
        On Error Resume Next
        With _editor
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Runs once per print or preview, before the first page. The log is copied into a fresh
    ''' _editor, because OnPrintEnd disposes the copy of the run before; the logo is loaded when
    ''' the option is on.
    ''' </summary>
    Private Sub OnPrintBegin(ByVal SenderObject As Object, _
                             ByVal EventArguments As System.Drawing.Printing.PrintEventArgs) Handles LogPrintDocument.BeginPrint
        On Error Resume Next
        _editor = New PrintableRichTextBox
        With _editor
            .Font = ContentRichTextBox.Font
            .DetectUrls = False
            .AppendText(ContentRichTextBox.Text)
        End With
        If Preferences.OptionEnabledD Then
            _logoSource = New ImageSource(Preferences.SecondaryHost)
            If _logoSource.HasImage() Then
                _logoImage = New Bitmap(_logoSource.GetImagePath())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the log on the default printer.
    ''' </summary>
    Private Sub PrintLog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolButton.Click, Menu1Item7.Click
        Try
            ' Mono's preview leaves its own controller on the document, so a print after a preview
            ' would only draw preview pages; the standard controller sends the job to the printer.
            LogPrintDocument.PrintController = New System.Drawing.Printing.StandardPrintController
            LogPrintDocument.Print()
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the log's pages in the preview dialog.
    ''' </summary>
    Private Sub ShowPrintPreview(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            With LogPrintPreviewDialog
                .Width = 900
                .Height = 700
                .Document = LogPrintDocument
                .Text = ResourceStrings.Texts(196)
                .PrintPreviewControl.Zoom = 1.0
                .FormBorderStyle = FormBorderStyle.Fixed3D
                PrintFromToolBar(LogPrintPreviewDialog)
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try
    End Sub

#End Region

    Private Sub CopySelection2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextItem8.Click
        On Error Resume Next
        If ContentRichTextBox.SelectionLength > 0 Then _
            ContentRichTextBox.Copy()
    End Sub

    Private Sub SelectAllText2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextItem7.Click
        On Error Resume Next
        ContentRichTextBox.SelectAll()
    End Sub

    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolButton.Click, Menu1Item3.Click, ContextItem10.Click
        On Error Resume Next
        SaveLog(sender, e)
    End Sub

    Private Sub OpenSelectedTextForPing(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForTraceRoute(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForResolveDns(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForWhois(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForPortScan(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForWmiQueries(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OnTextEditorClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeToolButton.Click, Menu1Item2.Click, ContextItem9.Click
        On Error Resume Next
        ' With no selection this item opens the log in the editor; with a selection it opens a
        ' window for the selected text.
        If ContentRichTextBox.SelectedText = String.Empty Then
            OpenLogInEditor(sender, e)
        Else
            ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), ContentRichTextBox.SelectedText)
        End If
    End Sub

    Private Sub OnPrintPreviewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu1Item6.Click, ContextItem11.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub

    ''' <summary>
    ''' Saves the log under a name built from the target and the time. FilterIndex follows
    ''' SaveDialog's filter: 3 is plain text, 2 an HTML report, any other rich text.
    ''' </summary>
    Private Sub SaveLog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            With SaveDialog
                Dim weekText As String = DatePart("ww", Now).ToString(StringLookup.GetString2(-118228547))
                Dim monthText As String = Month(Now).ToString(StringLookup.GetString2(-118228547))
                Dim yearText As String = Year(Now).ToString(StringLookup.GetString2(-118228547))
                Dim hourText As String = Hour(Now).ToString(StringLookup.GetString2(-118228547))
                Dim minuteText As String = Minute(Now).ToString(StringLookup.GetString2(-118228547))
                Dim stamp As String = yearText & "-" & monthText & "-" & weekText & " " & hourText & ":" & minuteText & ":" & Second(Now).ToString(StringLookup.GetString2(-118228547))

                ' The same name HandleFormLoad prepares; StartRun empties it, so it is built again.
                Dim fileName As New StringBuilder(StringLookup.GetString2(-118228559))
                fileName.Append(DocumentTitle)
                fileName.Append("_"c)
                fileName.Append(yearText)
                fileName.Append("-"c)
                fileName.Append(monthText)
                fileName.Append("-"c)
                fileName.Append(weekText)
                fileName.Append("_"c)
                fileName.Append(hourText)
                fileName.Append(ResourceStrings.Texts(391))
                fileName.Append(minuteText)
                .FileName = fileName.ToString().Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(189))
                .InitialDirectory = .FileName

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If .FilterIndex = 3 Then
                        ContentRichTextBox.SaveFile(.FileName, RichTextBoxStreamType.TextTextOleObjs)
                    ElseIf .FilterIndex = 2 Then
                        Dim report As New StringBuilder()
                        report.Append(StringLookup.GetString2(-118228767))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228828))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228845))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228834) + ResourceStrings.Texts(394) + StringLookup.GetString2(-118228158))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228147))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228190))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228014))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228033))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228088))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228375))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228395))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228228))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228288))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228275))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228291))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228309))
                        report.Append(ResourceStrings.Texts(395))
                        report.Append(StringLookup.GetString2(-118228324))
                        report.Append(StringLookup.GetString2(-118243313))
                        ' The same title as the printed caption in DrawPrintPage.
                        report.Append(StringLookup.GetString2(-118227630))
                        report.Append(ResourceStrings.Texts(546).Replace(StringLookup.GetString2(-118242308), DocumentTitle))
                        report.Append(StringLookup.GetString2(-118243281))
                        report.Append(stamp)
                        report.Append(StringLookup.GetString2(-118227634))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118227564))
                        For Each line As String In ContentRichTextBox.Text.Split(ControlChars.Lf)
                            report.Append(System.Net.WebUtility.HtmlEncode(line))
                            report.Append(StringLookup.GetString2(-118227571))
                            report.Append(ControlChars.Lf)
                        Next
                        report.Append(StringLookup.GetString2(-118227850))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118227860))
                        report.Append(ResourceStrings.Texts(193))
                        report.Append(StringLookup.GetString2(-118237091))
                        report.Append(StringLookup.GetString2(-118227634))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118227891))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118227909))
                        FileWriter.WriteText(.FileName, report.ToString())
                    Else
                        ' A plain copy in one font, without the log's formatting.
                        Dim rtbtemp As New RichTextBox
                        With rtbtemp
                            .Font = ContentRichTextBox.Font
                            .AppendText(ContentRichTextBox.Text)
                            .SaveFile(SaveDialog.FileName, RichTextBoxStreamType.RichText)
                        End With
                        rtbtemp.Dispose()
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub

    ''' <summary>
    ''' Copies the log into a new EditorWindow and shows that form on its own STA thread. The method
    ''' returns at once, without waiting for the new window.
    ''' </summary>
    Private Sub OpenLogInEditor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim editorForm As EditorWindow = New EditorWindow
        Dim holder As PublishWorker = Nothing
        Dim worker As Threading.Thread
        ' Only the font and the plain text reach CaptureRtf; the copy is disposed right after.
        _editor = New PrintableRichTextBox
        _editor.Font = ContentRichTextBox.Font
        _editor.Text = ContentRichTextBox.Text
        editorForm.CaptureRtf(_editor)
        _editor.FlushPrintCache()
        _editor.Clear()
        _editor.Dispose()
        editorForm._fileName = ResourceStrings.Texts(545).Replace(StringLookup.GetString2(-118242308), DocumentTitle)
        holder = New PublishWorker(holder)
        holder._dialog = editorForm
        worker = New Threading.Thread(AddressOf holder.OpenDialog)
        ' Windows Forms needs an STA thread for the window that ShowDialog opens there.
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
    End Sub

    ''' <summary>
    ''' Opens the shared find dialog on the log, with the selection as the text to find.
    ''' </summary>
    Private Sub ShowFindPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolButton.Click, Menu3Item3.Click
        On Error Resume Next
        ContentRichTextBox.Focus()
        If ContentRichTextBox.SelectedText <> String.Empty Then
            My.Forms.FindDialog.TextBoxDescripcion.Text = ContentRichTextBox.SelectedText
        Else
            My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
        End If
        My.Forms.FindDialog.AsignaRichtextBox(ContentRichTextBox)
        My.Forms.FindDialog.AsignaForm(Me)
        My.Forms.FindDialog.TopMost = True
        My.Forms.FindDialog.Show()
        My.Forms.FindDialog.TextBoxDescripcion.Focus()
    End Sub

    Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolButton.Click, Menu5Item1.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

    Private Sub OnAboutClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu5Item2.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub

    '   Save the line chart
    Private Sub SaveChartImageClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenPictureBox.Click, Menu1Item4.Click
        On Error Resume Next
        Me.SaveImage(LogoPictureBox, ResourceStrings.Texts(388))
    End Sub

    '   Save the pie chart
    Private Sub SaveSummaryImageClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedPictureBox.Click, Menu1Item5.Click
        On Error Resume Next
        Me.SaveImage(PreviewPictureBox, ResourceStrings.Texts(387))
    End Sub

    ''' <summary>
    ''' Saves the picture box's image under a default name of prefix, label, target and time.
    ''' </summary>
    Private Sub SaveImage(ByVal box As PictureBox, ByVal label As String)
        Try
            With ExportDialog
                Dim saveName As New StringBuilder(StringLookup.GetString2(-118228559))
                saveName.Append(label)
                saveName.Append("_"c)
                saveName.Append(DocumentTitle.Replace(".", String.Empty))
                saveName.Append("_"c)
                saveName.Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                saveName.Append("-"c)
                saveName.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                saveName.Append("-"c)
                saveName.Append(DatePart("ww", Now).ToString(StringLookup.GetString2(-118228547)))
                saveName.Append("_"c)
                saveName.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                saveName.Append(ResourceStrings.Texts(391))
                saveName.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                .FileName = saveName.ToString()
                .InitialDirectory = .FileName
                If .ShowDialog() = DialogResult.OK And .FileName <> String.Empty Then
                    box.Image.Save(.FileName)
                End If
                .FileName = String.Empty
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(390), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub

    Private Sub OpenSelectedTextForBrowser(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchRemoteDesktopForSelectedText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchSshForSelectedText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchTelnetForSelectedText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchRloginForSelectedText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub LaunchRawForSelectedText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForAlexa(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForInternetArchive(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OpenSelectedTextForSearchEngine(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), ContentRichTextBox.SelectedText)
    End Sub

    Private Sub OnBandWidthChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedTrackBar.ValueChanged
        On Error Resume Next
        _bandWidth = SpeedTrackBar.Value
        ' While a run is active and not paused, the chart is redrawn here only if
        ' ShowHiddenCheckBox is checked; otherwise only _bandWidth changes.
        If ShowHiddenCheckBox.Checked Or (Not IsRunning Or IsPaused) Then
            RenderChart()
        End If
    End Sub

    Private Sub OnTrayIconClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayNotifyIcon.MouseClick
        On Error Resume Next
        ' Clearing _isLoaded ends the wait loop in MinimizeToTray.
        TrayNotifyIcon.Visible = False
        _isLoaded = False
        Me.Show()
    End Sub

    Private Sub MinimizeToTray(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' The flag must be set before hiding, because the loop below tests it right away.
        _isLoaded = True
        TrayNotifyIcon.Text = Me.Text
        TrayNotifyIcon.Visible = True
        Me.Hide()
        ' This blocks the caller until the tray icon is clicked. DoEvents keeps the tray icon and
        ' menus responsive, and Sleep(1) stops the loop from spinning a CPU core.
        While _isLoaded
            Threading.Thread.Sleep(1)
            Application.DoEvents()
        End While
    End Sub

    Private Sub OnMinimizeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton16.Click, Menu1Item8.Click
        On Error Resume Next
        MinimizeToTray(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds both search submenus from SharedState2._itemsByName. It enables each item according
    ''' to its kind and what is selected. The statics cache the last build, so repeated calls do
    ''' nothing until something changes.
    ''' </summary>
    Private Sub UpdateMenuItems2()
        Dim index, enabledCount As Integer
        Static _isTopMost As Boolean
        Static _lastMenuKey As String
        Static _lastSelectedText As String
        On Error Resume Next
        ' An empty or changed selection clears the remembered key. The check below then sees a
        ' mismatch and rebuilds, unless SharedState2._currentKey is itself empty.
        If ContentRichTextBox.SelectionLength = 0 Or Not (ContentRichTextBox.SelectedText = _lastSelectedText) Then
            _lastMenuKey = String.Empty
        End If
        ' _isTopMost means the items are already built. A changed key or item count forces a
        ' rebuild from empty menus.
        If _isTopMost Then
            If Not (_lastMenuKey = SharedState2._currentKey) Or Not (SharedState2._itemsByName.Count = Menu2Item11.DropDownItems.Count) Then
                _isTopMost = False
                Menu2Item11.DropDownItems.Clear()
                ContextItem6.DropDownItems.Clear()
                _lastMenuKey = SharedState2._currentKey
            End If
        Else
            _lastMenuKey = SharedState2._currentKey
        End If
        If Not _isTopMost Then
            ' Set before building, so calls that come in again during the build do not start a
            ' second one.
            _isTopMost = True
            Dim enable As Boolean
            Dim word As String = String.Empty
            Dim kind, wordEnd, wordStart As Integer
            Dim info As CurrentWordInfo
            Dim wordLength As Integer
            Dim key As String
            If ContentRichTextBox.SelectedText.Length > 0 Then
                info = New CurrentWordInfo(ContentRichTextBox)
                wordStart = info.GetWordStart()
                wordEnd = info.GetWordStart() + info.GetWordLength()
                wordLength = info.GetWordLength()
                word = info.GetWord()
                ' If the word around the caret contains the selection, ignoring case, the
                ' selection alone is used. A partial selection therefore narrows what is looked
                ' up.
                If LCase(word).Contains(LCase(ContentRichTextBox.SelectedText)) Then
                    word = ContentRichTextBox.SelectedText
                End If
                With ContextMenu.Items
                    ' kind 1 is an IP address or the special word matched here, kind 2 is a host
                    ' name, kind 3 is any other text, and kind 0 means nothing is selected.
                    If TextPatterns.IpAddressPattern.IsMatch(word) Or LCase(word) = StringLookup.GetString2(-118236842) Then
                        kind = 1
                    ElseIf TextPatterns.HostNamePattern.IsMatch(word) Then
                        kind = 2
                    Else
                        kind = 3
                    End If
                End With
            Else
                kind = 0
            End If
            ' index follows the order in which keys are enumerated. DropDownItems(index) is
            ' therefore always the pair just added, and the index string tags the item for
            ' RunSearchItem.
            For Each key In SharedState2._itemsByName.Keys
                With SharedState2._itemsByName(key)
                    enable = False
                    Menu2Item11.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf RunSearchItem, index.ToString()))
                    ContextItem6.DropDownItems.Add(New ToolStripMenuItem(TextReplacer.ReplaceIgnoreCase(.Arguments, StringLookup.GetString2(-118242994), word).Replace(StringLookup.GetString2(-118236818), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty), ImageResources.GetBitmap47(), AddressOf RunSearchItem, index.ToString()))
                    ' Always items are always enabled and Disabled items never are. Every other
                    ' kind needs a non-empty word: AnyText accepts any word, IpOrHost accepts kind
                    ' 1 or 2, IpAddress only kind 1, and HostName only kind 2.
                    If .Kind = SavedItem.ItemKind.Always Then
                        enable = True
                    ElseIf .Kind = SavedItem.ItemKind.Disabled Then
                        enable = False
                    ElseIf word <> String.Empty Then
                        If .Kind = SavedItem.ItemKind.AnyText Then
                            enable = True
                        Else
                            Select Case kind
                                Case 1
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.IpAddress Then
                                        enable = True
                                    End If
                                Case 2
                                    If .Kind = SavedItem.ItemKind.IpOrHost Or .Kind = SavedItem.ItemKind.HostName Then
                                        enable = True
                                    End If
                            End Select
                        End If
                    End If
                    Menu2Item11.DropDownItems(index).Enabled = enable
                    ContextItem6.DropDownItems(index).Enabled = enable
                    If enable Then
                        enabledCount += 1
                    End If
                    index += 1
                End With
            Next
            ' The parent menus are enabled only when at least one child item is enabled, so an
            ' all-grey submenu never opens.
            If enabledCount > 0 Then
                Menu2Item11.Enabled = True
                ContextItem6.Enabled = True
            Else
                Menu2Item11.Enabled = False
                ContextItem6.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both the opening and paint handlers call the update, and the cache in UpdateMenuItems2 keeps
    ''' repeated paint calls cheap.
    ''' </summary>
    Private Sub OnMenuOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu.Opening
        On Error Resume Next
        UpdateMenuItems2()
    End Sub

    Private Sub OnMenuPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopMenuStrip.Paint
        On Error Resume Next
        UpdateMenuItems2()
    End Sub

    ''' <summary>
    ''' Several controls share one text index, for example 229 for Exit and Close. Changing one
    ''' entry in ResourceStrings.Texts renames all of them.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        Menu5Item2.Text = ResourceStrings.Texts(247)
        Menu5Item1.Text = ResourceStrings.Texts(241)
        TopMenuItem5.Text = ResourceStrings.Texts(240)
        Menu2Group2Item1.Text = ResourceStrings.Texts(216)
        Menu4Item1.Text = ResourceStrings.Texts(238)
        NewToolButton.Text = ResourceStrings.Texts(241)
        ToolButton13.Text = ResourceStrings.Texts(216)
        OpenToolButton.Text = ResourceStrings.Texts(238)
        SaveToolButton.Text = ResourceStrings.Texts(220)
        ThemeToolButton.Text = ResourceStrings.Texts(235)
        PrintToolButton.Text = ResourceStrings.Texts(221)
        UndoToolButton.Text = ResourceStrings.Texts(225)
        ToolButton14.Text = ResourceStrings.Texts(217)
        ExportToolButton.Text = ResourceStrings.Texts(236)
        ToolButton15.Text = ResourceStrings.Texts(218)
        ToolButton7.Text = ResourceStrings.Texts(209)
        CopyToolButton.Text = ResourceStrings.Texts(554)
        PasteToolButton.Text = ResourceStrings.Texts(541)
        ToolButton1.Text = ResourceStrings.Texts(229)
        ToolButton5.Text = ResourceStrings.Texts(233)
        ToolButton12.Text = ResourceStrings.Texts(214)
        SettingsToolButton.Text = ResourceStrings.Texts(239)
        ToolButton8.Text = ResourceStrings.Texts(234)
        ToolButton3.Text = ResourceStrings.Texts(231)
        ToolButton11.Text = ResourceStrings.Texts(213)
        HelpToolButton.Text = ResourceStrings.Texts(226)
        RedoToolButton.Text = ResourceStrings.Texts(219)
        ToolButton9.Text = ResourceStrings.Texts(211)
        ToolButton16.Text = ResourceStrings.Texts(244)
        ToolButton10.Text = ResourceStrings.Texts(212)
        ToolButton2.Text = ResourceStrings.Texts(230)
        ToolButton4.Text = ResourceStrings.Texts(232)
        ToolButton6.Text = ResourceStrings.Texts(280)
        Menu2Item1.Text = ResourceStrings.Texts(435)
        CutToolButton.Text = ResourceStrings.Texts(435)
        OpenButton.Text = ResourceStrings.Texts(316)
        SaveButton.Text = ResourceStrings.Texts(317)
        CloseButton.Text = ResourceStrings.Texts(229)
        RefreshButton.Text = ResourceStrings.Texts(226)
        EnableCheckBox.Text = ResourceStrings.Texts(326)
        ' These checkboxes get a fixed prefix in front of the localized text.
        ShowHiddenCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(325)
        ReadOnlyCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(326)
        AutoLogCheckBox.Text = ResourceStrings.Texts(547)
        AllCheckBox.Text = ResourceStrings.Texts(548)
        SaveLogsCheckBox.Text = StringLookup.GetString2(-118236826) & ResourceStrings.Texts(327)
        Menu1Item1.Text = ResourceStrings.Texts(228)
        ContextGroup1.Text = ResourceStrings.Texts(210)
        ContextItem8.Text = ResourceStrings.Texts(220)
        ContextItem6.Text = ResourceStrings.Texts(246)
        ContextItem9.Text = ResourceStrings.Texts(235)
        ContextItem9.Text = ResourceStrings.Texts(137)
        TopMenuItem3.Text = ResourceStrings.Texts(227)
        TopMenuItem1.Text = ResourceStrings.Texts(222)
        Menu1Item4.Text = ResourceStrings.Texts(433)
        Menu1Item5.Text = ResourceStrings.Texts(434)
        ContextItem10.Text = ResourceStrings.Texts(221)
        ContextItem11.Text = ResourceStrings.Texts(225)
        ContextGroup2Item2.Text = ResourceStrings.Texts(217)
        InputLabel.Text = ResourceStrings.Texts(295)
        LevelLabel.Text = ResourceStrings.Texts(436)
        ModeLabel.Text = ResourceStrings.Texts(437)
        ResultLabel.Text = ResourceStrings.Texts(298)
        SubtitleLabel.Text = ResourceStrings.Texts(299)
        TitleLabel.Text = ResourceStrings.Texts(297)
        ErrorLabel.Text = ResourceStrings.Texts(376)
        UnitLabel.Text = ResourceStrings.Texts(549) & StringLookup.GetString2(-118227927) & ResourceStrings.Texts(551) & StringLookup.GetString2(-118227946) & ResourceStrings.Texts(550)
        CaptionLabel.Text = ResourceStrings.Texts(427) & StringLookup.GetString2(-118227965)
        InfoLabel.Text = ResourceStrings.Texts(552) & StringLookup.GetString2(-118227927) & ResourceStrings.Texts(551) & StringLookup.GetString2(-118227724)
        DetailLabel.Text = ResourceStrings.Texts(429) & StringLookup.GetString2(-118227716)
        NoteLabel.Text = ResourceStrings.Texts(553) & StringLookup.GetString2(-118227757)
        TotalLabel.Text = ResourceStrings.Texts(375)
        Menu3Item3.Text = ResourceStrings.Texts(236)
        ' The filter string alternates descriptions and patterns. The order of the four entries
        ' fixes the 1-based FilterIndex values.
        Try
            SaveDialog.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(329) & StringLookup.GetString2(-118228517) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
        Catch ex As ArgumentException
            ' The filter is a hidden text; its placeholder is no valid filter, so the dialog lists no file types.
        End Try
        ContextGroup2Item1.Text = ResourceStrings.Texts(216)
        Menu2Group1.Text = ResourceStrings.Texts(210)
        Menu3Item1.Text = ResourceStrings.Texts(220)
        Menu2Item11.Text = ResourceStrings.Texts(246)
        Menu1Item2.Text = ResourceStrings.Texts(137)
        Menu1Item3.Text = ResourceStrings.Texts(221)
        Menu1Item7.Text = ResourceStrings.Texts(225)
        Menu2Group2Item2.Text = ResourceStrings.Texts(217)
        Menu2Group2Item3.Text = ResourceStrings.Texts(218)
        Menu2Item10.Text = ResourceStrings.Texts(209)
        ExitMenuItem.Text = ResourceStrings.Texts(229)
        Menu2Item8.Text = ResourceStrings.Texts(233)
        Menu2Item9.Text = ResourceStrings.Texts(280)
        Menu2Group1Item5.Text = ResourceStrings.Texts(214)
        Menu2Item6.Text = ResourceStrings.Texts(231)
        Menu2Group1Item4.Text = ResourceStrings.Texts(213)
        Menu3Item2.Text = ResourceStrings.Texts(219)
        Menu2Group1Item2.Text = ResourceStrings.Texts(211)
        Menu2Group1Item3.Text = ResourceStrings.Texts(212)
        SettingsMenuItem.Text = ResourceStrings.Texts(230)
        Menu2Group2.Text = ResourceStrings.Texts(215)
        Menu2Item7.Text = ResourceStrings.Texts(232)
        ContextGroup2Item3.Text = ResourceStrings.Texts(218)
        ContextItem5.Text = ResourceStrings.Texts(209)
        Menu1Item6.Text = ResourceStrings.Texts(223)
        Menu2Item3.Text = ResourceStrings.Texts(554)
        Menu2Item2.Text = ResourceStrings.Texts(541)
        Menu2Item4.Text = ResourceStrings.Texts(229)
        ContextItem3.Text = ResourceStrings.Texts(233)
        TopMenuItem2.Text = ResourceStrings.Texts(224)
        ContextItem4.Text = ResourceStrings.Texts(280)
        ContextGroup1Item5.Text = ResourceStrings.Texts(214)
        Menu4Item2.Text = ResourceStrings.Texts(239)
        Menu2Group1Item1.Text = ResourceStrings.Texts(234)
        ContextItem1.Text = ResourceStrings.Texts(231)
        ContextGroup1Item4.Text = ResourceStrings.Texts(213)
        Menu1Item9.Text = ResourceStrings.Texts(226)
        ContextItem7.Text = ResourceStrings.Texts(219)
        ContextGroup1Item2.Text = ResourceStrings.Texts(211)
        Menu1Item8.Text = ResourceStrings.Texts(244)
        ContextGroup1Item3.Text = ResourceStrings.Texts(212)
        Menu2Item5.Text = ResourceStrings.Texts(230)
        ContextGroup2.Text = ResourceStrings.Texts(215)
        TopMenuItem4.Text = ResourceStrings.Texts(237)
        ContextItem2.Text = ResourceStrings.Texts(232)
        FourthRadioButton.Text = ResourceStrings.Texts(321)
        ThirdRadioButton.Text = ResourceStrings.Texts(322)
        SecondRadioButton.Text = ResourceStrings.Texts(323)
        FirstRadioButton.Text = ResourceStrings.Texts(324)
        ' Setting Me.Text raises TextChanged again. OnFormLoad only reacts to text 627, so this
        ' second event is ignored unless text 443 with the title happens to equal text 627.
        Me.Text = ResourceStrings.Texts(443).Replace(StringLookup.GetString2(-118242308), DocumentTitle)
    End Sub

    ''' <summary>
    ''' Handles TextChanged rather than Load. The localized setup, chart rendering and layout run
    ''' only when the caption equals localized text 627.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        If Me.Text = ResourceStrings.Texts(627) Then
            ApplyLocalizedText()
            RenderChart()
            RenderSummaryImage()
            LayoutControls(sender, e)
        End If
    End Sub

End Class
