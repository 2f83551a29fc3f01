''' <summary>
''' The reverse lookup of one hop address, run on its own thread: SetEncodedText gives the
''' address, Decode (the thread entry) looks up its host name, IsDecoded tells when it is done and
''' GetDecodedText gives the name (empty when the address has none).
''' </summary>
Friend Class TextDecoder

    Private _address As String = String.Empty
    Private _name As String = String.Empty
    Private _done As Boolean

    Friend Sub SetEncodedText(ByVal address As String)
        _address = address
    End Sub

    Friend Sub Decode()
        _name = NetworkHelper.ResolveHostName(_address)
        _done = True
    End Sub

    Friend Function IsDecoded() As Boolean
        Return _done
    End Function

    Friend Function GetDecodedText() As String
        Return _name
    End Function

End Class
