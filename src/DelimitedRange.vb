''' <summary>
''' The stretch of text between an opening and a closing delimiter around a position (for example
''' the address in "[127.0.0.1]"). RangeStart() is its first index and RangeEnd() its last; without an opening
''' delimiter before the position it starts at 0, without a closing one after it ends at the end
''' of the text. The Shared SelectEnclosedText selects that stretch in a box around its caret.
''' </summary>
Friend Class DelimitedRange

    Private _rangeStart As Integer
    Private _rangeEnd As Integer
    Private _enclosed As Boolean

    Friend Sub New(ByVal text As String, ByVal open As String, ByVal close As String, ByVal position As Integer)
        position = Math.Max(0, Math.Min(position, text.Length))
        Dim openAt As Integer = -1
        If position > 0 Then openAt = text.LastIndexOf(open, position - 1, StringComparison.Ordinal)
        Dim closeAt As Integer = text.IndexOf(close, position, StringComparison.Ordinal)
        _enclosed = openAt >= 0 And closeAt >= 0
        If openAt >= 0 Then _rangeStart = openAt + open.Length Else _rangeStart = 0
        If closeAt >= 0 Then _rangeEnd = closeAt - 1 Else _rangeEnd = text.Length - 1
    End Sub

    Friend Function RangeStart() As Integer
        Return _rangeStart
    End Function

    Friend Function RangeEnd() As Integer
        Return _rangeEnd
    End Function

    ''' <summary>
    ''' When the caret of box stands between open and close on one line, with no other delimiter
    ''' in between, selects the text between them; otherwise leaves the selection as it is.
    ''' </summary>
    Friend Shared Sub SelectEnclosedText(ByVal box As RichTextBox, ByVal open As String, ByVal close As String)
        Dim range As New DelimitedRange(box.Text, open, close, box.SelectionStart)
        If Not range._enclosed Or range._rangeEnd < range._rangeStart Then Exit Sub
        Dim inner As String = box.Text.Substring(range._rangeStart, range._rangeEnd - range._rangeStart + 1)
        If inner.Contains(open) Or inner.Contains(close) Or inner.Contains(ControlChars.Lf) Or inner.Contains(ControlChars.Cr) Then Exit Sub
        box.Select(range._rangeStart, inner.Length)
    End Sub

End Class
