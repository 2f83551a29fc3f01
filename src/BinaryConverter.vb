''' <summary>
''' Converts a Long to a string of binary digits, optionally left-padded, and reads such a string
''' back into a Long.
''' </summary>
Friend NotInheritable Class BinaryConverter
    Friend Shared Function ToBinaryString(ByVal value As Long, ByVal minlen As Integer) As String
        On Error Resume Next
        Dim sTemp As String
        sTemp = String.Empty

        Do
            Dim digit As Long = value Mod 2
            sTemp = digit & sTemp.ToString
            value = value \ 2
        Loop Until value = 0
        'for leading zero
        If minlen > 0 Then
            If sTemp.Length < minlen Then
                ' The bound is fixed at loop start, so padding is prepended minlen minus the
                ' original length times.
                For i As Integer = 1 To minlen - sTemp.Length
                    sTemp = StringLookup.GetString2(-118234831) + sTemp
                Next
            End If
        End If
        Return sTemp
    End Function

    Friend Shared Function ParseBinary(ByVal str As String) As Long
        On Error Resume Next
        Dim length As Integer
        Dim lsVal As Long
        length = Len(str)
        For i As Integer = 1 To length
            ' Weights digits from the right: "101" gives 1 + 0×2 + 1×4 = 5.
            lsVal = (lsVal + (Val(Mid(str, (length - i + 1), 1)) * (2 ^ (i - 1))))
        Next
        ParseBinary = lsVal
    End Function
End Class
