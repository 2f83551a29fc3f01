''' <summary>
''' Splits text into fields, keeping quoted sections together
''' </summary>
Friend NotInheritable Class FieldSplitter
    ''' <summary>
    ''' Walks the text one character at a time; a separator outside quotes ends the current field,
    ''' and quote characters stay in the field text. With separator comma and both quotes set to a
    ''' double quote, a,"b,c" gives a and "b,c".
    ''' </summary>
    Friend Shared Function SplitFields(ByVal text As String, ByVal separator As String, ByVal openQuote As String, ByVal closeQuote As String) As List(Of String)
        On Error Resume Next
        Dim character As String
        Dim inQuotes As Boolean
        Dim fields As New List(Of String)
        Dim current As New System.Text.StringBuilder
        For position As Integer = 0 To text.Length - 1
            character = text.Substring(position, 1)
            Select Case character
                Case openQuote, closeQuote
                    If character = openQuote And Not inQuotes Then
                        inQuotes = True
                        current.Append(character)
                        Continue For
                    End If
                    If character = closeQuote And inQuotes Then
                        inQuotes = False
                        current.Append(character)
                        Continue For
                    End If
                    ' A quote that neither opens nor closes in the current state, such as an open
                    ' quote while already inside quotes, is kept as plain text.
                    current.Append(character)
                    Continue For
            End Select
            If character = separator And Not inQuotes Then
                fields.Add(current.ToString())
                current = New System.Text.StringBuilder
            Else
                current.Append(character)
            End If
        Next
        ' A trailing empty field is dropped, so "a," yields only "a" and empty input yields an
        ' empty list.
        If current.ToString().Length > 0 Then
            fields.Add(current.ToString())
        End If
        Return fields
    End Function
End Class
