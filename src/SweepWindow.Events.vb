Imports System.Drawing.Printing
Imports System.Text
Imports System.Threading

Partial Friend NotInheritable Class SweepWindow
  Inherits Form

  Private _isLocked As Boolean
  Private _chartStyle As Integer = 10
  Private _printOffset As Integer
  Private _printImageSettings As ImageSource
  Private _logoImage As Image
  Private _reportTextBox As PrintableRichTextBox
  Private _isArmed As Boolean
  Private _columnSorter As New ListViewColumnSorter(New String() {"int", "bytes", "", ""})
  Private _isSorting As Boolean
  Private _reportStamp As String
  Private _lastPrintOffset As Integer
  Private _pageNumber As Integer

#Region "Event Handling: Printing"
  ''' <summary>
  ''' Handles one page per call. _pageNumber counts pages across calls and is reset to 0 after the
  ''' last page, so the next print job starts again at page 1. On Error Resume Next lets a failing
  ''' draw step be skipped without losing the rest of the page.
  ''' </summary>
  Private Sub OnPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pd.PrintPage

    On Error Resume Next

    Dim i As Integer
    Dim MyTextFont As Font
    Dim sf As New StringFormat(StringFormatFlags.LineLimit)
    _pageNumber += 1

    Dim j As Integer
    Dim MyFooterDimensions As SizeF
    Dim MyMeasure As SizeF
    Dim imgWid, imgHei As Integer

    ' The stamp is captured only on page 1, so every page of the same job shows the same time.
    If _pageNumber = 1 Then  'If this is the first pass...

      'Date and Time Trick
      Dim sb As New StringBuilder
      With sb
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

        'Store date and time trick
        _reportStamp = .ToString
        'Store the Date and Time when printing BEGAN.
        Me._reportStamp = Date.Now.ToString
      End With

    End If

    pd.DefaultPageSettings.Landscape = False

    'Build the header string.
    Dim PageHeaderString As New StringBuilder
    PageHeaderString.Append(ResourceStrings.Texts(587).Replace(StringLookup.GetString2(-118242308), DocumentName))
    PageHeaderString.Append(StringLookup.GetString2(-118243281))
    PageHeaderString.Append(_reportStamp)
    Dim MyHeaderString As String = PageHeaderString.ToString

    pd.DocumentName = MyHeaderString
    MyTextFont = New Font(StringLookup.GetString2(-118237614), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

    'Draw the header
    MyMeasure = e.Graphics.MeasureString(MyHeaderString, MyTextFont, New SizeF(j, i), sf, MyHeaderString.Length, 1)
    ' The header is centred as half the paper width minus half the text width. For example, a
    ' paper width of 850 and a text width of 300 give x = 425 - 150 = 275.
    e.Graphics.DrawString(MyHeaderString, MyTextFont, Brushes.Black, CInt(pd.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(MyMeasure.Width * 0.5), 10, sf)

    'Build footer string
    Dim PageFooterString As New StringBuilder
    PageFooterString.Append(ResourceStrings.Texts(193))
    PageFooterString.Append(StringLookup.GetString2(-118237091))
    Dim MyFooterString As String = PageFooterString.ToString
    'Calculate position and draw the footer
    MyFooterDimensions = e.Graphics.MeasureString(MyFooterString, MyTextFont, New SizeF(j, i), sf, MyFooterString.Length, 1)
    ' The footer's bottom edge sits 55 units above the paper's bottom edge, whatever height the
    ' footer text measures.
    e.Graphics.DrawString(MyFooterString, MyTextFont, Brushes.Black, CInt(pd.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(MyFooterDimensions.Width * 0.5), pd.DefaultPageSettings.PaperSize.Height - MyFooterDimensions.Height - 55, sf)

    'Draw the page number
    Dim PageNumberString As New StringBuilder
    PageNumberString.Append(ResourceStrings.Texts(199))
    PageNumberString.Append(" "c)
    PageNumberString.Append(_pageNumber.ToString)
    Dim MyPageNumberString As String = PageNumberString.ToString
    MyTextFont.Dispose()
    MyTextFont = New Font(StringLookup.GetString2(-118237614), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    MyMeasure = e.Graphics.MeasureString(MyPageNumberString, MyTextFont, New SizeF(j, i), sf, MyPageNumberString.Length, 1)
    ' The page number is right-aligned 65 units from the right edge, on the same vertical position
    ' as the footer.
    e.Graphics.DrawString(MyPageNumberString, MyTextFont, Brushes.Black, pd.DefaultPageSettings.PaperSize.Width - MyMeasure.Width - 65, pd.DefaultPageSettings.PaperSize.Height - MyMeasure.Height - 55, sf)
    MyTextFont.Dispose()
    sf.Dispose()

    ' PrintPage returns the index of the first character that did not fit. That index is fed back
    ' in on the next call, so each page continues where the previous one stopped.
    _printOffset = _reportTextBox.PrintPage(False, e, _printOffset, _reportTextBox.TextLength)

    ' Variable _printOffset is now the character index of the first
    ' character that is not printed.
    If _printOffset < _reportTextBox.TextLength Then
      'Print remaining text on next page.
      e.HasMorePages = True
    Else
      'Nothing left to print.
      _lastPrintOffset = 0
      ' Resetting the page counter here makes the next job capture a new stamp on its first page.
      _pageNumber = 0
      e.HasMorePages = False
    End If
    'Image

    If Preferences.OptionEnabledD And _printImageSettings.HasImage() Then
      ' Width and height are clamped independently, so an oversized logo can change aspect ratio.
      ' For example, 400x100 with limits 200 and 150 is drawn as 200x100.
      If _logoImage.Width <= SharedState2.LogoMaxWidth Then imgWid = _logoImage.Width Else imgWid = SharedState2.LogoMaxWidth
      If _logoImage.Height <= SharedState2.LogoMaxHeight Then imgHei = _logoImage.Height Else imgHei = SharedState2.LogoMaxHeight
      e.Graphics.DrawImage(_logoImage, 70, 10, imgWid, imgHei)
    End If

  End Sub

  ''' <summary>
  ''' Runs once after the last page. The report text box is cleared and disposed here, so it must
  ''' not be used after a print job ends.
  ''' </summary>
  Private Sub OnEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles pd.EndPrint
    On Error Resume Next
    With _reportTextBox
      .FlushPrintCache()
      .Clear()
      .Dispose()
    End With
  End Sub
#End Region

#Region "Event Handling: Mouse"
  Private Sub CopySelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item220A.Click, Item220B.Click
    'Copy selected text to clipboard
    On Error Resume Next
    ' Copying only when something is selected leaves the clipboard unchanged on an empty
    ' selection.
    If RichTextBoxResultados.SelectionLength > 0 Then RichTextBoxResultados.Copy()
  End Sub
  Private Sub SelectAllText2(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveFileMenuItem.Click, Item219A.Click
    'Select all the text
    On Error Resume Next
    RichTextBoxResultados.SelectAll()
  End Sub

  Private Sub SaveReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item221A.Click, LastPageButton.Click
    On Error Resume Next
    ForwardToSaveReportText(sender, e)
  End Sub

  Private Sub LookUpSelectedWord(ByVal sender As Object, ByVal e As System.EventArgs) Handles LocalIPAddressHostCmd.Click, ActualSizeMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedPhrase(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoteIPAddressHostCmd.Click, ZoomOutButton.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedCode(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowMenuItem.Click, RotateMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedAddress(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewWindowMenuItem.Click, FitMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedUser(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseWindowMenuItem.Click, ZoomInButton.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedHost(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoteTCP_UDPCmd.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub CopyOrSearchSelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles LocalizeHostAddress.Click
    On Error Resume Next
    With RichTextBoxResultados
      ' With a selection this opens a lookup. Otherwise it behaves the same as ForwardToOpenReportInEditor.
      If .SelectedText <> String.Empty Then
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), RichTextBoxResultados.SelectedText)
      Else
        OpenReportInEditor(sender, e)
      End If
    End With
  End Sub

  Private Sub ForwardToShowPrintPreview(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item225A.Click, Item225B.Click, Item225C.Click, PreviewPicture.Click, LogoPicture.Click
    On Error Resume Next
    ShowPrintPreview(sender, e)
  End Sub

  Private Sub ForwardToOpenReportInEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewFileMenuItem.Click, Item235.Click
    On Error Resume Next
    OpenReportInEditor(sender, e)
  End Sub

  Private Sub RepeatHostLookup(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenRemoteTCP_UDPToolStripMenuItem.Click
    On Error Resume Next
    LookUpSelectedHost(sender, e)
  End Sub

  Private Sub LookUpSelectedDate(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortDescendingMenuItem.Click, OpenTCP_36_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub FilterSelectedValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllMenuItem.Click, OpenIP_DeterminationToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub FilterSelectedName(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByNameMenuItem.Click, OpenFTP_26_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub FilterSelectedKind(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByDateMenuItem.Click, OpenEMail_25_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub FilterSelectedSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortBySizeMenuItem.Click, OpenHTTP_80_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub FilterSelectedTarget(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByTypeMenuItem.Click, OpenIMAP_SSL_993_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedIp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewMenuItem.Click, OpenSMTP_SSL_465_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedSession(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThumbViewMenuItem.Click, OpenLocalUDP_68_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub LookUpSelectedUrl(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailViewMenuItem.Click, OpenRemoteUDP_123_ToolStripMenuItem.Click
    On Error Resume Next
    ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), RichTextBoxResultados.SelectedText)
  End Sub

  Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsMenuItem.Click
    On Error Resume Next
    StartSampling(sender, e)
  End Sub
#End Region

#Region "Menu events"
  Private Sub RunSearch(ByVal sender As System.Object, ByVal e As System.EventArgs)
    On Error Resume Next
    StopRequested = False

    If _isArmed Or _isLocked Then Exit Sub
    btnStart.Enabled = False
    btnStart.BackColor = Color.LightGray
    HelpToolButton.Enabled = False
    SettingsMenuItem.Enabled = False
    btnReset.Enabled = False
    btnReset.BackColor = Color.LightGray
    btnConfig.Enabled = False
    CopyMenuItem.Enabled = False
    HelpMenuItem.Enabled = False
    btnStop.BackColor = Color.Cyan
    btnStop.Enabled = True
    ToolStripButtonParar.Enabled = True
    PasteMenuItem.Enabled = True
    btnSave.BackColor = Color.OrangeRed
    btnSave.Enabled = True
    ToolStripButtonAbrir.Enabled = True
    DeleteMenuItem.Enabled = True

    _isArmed = True
    'Reset the column sorter
    _columnSorter.SetSortColumn(0)
    _columnSorter.SetSortOrder(SortOrder.None)
    'Suspend list updating
    ItemList.SuspendLayout()
    'Remove listed items
    ItemList.Items.Clear()

    Dim MyPingColumnWidth As Integer
    Dim hosts() As String
    Dim pingTimes() As String
    Dim puertos() As String
    Dim MyAns As Double
    Dim MyLvi As ListViewItem
    Dim my_Out_Line As List(Of String)
    Dim listViewItems As List(Of ListViewItem)
    Dim IPindex As Integer

    Dim MyStrBuilder As New StringBuilder(StringLookup.GetString2(-118228699))
    MyStrBuilder.Append(ResourceStrings.Texts(588))
    Dim p As StringBuilder
    Dim MyDT As Long
    Dim MyDateTime As Long
    With MyStrBuilder
      .Append(StringLookup.GetString2(-118243313))
      .Append(StringLookup.GetString2(-118243313))
      .Append(ResourceStrings.Texts(560))
      .Append(StringLookup.GetString2(-118258848))
      .Append(ResourceStrings.Texts(563))
      .Append(StringLookup.GetString2(-118243313))

      ' Assigning Text, rather than appending, discards the previous run's report before the new
      ' header is written.
      RichTextBoxResultados.Text = .ToString
    End With

    MyStrBuilder = New StringBuilder

    'Set our start time so we get some idea how long the run takes
    MyDT = Now.Ticks

    'Restart our count
    ItemsProcessed = 0

    p = New StringBuilder

    'Initial setup the ListViewItems and AddRange OUTSIDE the loop (ListViewItems.Add (which calls SubItems.Add) are MUCH slower)
    listViewItems = New List(Of ListViewItem)

    ' IPindex is declared outside the loop, so it keeps the last processed index for the status
    ' label after the loop. If SelectedIds is empty it stays 0.
    For Each IPindex In SharedState.SelectedIds
      If CancelRequested Then Exit For

      ItemsProcessed += 1

      'Prevent lockup
      Application.DoEvents()

      hosts = Split(SharedState.Entries(IPindex).Fields()(1), StringLookup.GetString2(-118243313))

      'Check if multi-port
      If hosts.Count > 0 Then

        'Fill arrays with the corresponding values of ports and ping times
        puertos = Split(SharedState.Entries(IPindex).Fields()(2), StringLookup.GetString2(-118243313))
        ' Hosts, ports and ping times are matched by position. The port and ping fields must split
        ' into at least as many parts as the host field.
        pingTimes = Split(SharedState.Entries(IPindex).Fields()(3), StringLookup.GetString2(-118243313))

        For puertoIndex As Integer = 0 To hosts.Length - 1

          ' Every row of one entry carries the same entry index in its first column.
          ' LocateSelectedItem searches the report for that index.
          MyLvi = New ListViewItem(IPindex.ToString, 0)
          With MyLvi
            .SubItems.Add(hosts(puertoIndex))
            .SubItems.Add(puertos(puertoIndex))
            .SubItems.Add(pingTimes(puertoIndex).Replace(StringLookup.GetString2(-118258857), ResourceStrings.Texts(564)).Replace(StringLookup.GetString2(-118258876), ResourceStrings.Texts(565)))

            'Building icon part, we need a key for every image stored on the image list
            .ImageKey = StringLookup.GetString2(-118259485)
          End With
          listViewItems.Add(MyLvi)

          'Building textbox text
          With MyStrBuilder
            'Add the number, then the machine and IP
            .Append(TextPadding.PadText(IPindex.ToString, StringLookup.GetString2(-118236826), ResourceStrings.Texts(560).Length, 1, 0))
            .Append(StringLookup.GetString2(-118258848))
            'Calculate the width required
            MyPingColumnWidth = 75 - ResourceStrings.Texts(560).Length
            'Add the ping time and port, padded
            p = New StringBuilder
            With p
              .Append(hosts(puertoIndex))

              ' Brackets are added only when a port or a ping time exists. The separator between
              ' them is added only when both exist.
              If puertos(puertoIndex) <> String.Empty Or pingTimes(puertoIndex) <> String.Empty Then .Append(StringLookup.GetString2(-118258902))
              If puertos(puertoIndex) <> String.Empty Then
                .Append(puertos(puertoIndex))
                If pingTimes(puertoIndex) <> String.Empty Then .Append(StringLookup.GetString2(-118243281))
              End If
              If pingTimes(puertoIndex) <> String.Empty Then
                .Append(pingTimes(puertoIndex))
              End If

              If puertos(puertoIndex) <> String.Empty Or pingTimes(puertoIndex) <> String.Empty Then .Append(")"c)
            End With

            my_Out_Line = New List(Of String)
            my_Out_Line = TextWrapper.Cwrapline(p.ToString, MyPingColumnWidth)
            .Append(my_Out_Line.Item(0))

            For indice As Integer = 1 To my_Out_Line.Count - 1
              .Append(StringLookup.GetString2(-118243313))
              .Append(StringLookup.GetString2(-118258848))
              ' Continuation lines are indented by the label's width, so wrapped text lines up
              ' under the host column.
              .Append(StrDup(ResourceStrings.Texts(560).Length, StringLookup.GetString2(-118236826)))
              .Append(my_Out_Line.Item(indice))
            Next indice

            .Append(StringLookup.GetString2(-118243313))
          End With
        Next puertoIndex
      Else ' Not multi-port
        MyLvi = New ListViewItem(IPindex.ToString, 0)
        With MyLvi
          .SubItems.Add(SharedState.Entries(IPindex).Fields()(1))
          .SubItems.Add(SharedState.Entries(IPindex).Fields()(2))
          .SubItems.Add(SharedState.Entries(IPindex).Fields()(3))
        End With
        listViewItems.Add(MyLvi)
        'Building textbox text
        MyStrBuilder = New StringBuilder
        With MyStrBuilder
          'Add the number, then the machine and IP
          .Append(TextPadding.PadText(IPindex.ToString, StringLookup.GetString2(-118236826), ResourceStrings.Texts(560).Length, 1, 0))
          .Append(StringLookup.GetString2(-118258848))
          'Add the ping time and port, padded
          .Append(SharedState.Entries(IPindex).Fields()(1))
          If SharedState.Entries(IPindex).Fields()(2) <> String.Empty Or SharedState.Entries(IPindex).Fields()(3) <> String.Empty Then
            .Append(StringLookup.GetString2(-118258902))
          End If
          If SharedState.Entries(IPindex).Fields()(2) <> String.Empty Then
            .Append(SharedState.Entries(IPindex).Fields()(2))
            If SharedState.Entries(IPindex).Fields()(3) <> String.Empty Then .Append(StringLookup.GetString2(-118243281))
          End If
          If SharedState.Entries(IPindex).Fields()(3) <> String.Empty Then
            .Append(SharedState.Entries(IPindex).Fields()(3))
          End If
          If SharedState.Entries(IPindex).Fields()(2) <> String.Empty Or SharedState.Entries(IPindex).Fields()(3) <> String.Empty Then
            .Append(")"c)
          End If
          .Append(StringLookup.GetString2(-118243313))
        End With
      End If

      Application.DoEvents()

      ' Before waiting, the buffered report text and rows are flushed so the screen shows progress
      ' up to the pause. Both buffers then start empty.
      If _isPaused Then
        'Remember the time elapsed so far
        MyDateTime = Now.Ticks - MyDT
        'Update screen
        RichTextBoxResultados.AppendText(MyStrBuilder.ToString)
        ItemList.Items.AddRange(listViewItems.ToArray)
        StatusLabel.Text = IPindex.ToString(StringLookup.GetString2(-118300518))
        MyStrBuilder = New StringBuilder
        listViewItems.Clear()

        If CountersOption.Checked Then
          UpdateCounters()
        End If
        ' DoEvents lets the resume and stop clicks be processed. Sleep(1) keeps the wait from
        ' spinning a core. Stop ends the wait, and the check below then ends the run.
        While _isPaused
          Application.DoEvents()
          Thread.Sleep(1)
          If StopRequested Then
            Exit While
          End If
        End While
        'Leave the paused time out of the elapsed time
        MyDT = Now.Ticks - MyDateTime
      End If

      'Check if user hits stop button
      If StopRequested Then
        Exit For
      End If

    Next

    StatusLabel.Text = IPindex.ToString(StringLookup.GetString2(-118300518))
    If CountersOption.Checked Then
      UpdateCounters()
    End If

    With Me.ItemList
      ' Each row is taken as 20 pixels, plus 2 rows of margin. For example, 30 buffered rows give
      ' 640, which exceeds a 500-pixel list. Column 1 then shrinks by the scroll bar width so the
      ' remaining columns still fit.
      If (listViewItems.Count + 2) * 20 > .Height Then
        .Columns.Item(1).Width = .Width - 4 - (.Columns.Item(0).Width + .Columns.Item(2).Width + .Columns.Item(3).Width) - SystemInformation.VerticalScrollBarWidth
      End If
    End With
    'Flush the listview items from the array
    Me.ItemList.Items.AddRange(listViewItems.ToArray)
    listViewItems.Clear()

    'Print any remaining items out
    RichTextBoxResultados.AppendText(MyStrBuilder.ToString)

    'Calculate time elapsed
    '0.0001 = To Milliseconds
    '0.001 = To Seconds
    MyAns = Math.Round(((Now.Ticks - MyDT) * 0.0001) * 0.001, 2)

    MyStrBuilder = New StringBuilder
    With MyStrBuilder
      .Append(StringLookup.GetString2(-118243313))
      .Append(ResourceStrings.Texts(485))
      .Append("."c)
      .Append(StringLookup.GetString2(-118243313))
      .Append(ItemsProcessed)
      .Append(" "c)
      ' The text for exactly one item differs from the text for any other count, including 0.
      If ItemsProcessed <> 1 Then
        .Append(ResourceStrings.Texts(589).Replace(StringLookup.GetString2(-118242308), MyAns.ToString))
      Else
        .Append(ResourceStrings.Texts(590).Replace(StringLookup.GetString2(-118242308), MyAns.ToString))
      End If
      .Append("."c)
      .Append(StringLookup.GetString2(-118243313))
      .Append(StringLookup.GetString2(-118243313))
      .Append(ResourceStrings.Texts(591))
      .Append(":"c)
      .Append(StringLookup.GetString2(-118243313))
      .Append(StringLookup.GetString2(-118300535))
      .Append(StringLookup.GetString2(-118243313))
      .Append(StringLookup.GetString2(-118243313))
      .Append(StringLookup.GetString2(-118228699))
    End With

    RichTextBoxResultados.AppendText(MyStrBuilder.ToString)

    With RichTextBoxResultados
      ' Placing the caret at the end scrolls the report to the summary just written.
      .SelectionStart = RichTextBoxResultados.TextLength
      .SelectionLength = 0
      .Focus()
    End With

    'Resize code to fill listview
    ListViewHelper.UpdateColumnWidths(ItemList)

    'Resume layout
    ItemList.ResumeLayout()

    ' This restores every control changed at the start of the run, in its idle state.
    btnStart.Enabled = True
    btnStart.BackColor = Color.GreenYellow
    HelpToolButton.Enabled = True
    SettingsMenuItem.Enabled = True
    btnReset.Enabled = True
    btnReset.BackColor = Color.GreenYellow
    btnConfig.Enabled = True
    CopyMenuItem.Enabled = True
    HelpMenuItem.Enabled = True
    ToolStripButtonParar.Enabled = False
    ToolStripButtonAbrir.Enabled = False
    DeleteMenuItem.Enabled = False
    PasteMenuItem.Enabled = False
    btnStop.Enabled = False
    btnSave.Enabled = False

    _isArmed = False

  End Sub

  Private Sub OnRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click, HelpMenuItem.Click
    On Error Resume Next
    RunSearch(sender, e)
  End Sub

  Private Sub OnSearchMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click, Item595B.Click
    On Error Resume Next
    RunSearch(sender, e)
  End Sub

#End Region

#Region "ListView events"
  Private Sub OnColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ItemList.ColumnClick
    On Error Resume Next
    'Sort by column
    'Called if a column is clicked, to sort the listview.

    'If we are in the middle of a sort, then dont process requests
    If _isSorting Then
      Exit Sub
    End If

    _isSorting = True

    'Assign the ListView column sorter
    Me.ItemList.ListViewItemSorter = CType(Me._columnSorter, IComparer)

    'Turn off the layout update in the listview
    With Me.ItemList
      .BeginUpdate()

      'Reverse the sort order if the same column is clicked again
      If e.Column = _columnSorter.GetSortColumn() Then
        If _columnSorter.GetSortOrder() = SortOrder.Ascending Then
          _columnSorter.SetSortOrder(SortOrder.Descending)
        Else
          _columnSorter.SetSortOrder(SortOrder.Ascending)
        End If
      Else
        ' Set the column number that is to be sorted; default to ascending.
        _columnSorter.SetSortColumn(e.Column)
        _columnSorter.SetSortOrder(SortOrder.Ascending)
      End If

      'Perform the sort with these new sort options.
      .Sort()

      'Resize code to fill listview
      ListViewHelper.UpdateColumnWidths(ItemList)

      'Turn the ListView's layout updating back on
      .EndUpdate()
    End With

    'Set this to false to enable the next pass to occur
    _isSorting = False
    'Disable column selection highlight
    Me.ItemList.Sorting = SortOrder.None
  End Sub

#End Region

#Region "Chart and search"
  Private Sub OnMaxResultsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarMaxResults.ValueChanged
    On Error Resume Next
    _chartStyle = TrackBarMaxResults.Value

    ' The chart is redrawn when auto-chart is on, when the form is not locked, or when paused.
    If SignalQualityOption.Checked Or (Not _isLocked Or _isPaused) Then
      UpdateHistogramChart()
    End If

  End Sub

  Private Sub LocateSelectedItem(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ItemList.MouseClick
    On Error Resume Next
    If _isLocked Then
      Exit Sub
    End If

    Dim separators() As Char
    Dim search As SearchContext
    Dim sb As StringBuilder
    Dim searchText As String
    Dim allText As String = RichTextBoxResultados.Text
    sb = New StringBuilder
    searchText = String.Empty
    Dim position As Integer
    Dim wrapper As DelimitedRange
    Dim pattern As String
    Dim cleanedTarget As String
    Dim segment As String
    Dim cleanedSegment As String

    separators = New Char() {""""c, ControlChars.Lf, ControlChars.Cr, " "c, "="c, """"c}

    If ItemList.SelectedItems(0).SubItems.Count < 2 Then
      Exit Sub
    End If

    sb = New StringBuilder
    ' Both the index and the host text are needed to build the search text. Rows missing either
    ' are ignored.
    If ItemList.SelectedItems(0).SubItems(0).Text = String.Empty Or ItemList.SelectedItems(0).SubItems(1).Text = String.Empty Then
      Exit Sub
    End If

    With sb
      ' This must match how RunSearch writes a report line: padded index, separator, then host. If
      ' either format changes, matching stops working.
      .Append(TextPadding.PadText(ItemList.SelectedItems(0).SubItems(0).Text, StringLookup.GetString2(-118236826), ResourceStrings.Texts(560).Length, 1, 0))
      .Append(StringLookup.GetString2(-118258848))
      .Append(ItemList.SelectedItems(0).SubItems(1).Text)
      searchText = sb.ToString
      search = New SearchContext(allText, searchText, 10, separators, 0, True)
    End With

    ' If the full line is not found, the search is retried with the index followed by a different
    ' suffix.
    If Not search.boolMatched Then
      sb = New StringBuilder
      With sb
        .Append(TextPadding.PadText(ItemList.SelectedItems(0).SubItems(0).Text, StringLookup.GetString2(-118236826), ResourceStrings.Texts(560).Length, 1, 0))
        .Append(StringLookup.GetString2(-118299827))
        searchText = sb.ToString
        search = New SearchContext(allText, searchText, 10, separators, 0, True)
      End With
    End If

    ' From the line that was found, the search continues to the closing bracket of that entry's
    ' details.
    If search.boolMatched Then
      sb = New StringBuilder
      With sb
        .Append(")"c)
        searchText = .ToString
      End With
      position = search.iFindPosition
      search = New SearchContext(allText, searchText, 10, separators, position, True)

      ' Which prefix length is used depends on eight characters at offset 14 of the report text.
      ' That text starts with the header written by RunSearch.
      If search.boolMatched And LCase(allText).Substring(14, 8) = StringLookup.GetString2(-118299845) Then
        sb = New StringBuilder
        With sb
          ' The prefix length is 13 plus the lengths of three label texts. For example, lengths 8,
          ' 6 and 5 give 32 characters.
          .Append(allText.Substring(position, 13 + ResourceStrings.Texts(560).Length + ResourceStrings.Texts(561).Length + ResourceStrings.Texts(562).Length))
          .Append(ItemList.SelectedItems(0).SubItems(1).Text)
          searchText = .ToString
        End With
        pattern = StringLookup.GetString2(-118299864)
        Do
          wrapper = New DelimitedRange(allText, StringLookup.GetString2(-118237532), pattern, position)
          segment = allText.Substring(position, wrapper.RangeEnd() - wrapper.RangeStart() + 1)
          ' The same three strings are removed from both the segment and the target. This includes
          ' the padding added to wrapped lines, so wrapping does not prevent a match.
          cleanedSegment = segment.Replace(StringLookup.GetString2(-118236826), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty).Replace(StringLookup.GetString2(-118236818), String.Empty)
          cleanedTarget = searchText.Replace(StringLookup.GetString2(-118236826), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty).Replace(StringLookup.GetString2(-118236818), String.Empty)
          ' The first segment at least as long as the target decides the outcome: either it is
          ' selected, or the search ends with nothing selected. The position advances only past
          ' segments that are too short.
          If cleanedSegment.Length >= cleanedTarget.Length Then
            If cleanedSegment.Contains(cleanedTarget) Then
              With wrapper
                SelectRange(position, .RangeEnd() - .RangeStart() + 1)
              End With
              Exit Sub
            End If
            Exit Sub
          End If
          position += 1
          If position >= allText.Length Then Exit Sub
        Loop
      End If

      sb = New StringBuilder
      With sb
        .Append(allText.Substring(position, 7))
        .Append(ItemList.SelectedItems(0).SubItems(1).Text)
        searchText = .ToString
      End With
      pattern = StringLookup.GetString2(-118299864)
      Do
        wrapper = New DelimitedRange(allText, StringLookup.GetString2(-118237532), pattern, position)
        segment = allText.Substring(position, wrapper.RangeEnd() - wrapper.RangeStart() + 1)
        cleanedSegment = segment.Replace(StringLookup.GetString2(-118236826), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty).Replace(StringLookup.GetString2(-118236818), String.Empty)
        cleanedTarget = searchText.Replace(StringLookup.GetString2(-118236826), String.Empty).Replace(StringLookup.GetString2(-118237532), String.Empty).Replace(StringLookup.GetString2(-118236818), String.Empty)
        If cleanedSegment.Length >= cleanedTarget.Length Then
          If cleanedSegment.Contains(cleanedTarget) Then
            With wrapper
              SelectRange(position, .RangeEnd() - .RangeStart() + 1)
            End With
            Exit Do
          End If
          Exit Do
        End If
        position += 1
        If position >= allText.Length Then Exit Do
      Loop
      Exit Sub
    End If

    ' This is reached only when neither form of the line was found in the report.
    MsgBox(ResourceStrings.Texts(405).Replace(StringLookup.GetString2(-118242308), searchText), MsgBoxStyle.Information, ResourceStrings.Texts(488))
  End Sub
#End Region

#Region "Print, save and editor"
  ''' <summary>
  ''' Each print job (and each preview) starts from the first character of its own copy of the
  ''' report, in the report's font; the logo is loaded when the option is on and its file exists.
  ''' </summary>
  Private Sub BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles pd.BeginPrint
    On Error Resume Next
    _printOffset = 0
    _reportTextBox = New PrintableRichTextBox()
    With _reportTextBox
      .Font = RichTextBoxResultados.Font
      .DetectUrls = False
      .AppendText(RichTextBoxResultados.Text)
    End With
    If Preferences.OptionEnabledD Then
      _printImageSettings = New ImageSource(Preferences.SecondaryHost)
      If _printImageSettings.HasImage() Then
        _logoImage = New Bitmap(_printImageSettings.GetImagePath())
      End If
    End If
  End Sub

  ''' <summary>
  ''' Shows the report's pages in a preview window, from which they can be printed.
  ''' </summary>
  Private Sub ShowPrintPreview(ByVal sender As Object, ByVal e As System.EventArgs)
    Try
      Dim preview As New PrintPreviewDialog
      With preview
        .Width = 900
        .Height = 700
        .Document = pd
        .Text = ResourceStrings.Texts(196)
        .PrintPreviewControl.Zoom = 1.0
        PrintFromToolBar(preview)
        .ShowDialog()
      End With
    Catch ex As Exception
      MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
    End Try
  End Sub

  ''' <summary>
  ''' Opens the whole report in a new editor window.
  ''' </summary>
  Private Sub OpenReportInEditor(ByVal sender As Object, ByVal e As System.EventArgs)
    On Error Resume Next
    Dim editor As New EditorWindow
    editor.CaptureRtf(RichTextBoxResultados)
    editor._fileName = Me.Text
    editor.Show()
  End Sub

  ''' <summary>
  ''' Writes the report as plain text to the file chosen in SaveDialog.
  ''' </summary>
  Private Sub SaveReportText()
    On Error Resume Next
    If SaveDialog.ShowDialog() = DialogResult.OK Then
      FileWriter.WriteText(SaveDialog.FileName, RichTextBoxResultados.Text)
    End If
  End Sub
#End Region

End Class
