''' <summary>
''' Stores an integer id fixed at construction, plus three arrays and two strings, each read and
''' replaced through a Get/Set pair.
''' </summary>
Friend NotInheritable Class ProfileData
    Private mValue As Integer
    ''' <summary>
    ''' Each array is declared with upper bound 2, giving indexes 0 to 2, until a setter replaces it
    ''' with an array of any length.
    ''' </summary>
    Private mPackageState(2) As Boolean
    Private iPackageState(2) As Integer
    Private mPackageSendState(2) As Boolean
    Private iFrequency As String
    Private iResponseTime As String

    Friend Sub New(ByVal Value As Integer)
        On Error Resume Next
        mValue = Value
    End Sub

    Friend Function GetId() As Integer
        Return mValue
    End Function

    ''' <summary>
    ''' Getters hand out the stored array itself and setters keep the caller's array, so a change
    ''' made through either reference is seen through both.
    ''' </summary>
    Friend Function GetFlags() As Boolean()
        Return mPackageState
    End Function

    Friend Sub SetFlags(ByVal value As Boolean())
        mPackageState = value
    End Sub

    Friend Function GetCounts() As Integer()
        Return iPackageState
    End Function

    Friend Sub SetCounts(ByVal value As Integer())
        iPackageState = value
    End Sub

    Friend Function GetMarks() As Boolean()
        Return mPackageSendState
    End Function

    Friend Sub SetMarks(ByVal value As Boolean())
        mPackageSendState = value
    End Sub

    Friend Function GetLabel() As String
        Return iFrequency
    End Function

    Friend Sub SetLabel(ByVal value As String)
        iFrequency = value
    End Sub

    Friend Function GetNote() As String
        Return iResponseTime
    End Function

    Friend Sub SetNote(ByVal value As String)
        iResponseTime = value
    End Sub

End Class
