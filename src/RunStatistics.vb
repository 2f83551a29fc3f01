''' <summary>
''' Accumulates figures for one run (counts, sizes, totals, extremes and timing), plus lists of
''' codes, messages, warnings, errors and paths. It turns the raw totals into rounded averages and
''' percentages. Values are stored through Get/Set pairs. CommitValues derives the average and
''' percentage fields once per SetIsPending(True), using mDecimalPlaces for rounding, so callers set
''' the counts, totals and decimal places before calling it.
''' </summary>
Friend NotInheritable Class RunStatistics

    Private mTargetName As String
    Private mSourceName As String
    Private mRowCount As Integer
    Private mTotalSize As Long
    Private mSuccessCount As Long
    Private mFailureCount As Long
    Private mSkippedCount As Long
    Private mFailurePercent As Double
    Private mSuccessPercent As Double
    Private mAveragePerItem As Double
    Private mReference As String
    Private mNotes As String
    Private mSummary As String
    Private mDetails As String
    Private mMaximumValue As Double
    Private mMinimumValue As Double

    ''' <summary>
    ''' These lists are created per instance and exposed directly, so callers add to them without
    ''' going through accessors.
    ''' </summary>
    Friend ErrorCodes As New List(Of Integer)
    Friend Messages As New List(Of String)
    Friend Warnings As New List(Of String)
    Friend Errors As New List(Of String)
    Friend Paths As New List(Of String)

    Private mIsComplete As Boolean
    Private mIsRunning As Boolean
    Private mTotalValue As Double
    Private mIsPending As Boolean
    ''' <summary>
    ''' Rounding digits for CommitValues. It starts at 0, so results are whole numbers unless it is
    ''' set first.
    ''' </summary>
    Private mDecimalPlaces As Integer
    Private mElapsedSeconds As Double

    Friend Sub New()
        On Error Resume Next
        mTotalSize = 0
        ' 9.99999999E+08 is exactly 999999999, the value CommitValues treats as no recorded
        ' minimum.
        mMinimumValue = 9.99999999E+08
        mMaximumValue = 0
    End Sub

    Friend Function GetTargetName() As String
        Return mTargetName
    End Function

    Friend Sub SetTargetName(ByVal Value As String)
        mTargetName = Value
    End Sub

    Friend Function GetSourceName() As String
        Return mSourceName
    End Function

    Friend Sub SetSourceName(ByVal Value As String)
        mSourceName = Value
    End Sub

    Friend Function GetRowCount() As Integer
        Return mRowCount
    End Function

    Friend Sub SetRowCount(ByVal Value As Integer)
        mRowCount = Value
    End Sub

    Friend Function GetTotalSize() As Long
        Return mTotalSize
    End Function

    Friend Sub SetTotalSize(ByVal Value As Long)
        mTotalSize = Value
    End Sub

    Friend Function GetSuccessCount() As Long
        Return mSuccessCount
    End Function

    Friend Sub SetSuccessCount(ByVal Value As Long)
        mSuccessCount = Value
    End Sub

    Friend Function GetFailureCount() As Long
        Return mFailureCount
    End Function

    Friend Sub SetFailureCount(ByVal Value As Long)
        mFailureCount = Value
    End Sub

    Friend Function GetSkippedCount() As Long
        Return mSkippedCount
    End Function

    Friend Sub SetSkippedCount(ByVal Value As Long)
        mSkippedCount = Value
    End Sub

    Friend Function GetFailurePercent() As Double
        Return mFailurePercent
    End Function

    Friend Sub SetFailurePercent(ByVal Value As Double)
        mFailurePercent = Value
    End Sub

    Friend Function GetSuccessPercent() As Double
        Return mSuccessPercent
    End Function

    Friend Sub SetSuccessPercent(ByVal Value As Double)
        mSuccessPercent = Value
    End Sub

    Friend Function GetAveragePerItem() As Double
        Return mAveragePerItem
    End Function

    Friend Sub SetAveragePerItem(ByVal Value As Double)
        mAveragePerItem = Value
    End Sub

    Friend Function GetReference() As String
        Return mReference
    End Function

    Friend Sub SetReference(ByVal Value As String)
        mReference = Value
    End Sub

    Friend Function GetNotes() As String
        Return mNotes
    End Function

    Friend Sub SetNotes(ByVal Value As String)
        mNotes = Value
    End Sub

    Friend Function GetSummary() As String
        Return mSummary
    End Function

    Friend Sub SetSummary(ByVal Value As String)
        mSummary = Value
    End Sub

    Friend Function GetDetails() As String
        Return mDetails
    End Function

    Friend Sub SetDetails(ByVal Value As String)
        mDetails = Value
    End Sub

    Friend Function GetMaximumValue() As Double
        Return mMaximumValue
    End Function

    Friend Sub SetMaximumValue(ByVal Value As Double)
        mMaximumValue = Value
    End Sub

    Friend Function GetMinimumValue() As Double
        Return mMinimumValue
    End Function

    Friend Sub SetMinimumValue(ByVal Value As Double)
        mMinimumValue = Value
    End Sub

    Friend Function GetIsComplete() As Boolean
        Return mIsComplete
    End Function

    Friend Sub SetIsComplete(ByVal Value As Boolean)
        mIsComplete = Value
    End Sub

    Friend Function GetIsRunning() As Boolean
        Return mIsRunning
    End Function

    Friend Sub SetIsRunning(ByVal Value As Boolean)
        mIsRunning = Value
    End Sub

    Friend Function GetTotalValue() As Double
        Return mTotalValue
    End Function

    Friend Sub SetTotalValue(ByVal value As Double)
        mTotalValue = value
    End Sub

    Friend Function GetIsPending() As Boolean
        Return mIsPending
    End Function

    Friend Sub SetIsPending(ByVal value As Boolean)
        mIsPending = value
    End Sub

    Friend Function GetDecimalPlaces() As Integer
        Return mDecimalPlaces
    End Function

    Friend Sub SetDecimalPlaces(ByVal value As Integer)
        mDecimalPlaces = value
    End Sub

    Friend Function GetElapsedSeconds() As Double
        Return mElapsedSeconds
    End Function

    Friend Sub SetElapsedSeconds(ByVal value As Double)
        mElapsedSeconds = value
    End Sub

    ''' <summary>
    ''' Runs only while mIsPending is set, and clears it first, so repeated calls do not round
    ''' already rounded values again.
    ''' </summary>
    Friend Function CommitValues() As Boolean
        On Error Resume Next
        If mIsPending Then
            mIsPending = False
            ' With no successes, the average and success percent keep their earlier values, and
            ' the failure percent becomes 100 minus that earlier success percent (100 if it was
            ' never set).
            If mSuccessCount > 0 Then
                ' Average per success: for example, a total value of 130 over 4 successes with 2
                ' decimal places gives 32.5.
                mAveragePerItem = System.Math.Round(mTotalValue / mSuccessCount, mDecimalPlaces)
                ' The success percent is measured against mTotalSize, not the sum of counts.
                ' Example: 45 successes, total size 60, 1 decimal place gives 4500 / 60 = 75.0, so
                ' the failure percent on the next line is 25.0.
                mSuccessPercent = System.Math.Round(CDbl(mSuccessCount * 100) / mTotalSize, mDecimalPlaces)
            End If
            mFailurePercent = System.Math.Round(100 - mSuccessPercent, mDecimalPlaces)
            ' A minimum still at the constructor's sentinel is reported as 0 rather than
            ' 999999999.
            If mMinimumValue = 999999999 Then
                mMinimumValue = 0
            Else
                mMinimumValue = System.Math.Round(mMinimumValue, mDecimalPlaces)
            End If
            ' Like every Round call here, this rounds half to even by default: with 0 decimal
            ' places, 2.5 gives 2 and 3.5 gives 4.
            mMaximumValue = System.Math.Round(mMaximumValue, mDecimalPlaces)
        End If
    End Function

End Class
