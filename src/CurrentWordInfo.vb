''' <summary>
''' The word under the caret of a RichTextBox (or at the start of its selection): the run of
''' letters, digits, dots, hyphens and underscores around that position, so an address or a host
''' name counts as one word. Dots at either end (a full stop) are not part of it.
''' </summary>
Friend Class CurrentWordInfo

    Private _wordStart As Integer
    Private _wordLength As Integer
    Private _precedingLength As Integer
    Private _word As String = String.Empty

    Friend Sub New(ByVal box As RichTextBox)
        Dim text As String = box.Text
        Dim position As Integer = Math.Min(box.SelectionStart, text.Length)
        Dim selectionEnd As Integer = Math.Min(position + box.SelectionLength, text.Length)
        ' A selection that starts on a space or a sign is taken from its first word character.
        While position < selectionEnd AndAlso Not IsWordChar(text(position))
            position += 1
        End While
        Dim wordEnd As Integer = position
        _wordStart = position
        While _wordStart > 0 AndAlso IsWordChar(text(_wordStart - 1))
            _wordStart -= 1
        End While
        While wordEnd < text.Length AndAlso IsWordChar(text(wordEnd))
            wordEnd += 1
        End While
        While _wordStart < wordEnd AndAlso text(_wordStart) = "."c
            _wordStart += 1
        End While
        While wordEnd > _wordStart AndAlso text(wordEnd - 1) = "."c
            wordEnd -= 1
        End While
        _wordLength = wordEnd - _wordStart
        _precedingLength = Math.Max(0, Math.Min(position, wordEnd) - _wordStart)
        _word = text.Substring(_wordStart, _wordLength)
    End Sub

    Private Shared Function IsWordChar(ByVal c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "."c OrElse c = "-"c OrElse c = "_"c
    End Function

    ''' <summary>
    ''' Index of the word's first character in the box's text.
    ''' </summary>
    Friend Function GetWordStart() As Integer
        Return _wordStart
    End Function

    Friend Function GetWordLength() As Integer
        Return _wordLength
    End Function

    ''' <summary>
    ''' How many characters of the word lie before the caret: 0 at its start, the word length at
    ''' its end.
    ''' </summary>
    Friend Function GetPrecedingLength() As Integer
        Return _precedingLength
    End Function

    Friend Function GetWord() As String
        Return _word
    End Function

End Class
