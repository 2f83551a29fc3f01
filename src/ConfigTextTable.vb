''' <summary>
''' Holds ten module-wide strings, each read once from StringLookup.GetString2 by a fixed key when
''' the module first loads; ConfigText3, 5, 7 and 9 use the same key.
''' </summary>
Friend Module ConfigTextTable
    Friend ConfigText1 As String = StringLookup.GetString2(-118236368)
    Friend ConfigText2 As String = StringLookup.GetString2(-118236356)
    Friend ConfigText3 As String = StringLookup.GetString2(-118236400)
    Friend ConfigText4 As String = StringLookup.GetString2(-118236388)
    Friend ConfigText5 As String = StringLookup.GetString2(-118236400)
    Friend ConfigText6 As String = StringLookup.GetString2(-118236174)
    Friend ConfigText7 As String = StringLookup.GetString2(-118236400)
    Friend ConfigText8 As String = StringLookup.GetString2(-118236179)
    Friend ConfigText9 As String = StringLookup.GetString2(-118236400)
    Friend ConfigText10 As String = StringLookup.GetString2(-118236220)
End Module
