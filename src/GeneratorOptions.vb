''' <summary>
''' A saved mass-ping session (SharedState2._handlersByName, edited in SettingsWindow): how its hosts are
''' built (prefix, offset, suffix, separator, rows and columns), its texts and flags, the delay in
''' milliseconds, and the hosts of the current run (GetEntries).
''' </summary>
Friend Class GeneratorOptions

    Friend Locked As Boolean
    Friend Hidden As Boolean
    Friend [ReadOnly] As Boolean
    Friend IsDefault As Boolean
    Friend Enabled As Boolean
    Friend Caption As String = String.Empty
    Friend Tooltip As String = String.Empty
    Friend Prefix As String = String.Empty
    Friend Suffix As String = String.Empty
    Friend Separator As String = String.Empty
    Friend Header As String = String.Empty
    Friend Footer As String = String.Empty
    Friend Body As String = String.Empty
    Friend Note As String = String.Empty
    Friend Title As String = String.Empty
    Friend Offset As Integer
    Friend Spacing As Integer
    Friend Columns As Integer
    Friend Rows As Integer
    Friend MaxLength As Integer
    Friend Padding As Integer
    Friend Delay As Long
    Private _entries As New List(Of String)

    Friend Function GetEntries() As List(Of String)
        Return _entries
    End Function

    ''' <summary>
    ''' Takes every setting of other; the entries list stays this object's own.
    ''' </summary>
    Friend Sub CopyFrom(ByVal other As GeneratorOptions)
        Locked = other.Locked : Hidden = other.Hidden : [ReadOnly] = other.ReadOnly
        IsDefault = other.IsDefault : Enabled = other.Enabled
        Caption = other.Caption : Tooltip = other.Tooltip : Prefix = other.Prefix : Suffix = other.Suffix
        Separator = other.Separator : Header = other.Header : Footer = other.Footer : Body = other.Body
        Note = other.Note : Title = other.Title
        Offset = other.Offset : Spacing = other.Spacing : Columns = other.Columns : Rows = other.Rows
        MaxLength = other.MaxLength : Padding = other.Padding : Delay = other.Delay
    End Sub

    ''' <summary>
    ''' One line for the settings file: the title, texts, flags and numbers, tab-separated. Line
    ''' breaks and tabs inside a text become spaces, so the record stays one field per tab.
    ''' </summary>
    Friend Function ToRecordString() As String
        Dim fields() As Object = {Title, Caption, Tooltip, Prefix, Suffix, Separator, Header, Footer, Body, Note,
            Locked, Hidden, [ReadOnly], IsDefault, Enabled, Offset, Spacing, Columns, Rows, MaxLength, Padding, Delay}
        Return String.Join(ControlChars.Tab, fields.Select(Function(f) CStr(f).Replace(ControlChars.CrLf, " ").Replace(ControlChars.Lf, " ").Replace(ControlChars.Tab, " ")))
    End Function

End Class
