''' <summary>
''' HTML view: a WebBrowser under a navigation bar (back, forward, stop, refresh, go) and an
''' address box.
''' The caller either sets Address to show a page, or sets Browser.DocumentText for a frozen copy with
''' navigation turned off, and then runs ShowModal on its own STA thread. Where the runtime has no
''' browser engine (Mono), the WebBrowser cannot draw, so the page's source, or else its
''' address, is shown as text in its place.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BrowserForm
    Inherits System.Windows.Forms.Form

    Private _address As String = String.Empty

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NavigationBar = New System.Windows.Forms.ToolStrip
        Me.BackButton = New System.Windows.Forms.ToolStripButton
        Me.ForwardButton = New System.Windows.Forms.ToolStripButton
        Me.StopButton = New System.Windows.Forms.ToolStripButton
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton
        Me.AddressBox = New System.Windows.Forms.TextBox
        Me.GoButton = New System.Windows.Forms.ToolStripButton
        Me.Browser = New HtmlView
        Me.SourceBox = New System.Windows.Forms.TextBox
        Me.NavigationBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'NavigationBar
        '
        Me.NavigationBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackButton, Me.ForwardButton, Me.StopButton, Me.RefreshButton, Me.GoButton})
        Me.NavigationBar.Location = New System.Drawing.Point(0, 0)
        Me.NavigationBar.Name = "NavigationBar"
        Me.NavigationBar.Size = New System.Drawing.Size(800, 25)
        Me.NavigationBar.TabIndex = 0
        '
        'BackButton
        '
        Me.BackButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Text = "<"
        '
        'ForwardButton
        '
        Me.ForwardButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ForwardButton.Name = "ForwardButton"
        Me.ForwardButton.Text = ">"
        '
        'StopButton
        '
        Me.StopButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Text = "X"
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Text = "@"
        '
        'AddressBox
        '
        Me.AddressBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AddressBox.Location = New System.Drawing.Point(0, 25)
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(800, 20)
        Me.AddressBox.TabIndex = 3
        '
        'GoButton
        '
        Me.GoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GoButton.Name = "GoButton"
        Me.GoButton.Text = "->"
        '
        'Browser
        '
        Me.Browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser.Location = New System.Drawing.Point(0, 45)
        Me.Browser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Browser.Name = "Browser"
        Me.Browser.Size = New System.Drawing.Size(800, 555)
        Me.Browser.TabIndex = 1
        '
        'SourceBox
        '
        Me.SourceBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SourceBox.Location = New System.Drawing.Point(0, 45)
        Me.SourceBox.Multiline = True
        Me.SourceBox.Name = "SourceBox"
        Me.SourceBox.ReadOnly = True
        Me.SourceBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SourceBox.Size = New System.Drawing.Size(800, 555)
        Me.SourceBox.TabIndex = 2
        Me.SourceBox.Visible = False
        Me.SourceBox.WordWrap = False
        '
        'BrowserForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Browser)
        Me.Controls.Add(Me.SourceBox)
        Me.Controls.Add(Me.AddressBox)
        Me.Controls.Add(Me.NavigationBar)
        Me.Name = "BrowserForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.NavigationBar.ResumeLayout(False)
        Me.NavigationBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NavigationBar As System.Windows.Forms.ToolStrip
    Friend WithEvents BackButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ForwardButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StopButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents GoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Browser As HtmlView
    Friend WithEvents SourceBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Turns the browser's own navigation (keyboard shortcuts and context menu) on or off.
    ''' </summary>
    Friend Sub SetNavigationEnabled(ByVal enabled As Boolean)
        Browser.WebBrowserShortcutsEnabled = enabled
        Browser.IsWebBrowserContextMenuEnabled = enabled
    End Sub

    ''' <summary>
    ''' The address shown; setting it navigates there.
    ''' </summary>
    Friend Property Address() As String
        Get
            Return _address
        End Get
        Set(ByVal value As String)
            On Error Resume Next
            _address = value
            AddressBox.Text = value
            SourceBox.Text = value
            Browser.Navigate(value)
        End Set
    End Property

    ''' <summary>
    ''' Thread entry: shows the form modally. Without a browser engine the source text of the
    ''' document (or the address when there is none) is shown instead of the WebBrowser.
    ''' </summary>
    Friend Sub ShowModal()
        On Error Resume Next
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            If Browser.DocumentText <> String.Empty Then SourceBox.Text = Browser.DocumentText
            Browser.Visible = False
            SourceBox.Visible = True
        End If
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' The WebBrowser of this form. It keeps the document text it is given, because a WebBrowser
    ''' without an engine answers an empty text, and ShowModal shows that text in its place.
    ''' </summary>
    Friend Class HtmlView
        Inherits System.Windows.Forms.WebBrowser

        Private _source As String = String.Empty

        Friend Shadows Property DocumentText() As String
            Get
                If MyBase.DocumentText <> String.Empty Then Return MyBase.DocumentText
                Return _source
            End Get
            Set(ByVal value As String)
                _source = value
                MyBase.DocumentText = value
            End Set
        End Property
    End Class

    Private Sub GoBack(ByVal sender As Object, ByVal e As EventArgs) Handles BackButton.Click
        On Error Resume Next
        Browser.GoBack()
    End Sub

    Private Sub GoForward(ByVal sender As Object, ByVal e As EventArgs) Handles ForwardButton.Click
        On Error Resume Next
        Browser.GoForward()
    End Sub

    Private Sub StopLoading(ByVal sender As Object, ByVal e As EventArgs) Handles StopButton.Click
        On Error Resume Next
        Browser.Stop()
    End Sub

    Private Sub RefreshPage(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshButton.Click
        On Error Resume Next
        Browser.Refresh()
    End Sub

    Private Sub GoToAddress(ByVal sender As Object, ByVal e As EventArgs) Handles GoButton.Click
        On Error Resume Next
        Address = AddressBox.Text
    End Sub

    Private Sub ShowAddress(ByVal sender As Object, ByVal e As WebBrowserNavigatedEventArgs) Handles Browser.Navigated
        On Error Resume Next
        _address = e.Url.ToString
        AddressBox.Text = _address
    End Sub

End Class
