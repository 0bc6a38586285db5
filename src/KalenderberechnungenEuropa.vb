''' <summary>
''' Calendar arithmetic for the European convention: ISO weeks that start on Monday, with week 1
''' being the week that contains 4 January, plus Easter and the movable feasts derived from Easter
''' or Christmas. GetDayOfWeek's Monday=1 to Sunday=7 numbering is the basis for the week-start,
''' week-count and week-of-date functions and for BeginnKirchenjahr. Get_BerechneterFeiertag is an
''' instance method that selects a feast by its German name; all the other public functions are
''' Shared.
''' </summary>
Public Class KalenderberechnungenEuropa

    Public Structure CalendarWeek

        Public ReadOnly Week As Integer
        Public ReadOnly Year As Integer

        Public Sub New(ByVal week As Integer, ByVal year As Integer)
            Me.Week = week
            Me.Year = year
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("KW {0} {1}", Week, Year)
        End Function

        Public Function ToWeekString() As String
            Return Week.ToString()
        End Function

    End Structure

    Public Shared Function GetDayOfWeek(ByVal [date] As Date) As Integer
        ' Renumbers .NET DayOfWeek (Sunday=0) to Monday=1 … Sunday=7, e.g. Sunday: (0+6) Mod 7 + 1
        ' = 7, Monday: (1+6) Mod 7 + 1 = 1.
        Return ((([date].DayOfWeek + 6) Mod 7) + 1)
    End Function

    Public Shared Function GetStartOfCalendarWeek(ByVal year As Integer, ByVal calendarWeek As Integer) As Date
        ' Stepping back from 4 January to its Monday gives week 1. For 2020, 4 January is a
        ' Saturday (dow 6), so week 1 starts on 30 December 2019.
        Dim d As New Date(year, 1, 4)
        Dim dow As Integer = GetDayOfWeek(d)
        Dim w1 As Date = d.AddDays(1 - dow)
        Return w1.AddDays((calendarWeek - 1) * 7)
    End Function

    Public Shared Function GetNumberOfCalenderWeeks(ByVal year As Integer) As Integer
        ' The gap between two consecutive week-1 Mondays is 52 or 53 weeks. For 2020: 30 Dec 2019
        ' to 4 Jan 2021 is 371 days, so 53.
        Return (GetStartOfCalendarWeek(year + 1, 1) - GetStartOfCalendarWeek(year, 1)).Days \ 7
    End Function

    Public Shared Function GetCalendarWeek(ByVal dateOfInterest As DateTime) As CalendarWeek
        Dim year As Integer = dateOfInterest.Year
        Dim w1 As Date = GetStartOfCalendarWeek(year, 1)
        Dim nw As Date = GetStartOfCalendarWeek(year + 1, 1)
        ' Late-December dates can fall into week 1 of the next year: 31 Dec 2024 is on or after 30
        ' Dec 2024, so it is KW 1 2025.
        If dateOfInterest >= nw Then
            Return New CalendarWeek(1, year + 1)
        ElseIf dateOfInterest >= w1 Then
            Dim ts As TimeSpan = dateOfInterest - w1
            Return New CalendarWeek(ts.Days \ 7 + 1, year)
        Else
            ' Early-January dates before week 1 belong to the last week of the previous year: 1
            ' Jan 2021 is before 4 Jan 2021, so it is KW 53 2020.
            Return New CalendarWeek(GetNumberOfCalenderWeeks(year - 1), year - 1)
        End If
    End Function

    Public Shared Function GetEasterDate(year As Integer) As Date
        If year < 1 Then
            Throw New ArgumentOutOfRangeException("Berechnung des Osterdatums nur ab dem Jahr 1 möglich")
        End If

        ' Gregorian branch. Tracing 2024: table8 = 4, table11 = 5, table12 = 0, so the sum is 123;
        ' 123 \ 31 = 3 and 123 Mod 31 = 30 give 31 March 2024. Years up to 1582 use the Julian
        ' branch below.
        If year > 1582 Then
            'see also http://de.wikipedia.org/wiki/Gau%C3%9Fsche_Osterformel#Lichtenberg.27sche-Osterformel
            Dim table1 As Integer = year Mod 19
            Dim table2 As Integer = year \ 100
            Dim table3 As Integer = year Mod 100
            Dim table4 As Integer = table2 \ 4
            Dim table5 As Integer = table2 Mod 4
            Dim table6 As Integer = (table2 + 8) \ 25
            Dim table7 As Integer = (table2 - table6 + 1) \ 3
            Dim table8 As Integer = (19 * table1 + table2 - table4 - table7 + 15) Mod 30
            Dim table9 As Integer = table3 \ 4
            Dim table10 As Integer = table3 Mod 4
            Dim table11 As Integer = (32 + 2 * table5 + 2 * table9 - table8 - table10) Mod 7
            Dim table12 As Integer = (table1 + 11 * table8 + 22 * table11) \ 451

            Dim table13, table14 As Integer
            table13 = (table8 + table11 - 7 * table12 + 114) \ 31
            table14 = (table8 + table11 - 7 * table12 + 114) Mod 31

            Return New Date(year, table13, table14 + 1)
        Else
            Dim r1 As Integer = year Mod 4
            Dim r2 As Integer = year Mod 7
            Dim r3 As Integer = year Mod 19
            Dim r4 As Integer = (19 * r3 + 15) Mod 30
            Dim r5 As Integer = (2 * r1 + 4 * r2 - r4 + 34) Mod 7

            Dim r6, r7 As Integer
            r6 = (r4 + r5 + 114) \ 31
            r7 = (r4 + r5 + 114) Mod 31

            Return New Date(year, r6, r7 + 1)
        End If
    End Function

    Public Function Get_BerechneterFeiertag(ByVal sFT As String, ByVal year As Integer) As Date
        Dim MuttertagsDatum As Date
        Select Case sFT
            Case "Muttertag"    'Muttertag: der zweite Sonntag im Mai

                Dim FirstMai As Date = New Date(year, 5, 1)
                ' Here Monday is 0 and Sunday 6, so 14 - dow is the second Sunday. May 1 2024 is a
                ' Wednesday (dow 2), giving 12 May.
                Dim dow As Integer = (FirstMai.DayOfWeek + 6) Mod 7
                Dim dowDifference As Integer = 14 - dow
                MuttertagsDatum = New Date(year, 5, dowDifference)

                'Das weicht teils von der Berechnung der Standardakte folgendermaßen ab:
                'Die Pfingstsonntage, auch wenn sie auf den 2. Sonntag im Mai fallen, gelten in Hessen nicht als Muttertagsfeiertag. 
                'Am Pfingstsonntag darf der Muttertag nicht als Fest- oder Feiertagslohn (DBA Tz. 5 Satz 2) behandelt werden...
                'Also Pfingsten vom Muttertag abziehen
                If MuttertagsDatum = GetEasterDate(year).AddDays(49) Then
                    ' Pentecost is Easter plus 49 days. In 2008 it fell on 11 May, so Mother's Day
                    ' moves back a week to 4 May.
                    MuttertagsDatum = MuttertagsDatum.AddDays(-7)
                End If

                Return MuttertagsDatum

            Case "Buß- und Bettag"
                ' 11 days before the first Advent Sunday is the Wednesday, e.g. 20 November 2024.
                Return BeginnKirchenjahr(year).AddDays(-11)

            Case "1. Advent"

                Return BeginnKirchenjahr(year)

            Case "2. Advent"

                Return BeginnKirchenjahr(year).AddDays(7)

            Case "3. Advent"

                Return BeginnKirchenjahr(year).AddDays(14)

            Case "4. Advent"

                Return BeginnKirchenjahr(year).AddDays(21)
            Case Else
                MsgBox(sFT & " ist nicht als Feiertag zu berechnen.")
                ' Unknown names show a message and return the default Date, so callers should
                ' check for that value.
                Return Nothing
        End Select
    End Function

    Private Function BeginnKirchenjahr(year As Integer) As Date

        Dim ersterWeihnachtsTag As Date = New Date(year, 12, 25)
        Dim dow As Integer = GetDayOfWeek(ersterWeihnachtsTag)
        ' Stepping back dow days from 25 December reaches the last Sunday strictly before it (a
        ' Sunday Christmas goes back a full week). 21 more days reach the first Advent. For 2024:
        ' Wednesday (3), so 25 − 3 = 22 Dec, minus 21 gives 1 December.
        Dim dowDifference As Integer = 0 - dow
        Dim l4Sonntag As Integer = (dowDifference - 21)

        Return ersterWeihnachtsTag.AddDays(l4Sonntag)
    End Function

End Class
