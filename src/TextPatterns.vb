Imports System.Text
Imports System.Text.RegularExpressions

Friend Module TextPatterns

    ''' <summary>
    ''' Accepts dot-separated labels of letters, digits and hyphens where no label starts or ends
    ''' with a hyphen; label length is not limited.
    ''' </summary>
    Friend HostNamePattern As New Regex("^(([a-zA-Z0-9]|[a-zA-Z0-9][a-zA-Z0-9\-]*[a-zA-Z0-9])\.)*([A-Za-z0-9]|[A-Za-z0-9][A-Za-z0-9\-]*[A-Za-z0-9])$")
    Friend IpAddressPattern As New Regex("^((25[0-5]|2[0-4]\d|1\d\d|[1-9]\d|\d)\.){3}(25[0-5]|2[0-4]\d|1\d\d|[1-9]\d|\d)$")
    ''' <summary>
    ''' Same shape-only rule as NetworkHelper.IsIpAddress.
    ''' </summary>
    Friend DottedNumberPattern As New Regex("^\d{1,3}\.\d{1,3}\.\d{1,3}\.\d{1,3}$")

    Friend Function MatchesIpAddress(ByVal Value As String) As Boolean
        On Error Resume Next
        ' In Visual Basic a Nothing string also compares equal to String.Empty, so null input
        ' returns False as well.
        If Value = String.Empty Then
            Return False
        Else
            Return IpAddressPattern.IsMatch(Value, 0)
        End If
    End Function

    Friend Function MatchesDottedNumber(ByVal Value As String) As Boolean
        On Error Resume Next
        ' Benutzer hat nichts eingegeben
        If Value = String.Empty Then
            Return False
        Else
            Return DottedNumberPattern.IsMatch(Value, 0)
        End If
    End Function

    Friend Function PadIpAddress(ByVal Ip As String) As String

        On Error Resume Next

        ' Fifteen characters means four three-digit octets and three dots, so the input is
        ' returned as is without further checks.
        If Len(Ip) = 15 Then
            Return Ip
        End If

        Dim ipCheck As Integer
        Dim ipSb As New StringBuilder
        Dim ipSplit As String() = Split(Ip, ".")
        Dim start As Integer
        start = 0
        For ipCheck = start To UBound(ipSplit)
            If CType(ipSplit(ipCheck), Integer) < 10 Then
                ipSb.Append("00")
            ElseIf CType(ipSplit(ipCheck), Integer) < 100 Then
                ipSb.Append("0"c)
            End If
            ipSb.Append(ipSplit(ipCheck))
            If ipCheck < UBound(ipSplit) Then
                ipSb.Append("."c)
            End If
        Next

        Return ipSb.ToString

    End Function

End Module
