''' <summary>
''' Fills HashtableCache._entries, the table of name suffixes (the lowercase top-level and two-label
''' extensions such as com or co.uk) mapped to the whois server asked about names under each.
''' </summary>
Friend Module StringTableLoader
    ''' <summary>
    ''' The program's own per-suffix server names are not known here, so every suffix is asked of
    ''' the first whois server WhoisClient names; the WhoisServer setting replaces that server where
    ''' the query is sent.
    ''' </summary>
    Friend Sub PopulateLookup()
        Dim server As String = StringLookup.GetString2(-118061782)
        For Each suffix As String In Split("com net org info biz name pro mobi aero asia cat coop edu gov int jobs mil museum tel travel xxx arpa " &
            "at au be br ca ch cn cz de dk es eu fi fr gr hk hu ie il in io it jp kr mx nl no nz pl pt ro ru se sg tr tv tw ua uk us za " &
            "co.uk org.uk me.uk ac.uk gov.uk com.au net.au org.au co.jp co.nz co.za com.br com.cn com.mx", " ")
            HashtableCache._entries(suffix) = server
        Next
    End Sub
End Module
