''' <summary>
''' Parses, builds, shifts, formats and compares DateTime values, returning defaults instead of
''' raising errors. BuildDateFromParts sends each text part through CheckNumericValue, which turns
''' unreadable text into 0. It then hands the numbers to CreateDateSafe, which clamps each one into
''' range before constructing the date. Parsing and short-date formatting follow the current culture
''' through the framework calls.
''' </summary>
Friend NotInheritable Class DateHelper

    Friend Shared Function TryParseDate(ByVal Value As String) As Boolean
        On Error Resume Next
        Dim Datum As DateTime
        If Date.TryParse(Value, Datum) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Date.TryParse sets its output to the default DateTime on failure, so unparseable text yields
    ''' DateTime.MinValue rather than an error.
    ''' </summary>
    Friend Shared Function ParseDateOrMin(ByVal Value As String) As DateTime
        On Error Resume Next
        Dim datum As Date
        Date.TryParse(Value, datum)
        Return datum
    End Function

    ''' <summary>
    ''' Example: parts "abc", "13", "0", "25", "-5", "30" become 0, 13, 0, 25, -5, 30 and come out
    ''' clamped as year 1, month 12, day 1, 23:00:30.
    ''' </summary>
    Friend Shared Function BuildDateFromParts(ByVal Jahr As String, ByVal Monat As String, ByVal Tag As String, ByVal Stunden As String, ByVal Minuten As String, ByVal Sekunden As String) As DateTime
        On Error Resume Next
        Return CreateDateSafe(CheckNumericValue(Jahr), CheckNumericValue(Monat), CheckNumericValue(Tag), CheckNumericValue(Stunden), CheckNumericValue(Minuten), CheckNumericValue(Sekunden))
    End Function

    ''' <summary>
    ''' Clamps year to at least 1, month to 1–12, day to 1–31, hour to 0–23, and minute and second
    ''' to 0–59.
    ''' </summary>
    Friend Shared Function CreateDateSafe(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal hour As Integer, ByVal minute As Integer, ByVal second As Integer) As DateTime
        On Error Resume Next
        If year < 1 Then
            year = 1
        End If
        If month < 1 Then
            month = 1
        End If
        If month > 12 Then
            month = 12
        End If
        If day < 1 Then
            day = 1
        End If
        If day > 31 Then
            day = 31
        End If
        If hour < 0 Then
            hour = 0
        End If
        If hour > 23 Then
            hour = 23
        End If
        If minute < 0 Then
            minute = 0
        End If
        If minute > 59 Then
            minute = 59
        End If
        If second < 0 Then
            second = 0
        End If
        If second > 59 Then
            second = 59
        End If

        Dim DatumZeit As New DateTime(year, month, day, hour, minute, second)

        Return DatumZeit
    End Function

    Friend Shared Function AddDaysSafe(ByVal myDateTime As DateTime, ByVal days As Integer) As DateTime
        On Error Resume Next
        Return myDateTime.AddDays(days)
    End Function

    Friend Shared Function FormatShortDate(ByVal myDateTime As DateTime) As String
        On Error Resume Next
        Return myDateTime.ToShortDateString()
    End Function

    ''' <summary>
    ''' Only 0, 1 or 2 is returned, taken from the sign of Date.Compare rather than its magnitude.
    ''' </summary>
    Friend Shared Function CompareDates(ByVal FirstDate As DateTime, ByVal SecondDate As DateTime) As Integer
        On Error Resume Next
        Dim CompTrend As Integer = Date.Compare(FirstDate, SecondDate)
        If CompTrend < 0 Then
            Return 0 'erstes ist kleiner
        ElseIf CompTrend = 0 Then
            Return 1 'erstes ist gleich
        Else
            Return 2 'erstes ist größer
        End If
    End Function

    ''' <summary>
    ''' Any failed conversion yields 0, which CreateDateSafe then raises to 1 for year, month and
    ''' day.
    ''' </summary>
    Private Shared Function CheckNumericValue(ByRef Value As String) As Integer
        Dim returnValue As Integer
        Try
            returnValue = CType(Value, Integer)
        Catch
            returnValue = 0
        End Try
        Return returnValue
    End Function

End Class
