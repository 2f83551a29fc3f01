''' <summary>
''' The on/off choice of one WMI class of WmiWindow's catalogue (Entries, keyed by the class name):
''' a checked class is queried by the run.
''' </summary>
Friend Class NamedFlag

    Private _enabled As Boolean

    Friend Sub SetEnabled(ByVal value As Boolean)
        _enabled = value
    End Sub

    Friend Function IsEnabled() As Boolean
        Return _enabled
    End Function

End Class
