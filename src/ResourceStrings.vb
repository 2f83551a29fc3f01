''' <summary>
''' Stand-in for the program's language table. The real texts are hidden on purpose: entry n
''' holds the digits of n, a placeholder made from the key alone.
''' </summary>
Friend Module ResourceStrings

    ''' <summary>Index of the language the table was loaded for.</summary>
    Friend LogType As Integer

    Friend Texts As String() = Enumerable.Range(0, 700).Select(Function(n) n.ToString(Globalization.CultureInfo.InvariantCulture)).ToArray()

End Module
