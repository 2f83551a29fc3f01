''' <summary>
''' Returns the text between the first prefix and the first suffix after it. Markers are matched
''' without regard to case, while the returned text keeps its original casing. Input too short or
''' lacking either marker yields an empty string.
''' </summary>
Friend NotInheritable Class MarkerExtractor
    Friend Shared Function ExtractBetween(ByVal Input As String, ByVal prefix As String, ByVal suffix As String) As String
        On Error Resume Next
        Dim Output As String
        Output = String.Empty
        If Input.Length < prefix.Length + suffix.Length + 1 Then
            Return String.Empty
        End If

        If Not LCase(Input).Contains(LCase(prefix)) Or Not LCase(Input).Contains(LCase(suffix)) Then
            Return String.Empty
        End If
        For i As Integer = 0 To Input.Length - 1
            ' Stops once the rest cannot hold both markers plus one character.
            If Input.Length - i < prefix.Length + suffix.Length + 1 Then
                Return Output
            End If
            If LCase(Input.Substring(i, prefix.Length)) = LCase(prefix) Then

                ' The first prefix found with no suffix after it ends the search with an empty
                ' result.
                If Not LCase(Input).Substring((i + prefix.Length), (Input.Length - (i + prefix.Length))).Contains(LCase(suffix)) Then
                    Return String.Empty
                End If
                For j As Integer = (i + prefix.Length) To Input.Length

                    If Input.Length - j >= suffix.Length Then
                        If LCase(Input.Substring(j, suffix.Length)) = LCase(suffix) Then

                            ' Example: "a[X]b" with "[" and "]" matches the prefix at 1 and the
                            ' suffix at 3, so Substring(2, 1) returns "X".
                            Return (Input.Substring((i + prefix.Length), (j - (i + prefix.Length))))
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
