''' <summary>
''' Turns loosely formatted text into a Double by keeping digits, a leading sign and the last
''' decimal point, then converting with CDbl; any exception yields 0.
''' </summary>
Friend NotInheritable Class NumberParser
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Friend Shared Function ParseDouble(ByVal GraphNumber As String) As Double
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Try

            Dim NumberBuilder As New System.Text.StringBuilder
            Dim DecimalAmountFound As Integer

            Dim FoundPointNumber As Integer
            ' Commas become periods, so either one may mark the decimal point.
            GraphNumber = GraphNumber.Replace(","c, "."c)

            FoundPointNumber = OccurrenceCounter.CountOccurrences(GraphNumber, ".")

            Dim I As Integer
            Dim Period As String

            For I = 0 To GraphNumber.Length - 1

                Period = GraphNumber.Substring(I, 1)

                If Period = "0" Or Period = "1" Or Period = "2" Or Period = "3" Or Period = "4" Or Period = "5" Or
                    Period = "6" Or Period = "7" Or Period = "8" Or Period = "9" Then

                    NumberBuilder.Append(Period)
                ElseIf Period = "-" Or Period = "~" Then
                    ' A minus or tilde counts as a sign only at the start; anywhere else it is
                    ' dropped.
                    If I = 0 Then
                        NumberBuilder.Append("-")
                    End If
                ElseIf Period = "." Then
                    DecimalAmountFound += 1
                    ' Only the last counted point is kept, and not when it is the final character:
                    ' "1,234.5" has two points after the comma swap, so only the second one adds
                    ' the separator before 5.
                    If DecimalAmountFound >= FoundPointNumber AndAlso (I < GraphNumber.Length - 1) Then
                        NumberBuilder.Append(DecimalSeparatorReader.GetDecimalSeparator())

                    End If
                End If
            Next

            Dim Final = NumberBuilder.ToString
            ' Text with no digits makes CDbl throw, so the result is 0.
            Dim TotalNum As Double = CDbl(NumberBuilder.ToString)
            Return TotalNum
        Catch

            Return 0

        End Try

    End Function

End Class
