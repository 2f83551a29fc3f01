''' <summary>
''' A single shared Hashtable, created empty when the module loads.
''' </summary>
Friend Module HashtableCache
    Friend _entries As Hashtable = New Hashtable
End Module
