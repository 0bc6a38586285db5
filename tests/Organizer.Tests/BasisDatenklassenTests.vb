''' <summary>
''' Jede Datenklasse speichert, liest, ändert und löscht ihren Satz; GUIDs, Daten, Ja/Nein und leere
''' Werte (die Marken der Klassen: "", Nothing, 255, MinValue, Guid.Empty) kommen zurück, wie sie hineingingen.
''' </summary>
Public Class BasisDatenklassenTests

    ''' <summary>
    ''' Fixed, distinct GUIDs let a foreign-key field that is read back be told apart from
    ''' Guid.Empty and from the other GUID. Their values carry no meaning.
    ''' </summary>
    Private Shared ReadOnly G1 As New Guid("6f1c1e1a-0b3d-4c55-9a8e-2f4a5b6c7d8e")
    Private Shared ReadOnly G2 As New Guid("a2b3c4d5-e6f7-4819-8a2b-3c4d5e6f7a8b")

    ''' <summary>
    ''' Each test runs the same cycle. It inserts with "n", reads into a fresh object, updates with
    ''' "ä", reads into another fresh object and deletes with "l". Then it checks that the table is
    ''' empty and that no message was recorded.
    ''' </summary>
    <Fact>
    Public Sub Adressen()
        ' Each test starts from a new database, so counts begin at the template state and earlier
        ' tests leave no rows behind.
        NeueDatenbank()
        ' The Dialoge scope records shown messages in Meldungen. The final Assert.Empty proves
        ' that none of the save and read calls reported an error.
        Using d As New Dialoge
            ' Umlauts and an empty Titel go in on purpose: "" must come back as "", not as
            ' Nothing.
            Dim a As New cAdressen With {.Name = "Müller", .Vorname = "Ännchen", .Titel = "", .GebDat = #3/5/1980#, .Partner = G1, .Gruppe = 2, .Erinnerung = True}
            a.DatenSpeichernInDB("n")
            Dim b As New cAdressen
            ' Reading into a new instance proves the values come from the table and not from the
            ' object that wrote them. a.ID is usable here because the insert has already run.
            b.DatenLesenAusDB(a.ID)
            Assert.Equal({"Müller", "Ännchen", ""}, {b.Name, b.Vorname, b.Titel})
            Assert.Equal(#3/5/1980#, b.GebDat) : Assert.Equal(G1, b.Partner) : Assert.Equal(2, b.Gruppe) : Assert.True(b.Erinnerung)
            ' Each field is set to its empty marker: Nothing for a Date is Date.MinValue, and 255
            ' marks the byte group. Guid.Empty and False are kept as ordinary values.
            b.GebDat = Nothing : b.Gruppe = 255 : b.Erinnerung = False : b.Partner = Guid.Empty : b.Ort = "Köln"
            b.DatenSpeichernInDB("ä")
            Dim c As New cAdressen
            c.DatenLesenAusDB(a.ID)
            ' The stored nulls must turn back into the markers on read. Gruppe returns 255, not
            ' the byte default 0 that Service.AusDB alone gives for a null.
            Assert.Equal(Date.MinValue, c.GebDat) : Assert.Equal(255, c.Gruppe) : Assert.False(c.Erinnerung)
            Assert.Equal(Guid.Empty, c.Partner) : Assert.Equal("Köln", c.Ort)
            ' "l" removes the row whose ID the read copied from a.ID, so the following count must
            ' be 0.
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Adressen"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub AufgabenUndTermine()
        NeueDatenbank()
        Using d As New Dialoge
            ' Empty markers (Nothing for bis, 255 for SortArt and Farbe) and set GUIDs share one
            ' record, so a column mix-up shows as a mismatch.
            Dim a As New cAufTerm With {.Prio = "A", .SortArt = 255, .Datum = #3/7/2024#, .ab = #3/7/2024 9:30:00 AM#, .bis = Nothing,
                                        .Text = "Zahnarzt", .Memo = "", .erledigt = True, .Projekt = G1, .Adresse = Guid.Empty,
                                        .Termin = True, .Aufgabe = False, .WH = Guid.Empty, .Art = 1, .Farbe = 255, .Link = G2}
            a.DatenSpeichernInDB("n")
            Dim b As New cAufTerm
            b.DatenLesenAusDB(a.ID)
            Assert.Equal({"A", "Zahnarzt", ""}, {b.Prio, b.Text, b.Memo})
            ' The time of day on ab must survive. bis, written as Nothing, comes back as
            ' Date.MinValue.
            Assert.Equal(#3/7/2024 9:30:00 AM#, b.ab) : Assert.Equal(Date.MinValue, b.bis) : Assert.Equal(255, b.SortArt)
            Assert.True(b.erledigt And b.Termin) : Assert.False(b.Aufgabe)
            Assert.Equal({G1, Guid.Empty, G2}, {b.Projekt, b.Adresse, b.Link})
            ' Ende was never set on insert, so this update also proves that an empty date column
            ' can be filled later.
            b.erledigt = False : b.Aufgabe = True : b.Ende = #3/8/2024#
            b.DatenSpeichernInDB("ä")
            Dim c As New cAufTerm
            c.DatenLesenAusDB(a.ID)
            Assert.False(c.erledigt) : Assert.True(c.Aufgabe) : Assert.Equal(#3/8/2024#, c.Ende)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("AufTerm"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Serientermine()
        NeueDatenbank()
        Using d As New Dialoge
            ' EndeWH as Nothing is an open-ended series. intervall is a free string and must be
            ' stored exactly as given.
            Dim a As New cTerminWH With {.Text = "Chor", .Memo = "", .StartWH = #1/2/2024#, .EndeWH = Nothing, .ab = #1/2/2024 7:00:00 PM#,
                                         .Adresse = G1, .verschiebenAT = True, .intervall = "w1", .projekt = Guid.Empty, .Farbe = 3}
            a.DatenSpeichernInDB("n")
            Dim b As New cTerminWH
            b.DatenLesenAusDB(a.ID)
            Assert.Equal({"Chor", "", "w1"}, {b.Text, b.Memo, b.intervall})
            Assert.Equal(#1/2/2024 7:00:00 PM#, b.ab) : Assert.Equal(Date.MinValue, b.EndeWH) : Assert.True(b.verschiebenAT)
            Assert.Equal({G1, Guid.Empty}, {b.Adresse, b.projekt}) : Assert.Equal(3, b.Farbe)
            ' All three fields move away from their insert values, so an update that changed
            ' nothing would fail the next asserts.
            b.intervall = "m1" : b.verschiebenAT = False : b.EndeWH = #12/31/2024#
            b.DatenSpeichernInDB("ä")
            Dim c As New cTerminWH
            c.DatenLesenAusDB(a.ID)
            Assert.Equal("m1", c.intervall) : Assert.False(c.verschiebenAT) : Assert.Equal(#12/31/2024#, c.EndeWH)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("TerminWH"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Projekte()
        NeueDatenbank()
        Using d As New Dialoge
            ' ProjektL "" and Ende Nothing test both kinds of empty in one record, and
            ' idProjektUeber starts as Guid.Empty.
            Dim a As New cProjekte With {.Projekt = "Umzug", .ProjektL = "", .Start = #4/1/2024#, .Ende = Nothing, .Zielsetzung = "neue Wohnung",
                                         .idProjektUeber = Guid.Empty, .erledigt = False}
            a.DatenSpeichernInDB("n")
            Dim b As New cProjekte
            b.DatenLesenAusDB(a.ID)
            Assert.Equal({"Umzug", "", "neue Wohnung"}, {b.Projekt, b.ProjektL, b.Zielsetzung})
            Assert.Equal(#4/1/2024#, b.Start) : Assert.Equal(Date.MinValue, b.Ende) : Assert.Equal(Guid.Empty, b.idProjektUeber) : Assert.False(b.erledigt)
            ' Overwriting the stored Guid.Empty with G1 shows that Guid.Empty was saved as a real
            ' value that an update replaces.
            b.erledigt = True : b.idProjektUeber = G1
            b.DatenSpeichernInDB("ä")
            Dim c As New cProjekte
            c.DatenLesenAusDB(a.ID)
            Assert.True(c.erledigt) : Assert.Equal(G1, c.idProjektUeber)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Projekte"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Notizen()
        NeueDatenbank()
        Using d As New Dialoge
            ' The text holds a line break and single quotes, which must pass through the write
            ' unchanged. The date is a leap day.
            Dim a As New cNotiz With {.Datum = #2/29/2024#, .Stichwort = "Größe", .Text = "Zeile 1" & vbCrLf & "'Zeile' 2", .ATP = G1}
            a.DatenSpeichernInDB("n")
            Dim b As New cNotiz
            b.DatenLesenAusDB(a.ID)
            Assert.Equal(#2/29/2024#, b.Datum) : Assert.Equal("Größe", b.Stichwort) : Assert.Equal("Zeile 1" & vbCrLf & "'Zeile' 2", b.Text) : Assert.Equal(G1, b.ATP)
            ' Setting Text to "" checks that an empty string replaces existing content rather than
            ' leaving it in place.
            b.ATP = Guid.Empty : b.Text = ""
            b.DatenSpeichernInDB("ä")
            Dim c As New cNotiz
            c.DatenLesenAusDB(a.ID)
            Assert.Equal(Guid.Empty, c.ATP) : Assert.Equal("", c.Text)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Notiz"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Links()
        NeueDatenbank()
        ' Ein neuer Satz mit vorgegebener ID (wie der E-Mail-Link) behält sie
        Dim Mail As New Guid("43640F06-4BDA-45A0-9C90-7E2EC0F16918")
        Using d As New Dialoge
            ' The ID is set before the "n" call. Reading back by Mail instead of a.ID proves the
            ' given key was kept.
            Dim a As New cLinks With {.ID = Mail, .Art = 2, .Text = "E-Mail", .Projekt = Guid.Empty, .UrlPfad = "/usr/bin/thunderbird", .Anlage = #5/6/2024 10:11:12 AM#}
            a.DatenSpeichernInDB("n")
            Dim b As New cLinks
            b.DatenLesenAusDB(Mail)
            Assert.Equal(2, b.Art) : Assert.Equal({"E-Mail", "/usr/bin/thunderbird"}, {b.Text, b.UrlPfad})
            Assert.Equal(Guid.Empty, b.Projekt) : Assert.Equal(#5/6/2024 10:11:12 AM#, b.Anlage)
            ' This update reverses the insert: UrlPfad and Anlage go from value to empty, and
            ' Projekt goes from empty to value.
            b.UrlPfad = "" : b.Projekt = G2 : b.Anlage = Nothing
            b.DatenSpeichernInDB("ä")
            Dim c As New cLinks
            c.DatenLesenAusDB(Mail)
            Assert.Equal("", c.UrlPfad) : Assert.Equal(G2, c.Projekt) : Assert.Equal(Date.MinValue, c.Anlage)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Links"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Jahrestage()
        NeueDatenbank()
        Using d As New Dialoge
            Dim a As New cJahrestage With {.Name = "Erika Muster", .Datum = #12/31/1999#, .Adresse = G1, .Art = "Geburtstag"}
            a.DatenSpeichernInDB("n")
            Dim b As New cJahrestage
            b.DatenLesenAusDB(a.ID)
            Assert.Equal({"Erika Muster", "Geburtstag"}, {b.Name, b.Art}) : Assert.Equal(#12/31/1999#, b.Datum) : Assert.Equal(G1, b.Adresse)
            ' Art becomes "" and Adresse becomes Guid.Empty. Both must read back exactly so.
            b.Adresse = Guid.Empty : b.Art = ""
            b.DatenSpeichernInDB("ä")
            Dim c As New cJahrestage
            c.DatenLesenAusDB(a.ID)
            Assert.Equal(Guid.Empty, c.Adresse) : Assert.Equal("", c.Art)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Jahrestage"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Urlaub()
        NeueDatenbank()
        Using d As New Dialoge
            ' Erster and Letzter span a year end independently of Jahr. TagefuerJahrA starts at
            ' its marker Integer.MinValue.
            Dim a As New cUrlaub With {.Jahr = 2024, .Erster = #12/27/2024#, .Letzter = #1/3/2025#, .TagefuerJahrA = Integer.MinValue}
            a.DatenSpeichernInDB("n")
            Dim b As New cUrlaub
            b.DatenLesenAusDB(a.ID)
            Assert.Equal(2024, b.Jahr) : Assert.Equal(#12/27/2024#, b.Erster) : Assert.Equal(#1/3/2025#, b.Letzter) : Assert.Equal(Integer.MinValue, b.TagefuerJahrA)
            ' One field leaves the empty state (TagefuerJahrA to 3) while another enters it
            ' (Letzter to Nothing).
            b.TagefuerJahrA = 3 : b.Letzter = Nothing
            b.DatenSpeichernInDB("ä")
            Dim c As New cUrlaub
            c.DatenLesenAusDB(a.ID)
            Assert.Equal(3, c.TagefuerJahrA) : Assert.Equal(Date.MinValue, c.Letzter)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Urlaub"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Ferien()
        NeueDatenbank()
        Using d As New Dialoge
            ' Bemerkung starts as "" and gains text on update, while Jahr goes the other way to
            ' Integer.MinValue.
            Dim a As New cFerien With {.BuLa = "Bayern", .Jahr = 2024, .Bezeichnung = "Sommerferien", .Erster = #7/29/2024#, .Letzter = #9/9/2024#, .Bemerkung = ""}
            a.DatenSpeichernInDB("n")
            Dim b As New cFerien
            b.DatenLesenAusDB(a.ID)
            Assert.Equal({"Bayern", "Sommerferien", ""}, {b.BuLa, b.Bezeichnung, b.Bemerkung})
            Assert.Equal(2024, b.Jahr) : Assert.Equal(#7/29/2024#, b.Erster) : Assert.Equal(#9/9/2024#, b.Letzter)
            b.Jahr = Integer.MinValue : b.Bemerkung = "verlängert"
            b.DatenSpeichernInDB("ä")
            Dim c As New cFerien
            c.DatenLesenAusDB(a.ID)
            Assert.Equal(Integer.MinValue, c.Jahr) : Assert.Equal("verlängert", c.Bemerkung)
            c.DatenSpeichernInDB("l")
            Assert.Equal(0, Anzahl("Ferien"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Feiertage()
        NeueDatenbank()
        ' The template already holds holidays, so the count is taken first and expected again
        ' after the delete, instead of 0.
        Dim Vorher As Integer = Anzahl("Feiertage")
        Using d As New Dialoge
            ' TagImJahr and gueltigBis are empty markers. TageNachOstern is negative, checking
            ' that signed offsets round-trip.
            Dim a As New cFeiertage With {.BerechnungsArt = 2, .TagImJahr = Nothing, .TageNachOstern = -48, .Feiertag = "Rosenmontag", .aktiv = True,
                                          .arbeitsfrei = False, .Land = 1, .unloeschbar = False, .gueltigAb = #1/1/2019#, .gueltigBis = Nothing,
                                          .geaendert = True, .geloescht = False}
            a.DatenSpeichernInDB("n")
            Dim b As New cFeiertage
            b.DatenLesenAusDB(a.ID)
            Assert.Equal(2, b.BerechnungsArt) : Assert.Equal(Date.MinValue, b.TagImJahr) : Assert.Equal(-48, b.TageNachOstern) : Assert.Equal("Rosenmontag", b.Feiertag)
            Assert.True(b.aktiv And b.geaendert) : Assert.False(b.arbeitsfrei Or b.unloeschbar Or b.geloescht)
            Assert.Equal(#1/1/2019#, b.gueltigAb) : Assert.Equal(Date.MinValue, b.gueltigBis)
            ' Switching BerechnungsArt swaps which field is filled: TagImJahr gets a date and
            ' TageNachOstern becomes the Integer.MinValue marker.
            b.BerechnungsArt = 1 : b.TagImJahr = #11/11/2001# : b.TageNachOstern = Integer.MinValue : b.geloescht = True
            b.DatenSpeichernInDB("ä")
            Dim c As New cFeiertage
            c.DatenLesenAusDB(a.ID)
            Assert.Equal(#11/11/2001#, c.TagImJahr) : Assert.Equal(Integer.MinValue, c.TageNachOstern) : Assert.True(c.geloescht)
            c.DatenSpeichernInDB("l")
            ' Matching Vorher means the delete removed exactly the inserted row and left the
            ' template holidays alone.
            Assert.Equal(Vorher, Anzahl("Feiertage"))
            Assert.Empty(d.Meldungen)
        End Using
    End Sub

End Class
