''' <summary>
''' HTML view: a WebBrowser under a navigation bar (back, forward, stop, refresh, go) and an
''' address box.
''' The caller either sets Address to show a page, or sets dxd.DocumentText for a frozen copy with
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
        Me.dxe = New System.Windows.Forms.ToolStripButton
        Me.dxf = New System.Windows.Forms.ToolStripButton
        Me.__n7ac734aeda7845908ca05e35 = New System.Windows.Forms.ToolStripButton
        Me.dxg = New System.Windows.Forms.ToolStripButton
        Me.__n74b95eecb345bc2d64f4ac42 = New System.Windows.Forms.TextBox
        Me.dxh = New System.Windows.Forms.ToolStripButton
        Me.dxd = New HtmlView
        Me.SourceBox = New System.Windows.Forms.TextBox
        Me.NavigationBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'NavigationBar
        '
        Me.NavigationBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dxe, Me.dxf, Me.__n7ac734aeda7845908ca05e35, Me.dxg, Me.dxh})
        Me.NavigationBar.Location = New System.Drawing.Point(0, 0)
        Me.NavigationBar.Name = "NavigationBar"
        Me.NavigationBar.Size = New System.Drawing.Size(800, 25)
        Me.NavigationBar.TabIndex = 0
        '
        'dxe
        '
        Me.dxe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.dxe.Name = "dxe"
        Me.dxe.Text = "<"
        '
        'dxf
        '
        Me.dxf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.dxf.Name = "dxf"
        Me.dxf.Text = ">"
        '
        '__n7ac734aeda7845908ca05e35
        '
        Me.__n7ac734aeda7845908ca05e35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.__n7ac734aeda7845908ca05e35.Name = "__n7ac734aeda7845908ca05e35"
        Me.__n7ac734aeda7845908ca05e35.Text = "X"
        '
        'dxg
        '
        Me.dxg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.dxg.Name = "dxg"
        Me.dxg.Text = "@"
        '
        '__n74b95eecb345bc2d64f4ac42
        '
        Me.__n74b95eecb345bc2d64f4ac42.Dock = System.Windows.Forms.DockStyle.Top
        Me.__n74b95eecb345bc2d64f4ac42.Location = New System.Drawing.Point(0, 25)
        Me.__n74b95eecb345bc2d64f4ac42.Name = "__n74b95eecb345bc2d64f4ac42"
        Me.__n74b95eecb345bc2d64f4ac42.Size = New System.Drawing.Size(800, 20)
        Me.__n74b95eecb345bc2d64f4ac42.TabIndex = 3
        '
        'dxh
        '
        Me.dxh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.dxh.Name = "dxh"
        Me.dxh.Text = "->"
        '
        'dxd
        '
        Me.dxd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dxd.Location = New System.Drawing.Point(0, 45)
        Me.dxd.MinimumSize = New System.Drawing.Size(20, 20)
        Me.dxd.Name = "dxd"
        Me.dxd.Size = New System.Drawing.Size(800, 555)
        Me.dxd.TabIndex = 1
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
        Me.Controls.Add(Me.dxd)
        Me.Controls.Add(Me.SourceBox)
        Me.Controls.Add(Me.__n74b95eecb345bc2d64f4ac42)
        Me.Controls.Add(Me.NavigationBar)
        Me.Name = "BrowserForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.NavigationBar.ResumeLayout(False)
        Me.NavigationBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NavigationBar As System.Windows.Forms.ToolStrip
    Friend WithEvents dxe As System.Windows.Forms.ToolStripButton
    Friend WithEvents dxf As System.Windows.Forms.ToolStripButton
    Friend WithEvents __n7ac734aeda7845908ca05e35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dxg As System.Windows.Forms.ToolStripButton
    Friend WithEvents __n74b95eecb345bc2d64f4ac42 As System.Windows.Forms.TextBox
    Friend WithEvents dxh As System.Windows.Forms.ToolStripButton
    Friend WithEvents dxd As HtmlView
    Friend WithEvents SourceBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Turns the browser's own navigation (keyboard shortcuts and context menu) on or off.
    ''' </summary>
    Friend Sub SetNavigationEnabled(ByVal enabled As Boolean)
        dxd.WebBrowserShortcutsEnabled = enabled
        dxd.IsWebBrowserContextMenuEnabled = enabled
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
            __n74b95eecb345bc2d64f4ac42.Text = value
            SourceBox.Text = value
            dxd.Navigate(value)
        End Set
    End Property

    ''' <summary>
    ''' Thread entry: shows the form modally. Without a browser engine the source text of the
    ''' document (or the address when there is none) is shown instead of the WebBrowser.
    ''' </summary>
    Friend Sub ShowModal()
        On Error Resume Next
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            If dxd.DocumentText <> String.Empty Then SourceBox.Text = dxd.DocumentText
            dxd.Visible = False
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

    Private Sub GoBack(ByVal sender As Object, ByVal e As EventArgs) Handles dxe.Click
        On Error Resume Next
        dxd.GoBack()
    End Sub

    Private Sub GoForward(ByVal sender As Object, ByVal e As EventArgs) Handles dxf.Click
        On Error Resume Next
        dxd.GoForward()
    End Sub

    Private Sub StopLoading(ByVal sender As Object, ByVal e As EventArgs) Handles __n7ac734aeda7845908ca05e35.Click
        On Error Resume Next
        dxd.Stop()
    End Sub

    Private Sub RefreshPage(ByVal sender As Object, ByVal e As EventArgs) Handles dxg.Click
        On Error Resume Next
        dxd.Refresh()
    End Sub

    Private Sub GoToAddress(ByVal sender As Object, ByVal e As EventArgs) Handles dxh.Click
        On Error Resume Next
        Address = __n74b95eecb345bc2d64f4ac42.Text
    End Sub

    Private Sub ShowAddress(ByVal sender As Object, ByVal e As WebBrowserNavigatedEventArgs) Handles dxd.Navigated
        On Error Resume Next
        _address = e.Url.ToString
        __n74b95eecb345bc2d64f4ac42.Text = _address
    End Sub

End Class
