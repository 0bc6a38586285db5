''' <summary>
''' Unter den Masken: Jet-SQL des Programms, Feiertage und Jahrestage im Kalender, Kennwort, Sicherung
''' und Komprimieren, Datenbank-Update, Testzeitraum, INI-Datei, Eingabeprüfung; dann die Regeln darunter.
''' </summary>
Public Class BasisTests

    ''' <summary>
    ''' Saves a task with priority "B" and returns it, so callers can use its ID.
    ''' </summary>
    Private Shared Function Aufgabe(ByVal Text As String, ByVal erledigt As Boolean, ByVal Ende As Date) As cAufTerm
        Dim a As New cAufTerm With {.Text = Text, .erledigt = erledigt, .Ende = Ende, .Aufgabe = True, .Prio = "B"}
        a.DatenSpeichernInDB("n")
        Return a
    End Function

    ''' <summary>Feiertagsname und arbeitsfrei eines Tages, gelesen wie die Tagesansicht (Form_Tag.vb:192-194).</summary>
    Private Shared Function Kalendertag(ByVal Tag As Date) As String
        ' Reads the calendar row of one day and builds the text the tests compare. A work-free
        ' holiday gives "Ostermontag (frei)", any other holiday just its name, and a day without a
        ' holiday "".
        Dim t As New Class_DBTabelleZumAnzeigen("Kalenderliste", oDB.Conn)
        t.DT_aus_DB_fuellen("SELECT dat_Datum, txt_Feiertag, jn__ArbeitsfreierFT, jn__Urlaub, jn__Ferien  FROM Kalenderliste  WHERE dat_Datum = " & Service.DatumInSQL(Tag))
        ' Rows(0) assumes the calendar holds a row for the requested day; a missing day throws
        ' here.
        Dim r As DataRow = t.Get_DT.Rows(0)
        Return If(IsDBNull(r("txt_Feiertag")), "", CStr(r("txt_Feiertag"))) & If(CBool(r("jn__ArbeitsfreierFT")), " (frei)", "")
    End Function

    Private Shared Function Lizenzdatei(ByVal Ordner As String) As String
        ' Builds the path of the trial file below a configuration folder, named after the program
        ' number. The tests write this file directly to preset the trial state.
        Return Path.Combine(Ordner, "sevLock", M_Prog.PRNr & ".dat")
    End Function

#Region "Jobs"

    <Fact>
    Public Sub JetSqlDerTagesansichtUndDesJahres()
        NeueDatenbank()
        ' Two tasks differ in done state and end date, and two appointments fall on 3/7 and 3/8.
        ' This gives each query below rows to include and rows to leave out.
        Aufgabe("offen", False, #3/10/2024#)
        Aufgabe("erledigt", True, #3/20/2024#)
        Dim t As New cAufTerm With {.Text = "Zahnarzt", .Termin = True, .Datum = #3/7/2024#, .ab = #3/7/2024 9:30:00 AM#, .SortArt = 1}
        t.DatenSpeichernInDB("n")
        Call New cAufTerm With {.Text = "anderer Tag", .Termin = True, .Datum = #3/8/2024#}.DatenSpeichernInDB("n")

        ' Form_Tag.Aufgaben_lesen: Jet sortiert True (-1) vor False, erledigte Aufgaben zuerst
        Dim oAuf As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
        oAuf.DT_aus_DB_fuellen("Select ID, jn__Termin, jn__Aufgabe, txt_Prio, dat_Start, dat_Ende, txt_Text, jn__erledigt  FROM AufTerm  ORDER BY jn__erledigt, dat_Ende, txt_Prio")
        ' Only tasks pass the filter. Because done sorts first, "erledigt" comes before "offen"
        ' even though its end date is later.
        Assert.Equal({"erledigt", "offen"}, oAuf.Get_DT.Select("jn__Aufgabe = true").Select(Function(r) CStr(r("txt_Text"))))
        ' The DataTable filter jn__Aufgabe = true only works because the flag columns arrive typed
        ' as Boolean.
        Assert.Equal(GetType(Boolean), oAuf.Get_DT.Columns("jn__erledigt").DataType)

        ' Form_Tag.Termine_lesen: #M/d/yyyy# und True
        Dim oTag As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
        ' The date literal and the jn__Termin condition must exclude the 3/8 appointment and both
        ' tasks, leaving only the 3/7 row.
        oTag.DT_aus_DB_fuellen("Select dat_Datum, txt_jetzt, byt_SortArt, dat_ab, dat_bis, txt_Text, jn__erledigt, ID, jn__Termin, jn__Aufgabe, byt_Art, byt_Farbe  FROM AufTerm  WHERE (jn__Termin = true ) AND  (dat_Datum = " & Service.DatumInSQL(#3/7/2024#) & ") ORDER BY byt_SortArt, dat_ab")
        Assert.Equal(1, oTag.Get_DT.Rows.Count)
        Assert.Equal(t.ID, oTag.Get_DT.Rows(0)("ID"))

        ' Form_Tag.vb:462 mit {Guid {…}}
        Assert.Equal(1, Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set jn__erledigt=true WHERE ID={Guid {" & t.ID.ToString & "}}", oDB.Conn))
        Dim b As New cAufTerm
        b.DatenLesenAusDB(t.ID)
        ' The class reads the flag that plain SQL wrote, so both paths agree on the Boolean
        ' storage.
        Assert.True(b.erledigt)

        ' Form_Jahr.MitJahrFuellen: YEAR()
        Dim oJahr As New Class_DBTabelleZumAnzeigen("Kalenderliste", oDB.Conn)
        oJahr.DT_aus_DB_fuellen("Select * From Kalenderliste where YEAR(dat_Datum) = 2024 ORDER BY dat_Datum")
        ' 2024 is a leap year, so a complete calendar has 366 rows, the first on 1/1.
        Assert.Equal(366, oJahr.Get_DT.Rows.Count)
        Assert.Equal(#1/1/2024#, oJahr.Get_DT.Rows(0)("dat_Datum"))
        ' After all the fills the connection is closed again, so the fill helper closes what it
        ' opens.
        Assert.Equal(ConnectionState.Closed, oDB.Conn.State)
    End Sub

    <Fact>
    Public Sub JetSqlDerAdressenFeiertageUndBerichte()
        NeueDatenbank()
        ' "berger" is lower case on purpose. Sorted without regard to case it falls between "Adam"
        ' and "Zeller"; a case-sensitive order would put it last.
        For Each n As String() In New String()() {New String() {"Zeller", "Anna"}, New String() {"berger", "Bernd"}, New String() {"Adam", "Carl"}}
            Call New cAdressen With {.Name = n(0), .Vorname = n(1)}.DatenSpeichernInDB("n")
        Next

        ' Form_Adressen.Daten_Einlesen: [Name] + ' ' + [Vorname], Text sortiert ohne Groß-/Kleinschreibung
        Dim oADR As New Class_DBTabelleZumAnzeigen("Adressen", oDB.Conn)
        oADR.DT_aus_DB_fuellen("Select [txt_Name] + ' ' + [txt_Vorname] AS Name, txt_Zusatz, txt_Beruf, txt_Ort, byt_Gruppe, txt_Telefon, txt_eMail, ID, jn__gef FROM Adressen ORDER BY txt_Name")
        Assert.Equal({"Adam Carl", "berger Bernd", "Zeller Anna"}, oADR.Get_DT.Rows.Cast(Of DataRow).Select(Function(z) CStr(z("Name"))))

        ' Form_Termin.vb:193
        Dim ID As Guid = CType(oADR.Get_DT.Rows(0)("ID"), Guid)
        ' Rows(0) is Adam after the sort. This query joins first name before last name, giving
        ' "Carl Adam".
        Assert.Equal("Carl Adam", Class_DBCmd.DB_Scalar("Select txt_Vorname + ' ' + txt_Name as Name FROM Adressen WHERE ID = {Guid {" & ID.ToString & "}}", oDB.Conn))

        ' Form_Feiertag.vb:266-274: DELETE * und bare {…} in einer Transaktion
        Dim FT As Guid = CType(Wert("SELECT ID FROM Feiertage WHERE txt_Feiertag='Neujahr'"), Guid)
        Dim BL As Guid = CType(Wert("SELECT ID FROM Bundeslaender WHERE txt_Bundesland='Bayern'"), Guid)
        ' The transaction needs an open connection, so the test opens it here and closes it after
        ' the commit.
        oDB.Conn.Open()
        Dim trans = oDB.Conn.BeginTransaction
        ' The template links Neujahr to 16 states, and DELETE * must report all of them. Then a
        ' single link to Bayern is inserted using bare braces instead of {Guid {…}}.
        Assert.Equal(16, Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM BuLaFT WHERE ID__Feiertag ={Guid {" & FT.ToString & "}}", oDB.Conn, trans))
        Assert.Equal(1, Class_DBCmd.db_ExecuteNonQuery("INSERT INTO BuLaFT (ID__Feiertag, ID__BundesLand) VALUES ({" & FT.ToString & "}, {" & BL.ToString & "})", oDB.Conn, trans))
        trans.Commit()
        oDB.Conn.Close()
        ' The committed link reads back through the {Guid {…}} form, so both GUID literal forms
        ' reach the same value.
        Assert.Equal(BL, Wert("SELECT ID__Bundesland FROM BuLaFT WHERE ID__Feiertag={Guid {" & FT.ToString & "}}"))

        ' Class_Reports.Export2PDF_ProAuf: gleiche Spaltennamen eines Joins heißen Tabelle.Spalte
        Dim p As New cProjekte With {.Projekt = "Umzug", .Start = #4/1/2024#}
        p.DatenSpeichernInDB("n")
        ' The task gets its own start date so the two same-named dat_Start columns differ and a
        ' mix-up would show.
        Call New cAufTerm With {.Text = "Kisten", .Aufgabe = True, .Projekt = p.ID, .Start = #4/15/2024#}.DatenSpeichernInDB("n")
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
        oTabelle.DT_aus_DB_fuellen(" SELECT Projekte.txt_Projekt, Projekte.dat_Start, Projekte.dat_Ende, AufTerm.dat_Start, AufTerm.dat_Ende, AufTerm.txt_Text, AufTerm.jn__erledigt  FROM AufTerm RIGHT JOIN Projekte ON AufTerm.ID__Projekt = Projekte.ID  WHERE jn__Aufgabe=true  ORDER BY Projekte.txt_Projekt, AufTerm.dat_Start")
        Dim r As DataRow = oTabelle.Get_DT.Rows(0)
        ' A column name present in both joined tables is keyed with its table prefix in the
        ' DataTable.
        Assert.Equal(#4/1/2024#, r("Projekte.dat_Start"))
        Assert.Equal(#4/15/2024#, r("AufTerm.dat_Start"))
    End Sub

    <Fact>
    Public Sub BundeslandSchreibtSeineFeiertageInDenKalender()
        NeueDatenbank()
        Using d As New Dialoge
            ' Bundesland switches the state and rewrites the holiday columns of the calendar; the
            ' asserts then read single days.
            Bundesland("Bayern", True)
            Assert.Equal("Ostermontag (frei)", Kalendertag(#4/1/2024#))
            Assert.Equal("Fronleichnam (frei)", Kalendertag(#5/30/2024#))
            Assert.Equal("Mariä Himmelfahrt (frei)", Kalendertag(#8/15/2024#))
            Assert.Equal("", Kalendertag(#11/20/2024#))
            ' Days that are not work-free keep their name but get no "(frei)".
            Assert.Equal("1. Advent", Kalendertag(#12/1/2024#))
            Assert.Equal("Muttertag", Kalendertag(#5/12/2024#))
            Bundesland("Berlin", True)
            ' Fronleichnam vanishes after switching to Berlin, so the previous state's entries are
            ' replaced, not kept.
            Assert.Equal("", Kalendertag(#5/30/2024#))
            Assert.Equal("Internationaler Frauentag (frei)", Kalendertag(#3/8/2024#))
            ' The same holiday is absent in 2018 because it applies to Berlin only from a later
            ' year.
            Assert.Equal("", Kalendertag(#3/8/2018#))
            Bundesland("Sachsen", True)
            ' The two years give different dates (11/20 and 11/22), so this holiday is worked out
            ' per year, not stored as a fixed day.
            Assert.Equal("Buß- und Bettag (frei)", Kalendertag(#11/20/2024#))
            Assert.Equal("Buß- und Bettag (frei)", Kalendertag(#11/22/2023#))
            Assert.Equal("Reformationstag (frei)", Kalendertag(#10/31/2024#))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub VorlageKenntDieArbeitsfreienFeiertageJedesLandes()
        ' Arbeitsfreie Feiertage 2024 je Land (ohne nur örtliche wie Augsburger Friedensfest)
        Dim Soll As New Dictionary(Of String, Integer) From {
            {"Baden-Württemberg", 12}, {"Bayern", 13}, {"Berlin", 10}, {"Brandenburg", 12}, {"Bremen", 10}, {"Hamburg", 10},
            {"Hessen", 10}, {"Mecklenburg-Vorpommern", 11}, {"Niedersachsen", 10}, {"Nordrhein-Westfalen", 11}, {"Rheinland-Pfalz", 11},
            {"Saarland", 12}, {"Sachsen", 11}, {"Sachsen-Anhalt", 11}, {"Schleswig-Holstein", 10}, {"Thüringen", 11}}
        NeueDatenbank()
        Dim Ist As New Dictionary(Of String, Integer)
        ' Each pass sets a new state and counts right away. The counts only match if every switch
        ' rewrites the calendar instead of adding to it.
        For Each Land As String In Soll.Keys
            Bundesland(Land, True)
            Ist(Land) = CInt(Wert("SELECT COUNT(*) FROM Kalenderliste WHERE jn__ArbeitsfreierFT = True AND YEAR(dat_Datum) = 2024"))
        Next
        Assert.Equal(Soll, Ist)
    End Sub

    <Fact>
    Public Sub JahrestagSchreibtSeineKalenderzeilen()
        NeueDatenbank()
        ' JT ties the calendar rows together through ID__WH, and Adr is stored on each row.
        Dim JT As Guid = Guid.NewGuid, Adr As Guid = Guid.NewGuid
        Dim oKlasse As New Class_Jahrestage
        Dim Zeilen As String = "FROM AufTerm WHERE ID__WH={Guid {" & JT.ToString & "}}"
        ' For a birthday in 1980, mode "n" writes 100 rows, one of them in 2100. The text carries
        ' the age: 2005 − 1980 = 25 gives "25. Geburtstag Erika Muster".
        oKlasse.JahrestageInTabelleAufTermSchreiben(JT, "n", Adr, #3/5/1980#, "Erika Muster", "Geburtstag", Nothing)
        Assert.Equal(100, CInt(Wert("SELECT COUNT(*) " & Zeilen)))
        Assert.Equal("25. Geburtstag Erika Muster", Wert("SELECT txt_Text " & Zeilen & " AND dat_Datum=" & Service.DatumInSQL(#3/5/2005#)))
        Assert.Equal(Adr, Wert("SELECT ID__Adresse " & Zeilen & " AND dat_Datum=" & Service.DatumInSQL(#3/5/2100#)))

        ' Mode "ä" replaces the rows instead of adding: 2010 through 2100 gives 91. The Namenstag
        ' text carries no number.
        oKlasse.JahrestageInTabelleAufTermSchreiben(JT, "ä", Adr, #6/1/2010#, "Erika Muster", "Namenstag", Nothing)
        Assert.Equal(91, CInt(Wert("SELECT COUNT(*) " & Zeilen)))
        Assert.Equal("Namenstag Erika Muster", Wert("SELECT txt_Text " & Zeilen & " AND dat_Datum=" & Service.DatumInSQL(#6/1/2024#)))

        ' Mode "l" removes every row of JT; name and kind may then be empty.
        oKlasse.JahrestageInTabelleAufTermSchreiben(JT, "l", Adr, #6/1/2010#, "", "", Nothing)
        Assert.Equal(0, CInt(Wert("SELECT COUNT(*) " & Zeilen)))
    End Sub

    <Fact>
    Public Sub KennwortKomprimierenUndSicherungskopie()
        NeueDatenbank()
        Dim Datei As String = oDB.Get_DBPfadDatei
        Using d As New Dialoge
            ' Three OK answers are queued, in order, for the three messages the compaction calls
            ' show.
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            ' Modus 1 setzt das Kennwort; beide Verbindungen öffnen danach mit ihm
            Assert.True(oDB.RepairAndCompactDatabase(True, 1, "geheim"))
            ' The timer connection still reads the version row (6) after the password is set, so
            ' it must open with the new password too.
            Assert.Equal(6, CInt(Class_DBCmd.DB_Scalar("SELECT lon_Zahl FROM Daten WHERE int_lfdNr=17", oDBTimer.Conn)))
            ' Opening with the empty password gives error 2, and opening with "geheim" gives 0.
            oDB.Init(oDB.Get_DBDatei, oDB.Get_DBPfad, "")
            Assert.Equal(2, oDB.Get_Fehler)
            oDB.Init(oDB.Get_DBDatei, oDB.Get_DBPfad, "geheim")
            Assert.Equal(0, oDB.Get_Fehler)

            ' Modus 0 komprimiert und behält das Kennwort
            Ausfuehren("DELETE FROM Kalenderliste WHERE dat_Datum >= '2050-01-01'")
            Dim Groesse As Long = New FileInfo(Datei).Length
            Assert.True(oDB.RepairAndCompactDatabase(True, 0, ""))
            Assert.True(New FileInfo(Datei).Length < Groesse)
            Assert.Equal("geheim", oDB.Get_wp)

            ' Modus 2: wieder ohne Kennwort
            Assert.True(oDB.RepairAndCompactDatabase(True, 2, ">18c"))
            oDB.Init(oDB.Get_DBDatei, oDB.Get_DBPfad, "")
            Assert.Equal(0, oDB.Get_Fehler)
            Assert.Equal({"Das Zugangskennwort wurde gesetzt.", "Die Datenbank wurde komprimiert.", "Das Zugangskennwort wurde gelöscht."}, d.Meldungen)
        End Using

        ' Sicherungskopie in den gewählten Ordner
        Dim Ordner As String = Directory.CreateDirectory(Path.Combine(Benutzerordner, "Sicherung-" & Guid.NewGuid.ToString("N"))).FullName
        Dim Zweiter As String = "x"
        ' Zweiter goes in as "x" and comes back as "", so the method writes to this argument.
        oDB.Sicherungskopie_anlegen(Ordner, False, Zweiter)
        Dim Kopie As New Class_DB_Access
        ' Exactly one copy matching wkorg-*.mdb must exist. It opens without a password and
        ' carries version 6.
        Kopie.Init(Path.GetFileName(Directory.GetFiles(Ordner, "wkorg-*.mdb").Single), Ordner, "")
        Assert.Equal(0, Kopie.Get_Fehler)
        Assert.Equal(6, Kopie.Get_Version)
        Assert.Equal("", Zweiter)
    End Sub

    <Fact>
    Public Sub ProgrammendeSichertUndKomprimiertJedesDritteMal()
        NeueDatenbank()
        Dim Ordner As String = Directory.CreateDirectory(Path.Combine(Benutzerordner, "Ende-" & Guid.NewGuid.ToString("N"))).FullName
        ' These updates set the interval to 3, switch backups on and put the backup folder into
        ' Daten row 19.
        Ausfuehren("UPDATE Daten SET lon_Zahl=3 WHERE txt_Text='ReorgSaveIntervall'")
        Ausfuehren("UPDATE Daten SET lon_Zahl=1 WHERE txt_Text='DBSichern'")
        Ausfuehren("UPDATE Daten SET txt_Text='" & Ordner & "' WHERE int_lfdNr=19")
        Dim Ende As New Class_DB_ProgEnde
        Using d As New Dialoge
            Ende.ProgEnde_DB_Komprimieren_Sichern()
            Ende.ProgEnde_DB_Komprimieren_Sichern()
            ' Two calls leave the call counter at 3 and the folder empty, so nothing is backed up
            ' before the interval is reached.
            Assert.Equal(3, CInt(Wert("SELECT lon_Zahl FROM Daten WHERE txt_Text='AnzAufrufe'")))
            Assert.Empty(Directory.GetFiles(Ordner))
            ' Platz, den erst das Komprimieren freigibt
            Ausfuehren("DELETE FROM Kalenderliste WHERE dat_Datum >= '2050-01-01'")
            ' The third call reaches the interval, so it backs up and compacts.
            Ende.ProgEnde_DB_Komprimieren_Sichern()
            Assert.Empty(d.Meldungen)
        End Using
        ' The counter starts over at 1 after the interval run.
        Assert.Equal(1, CInt(Wert("SELECT lon_Zahl FROM Daten WHERE txt_Text='AnzAufrufe'")))
        Dim Kopie As String = Directory.GetFiles(Ordner, "wkorg-*.mdb").Single
        ' The copy is larger than the compacted database, so the backup was taken before
        ' compaction freed the space of the deleted rows.
        Assert.True(New FileInfo(oDB.Get_DBPfadDatei).Length < New FileInfo(Kopie).Length)
    End Sub

    <Fact>
    Public Sub AlteDatenbankWirdAufVersion6Gebracht()
        NeueDatenbank()
        ' Version 1 aus der Vorlage: die Schritte 1→6 rückwärts
        For Each s As String In {"DROP TABLE Links", "DROP TABLE ZuoProjPers", "ALTER TABLE AufTerm DROP COLUMN byt_Farbe",
                                 "ALTER TABLE AufTerm DROP COLUMN ID__Link", "ALTER TABLE AufTerm DROP COLUMN txt_jetzt",
                                 "ALTER TABLE TerminWH DROP COLUMN byt_Farbe", "ALTER TABLE TerminWH DROP COLUMN ID__Link",
                                 "ALTER TABLE TerminWH DROP COLUMN id__projekt", "ALTER TABLE Projekte DROP COLUMN ID__idProjektUeber",
                                 "ALTER TABLE Projekte DROP COLUMN jn__erledigt", "ALTER TABLE Notiz DROP COLUMN jn__gef",
                                 "ALTER TABLE Notiz DROP COLUMN id__atp", "CREATE TABLE AufgabenWH (ID GUID)", "CREATE TABLE NotizSW (ID GUID)",
                                 "CREATE TABLE Personen (ID GUID)", "INSERT INTO Listen VALUES ('Bundesland', 'Bayern', 99, 1)",
                                 "INSERT INTO TerminWH (ID, txt_Text, txt_intervall) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Chor', 'w2')",
                                 "UPDATE Daten SET lon_Zahl=1 WHERE int_lfdNr=17"}
            Ausfuehren(s)
        Next
        Using d As New Dialoge
            ' Two OK answers: one for the notice that an update is needed, one for the completion
            ' message.
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
            Assert.Contains("Update der Datenbank erforderlich", d.Meldungen(0))
            Assert.Equal({"Datenbankupdate wurde durchgeführt."}, d.Meldungen.Skip(1))
        End Using
        Assert.NotEqual("", M_Prog.oDBank.DBName)
        Assert.Equal(6, oDB.Get_Version)
        ' Exactly one backup of the old file, named with Version1, is left next to the database.
        Assert.Single(Directory.GetFiles(oDB.Get_DBPfad, "wkorg_Version1-*.mdb"))
        ' The existing series row survives the update with its interval.
        Assert.Equal("w2", Wert("SELECT txt_intervall FROM TerminWH"))
        ' The dropped tables are looked up in sqlite_master of the file and must be gone.
        Assert.Equal(0, CInt(Wert("SELECT COUNT(*) FROM sqlite_master WHERE name IN ('AufgabenWH', 'NotizSW', 'Personen')")))
        Assert.Equal(0, CInt(Wert("SELECT COUNT(*) FROM Listen WHERE txt_Kategorie='Bundesland'")))
        ' Die neuen Spalten und Tabellen tragen die Sätze der Klassen
        Dim n As New cNotiz With {.Stichwort = "neu", .ATP = Guid.NewGuid}
        n.DatenSpeichernInDB("n")
        Dim p As New cProjekte With {.Projekt = "neu", .erledigt = True, .idProjektUeber = n.ATP}
        p.DatenSpeichernInDB("n")
        Call New cLinks With {.Text = "neu", .Projekt = p.ID}.DatenSpeichernInDB("n")
        Call New cAufTerm With {.Text = "neu", .Farbe = 2, .Link = n.ATP}.DatenSpeichernInDB("n")
        Dim p2 As New cProjekte
        p2.DatenLesenAusDB(p.ID)
        Assert.True(p2.erledigt)
        Assert.Equal(n.ATP, p2.idProjektUeber)
        ' The note was saved without setting jn__gef, and the count of 1 shows the column holds
        ' False for it.
        Assert.Equal(1, CInt(Wert("SELECT COUNT(*) FROM Notiz WHERE jn__gef = False")))
    End Sub

    <Fact>
    Public Sub TestzeitraumZaehltNutzungstageUndLehntGetipptenSchluesselAb()
        Dim Datei As String = Lizenzdatei(Benutzerordner)
        Directory.CreateDirectory(Path.GetDirectoryName(Datei))
        ' The second line is the start count (7) and the third the expiry flag (0). The rest are
        ' used days: five days ago, two days ago and today.
        File.WriteAllLines(Datei, {"01.12.2026", "7", "0", Today.AddDays(-5).ToString("yyyy-MM-dd"), Today.AddDays(-2).ToString("yyyy-MM-dd"), Today.ToString("yyyy-MM-dd")})
        Dim Hinweis As String = ""
        Try
            Using d As New Dialoge
                ' Handlers run in the order the forms open. BeginInvoke posts the click so it runs
                ' after the form is up and the handler has returned.
                d.Bei(Of Form_RegisterierungsFrage)(Sub(f)
                                                        Hinweis = f.Label2.Text
                                                        f.BeginInvoke(New Action(AddressOf f.but_Registrieren.PerformClick))
                                                    End Sub)
                d.Bei(Of Form_Registrierungsdialog)(Sub(f)
                                                        ' A typed key that the check rejects. The queued OK
                                                        ' then answers the failure message.
                                                        f.txt_Name.Text = "Muster" : f.txt_FC.Text = "ABC123-4567-890"
                                                        f.BeginInvoke(New Action(AddressOf f.but_Registrieren.PerformClick))
                                                    End Sub)
                d.Meldung(DialogResult.OK)
                d.Bei(Of Form_RegisterierungsFrage)(Sub(f)
                                                        ' On the second question form, the registration
                                                        ' dialog still open is closed and the exit button is
                                                        ' clicked.
                                                        Application.OpenForms.OfType(Of Form_Registrierungsdialog).ToList.ForEach(Sub(r) r.Close())
                                                        f.BeginInvoke(New Action(AddressOf f.but_beenden.PerformClick))
                                                    End Sub)
                Call New Class_Lizenz().BerechtigungPruefenBeiProgStart(M_Prog.PRNr, 10)
                ' Offen 0 means every queued handler and answer was used.
                Assert.Equal(0, d.Offen)
                Assert.StartsWith("Die Registrierung war nicht erfolgreich.", d.Meldungen.Single)
            End Using
            ' drei verschiedene Tage, heute schon darunter; acht Starts
            Assert.Contains("Bisher getestet an 3 Tag(en).", Hinweis)
            ' The start count rose from 7 to 8 and the expiry flag stayed 0.
            Assert.Equal({"8", "0"}, File.ReadAllLines(Datei).Skip(1).Take(2))
            Assert.Equal(0, Lizenz.sevLock_IsRegistered())
        Finally
            ' The trial file is removed so later tests do not start with it.
            File.Delete(Datei)
        End Try
    End Sub

    <Fact>
    Public Sub NachDemZehntenTagIstDieTestversionAbgelaufen()
        Dim Ordner As String = Path.Combine(Benutzerordner, "abgelaufen-" & Guid.NewGuid.ToString("N"))
        Dim Datei As String = Lizenzdatei(Ordner)
        Directory.CreateDirectory(Path.GetDirectoryName(Datei))
        ' Start count 30, flag 0, and ten used days two days apart, so today becomes the eleventh
        ' day.
        File.WriteAllLines(Datei, {"01.11.2026", "30", "0"}.Concat(Enumerable.Range(1, 10).Select(Function(i) Today.AddDays(-2 * i).ToString("yyyy-MM-dd"))))
        ' The program runs as its own process under mono, so its waiting dialog cannot block the
        ' test.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Organizer.exe") & """") With {.UseShellExecute = False}
        ' XDG_CONFIG_HOME points the program at Ordner, where Lizenzdatei(Ordner) put the trial
        ' file.
        psi.EnvironmentVariables("XDG_CONFIG_HOME") = Ordner
        Using p As Process = Process.Start(psi)
            Dim Bis As Date = Now.AddSeconds(30)
            ' Polls every 200 ms until the flag line reads "1", 30 seconds pass or the process
            ' ends.
            Do Until File.ReadAllLines(Datei)(2) = "1" OrElse Now > Bis OrElse p.HasExited
                Threading.Thread.Sleep(200)
            Loop
            ' The extra half second lets an exit that follows writing the flag show up before
            ' HasExited is read.
            Threading.Thread.Sleep(500)
            Dim LaeuftNoch As Boolean = Not p.HasExited
            If LaeuftNoch Then p.Kill()
            p.WaitForExit()
            ' abgelaufen vermerkt, der elfte Tag gezählt; das Programm wartet im Ablaufdialog und kam nicht bis zur Datenbank
            Assert.Equal("1", File.ReadAllLines(Datei)(2))
            ' 3 header lines + 10 old days + today = 14.
            Assert.Equal(14, File.ReadAllLines(Datei).Length)
            Assert.True(LaeuftNoch)
            Assert.Empty(Directory.GetFiles(Ordner, "wkorg.mdb", SearchOption.AllDirectories))
        End Using
    End Sub

    <Fact>
    Public Sub DatenbankordnerAusOrganizerIni()
        Dim Std As String = ""
        Dim Ini As String = ""
        Try
            ' ohne Eintrag: der Standardordner
            Assert.True(DBank.Ermittle_StdDBPfad(Std))
            Ini = Path.Combine(Std, "organizer.ini")
            ' The test starts with no ini file so the first call must return the standard folder.
            If File.Exists(Ini) Then File.Delete(Ini)
            Dim Ziel As String = Directory.CreateDirectory(Path.Combine(Benutzerordner, "DB-Ordner")).FullName
            ' wie Form_Einstellungen speichert (mit \ am Ende)
            Dim cd As New Class_Datei
            cd.INIWrite(Ini, "Pfade", "DBPfad", Ziel & "\")
            Dim p As String = ""
            Assert.True(DBank.Ermittle_StdDBPfad(p))
            ' The trailing backslash comes back unchanged.
            Assert.Equal(Ziel & "\", p)
            ' von Hand geschrieben, andere Schreibweise: gelesen wie unter Windows; INIWrite ersetzt dieselbe Zeile
            File.WriteAllLines(Ini, {"[PFADE]", "dbpfad = " & Ziel, "[Sonst]", "DBPfad=falsch"})
            DBank.Ermittle_StdDBPfad(p)
            ' Only the entry under [PFADE] counts, even though [Sonst] has the same key. Spaces
            ' around "=" and the case of section and key do not matter.
            Assert.Equal(Ziel, p)
            cd.INIWrite(Ini, "Pfade", "DBPfad", "")
            ' INIWrite rewrote that line in place, keeping the existing header spelling and the
            ' other section.
            Assert.Equal({"[PFADE]", "DBPfad=", "[Sonst]", "DBPfad=falsch"}, File.ReadAllLines(Ini))
            DBank.Ermittle_StdDBPfad(p)
            ' An empty value falls back to the standard folder.
            Assert.Equal(Std, p)
            ' INIRead returns the default both for a missing key and for a missing file.
            Assert.Equal("vorgabe", cd.INIRead(Ini, "pfade", "fehlt", "vorgabe"))
            Assert.Equal("vorgabe", cd.INIRead(Ini & ".fehlt", "Pfade", "DBPfad", "vorgabe"))
        Finally
            If Ini <> "" Then File.Delete(Ini)
        End Try
    End Sub

    <Fact>
    Public Sub EingabepruefungUndTagsEinerMaske()
        Using f As New Form_Termin, d As New Dialoge
            f.Show()
            Dim oForm As New Class_Fenster(f)
            ' The tags carry values and empty markers in the same form the data classes use.
            f.txt_Text.Tag = "Zahnarzt" : f.txtiWHAnzahl.Tag = Integer.MinValue
            f.comhAB.Tag = #1/1/2000 9:30:00 AM# : f.comhBis.Tag = Date.MinValue
            f.dat_Start.Tag = #3/7/2024# : f.dat_Ende.Tag = Date.MinValue
            oForm.TagToSTE()
            ' Markers become empty text or "00:00", and times show only hours and minutes.
            Assert.Equal({"Zahnarzt", "", "09:30", "00:00"}, {f.txt_Text.Text, f.txtiWHAnzahl.Text, f.comhAB.Text, f.comhBis.Text})
            ' A Date.MinValue tag leaves the date picker unchecked.
            Assert.True(f.dat_Start.Checked) : Assert.Equal(#3/7/2024#, f.dat_Start.Value.Date) : Assert.False(f.dat_Ende.Checked)

            ' Eingaben wie getippt, zurück in die Tags
            f.txt_Text.Text = " " : f.txtiWHAnzahl.Text = "0" : f.comhBis.Text = "0815"
            oForm.STEtoTag()
            ' Typed "0" is a value, not the empty marker.
            Assert.Equal(0, f.txtiWHAnzahl.Tag)
            ' "0815" is read as 8:15 and lands on 1/1/2000.
            Assert.Equal(#1/1/2000 8:15:00 AM#, f.comhBis.Tag)
            ' The unchecked picker gives the empty marker back.
            Assert.Equal(Date.MinValue, f.dat_Ende.Tag)

            ' die Prüfungen aus Form_Termin.Validierung
            Dim v As New Validierung
            ' A blank " " counts as missing for a required text.
            Assert.Equal("Eingabe ist erforderlich", v.Pruefe_Text(f.txt_Text, True, 1, 50))
            ' 0 is below the minimum of 1.
            Assert.Equal("Eingabewert ist kleiner als 1", v.Pruefe_GanzZahl(f.txtiWHAnzahl, False, 2, 1, 30000))
            ' 9:30 lies after 8:15, which is the condition the form reports.
            Assert.True(f.comhAB.Tag > f.comhBis.Tag)
            class_Fehler.Validierungsfehler(f.comhBis, 1, "bis", "BIS liegt vor AB")
            Dim Hinweis As Form_Validierungsfehler = Application.OpenForms.OfType(Of Form_Validierungsfehler).Last
            ' The notice shows the label, a colon and the message.
            Assert.Equal("bis: BIS liegt vor AB", Hinweis.RichTextBox1.Text)
            Assert.True(Hinweis.Visible)
            Hinweis.Close()
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

#End Region

#Region "Regeln darunter"

    <Fact>
    Public Sub LeereWerteUndDatumImSql()
        ' Service.VorN: nur die Marken werden Null; "", False und Guid.Empty bleiben Werte
        For Each o As Object In {Integer.MinValue, CByte(255), Date.MinValue, Double.MinValue, Long.MinValue, Nothing}
            Assert.Equal(DBNull.Value, Service.VorN(o))
        Next
        Assert.Equal({"", False, Guid.Empty, CByte(254), 0}, {Service.VorN(""), Service.VorN(False), Service.VorN(Guid.Empty), Service.VorN(CByte(254)), Service.VorN(0)})
        ' Service.AusDB: Null wird der Leerwert des Typs
        Assert.Equal({CObj(CByte(0)), 0, 0L, 0.0R, ""}, Enumerable.Range(1, 5).Select(Function(i) Service.AusDB(DBNull.Value, CByte(i))))
        ' exp_int turns a Short into the integer 7.
        Assert.Equal(7, Service.AusDB(CShort(7), Service.exp.exp_int))
        ' Service.DatumInSQL: Monat zuerst, ohne Uhrzeit, auch unter deutscher Kultur
        Assert.Equal("#3/7/2024# ", Service.DatumInSQL(#3/7/2024 3:30:00 PM#))
    End Sub

    <Fact>
    Public Sub VerbindungBleibtNachFehlernUndLeserZu()
        NeueDatenbank()
        ' Get_Fehler 1: keine Datei
        Dim oFehlt As New Class_DB_Access
        oFehlt.Init("fehlt.mdb", Benutzerordner, "")
        Assert.Equal(1, oFehlt.Get_Fehler)
        Using d As New Dialoge
            ' One OK answer for the single error message expected below.
            d.Meldung(DialogResult.OK)
            ' DB_Scalar: keine Zeile Nothing, Null DBNull, Fehler Nothing mit Meldung
            Assert.Null(Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=99", oDB.Conn))
            Assert.Equal(DBNull.Value, Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=17", oDB.Conn))
            Assert.Null(Class_DBCmd.DB_Scalar("SELECT fehlt FROM Daten", oDB.Conn))
            ' Only the failing query produced a message. An empty result and a null are not
            ' errors.
            Assert.Single(d.Meldungen)
            Assert.Equal(ConnectionState.Closed, oDB.Conn.State)
            ' db_ExecuteNonQuery: nach einem Fehler ist die Verbindung wieder zu
            Assert.ThrowsAny(Of Exception)(Sub() Class_DBCmd.db_ExecuteNonQuery("UPDATE fehlt SET x=1", oDB.Conn))
            Assert.Equal(ConnectionState.Closed, oDB.Conn.State)
            ' ein Leser mit CloseConnection schließt beim Schließen die Verbindung
            Dim com As New ComboBox
            Call New Class_Fenster(New Form).ListeInComboLaden(com, "SELECT txt_Text FROM Listen WHERE txt_Kategorie='Anrede' ORDER BY byt_Nr", True)
            ' The list begins with an empty item, followed by the Anrede entries in byt_Nr order.
            Assert.Equal({"", "Herr", "Frau", "Familie", "Firma"}, com.Items.Cast(Of String))
            Assert.Equal(ConnectionState.Closed, oDB.Conn.State)
            ' Loading the combo added no message.
            Assert.Single(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub FehlerBeimLesenWerdenNurGemeldet()
        NeueDatenbank()
        Dim l As New cLinks With {.Text = "Link"}
        l.DatenSpeichernInDB("n")
        Dim a As New cAdressen With {.Name = "Adam"}
        a.DatenSpeichernInDB("n")
        ' Der Kalender fehlt: schon das Leeren der Einträge scheitert, vor dem Wartefenster
        Ausfuehren("UPDATE Daten SET txt_Text='Bayern' WHERE int_lfdNr=21")
        Ausfuehren("ALTER TABLE Kalenderliste RENAME TO Kalender_alt")
        Using d As New Dialoge
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK).Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            ' The connection is opened beforehand, so the read runs against a connection that is
            ' already open; it must report the problem rather than throw.
            oDB.Conn.Open()
            Call New cLinks().DatenLesenAusDB(l.ID)
            oDB.Conn.Open()
            Call New cAdressen().DatenLesenAusDB(a.ID)
            Call New Cls_Feiertage().DatenVollstNeuEinlesenBeiBundeslandAenderung()
            Ausfuehren("UPDATE Feiertage SET jn__geaendert=True")
            Call New Cls_Feiertage().DatenUebernahmeInDB()
            ' Four messages: one per read, then one from each holiday method, whose name appears
            ' in its text.
            Assert.Equal(4, d.Meldungen.Count)
            Assert.Contains("DatenVollstNeuEinlesenBeiBundeslandAenderung", d.Meldungen(2))
            Assert.Contains("DatenuebernahmeInDB", d.Meldungen(3))
        End Using
        ' The connection ends closed despite two explicit opens and four failures.
        Assert.Equal(ConnectionState.Closed, oDB.Conn.State)
    End Sub

    <Fact>
    Public Sub FehlgeschlagenerUpdateSchrittBeendetDieKette()
        NeueDatenbank()
        ' Stand 3 vermerkt, die Tabellen von 4 gibt es schon (der Schritt 3→4 scheiterte zuvor nach seiner Transaktion)
        Ausfuehren("UPDATE Daten SET lon_Zahl=3 WHERE int_lfdNr=17")
        Using d As New Dialoge
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            ' ProgrammStart still returns 0. The first message is the update notice and the second
            ' names the failed step.
            Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
            Assert.Equal(2, d.Meldungen.Count)
            Assert.Contains("DBakt_3_4", d.Meldungen(1))
        End Using
        ' DBName stays empty and the version stays 3: the chain stops at the failed step and does
        ' not record it.
        Assert.Equal("", M_Prog.oDBank.DBName)
        Assert.Equal(3, oDB.Get_Version)
    End Sub

#End Region

End Class
