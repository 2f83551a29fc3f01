' Looks up the local host name and addresses through System.Net.Dns, and checks whether text looks
' like a dotted IPv4 address. Lookups that throw return an empty string instead of raising.
Imports System.Net
Imports System.Text.RegularExpressions

Friend NotInheritable Class NetworkHelper

    Friend Shared Function GetLocalIpAddress() As String
        Dim my_vb_ip As IPAddress
        Try
            ' Takes only the first address in the host's list, rebuilt from its numeric Address
            ' value.
            my_vb_ip = New IPAddress(Dns.GetHostByName(GetHostName).AddressList(0).Address)
            Return my_vb_ip.ToString
        Catch ex As System.Exception
            Return String.Empty
        End Try
    End Function

    Friend Shared Function GetHostName() As String
        On Error Resume Next
        Return System.Net.Dns.GetHostName()
    End Function

    Friend Shared Function ResolveHostName(ByVal name As String) As String
        Dim myHostname As IPHostEntry
        Try
            myHostname = Dns.GetHostEntry(name)
            Return myHostname.HostName
        Catch ex As System.Exception
            Return String.Empty
        End Try
    End Function

    Friend Shared Function ResolveIpAddress(ByVal name As String) As String
        Try
            Dim IPAdress As String
            Dim myIPHostEntry As IPHostEntry = Dns.GetHostEntry(name)
            IPAdress = myIPHostEntry.AddressList(0).ToString
            ' The IPv6 loopback is reported as the IPv4 loopback text, so callers get one form for
            ' the local machine.
            If IPAdress = "::1" Then
                Return "127.0.0.1"
            Else
                Return IPAdress
            End If
        Catch ex As System.Exception
            Return String.Empty
        End Try
    End Function

    Friend Shared Function IsIpAddress(ByVal Value As String) As Boolean
        On Error Resume Next
        Dim re As Regex
        Dim sexp As String = "^\d{1,3}\.\d{1,3}\.\d{1,3}\.\d{1,3}$"
        re = New Regex(sexp)
        Dim treffer As Boolean = False
        ' Benutzer hat nichts eingegeben
        If Value = String.Empty Then
            ' In Visual Basic a Nothing string compares equal to String.Empty, so Nothing also
            ' returns False.
            treffer = False
        Else : treffer = re.IsMatch(Value, 0)
        End If
        Return treffer
    End Function

End Class
