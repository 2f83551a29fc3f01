Imports System.Drawing.Printing

Partial Friend NotInheritable Class LookupWindow
    Inherits Form

#Region "   Fields  "
    'Text Printing
    Private _printHeader As String
    Private _printStage As Integer
    Private _pageNumber As Integer
#End Region

#Region "  RichTextbox Context "

    Private Sub OnLookUpMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles TelnetContextMenu.Click
        ' With On Error Resume Next, an error raised inside the called handler is dropped, and the
        ' menu click returns normally.
        On Error Resume Next
        LookUpSelection(sender, e)
    End Sub

    Private Sub OnSearchMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles RloginContextMenu.Click
        On Error Resume Next
        OnWebSearchClick(sender, e)
    End Sub

    Private Sub OnReferenceClick(ByVal sender As Object, ByVal e As EventArgs) Handles RawContextMenu.Click
        On Error Resume Next
        OnSelectionReferenceLookup(sender, e)
    End Sub

    Private Sub OnShareSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles AlexaContextMenu.Click
        On Error Resume Next
        OnSelectionShareLookup(sender, e)
    End Sub

    Private Sub OnMailSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles InternetArchiveContextMenu.Click
        On Error Resume Next
        OnSelectionMailLookup(sender, e)
    End Sub

    Private Sub OnTweetSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchEngineContextMenu.Click
        On Error Resume Next
        OnSelectionTweetLookup(sender, e)
    End Sub


    Private Sub OnCustomActionClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveOutputItem.Click
        On Error Resume Next
        RefreshResults(sender, e)
    End Sub


    Private Sub OnPrintPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewItem.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub


    Private Sub OnPrintMenuPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintItem.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)

    End Sub


    Private Sub OnOpenFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExitItem.Click
        On Error Resume Next

        CloseForm(sender, e)
    End Sub

    Private Sub OnPageSetupClick(ByVal sender As Object, ByVal e As EventArgs) Handles CopyItem.Click
        On Error Resume Next

        CopySelection(sender, e)
    End Sub

    Private Sub OnPrintSetupClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllItem.Click
        On Error Resume Next

        SelectAllText(sender, e)
    End Sub
    Private Sub OnPrinterSetupClick(ByVal sender As Object, ByVal e As EventArgs) Handles FindItem.Click
        On Error Resume Next

        OpenSearchWindow(sender, e)
    End Sub


    Private Sub OnFontSettingsClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExpandItem.Click
        On Error Resume Next

        ZoomIn(sender, e)
    End Sub

    Private Sub OnColorSettingsClick(ByVal sender As Object, ByVal e As EventArgs) Handles ReduceItem.Click
        On Error Resume Next

        ZoomOut(sender, e)
    End Sub

    Private Sub OnAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click
        On Error Resume Next

        OnAboutBoxClick(sender, e)
    End Sub

    Private Sub OnContentsClick(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolButton.Click, HelpSubMenu.Click
        On Error Resume Next
        ' The window is opened with an empty second argument, so no selected text is passed.
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub

    Private Sub OnAboutBoxClick(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

#End Region

#Region "   Save Command    "

    Private Sub SaveDocument()
        Try
            Dim save As SaveFileDialog = sfd_ExportRange
            ' Every date part is formatted with the same looked-up format string. The save time
            ' string and the file name therefore use matching fields.
            Dim sd As String = DateAndTime.DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547))
            Dim sm As String = Month(Now).ToString(StringLookup.GetString2(-118228547))
            Dim sy As String = Year(Now).ToString(StringLookup.GetString2(-118228547))
            Dim sh As String = Hour(Now).ToString(StringLookup.GetString2(-118228547))
            Dim smm As String = Minute(Now).ToString(StringLookup.GetString2(-118228547))
            Dim ss As String = Second(Now).ToString(StringLookup.GetString2(-118228547))
            Dim sb0 As System.Text.StringBuilder = New System.Text.StringBuilder()
            sb0.Append(sy)
            sb0.Append("-"c)
            sb0.Append(sm)
            sb0.Append("-"c)
            sb0.Append(sd)
            sb0.Append(" "c)
            sb0.Append(sh)
            sb0.Append(":"c)
            sb0.Append(smm)
            sb0.Append(":"c)
            sb0.Append(ss)
            Dim dt As String = sb0.ToString()
            Dim title As String = AddressBox.Text.Replace(StringLookup.GetString2(-118228933), String.Empty)
            sb0 = New System.Text.StringBuilder()
            sb0.Append(ResourceStrings.Texts(525))
            sb0.Append(StringLookup.GetString2(-118299259))
            sb0.Append(title)
            sb0.Append("_"c)
            sb0.Append(sy)
            sb0.Append("-"c)
            sb0.Append(sm)
            sb0.Append("-"c)
            sb0.Append(sd)
            sb0.Append("_"c)
            sb0.Append(sh)
            sb0.Append(ResourceStrings.Texts(391))
            sb0.Append(smm)
            ' The default file name joins a resource prefix, the address text, the date and the
            ' hour and minute. A looked-up substring is then replaced before the name is offered.
            Dim parsedTitle As String = (sb0.ToString()).Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(189))
            sfd_ExportRange.FileName = parsedTitle
            Dim t0 As String = (sb0.ToString()).Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(190)) & StringLookup.GetString2(-118228748)
            Dim t1 As String = (sb0.ToString()).Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(191)) & StringLookup.GetString2(-118228748)
            save.InitialDirectory = save.FileName
            If save.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The filter index chooses the format. Index 3 saves plain text with OLE object
                ' placeholders, index 2 writes a web page assembled below, and any other index
                ' saves rich text.
                If save.FilterIndex = 3 Then
                    TextEditor.SaveFile(save.FileName, RichTextBoxStreamType.TextTextOleObjs)
                ElseIf save.FilterIndex = 2 Then
                    Dim tmp4 As System.Text.StringBuilder = New System.Text.StringBuilder()
                    ' The text is split on line feeds only. Each line is written followed by a
                    ' looked-up separator and a line feed, so line order is kept and an empty
                    ' editor yields one empty line.
                    Dim lines As String() = TextEditor.Text.Split(New [Char]() {ChrW(10)})
                    tmp4.Append(StringLookup.GetString2(-118228767))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228828))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228845))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228834) + ResourceStrings.Texts(394) + StringLookup.GetString2(-118228158))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228147))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228190))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228014))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228033))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228088))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228375))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228395))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228228))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228288))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228275))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228291))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118228309))
                    tmp4.Append(ResourceStrings.Texts(395))
                    tmp4.Append(StringLookup.GetString2(-118228324))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    Dim tmp0 As System.Text.StringBuilder = New System.Text.StringBuilder()
                    ' The placeholder in the page title text is replaced with the address box
                    ' text, then the save time is appended.
                    tmp0.Append((ResourceStrings.Texts(526)).Replace(StringLookup.GetString2(-118242308), AddressBox.Text))
                    tmp0.Append(StringLookup.GetString2(-118243281))
                    tmp0.Append(dt)
                    Dim tmp1 As String = tmp0.ToString()
                    tmp4.Append(StringLookup.GetString2(-118227630))
                    tmp4.Append(tmp1)
                    tmp4.Append(StringLookup.GetString2(-118227634))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118227564))
                    Dim line As String
                    For Each line In lines
                        tmp4.Append(System.Net.WebUtility.HtmlEncode(line))
                        tmp4.Append(StringLookup.GetString2(-118227571))
                        tmp4.Append(ControlChars.Lf)
                    Next
                    tmp4.Append(StringLookup.GetString2(-118227850))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    Dim tmp2 As System.Text.StringBuilder = New System.Text.StringBuilder()
                    tmp2.Append(ResourceStrings.Texts(193))
                    tmp2.Append(StringLookup.GetString2(-118237091))
                    Dim tmp3 As String = tmp2.ToString()
                    tmp4.Append(StringLookup.GetString2(-118227860))
                    tmp4.Append(tmp3)
                    tmp4.Append(StringLookup.GetString2(-118227634))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118227891))
                    tmp4.Append(StringLookup.GetString2(-118243313))
                    tmp4.Append(StringLookup.GetString2(-118227909))
                    Dim v2 As String = save.FileName
                    FileWriter.WriteText(v2, (tmp4.ToString()))
                    Dim ssp As String = save.FileName.Replace(parsedTitle & StringLookup.GetString2(-118228989), String.Empty)
                Else
                    ' The clipboard content is captured before the temporary RichTextBox is used
                    ' and put back afterwards. Only the first matching kind is kept: text, then
                    ' image, then audio, then file list. Other formats held alongside it are not
                    ' restored.
                    Dim data As Object = Nothing
                    Dim dtc As Integer
                    If Clipboard.ContainsText Then
                        data = Clipboard.GetText
                        dtc = 1
                    ElseIf Clipboard.ContainsImage Then
                        data = Clipboard.GetImage
                        dtc = 2
                    ElseIf Clipboard.ContainsAudio Then
                        data = Clipboard.GetAudioStream
                        dtc = 3
                    ElseIf Clipboard.ContainsFileDropList Then
                        data = Clipboard.GetFileDropList
                        dtc = 4
                    Else
                        dtc = 0
                    End If
                    ' Rich text is produced from the plain editor text in the editor's font. Other
                    ' formatting is not carried over.
                    Dim rtb As RichTextBox = New RichTextBox
                    With rtb
                        .Font = TextEditor.Font
                        .Clear()
                        .AppendText(TextEditor.Text)
                        .SaveFile(sfd_ExportRange.FileName, RichTextBoxStreamType.RichText)
                    End With
                    rtb.Dispose()
                    If dtc = 1 Then
                        Clipboard.SetText(CStr(data))
                    ElseIf dtc = 2 Then
                        Clipboard.SetImage(CType(data, Image))
                    ElseIf dtc = 3 Then
                        Clipboard.SetAudio(CType(data, IO.Stream))
                    ElseIf dtc = 4 Then
                        Clipboard.SetFileDropList(CType(data, Collections.Specialized.StringCollection))
                    Else
                        Clipboard.Clear()
                    End If
                End If
            End If
            save = Nothing
        Catch ex As Exception
            ' Any failure while building or writing the file ends in one generic message, and
            ' nothing is rethrown.
            MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try
    End Sub

#End Region

#Region "   Printing    "

#Region "       Preview     "

    ''' <summary>
    ''' A new preview dialog is created each time and shows PrintDocument1 at 100 percent zoom.
    ''' </summary>
    Private Sub ShowPrintPreview(ByVal sender As Object, ByVal e As EventArgs) Handles PrintButton.Click
        Try
            Dim acp As New PrintPreviewDialog
            With acp
                .Width = 900
                .Height = 700
                .Document = PrintDocument1
                .Text = ResourceStrings.Texts(196)
                .PrintPreviewControl.Zoom = 1.0
                .FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
                PrintFromToolBar(acp)
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try
    End Sub

#End Region

#Region "       Common      "

    Private Sub BeginPrintJob(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        On Error Resume Next
        ' Each job starts from the first character. Leaving a previous offset here would skip text
        ' or print nothing.
        _printOffset = 0
        ' The job prints from its own copy of the editor's plain text, in the editor's font. Other
        ' formatting in the editor is not carried into the print. URL detection is switched off
        ' before the text is appended.
        _printBuffer = New PrintableRichTextBox()
        With _printBuffer
            .Font = TextEditor.Font
            .DetectUrls = False
            .AppendText(TextEditor.Text)
            Application.DoEvents()
        End With
        ' The logo is loaded only when the option is on and the source reports an image. Otherwise
        ' _pageImage keeps whatever an earlier job loaded.
        If Preferences.OptionEnabledD Then
            _imageLoader = New ImageSource(Preferences.SecondaryHost)
            If _imageLoader.HasImage() Then
                _pageImage = New Bitmap(_imageLoader.GetImagePath())
            End If
        End If
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        Dim s0 As New StringFormat(StringFormatFlags.LineLimit)
        ' The page number is raised before anything is drawn, so the first page is 1. The header
        ' time is built only when it is 1, so every page of one job shows the same time.
        _pageNumber += 1
        If _pageNumber = 1 Then
            Dim tmp3 As System.Text.StringBuilder = New System.Text.StringBuilder()
            With tmp3
                .Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(DateAndTime.DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(" "c)
                .Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
            End With
            Me._printHeader = tmp3.ToString()
            Me._printHeader = DateTime.Now.ToString()
            tmp3 = Nothing
        End If
        ' Positions come from PaperSize, which does not swap for orientation. Portrait is forced
        ' so the header, footer and page number land on the page.
        PrintDocument1.DefaultPageSettings.Landscape = False
        Dim tmp5 As System.Text.StringBuilder = New System.Text.StringBuilder()
        ' The same text also becomes the document name shown for the job.
        tmp5.Append((ResourceStrings.Texts(527)).Replace(StringLookup.GetString2(-118242308), AddressBox.Text))
        tmp5.Append(StringLookup.GetString2(-118243281))
        tmp5.Append(Me._printHeader)
        Dim t2 As String = tmp5.ToString()
        PrintDocument1.DocumentName = t2
        ' Header, footer and page number all use the same 8.25 point font.
        Dim printFont As Font = New Font(StringLookup.GetString2(-118237614), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim boxWidth As Integer
        Dim boxHeight As Integer
        ' boxWidth and boxHeight are never assigned, so they stay 0. GDI+ treats a zero layout
        ' size as unbounded, and the text is measured on one line.
        Dim textSize As SizeF = e.Graphics.MeasureString(t2, printFont, New SizeF(boxWidth, boxHeight), s0, Nothing, Nothing)
        ' The header is centred on the paper. For example, a paper width of 850 and a text width
        ' of 200 give x = 425 - 100 = 325.
        e.Graphics.DrawString(t2, printFont, Brushes.Black, CInt((PrintDocument1.DefaultPageSettings.PaperSize.Width * 0.5)) - CInt((textSize.Width * 0.5)), 10, s0)
        Dim tmp4 As System.Text.StringBuilder = New System.Text.StringBuilder()
        tmp4.Append(ResourceStrings.Texts(193))
        tmp4.Append(StringLookup.GetString2(-118237091))
        t2 = tmp4.ToString()
        textSize = e.Graphics.MeasureString(t2, printFont, New SizeF(boxWidth, boxHeight), s0, Nothing, Nothing)
        ' The footer sits 55 units above the bottom edge. For example, a paper height of 1100 and
        ' a text height of 13 put it at y = 1032.
        e.Graphics.DrawString(t2, printFont, Brushes.Black, CInt((PrintDocument1.DefaultPageSettings.PaperSize.Width * 0.5)) - CInt((textSize.Width * 0.5)), PrintDocument1.DefaultPageSettings.PaperSize.Height - textSize.Height - 55, s0)
        Dim tmp6 As System.Text.StringBuilder = New System.Text.StringBuilder()
        tmp6.Append(ResourceStrings.Texts(199))
        tmp6.Append(" "c)
        tmp6.Append(_pageNumber.ToString())
        t2 = tmp6.ToString()
        printFont.Dispose()
        printFont = New Font(StringLookup.GetString2(-118237614), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        textSize = e.Graphics.MeasureString(t2, printFont, New SizeF(boxWidth, boxHeight), s0, Nothing, Nothing)
        ' The page number is right-aligned, 65 units in from the right paper edge, on the same
        ' baseline as the footer.
        e.Graphics.DrawString(t2, printFont, Brushes.Black, (PrintDocument1.DefaultPageSettings.PaperSize.Width - textSize.Width) - 65, (PrintDocument1.DefaultPageSettings.PaperSize.Height - textSize.Height) - 55, s0)
        printFont.Dispose()
        s0.Dispose()
        ' PrintPage returns the character offset where the next page must start. More pages are
        ' requested until that offset reaches TextLength, so the offset has to carry over between
        ' calls through _printOffset.
        _printOffset = _printBuffer.PrintPage(False, e, _printOffset, _printBuffer.TextLength)
        If _printOffset < _printBuffer.TextLength Then
            e.HasMorePages = True
        Else
            ' Both counters are reset only after the last page, so the next print or preview of
            ' the same document starts again at page 1.
            _printStage = 0
            _pageNumber = 0
            e.HasMorePages = False
        End If
        ' The logo is drawn after the page text and at the same top offset of 10 as the header. It
        ' therefore sits on top of whatever is already there.
        If Preferences.OptionEnabledD And _imageLoader.HasImage() Then
            Dim img_width As Integer
            ' Width and height are capped separately, so the aspect ratio is not kept. For
            ' example, a 400x100 image with a cap of 200 would be drawn at 200x100.
            If (_pageImage.Width <= SharedState2.LogoMaxWidth) Then
                img_width = _pageImage.Width
            Else
                img_width = SharedState2.LogoMaxWidth
            End If
            Dim img_height As Integer
            If (_pageImage.Height <= SharedState2.LogoMaxHeight) Then
                img_height = _pageImage.Height
            Else
                img_height = SharedState2.LogoMaxHeight
            End If
            e.Graphics.DrawImage(_pageImage, 70, 10, img_width, img_height)
        End If
    End Sub


    ''' <summary>
    ''' The buffer is flushed, cleared and disposed after each job. BeginPrintJob always creates a
    ''' new one for the next job.
    ''' </summary>
    Private Sub EndPrintJob(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.EndPrint
        On Error Resume Next
        With _printBuffer
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With
    End Sub

#End Region

#End Region

    Private Sub OnCopyClick(ByVal sender As Object, ByVal e As EventArgs) Handles CopyContextMenu.Click
        On Error Resume Next
        ' Copy runs only when something is selected, so an empty selection leaves the clipboard
        ' unchanged.
        If TextEditor.SelectionLength > 0 Then
            TextEditor.Copy()
        End If
    End Sub

    Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllContextMenu.Click
        On Error Resume Next
        TextEditor.SelectAll()
    End Sub

    Private Sub OnPasteClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveOutputContextMenu.Click
        On Error Resume Next

        RefreshResults(sender, e)
    End Sub

    Private Sub OnDefineWordClick(ByVal sender As Object, ByVal e As EventArgs) Handles PingHostButton.Click
        On Error Resume Next
        ' The selected text is passed as it is. An empty selection is sent as an empty string.
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), TextEditor.SelectedText)
    End Sub

    Private Sub OnSynonymClick(ByVal sender As Object, ByVal e As EventArgs) Handles TraceRouteButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), TextEditor.SelectedText)

    End Sub

    Private Sub OnWikiSearchClick(ByVal sender As Object, ByVal e As EventArgs) Handles ResolveDomainButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), TextEditor.SelectedText)
    End Sub

    Private Sub OnSpellCheckClick(ByVal sender As Object, ByVal e As EventArgs) Handles WhoisDomainButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), TextEditor.SelectedText)

    End Sub

    Private Sub OnTranslateWordClick(ByVal sender As Object, ByVal e As EventArgs) Handles PortScanButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), TextEditor.SelectedText)

    End Sub

    Private Sub OnImageSearchClick(ByVal sender As Object, ByVal e As EventArgs) Handles WmiQueryButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), TextEditor.SelectedText)
    End Sub

    Private Sub OnContextSearchClick(ByVal sender As Object, ByVal e As EventArgs) Handles TextEditorMenu.Click
        On Error Resume Next
        With TextEditor
            ' With text selected, the selection is sent to the lookup. With nothing selected, the
            ' document is printed instead.
            If .SelectedText <> String.Empty Then
                ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), TextEditor.SelectedText)
            Else
                PrintDocument(sender, e)
            End If
        End With
    End Sub

    Private Sub OnPreviewMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintMenu.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub

    Private Sub OnMapSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles NavigateButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), TextEditor.SelectedText)
    End Sub

    Private Sub OnEmailSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles RemoteDesktopButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), TextEditor.SelectedText)
    End Sub

    Private Sub OnNewsSearchClick(ByVal sender As Object, ByVal e As EventArgs) Handles SshButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), TextEditor.SelectedText)
    End Sub

    Private Sub LookUpSelection(ByVal sender As Object, ByVal e As EventArgs) Handles TelnetButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), TextEditor.SelectedText)
    End Sub


    Private Sub OnWebSearchClick(ByVal sender As Object, ByVal e As EventArgs) Handles RloginButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), TextEditor.SelectedText)
    End Sub

    Private Sub OnSelectionReferenceLookup(ByVal sender As Object, ByVal e As EventArgs) Handles RawButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), TextEditor.SelectedText)
    End Sub

    Private Sub OnSelectionShareLookup(ByVal sender As Object, ByVal e As EventArgs) Handles AlexaButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), TextEditor.SelectedText)
    End Sub


    Private Sub OnSelectionMailLookup(ByVal sender As Object, ByVal e As EventArgs) Handles InternetArchiveButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), TextEditor.SelectedText)
    End Sub


    Private Sub OnSelectionTweetLookup(ByVal sender As Object, ByVal e As EventArgs) Handles SearchEngineButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), TextEditor.SelectedText)
    End Sub

#Region "   Overload    "

    Private Sub OnSelectAllIfEmptyClick(ByVal sender As Object, ByVal e As EventArgs) Handles AddressBox.Click, AddressBox.Enter
        On Error Resume Next
        ' Everything is selected only when nothing is selected already, so a selection the user
        ' made is kept.
        If AddressBox.SelectionLength = 0 Then
            AddressBox.SelectionStart = 0
            AddressBox.SelectionLength = AddressBox.TextLength
        End If
    End Sub

#End Region

End Class
