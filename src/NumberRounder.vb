''' <summary>
''' Scales by 10^sc, applies Int (which floors), then scales back. For example, RoundToDigits(1.25,
''' 1) gives 13/10 = 1.3, and TruncateToDigits(-1.27, 1) gives -13/10 = -1.3.
''' </summary>
Friend NotInheritable Class NumberRounder
    Friend Shared Function RoundToDigits(ByVal x As Double, ByVal sc As Int32) As Double
        On Error Resume Next
        Dim powered As Double = Math.Pow(10, sc)
        x *= powered
        x = Int(x + 0.5)
        x /= powered
        Return x
    End Function

    Friend Shared Function TruncateToDigits(ByVal x As Double, ByVal sc As Int32) As Double
        On Error Resume Next
        Dim powered As Double = Math.Pow(10, sc)
        x *= powered
        x = Int(x)
        x /= powered
        Return x
    End Function
End Class
