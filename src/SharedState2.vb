''' <summary>
''' Program-wide state: a counter, a current key, lookups of worker state, saved items and generator
''' options, status colours, and logo size limits.
''' </summary>
Friend Module SharedState2
    Friend _counter As Integer
    Friend _currentKey As String
    Friend _itemsById As New Dictionary(Of Integer, WorkerState)
    Friend _itemsByName As New Dictionary(Of String, SavedItem)
    Friend _handlersByName As New Dictionary(Of String, GeneratorOptions)
    Friend StatusColors() As System.Drawing.Color = {Drawing.Color.White, Drawing.Color.Yellow, Drawing.Color.Red, Drawing.Color.Black}
    Friend LogoMaxHeight As Integer = 80
    Friend LogoMaxWidth As Integer = 200
End Module
