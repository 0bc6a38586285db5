Public Class Class_KfmRechnen

    ''' <summary>
    ''' Rounds half away from zero by working on the magnitude and restoring the sign. Example:
    ''' 1.234 with 2 decimals gives 123.4 + 0.5, floored to 123, so 1.23; -2.5 with 0 decimals gives
    ''' -3.
    ''' </summary>
    Public Shared Function KfmRunden(ByVal value As Double, ByVal decimals As Integer) As Double
        Try
            ' Werte, die man später braucht, schon vorab speichern
            Dim sign As Integer = Math.Sign(value)
            value = Math.Abs(value)
            Dim shift As Double = Math.Pow(10, decimals)
            ' Sonderbehandlung von Nachkommastellen
            value *= shift
            value += 0.5
            ' Ergebnis zusammensetzen
            Return sign * Math.Floor(value) / shift

        Catch ex As Exception
            ' After the error is reported the function returns 0, the Double default.
            class_Fehler.Fehler(ex, "Class_kfmRechnen > KfmRunden")
        End Try

    End Function
    ''' <summary>
    ''' Mode 0 is 30/360, modes 1 and 2 count actual days. Returns -1 on an exception, and 0 for
    ''' unknown modes or for a 30/360 start after the end.
    ''' </summary>
    Public Shared Function Tage(ByVal Berechnungsart0_30360_1ActAct_2Act360 As Byte, ByVal DatumVon As Date, ByVal DatumBis As Date) As Integer
        Try
            Dim AnzahlTage, d31, m31 As Integer
            AnzahlTage = 0
            If IsNothing(DatumVon) Or IsNothing(DatumBis) Then
                MessageBox.Show("Daten für Zinsberechnung nicht vollständig übergeben(DatumVon, DatumBis")
                Tage = -1
                Exit Function
            End If
            Dim D1 As Date = DatumVon
            Dim D2 As Date = DatumBis

            Select Case Berechnungsart0_30360_1ActAct_2Act360
                Case 0 ' ## Berechnungsart 0 : 30/360 
                    If D1 > D2 Then
                        Exit Try
                    Else
                        '  -----30/360 --------- ab hier------------------------ :
                        d31 = D1.Day
                        ' A start or end day of 31 and 29 February count as 30; 28 February stays
                        ' 28.
                        If d31 > 30 Then d31 = 30
                        If D1.Month = 2 And d31 > 28 Then d31 = 30

                        m31 = D2.Day
                        If m31 > 30 Then m31 = 30
                        If D2.Month = 2 And m31 > 28 Then m31 = 30
                        ' DateDiff counts month boundaries only, so the day parts are added
                        ' afterwards. Example: 15 Jan to 31 Mar gives 2 * 30 - 15 + 30 = 75.
                        AnzahlTage = DateDiff(DateInterval.Month, D1, D2) * 30 - d31 + m31
                    End If

                Case 1, 2 ' ## Berechnungsart 1 : act/act und 2: act/360  
                    ' Negative when DatumVon is after DatumBis.
                    AnzahlTage = DateDiff(DateInterval.Day, D1, D2)

                Case Else
                    MsgBox("noch nicht realisiert")
            End Select

            Return AnzahlTage

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Class_KfmRechnen > Tage")
            Return -1
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Rate is in percent and the result is rounded to cents. Example 30/360: 1000 at 5 over 90
    ''' days gives 1000 * 5 * 90 / 36000 = 12.50. Unknown modes return 0.
    ''' </summary>
    Public Shared Function Zins(ByVal Berechnungsart0_30360_1actact_2act360 As Byte, ByVal Kapital As Double, ByVal Zinssatz As Double, ByVal Datumvon As Date, ByVal DatumBis As Date) As Double
        Dim JT As Integer
        '  ------------------------ ZINSEN aus Tagen berechnen --------:
        Select Case Berechnungsart0_30360_1actact_2act360
            Case 0 ' ## if Berechnungsart30360 
                ' Datumvon und Datum bis überprüfen
                If IsNothing(Datumvon) Or IsNothing(DatumBis) Then Return 0
                Zins = Kapital * Zinssatz * Tage(0, Datumvon, DatumBis) / 36000
                Zins = KfmRunden(Zins, 2)
            Case 1 ' ## Berechnungsart act/act Jahrestage ermitteln
                ' Datumvon und Datum bis überprüfen
                If IsNothing(Datumvon) Or IsNothing(DatumBis) Then Return 0
                If Jahrestage366(Datumvon, DatumBis) Then
                    JT = 366
                Else
                    JT = 365
                End If
                Zins = Kapital * Zinssatz * Tage(1, Datumvon, DatumBis) / (100 * JT)
                Zins = KfmRunden(Zins, 2)
            Case 2 ' ## Berechnungsart act/360 
                ' Datumvon und Datum bis überprüfen
                If IsNothing(Datumvon) Or IsNothing(DatumBis) Then Return 0
                Zins = Kapital * Zinssatz * Tage(2, Datumvon, DatumBis) / 36000
                Zins = KfmRunden(Zins, 2)
            Case Else ' ## Berechnungsart generell: nicht existent
                class_Fehler.Fehler("Zinsberechnungsmethode ist noch nicht realisiert (Class_kfmRechnen > Zins)")

        End Select

    End Function


    ''' <summary>
    ''' True only if the span is at most one year and a 29 February falls after d1, up to and
    ''' including d2.
    ''' </summary>
    Public Shared Function Jahrestage366(ByVal d1 As Date, ByVal d2 As Date) As Boolean
        Dim d As Date
        ' d2 muss größer als d1 sein
        If d1 > d2 Then d = d1 : d1 = d2 : d2 = d

        ' Wenn mehr als 1 Jahr zwischen d1 und d2, dann nicht 366 Tage möglich
        If d2 > d1.AddYears(1) Then Return False


        d = d1
        Do

            ' wie viele Tage sind zwischen d1 und d2 inkusive
            d = d.AddDays(1)

            ' wenn Monat = 2 dann Tag = 29 ? wenn ja wurde ein 29.Feb zwischen d1 und d2 erreicht
            If d.Month = 2 Then
                If d.Day = 29 Then Return True
            End If

        Loop Until d = d2

        Return False
    End Function

    ''' <summary>
    ''' Mode 1 needs dates to choose 365 or 366, so it returns 0 here.
    ''' </summary>
    Public Shared Function Zins(ByVal Berechnungsart0_30360_2act360 As Byte, ByVal Kapital As Double, ByVal Zinssatz As Double, ByVal Tage As Integer) As Double
        Select Case Berechnungsart0_30360_2act360
            Case 0 ' ## if Berechnungsart30360 
                Zins = Kapital * Zinssatz * Tage / 36000
                Zins = KfmRunden(Zins, 2)
            Case 1 ' ## Berechnungsart act/act Jahrestage ermitteln
                MsgBox("Berechnungsart 1 in Funktion Zins mit Angabe der Tage nicht möglich. Datum von und Datum bis übergeben!")
                Exit Function
            Case 2 ' ## Berechnungsart act/360 
                Zins = Kapital * Zinssatz * Tage / 36000
                Zins = KfmRunden(Zins, 2)
            Case Else ' ## Berechnungsart generell: nicht existent
                class_Fehler.Fehler("Zinsberechnungsmethode ist noch nicht realisiert (Class_kfmRechnen > Zins)")

        End Select
    End Function

End Class
