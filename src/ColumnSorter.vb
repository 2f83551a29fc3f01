''' <summary>
''' Compares two items by their lowercased text, choosing the rule from the text given at
''' construction. "int" compares whole numbers, "ms" compares numbers after removing "ms", and
''' "bytes" compares strings after passing IP-shaped values through TextPatterns.PadIpAddress. Any
''' other text compares plain strings, and the sort order then keeps, negates or zeroes the result.
''' </summary>
Friend NotInheritable Class ColumnSorter
    Implements IComparer

    Private m_SortOrder As SortOrder
    Private m_strArbitraryText As String
    Private cics As New Collections.CaseInsensitiveComparer()

    Friend Sub New(ByVal SortOrder As SortOrder, Optional ByVal strArbitraryText As String = "")
        On Error Resume Next
        m_SortOrder = SortOrder
        m_strArbitraryText = strArbitraryText
        ' Any value other than the three known orders falls back to Ascending.
        If m_SortOrder <> SortOrder.Ascending And m_SortOrder <> SortOrder.Descending And m_SortOrder <> SortOrder.None Then
            m_SortOrder = SortOrder.Ascending
        End If
    End Sub

    Friend Function Compare(ByVal xObj As Object, ByVal yObj As Object) As Integer _
     Implements System.Collections.IComparer.Compare
        On Error Resume Next
        Dim sX As String = LCase(xObj.ToString)
        Dim sY As String = LCase(yObj.ToString)

        ' Errors resume at the next line, so a value that fails to convert skips the assignment,
        ' leaving iComparison at 0 and the pair equal.
        Dim iComparison As Integer
        Select Case m_strArbitraryText
            Case "int"
                ' Empty cells count as zero.
                If sX = String.Empty Then
                    sX = "0"
                End If
                If sY = String.Empty Then
                    sY = "0"
                End If
                ' Int floors the parsed number, so "10" against "9" gives a positive result, where
                ' text order would give a negative one.
                iComparison = cics.Compare(Int(sX), Int(sY))
            Case "bytes"
                If sX = String.Empty Then
                    sX = "0"
                End If
                If sY = String.Empty Then
                    sY = "0"
                End If
                If TextPatterns.MatchesIpAddress(sX) Then
                    sX = TextPatterns.PadIpAddress(sX)
                End If
                If TextPatterns.MatchesIpAddress(sY) Then
                    sY = TextPatterns.PadIpAddress(sY)
                End If
                iComparison = cics.Compare(sX, sY)
            Case "ms"
                iComparison = cics.Compare(Int(sX.Replace("ms", String.Empty)), Int(sY.Replace("ms", String.Empty)))
            Case Else
                iComparison = cics.Compare(sX, sY)
        End Select
        If m_SortOrder = SortOrder.Ascending Then
            Return iComparison
        ElseIf m_SortOrder = SortOrder.Descending Then
            Return (-iComparison)
        Else
            ' SortOrder.None makes every pair equal.
            Return 0
        End If
    End Function
End Class
