''' <summary>
''' Runs a start-up probe and performs WHOIS lookups. StartupCheck.RunCountCheck calls Count on a
''' small array and, if that throws, shows a message and ends the process. WhoisClient is used by
''' calling SetTarget, then CollectWhoisResults, then GetResult. The collector queries five servers
''' in turn through QueryServer, which reports connection success through the shared _succeeded
''' field. It stops at the first reply that contains none of that server's not-found markers;
''' otherwise the result is status text chosen by how many connections failed.
''' </summary>
Friend NotInheritable Class StartupCheck
    Friend Shared Sub RunCountCheck()
        Try
            ' Count on an array is the LINQ extension. Its value is discarded, so the call is made
            ' only to see whether it throws.
            Dim numbers() As Integer = {1, 2, 3, 4, 5, 6, 7}
            Dim c As Integer = numbers.Count
        Catch e As Exception
            ' MsgBox blocks until it is dismissed. End then stops the whole process at once.
            MsgBox(StringLookup.GetString2(-118063064), MsgBoxStyle.Exclamation, StringLookup.GetString2(-118396552))
            End
        End Try
    End Sub
End Class

Friend NotInheritable Class WhoisClient
    ''' <summary>
    ''' Text built by CollectWhoisResults. It stays Nothing until that method has run, and each run
    ''' replaces it.
    ''' </summary>
    Private _result As String
    Private _target As String
    ''' <summary>
    ''' QueryServer writes this on every call: False on entry, True only after a complete read.
    ''' CollectWhoisResults reads it right after each call, so collections must not overlap on one
    ''' instance.
    ''' </summary>
    Private _succeeded As Boolean
#Region "Get"
    Friend Function GetResult() As String
        Return _result
    End Function
#End Region
#Region "Set"
    Friend Sub SetTarget(ByVal target As String)
        _target = target
    End Sub
#End Region
    Friend Sub CollectWhoisResults()
        ' Any statement that throws is skipped and execution goes on with the next one.
        On Error Resume Next

        Dim failures As Integer
        ' The upper bound is 4, giving five slots. servers(i) pairs with notFoundMarkers(i).
        Dim servers(4) As String
        Dim notFoundMarkers(4) As String
        servers(0) = StringLookup.GetString2(-118061782)
        notFoundMarkers(0) = StringLookup.GetString2(-118061823)
        servers(1) = StringLookup.GetString2(-118061598)
        notFoundMarkers(1) = StringLookup.GetString2(-118061605)
        servers(2) = StringLookup.GetString2(-118061641)
        notFoundMarkers(2) = StringLookup.GetString2(-118061654)
        servers(3) = StringLookup.GetString2(-118061969)
        notFoundMarkers(3) = StringLookup.GetString2(-118062011)
        servers(4) = StringLookup.GetString2(-118062048)
        notFoundMarkers(4) = StringLookup.GetString2(-118062056)

        Dim sb As Text.StringBuilder = New Text.StringBuilder
        With sb
            Dim response As String

            ' A reply counts as found only if the connection succeeded and the text has neither
            ' this server's marker nor the shared marker checked at every step. A found reply is
            ' appended, and because _succeeded stays True every later block is skipped.
            response = QueryServer(_target, servers(0))
            If Not _succeeded Then
                failures += 1
            ElseIf response.Contains(notFoundMarkers(0)) Or response.Contains(StringLookup.GetString2(-118061826)) Then
                ' Clearing _succeeded makes a not-found reply move on to the next server without
                ' counting it as a failure.
                _succeeded = False
            Else
                .Append(response)
            End If

            If Not _succeeded Then
                response = QueryServer(_target, servers(1))

                If Not _succeeded Then
                    failures += 1
                ElseIf response.Contains(notFoundMarkers(1)) Or response.Contains(StringLookup.GetString2(-118061826)) Then
                    _succeeded = False
                Else
                    .Append(response)
                End If

                If Not _succeeded Then
                    ' The third and fourth servers also treat one more looked-up string as not
                    ' found.
                    response = QueryServer(_target, servers(2))

                    If Not _succeeded Then
                        failures += 1
                    ElseIf response.Contains(notFoundMarkers(2)) Or response.Contains(StringLookup.GetString2(-118061826)) Or response.Contains(StringLookup.GetString2(-118061865)) Then
                        _succeeded = False
                    Else
                        .Append(response)
                    End If

                    If Not _succeeded Then
                        response = QueryServer(_target, servers(3))

                        If Not _succeeded Then
                            failures += 1
                        ElseIf response.Contains(notFoundMarkers(3)) Or response.Contains(StringLookup.GetString2(-118061880)) Or response.Contains(StringLookup.GetString2(-118061826)) Then
                            _succeeded = False
                        Else
                            .Append(response)
                        End If

                        If Not _succeeded Then
                            response = QueryServer(_target, servers(4))

                            ' failures already includes this last attempt. A value of 5 means no
                            ' server could be reached, 2 to 4 means some could, and 1 means only
                            ' this one failed; each case appends its own status text.
                            If Not _succeeded Then
                                failures += 1
                                If failures >= 5 Then
                                    .Append(StringLookup.GetString2(-118061936))
                                    .Append(StringLookup.GetString2(-118243313))
                                    .Append(StringLookup.GetString2(-118062409))
                                ElseIf failures > 1 Then
                                    .Append(StringLookup.GetString2(-118061220))
                                    .Append(StringLookup.GetString2(-118061297))
                                    .Append(StringLookup.GetString2(-118243313))
                                    .Append(StringLookup.GetString2(-118062409))
                                Else
                                    .Append(StringLookup.GetString2(-118061220))
                                    .Append(StringLookup.GetString2(-118061117))
                                    .Append(StringLookup.GetString2(-118243313))
                                    .Append(StringLookup.GetString2(-118062409))
                                End If
                            ElseIf response.Contains(notFoundMarkers(4)) Or response.Contains(StringLookup.GetString2(-118061826)) Then
                                ' The last server answered not found. A non-zero failures count
                                ' picks the same texts as the branch above. For example, server 0
                                ' not found, server 1 unreachable and servers 2 to 4 not found
                                ' leave failures at 1 and pick the single-failure text. A count of
                                ' 0 means every server answered without a record.
                                If failures >= 1 Then
                                    If failures > 1 Then
                                        .Append(StringLookup.GetString2(-118061220))
                                        .Append(StringLookup.GetString2(-118061297))
                                        .Append(StringLookup.GetString2(-118243313))
                                        .Append(StringLookup.GetString2(-118062409))
                                    Else
                                        .Append(StringLookup.GetString2(-118061220))
                                        .Append(StringLookup.GetString2(-118061117))
                                        .Append(StringLookup.GetString2(-118243313))
                                        .Append(StringLookup.GetString2(-118062409))
                                    End If
                                Else
                                    .Append(StringLookup.GetString2(-118061220))
                                    .Append(StringLookup.GetString2(-118298691))
                                End If
                            Else
                                .Append(response)
                            End If
                        End If
                    End If
                End If
            End If

            _result = .ToString
        End With
    End Sub
#Region "Private"
    ''' <summary>
    ''' Sends the query plus a terminator string over TCP (port 43, the WHOIS port, unless the
    ''' WhoisPort setting names another) and reads until the server closes the connection.
    ''' </summary>
    Friend Function QueryServer(ByVal query As String, ByVal server As String) As String
        ' Cleared first, so every exit except a complete read leaves the caller seeing a failure.
        _succeeded = False
        Dim tc As Net.Sockets.TcpClient = Nothing
        Try
            Dim sRes As String = String.Empty
            tc = New Net.Sockets.TcpClient
            ' A WhoisServer setting, when given, stands in for every server the code names (a
            ' whois server on this machine); WhoisPort defaults to 43, the WHOIS port.
            If My.Settings.WhoisServer <> String.Empty Then server = My.Settings.WhoisServer
            tc.Connect(server, My.Settings.WhoisPort)
            Dim ns As Net.Sockets.NetworkStream = tc.GetStream()
            If ns.CanWrite And ns.CanRead Then
                Dim SendBytes() As Byte
                Dim Buffer() As Byte
                SendBytes = System.Text.Encoding.ASCII.GetBytes(query & StringLookup.GetString2(-118243313))
                ns.Write(SendBytes, 0, SendBytes.Length)
                ' VB array bounds are inclusive, so the buffer holds ReceiveBufferSize + 1 bytes,
                ' one more than each Read asks for.
                Buffer = New Byte(tc.ReceiveBufferSize) {}
                Dim bytesRead As Integer = ns.Read(Buffer, 0, tc.ReceiveBufferSize)
                ' Read returns 0 once the server has closed its side, which ends the reply. Each
                ' chunk is decoded as ASCII on its own, so bytes above 127 become question marks.
                While bytesRead <> 0
                    sRes += System.Text.Encoding.ASCII.GetString(Buffer, 0, bytesRead)
                    bytesRead = ns.Read(Buffer, 0, tc.ReceiveBufferSize)
                End While
                ' Reached only after the loop ends normally. A throw in Write or Read goes to the
                ' Catch and leaves the flag False.
                _succeeded = True
            Else
                ' A missing capability yields a fixed message as the reply while _succeeded stays
                ' False, so the collector counts it as a failure.
                If ns.CanWrite = False Then
                    sRes = StringLookup.GetString2(-118062437)
                ElseIf ns.CanRead = False Then
                    sRes = StringLookup.GetString2(-118061740)
                End If
            End If
            tc.Close()
            Return sRes
        Catch ex As Exception
            If tc IsNot Nothing Then tc.Close()
            ' The exception's full text, including type and stack trace, is searched for a lookup
            ' string to pick one of two messages. Either one is returned as the reply with
            ' _succeeded still False.
            If ex.ToString.Contains(StringLookup.GetString2(-118299054)) Then
                Return StringLookup.GetString2(-118418157)
            Else
                Return StringLookup.GetString2(-118418024)
            End If
        End Try
    End Function
#End Region
End Class
