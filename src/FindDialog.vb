''' <summary>
''' The shared Find dialog: the tool windows hand it their text box and themselves, preload the
''' search box with their selection, and show it on top. Find next searches forward from the end of
''' the box's selection, find previous backward from its start; a match is selected in the box and
''' scrolled into view.
''' </summary>
Friend NotInheritable Class FindDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSiguiente As System.Windows.Forms.Button
    Friend WithEvents ButtonAnterior As System.Windows.Forms.Button

    Private _richTextBox As RichTextBox
    Private _form As Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.TextBoxDescripcion = New System.Windows.Forms.TextBox
        Me.ButtonSiguiente = New System.Windows.Forms.Button
        Me.ButtonAnterior = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.TextBoxDescripcion.Location = New System.Drawing.Point(10, 12)
        Me.TextBoxDescripcion.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxDescripcion.TabIndex = 0
        Me.ButtonAnterior.Location = New System.Drawing.Point(270, 10)
        Me.ButtonAnterior.Size = New System.Drawing.Size(40, 24)
        Me.ButtonAnterior.TabIndex = 1
        Me.ButtonAnterior.Text = "<<"
        Me.ButtonSiguiente.Location = New System.Drawing.Point(315, 10)
        Me.ButtonSiguiente.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSiguiente.TabIndex = 2
        Me.ButtonSiguiente.Text = ">>"
        Me.AcceptButton = Me.ButtonSiguiente
        Me.ClientSize = New System.Drawing.Size(365, 44)
        Me.Controls.Add(Me.TextBoxDescripcion)
        Me.Controls.Add(Me.ButtonAnterior)
        Me.Controls.Add(Me.ButtonSiguiente)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStrings.Texts(236)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' The box that Find next and Find previous search in.
    ''' </summary>
    Friend Sub AsignaRichtextBox(ByVal box As RichTextBox)
        _richTextBox = box
    End Sub

    ''' <summary>
    ''' The window that holds the box; it is brought forward when a match is selected, so the
    ''' selection shows.
    ''' </summary>
    Friend Sub AsignaForm(ByVal owner As Form)
        _form = owner
    End Sub

    Private Sub OnSiguienteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSiguiente.Click
        On Error Resume Next
        Buscar(False)
    End Sub

    Private Sub OnAnteriorClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAnterior.Click
        On Error Resume Next
        Buscar(True)
    End Sub

    ''' <summary>
    ''' Selects the next (or, backward, the previous) occurrence of the search text, ignoring case;
    ''' beeps when there is none in that direction.
    ''' </summary>
    Private Sub Buscar(ByVal haciaAtras As Boolean)
        If _richTextBox Is Nothing OrElse _richTextBox.IsDisposed OrElse TextBoxDescripcion.Text = String.Empty Then Return
        Dim pos As Integer
        With _richTextBox
            If haciaAtras Then
                pos = If(.SelectionStart = 0, -1, .Find(TextBoxDescripcion.Text, 0, .SelectionStart, RichTextBoxFinds.Reverse))
            Else
                pos = If(.SelectionStart + .SelectionLength >= .TextLength, -1, .Find(TextBoxDescripcion.Text, .SelectionStart + .SelectionLength, RichTextBoxFinds.None))
            End If
            If pos < 0 Then
                Beep()
                Return
            End If
            If _form IsNot Nothing AndAlso Not _form.IsDisposed Then _form.Activate()
            ' The focus goes back to this dialog, so a second Enter finds the next match instead of
            ' typing over this one; the box keeps showing its selection without the focus.
            .HideSelection = False
            .Select(pos, TextBoxDescripcion.Text.Length)
            .ScrollToCaret()
            Me.Activate()
        End With
    End Sub

End Class
