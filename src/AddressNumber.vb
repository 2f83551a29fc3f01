''' <summary>
''' An IPv4 address as the 32-bit number it stands for, and back.
''' </summary>
Friend Module AddressNumber

    ''' <summary>
    ''' "10.0.1.2" gives 167772418. Text that is not four numbers from 0 to 255 gives -1.
    ''' </summary>
    Friend Function ConvertAddress(ByVal address As String) As Long
        Dim parts() As String = address.Trim.Split("."c)
        If parts.Length <> 4 Then Return -1
        Dim result As Long
        For Each part As String In parts
            Dim value As Integer
            If Not Integer.TryParse(part, value) OrElse value < 0 OrElse value > 255 Then Return -1
            result = result * 256 + value
        Next
        Return result
    End Function

    ''' <summary>
    ''' 167772418 gives "10.0.1.2".
    ''' </summary>
    Friend Function ConvertAddress(ByVal value As Long) As String
        Return ((value >> 24) And 255).ToString & "." & ((value >> 16) And 255).ToString & "." & ((value >> 8) And 255).ToString & "." & (value And 255).ToString
    End Function

End Module
