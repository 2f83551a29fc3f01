''' <summary>
''' Stand-in for the program's hidden string table. The real texts are hidden on purpose and are
''' not decoded here: each id answers a placeholder made from the id alone (its digits), so every
''' key gives one stable, distinct, non-empty text.
''' </summary>
Friend Module StringLookup

    Friend Function GetString2(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
