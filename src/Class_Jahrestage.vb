''' <summary>
''' Writes the yearly occurrences of an anniversary into the AufTerm table as appointment rows.
''' Unless the change kind is "n", the existing rows whose ID__WH matches the anniversary id are
''' deleted first. Kind "l" stops after that delete. Any other kind inserts one row per year from
''' the anniversary date through 31 Dec 2100, skipping years before 2001. Each row goes through
''' cAufTerm.DatenSpeichernInDB, inside the passed transaction when one is given.
''' </summary>
Public Class Class_Jahrestage
    Public Sub JahrestageInTabelleAufTermSchreiben(ByVal IDJT As System.Guid, ByVal AenderArt As String, ByVal idAdresse As System.Guid, ByVal oJTDatum As Date, ByVal oJTName As String, ByVal oJTArt As String, ByRef TR As System.Data.OleDb.OleDbTransaction)
        '10.02.07
        Dim oAuftermDat As New cAufTerm
        ' Starts at -1 so the first pass adds zero years; the counter also serves as the ordinal
        ' in the text.
        Dim sngAnzahlAdressaten As Integer = -1
        Dim iRet As Integer
        'Alle Daten zu diesem Jahrestage löschen, um neu zu schreiben
        If AenderArt <> "n" Then
            Dim SQL As String = "DELETE FROM AufTerm WHERE ID__WH={Guid {" & IDJT.ToString() & "}}"
            If TR Is Nothing Then
                iRet = Organizer.Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn)
            Else
                iRet = Organizer.Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn, TR)
            End If
        End If

        Dim oWarten As New Form_warten("bitte warten ..")
        oWarten.Show()
        System.Windows.Forms.Application.DoEvents()

        If AenderArt = "l" Then
            oWarten.Ende()
            Exit Sub
        End If
        Dim gDtmJT As Date
        Dim gDtmEnd As Date
        'nur der Tag: der Datumswähler gibt die Uhrzeit mit, Tages- und Wochenansicht suchen dat_Datum ohne
        oJTDatum = oJTDatum.Date
        ' Lower bound for rows written: a date of 15 Mar 1980 gives 1 Jan 2001, so the first row
        ' is the 2001 one with ordinal 21.
        If oJTDatum < #1/1/2001# Then
            gDtmJT = #1/1/2001#
        Else
            gDtmJT = oJTDatum
        End If
        gDtmEnd = #12/31/2100#
        Dim lAnfangJahr As Integer = 2001

        Dim dtmTestJGang As Date = oJTDatum
        Dim dtmMyTest As Date = dtmTestJGang
        sngAnzahlAdressaten = -1

        Do
            sngAnzahlAdressaten = sngAnzahlAdressaten + 1
            ' Always adds to the original date, so 29 Feb falls on 28 Feb in non-leap years
            ' without drifting later.
            dtmMyTest = dtmTestJGang.AddYears(sngAnzahlAdressaten)

            If dtmMyTest > gDtmEnd Then
                Exit Do
            End If
            If dtmMyTest >= gDtmJT Then
                'An dem Tag nachsehen, ob sich bei diesem Datum Jahrestage ergeben
                'Jahrestage eintragen
                With oAuftermDat
                    ' One object is reused for every insert, so each field is reassigned on each
                    ' pass.
                    .WH = IDJT
                    .Adresse = idAdresse
                    .Aufgabe = False
                    .Datum = dtmMyTest
                    .Ende = Nothing
                    .erledigt = False
                    .Projekt = System.Guid.Empty
                    .SortArt = 2
                    .Start = oJTDatum
                    .Termin = True
                    If oJTArt = "Geburtstag" OrElse oJTArt = "Hochzeitstag" OrElse oJTArt = "Todestag" Then
                        .Text = sngAnzahlAdressaten.ToString & ". " & oJTArt & " " & oJTName
                    Else
                        .Text = oJTArt & " " & oJTName
                    End If
                    ' Text is cut to at most 50 characters.
                    .Text = Mid(.Text, 1, 50)
                    .Art = 2
                End With

                If TR Is Nothing Then
                    oAuftermDat.DatenSpeichernInDB("n")
                Else
                    oAuftermDat.DatenSpeichernInDB("n", TR)
                End If
            End If
            ' Keeps the wait form responsive over roughly a hundred inserts.
            System.Windows.Forms.Application.DoEvents()
        Loop While dtmMyTest <= gDtmEnd 'Weil immer ein Jahr auf das Startdatum aufaddiert wird
        oWarten.Ende()
    End Sub
End Class
