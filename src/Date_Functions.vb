''' <summary>
''' Julian dates for Registration's day counts: the Julian day number of a date written "15 Dec 2026"
''' or "15Dec2026", plus the day fraction of a time written "hh:mm:ss.s", and the reverse ways.
''' Julian day 2415018.5 is the midnight that starts 30 Dec 1899, day 0 of Date.ToOADate.
''' </summary>
Module Date_Functions
    ''' <summary>
    ''' Returns Double.NaN, which Error_In knows, for a date that cannot be read. Zone and DST are the
    ''' hours by which the given time is ahead of universal time.
    ''' </summary>
    Public Function JD_Num_For(ByVal Date_Text As Object, ByVal Time As Object, ByVal Zone As Object, ByVal Zone_Type As Object, ByVal DST As Object) As Object
        Dim Day As Date
        If Not Date.TryParseExact(Trim(Date_Text), New String() {"d MMM yyyy", "dMMMyyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Day) Then
            Return Double.NaN
        End If
        Return Day.ToOADate() + 2415018.5 + Day_Frac_For(Time) - (Zone + DST) / 24
    End Function

    Public Function Error_In(ByVal Julian_Date As Object) As Boolean
        Return Double.IsNaN(CDbl(Julian_Date))
    End Function

    ''' <summary>
    ''' The part of a day that a time, or the text of the TextBox that holds it, stands for; -1 when
    ''' it cannot be read.
    ''' </summary>
    Public Function Day_Frac_For(ByVal Time As Object) As Double
        If TypeOf Time Is Control Then Time = Time.Text
        Dim Span As TimeSpan
        If TimeSpan.TryParse(CStr(Time), Globalization.CultureInfo.InvariantCulture, Span) Then Return Span.TotalDays
        Return -1
    End Function

    Public Function Time_For(ByVal Day_Frac As Object) As String
        Return TimeSpan.FromDays(CDbl(Day_Frac)).ToString("hh\:mm\:ss\.f")
    End Function

    Public Function Date_For(ByVal Julian_Date As Object) As String
        Return Date.FromOADate(Math.Floor(Julian_Date - 2415018.5)).ToString("d MMM yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Date_and_Time_For(ByVal Julian_Date As Object) As String
        Dim Days As Double = Julian_Date - 2415018.5
        Return Date_For(Julian_Date) & " " & Time_For(Days - Math.Floor(Days))
    End Function
End Module
