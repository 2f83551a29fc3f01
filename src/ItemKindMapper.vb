''' <summary>
''' Converts display text, given in German and English variants, into an ItemKind value.
''' </summary>
Friend Module ItemKindMapper

    ''' <summary>
    ''' The explicit values 0 to 8 fix each member's number independently of declaration order.
    ''' </summary>
    Friend Enum ItemKind
        Primary = 0
        Extended = 1
        [Integer] = 2
        Fixed = 3
        ClientTab = 4
        ClientSide = 5
        Reference = 6
        Alternate = 7
        IntegerTab = 8
    End Enum

    ''' <summary>
    ''' Select Case takes the first Case whose text matches exactly, so an earlier entry decides the
    ''' result when two entries hold the same text.
    ''' </summary>
    Friend Function ParseItemKind(ByVal portCableTypeString As String) As ItemKind
        Select Case portCableTypeString
            Case "Parallele Schnittstelle (LPT/ECP)"
                Return ItemKind.Primary
            Case "Parallel Port (LPT/ECP)"
                Return ItemKind.Primary
            Case "Serielle Schnittstelle"
                Return ItemKind.Extended
            Case "Serial Port"
                Return ItemKind.Extended
            Case "Null-Modem-Kabel mit eingeb. Treiber"
                Return ItemKind.[Integer]
            Case "Null-Modem-Kabel with External Driver"
                Return ItemKind.[Integer]
            Case "Kopierkabel V.24"
                Return ItemKind.Fixed
            Case "Data COPY V.24"
                Return ItemKind.Fixed
            Case "Comtrol RocketPort"
                Return ItemKind.ClientTab
            Case "Comtrol RocketPort"
                Return ItemKind.ClientTab
            Case "Comtrol RocketPort Modem"
                Return ItemKind.ClientSide
            Case "Comtrol RocketPort Modem"
                Return ItemKind.ClientSide
            Case "Digi Acceleport"
                Return ItemKind.Reference
            Case "Digi Acceleport"
                Return ItemKind.Reference
            Case "Digi Acceleport Modem"
                Return ItemKind.Alternate
            Case "Digi Acceleport Modem"
                Return ItemKind.Alternate
            Case "PPI Infrarot"
                Return ItemKind.IntegerTab
            ' This Case compares against text returned by StringLookup.GetString2 at run time
            ' instead of a literal; a match also gives IntegerTab.
            Case StringLookup.GetString2(-118258951)
                Return ItemKind.IntegerTab
            ' Unrecognised text is not an error here: it is mapped to the same kind as the
            ' null-modem cable entries.
            Case Else
                Return ItemKind.[Integer]
        End Select
    End Function

End Module
