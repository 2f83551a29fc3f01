Friend NotInheritable Class MarkerExtractor
    ''' <summary>
    ''' Markers match case-insensitively, but the text between them keeps its original case, from
    ''' the first prefix to the first suffix after it. Example: "&lt;A&gt;x&lt;/a&gt;" with
    ''' "&lt;a&gt;" and "&lt;/a&gt;" gives "x".
    ''' </summary>
    Friend Shared Function ExtractBetween(ByVal Input As String, ByVal prefixFNa As String, ByVal suffixFNa As String) As String
        On Error Resume Next
        Dim Output As String
        Output = String.Empty
        ' Shorter input cannot hold both markers plus one character.
        If Input.Length < prefixFNa.Length + suffixFNa.Length + 1 Then
            Return String.Empty
        End If

        If Not LCase(Input).Contains(LCase(prefixFNa)) Or Not LCase(Input).Contains(LCase(suffixFNa)) Then
            Return String.Empty
        End If
        For i As Integer = 0 To Input.Length - 1
            If Input.Length - i < prefixFNa.Length + suffixFNa.Length + 1 Then
                Return Output
            End If
            If LCase(Input.Substring(i, prefixFNa.Length)) = LCase(prefixFNa) Then

                ' No suffix after this prefix means none after any later prefix either, so
                ' searching further is pointless.
                If Not LCase(Input).Substring((i + prefixFNa.Length), (Input.Length - (i + prefixFNa.Length))).Contains(LCase(suffixFNa)) Then
                    Return String.Empty
                End If
                For j As Integer = (i + prefixFNa.Length) To Input.Length

                    ' Keeps Substring in range, since j runs up to Input.Length.
                    If Input.Length - j >= suffixFNa.Length Then
                        If LCase(Input.Substring(j, suffixFNa.Length)) = LCase(suffixFNa) Then

                            Return (Input.Substring((i + prefixFNa.Length), (j - (i + prefixFNa.Length))))
                        End If
                    Else
                        Exit For
                    End If
                Next
            End If
        Next
        Return Output
    End Function
End Class
