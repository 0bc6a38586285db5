''' <summary>
''' Drucken und Exportieren: Class_Reports mit dem Auswahldialog Form_Exportauswahl (PDF über den Berichts-Ersatz,
''' Excel über den Excel-Ersatz) und der Excel-Export der Jahresansicht. Die Dateien landen im Temp-Ordner.
''' </summary>
Public Class BerichteTests

    ''' <summary>Führt Aktion aus und gibt den Inhalt der Datei zurück, die sie im Temp-Ordner neu anlegt.</summary>
    Private Shared Function NeueDatei(ByVal Muster As String, ByVal Aktion As Action) As String
        ' The temp folder is listed before the action runs, so only files the action itself
        ' creates count as new. Files left behind by earlier runs, or by other exports, are
        ' ignored.
        Dim Vorher As New HashSet(Of String)(Directory.GetFiles(Path.GetTempPath, Muster))
        Aktion()
        ' Der Excel-Ersatz speichert eine halbe Sekunde nach der letzten Änderung
        If Muster.EndsWith(".txt") Then Threading.Thread.Sleep(1500)
        ' The companion "_Format.txt" file is filtered out here because it is read together with
        ' its sheet below. Without the filter, Assert.Single would see two new files for every
        ' Excel export.
        Dim Neu = Directory.GetFiles(Path.GetTempPath, Muster).Where(Function(f) Not Vorher.Contains(f) AndAlso Not f.EndsWith("_Format.txt")).ToList
        ' Nothing means the action wrote no file, for example when the export dialog was
        ' cancelled. AbbrechenExportiertNichtsUndGibtDieFensterFrei relies on this result.
        If Neu.Count = 0 Then Return Nothing
        ' Exactly one new file is allowed, so two exports writing into the temp folder at the same
        ' moment would fail the test.
        Assert.Single(Neu)
        If Muster.EndsWith(".txt") Then
            ' For a sheet, the result is the cell text, a line feed, then the cell formats. Tests
            ' can therefore search for entries such as "A1", tab, "fett" in the same string they
            ' split into rows.
            NeueDatei = File.ReadAllText(Neu(0)) & vbLf & File.ReadAllText(Neu(0).Replace(".txt", "_Format.txt"))
            File.Delete(Neu(0).Replace(".txt", "_Format.txt"))
        Else
            ' A PDF is decoded as Windows-1252 so that every byte becomes one character. Text
            ' operands such as "(Adressen)" can then be found with Contains and IndexOf.
            NeueDatei = Text.Encoding.GetEncoding(1252).GetString(File.ReadAllBytes(Neu(0)))
        End If
        ' The file is deleted once its content is read, which keeps the folder small for the next
        ' snapshot.
        File.Delete(Neu(0))
    End Function

    ''' <summary>Startet den Export, wählt im Dialog mit Wahl und gibt die neue Datei zurück; eine Fehlermeldung lässt den Test scheitern.</summary>
    Private Shared Function Export(ByVal Aufruf As Action, ByVal Muster As String, ByVal Wahl As Action(Of Form_Exportauswahl)) As String
        ' The dialog choice and an OK answer for a message box are both registered before Aufruf
        ' runs, because the export dialog appears during that call.
        Using d As New Dialoge
            d.Bei(Of Form_Exportauswahl)(Wahl).Meldung(DialogResult.OK)
            ' The result is Nothing when no file was created.
            Export = NeueDatei(Muster, Aufruf)
            Assert.Empty(d.Meldungen)
        End Using
    End Function

    ''' <summary>Wie das Menü "Drucken Export": Class_Reports.Aufruf mit der Art.</summary>
    Private Shared Function Menue(ByVal Art As String) As Action
        ' Each call builds a new Class_Reports, so no report state carries over from one export to
        ' the next. Art is one of the short codes the tests pass: "adr", "auf", "ter" or "url".
        Return Sub() Call New Class_Reports().Aufruf(Art)
    End Function

    ''' <summary>
    ''' The two address rows cover both cases. One has only name, first name, place and group 1; the
    ''' other has every field the lists print and group 0. The tests check that empty fields are
    ''' left out, or left as blank cells.
    ''' </summary>
    Private Shared Sub Adressen()
        ' The ID is written as a Jet GUID literal built from a fresh Guid, so every call inserts a
        ' distinct row.
        Ausfuehren("INSERT INTO Adressen (ID, txt_Name, txt_Vorname, txt_Ort, byt_Gruppe) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Mueller', 'Juergen', 'Muenchen', 1)")
        Ausfuehren("INSERT INTO Adressen (ID, txt_Name, txt_Vorname, txt_Zusatz, txt_PLZ, txt_Ort, txt_Telefon, txt_eMail, dat_GebDat, byt_Gruppe) VALUES ({Guid {" & Guid.NewGuid.ToString &
                   "}}, 'Mustermann', 'Erika', 'Praxis', '70173', 'Stuttgart', '0711 12345', 'erika@example.org', #5/3/1980#, 0)")
    End Sub

    ''' <summary>
    ''' The defaults mean the following. Projekt is the text "Null", so the SQL receives NULL for
    ''' ID__Projekt unless a GUID literal is passed. Ende falls back to Tag. dat_Datum, dat_ab and
    ''' dat_Start all receive Tag. jn__Aufgabe is the negation of Termin, so each row is either an
    ''' appointment or a task, never both.
    ''' </summary>
    Private Shared Sub Eintrag(ByVal Text As String, ByVal Termin As Boolean, ByVal Tag As Date, Optional ByVal erledigt As Boolean = False, Optional ByVal Ende As Date = Nothing, Optional ByVal Projekt As String = "Null")
        Ausfuehren("INSERT INTO AufTerm (ID, txt_Prio, dat_Datum, dat_ab, dat_Start, dat_Ende, txt_Text, jn__erledigt, jn__Termin, jn__Aufgabe, ID__Projekt) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'B', " &
                   Service.DatumInSQL(Tag) & ", " & Service.DatumInSQL(Tag) & ", " & Service.DatumInSQL(Tag) & ", " & Service.DatumInSQL(If(Ende = Nothing, Tag, Ende)) & ", '" & Text & "', " & erledigt & ", " & Termin & ", " & (Not Termin) & ", " & Projekt & ")")
    End Sub

    <Fact>
    Public Sub AdressenAusDerAdressansichtAlsSchmalePDFListe()
        NeueDatenbank()
        Adressen()
        Dim PDF As String
        Using Ansicht As New Form_Adressen
            ' Show raises Load, so the address list is filled before the print button is clicked.
            Ansicht.Show()
            PDF = Export(Sub() Ansicht.but_LLPrint.PerformClick(), "*.pdf", Sub(f) f.but_PDF1.PerformClick())
        End Using
        ' Die PDF liegt im Temp-Ordner (nicht als "tmp\….pdf" daneben), sortiert nach Namen, ein Block je Adresse
        Assert.Contains("(Adressen)", PDF)
        ' The sort order is checked by position in the PDF. Each name line is one string operand
        ' with last name and first name separated by two spaces.
        Assert.True(PDF.IndexOf("(Mueller  Juergen)") < PDF.IndexOf("(Mustermann  Erika)"))
        Assert.Contains("(70173  Stuttgart)", PDF)
        Assert.Contains("(erika@example.org)", PDF)
    End Sub

    <Fact>
    Public Sub AdressenUntereinanderEinspaltigInExcel()
        NeueDatenbank()
        Adressen()
        ' The Excel export writes an "Organizer_*.txt" file. NeueDatei waits for it because the
        ' pattern ends in ".txt".
        Dim Blatt = Export(Menue("adr"), "Organizer_*.txt", Sub(f) f.but_XLS1.PerformClick())
        ' Nur die gefüllten Felder, nach jedem Block eine Leerzeile; der Name fett
        Assert.Equal({"Mueller Juergen", " Muenchen", "", "Mustermann Erika", "Praxis", "70173 Stuttgart", "Tel. 0711 12345", "EMail: erika@example.org", "Geb.Datum: 03.05.1980", ""},
                     Blatt.Split(ChrW(10)).Take(10).Select(Function(z) z.TrimEnd(ChrW(13))))
        ' Bold marks the name rows. The first block fills rows 1 and 2 and leaves row 3 blank, so
        ' the second block's name lands in row 4.
        Assert.Contains("A1" & vbTab & "fett", Blatt)
        Assert.Contains("A4" & vbTab & "fett", Blatt)
    End Sub

    <Fact>
    Public Sub AdressenAlsExcelTabelle()
        NeueDatenbank()
        Adressen()
        Dim Blatt = Export(Menue("adr"), "Organizer_*.txt", Sub(f) f.but_XLS2.PerformClick())
        Dim Zeilen = Blatt.Split(ChrW(10))
        ' The header has nineteen columns. Tabs are turned into "|" so the whole row can be
        ' compared as one string.
        Assert.Equal("Anrede|Titel|Name|Vorname|Beruf|Zusatz|Strasse|PLZ|Ort|Land|Tel|Tel2|Handy|Fax|EMail|Url|Notiz|Geburtsdatum|Gruppe", Zeilen(0).TrimEnd(ChrW(13)).Replace(vbTab, "|"))
        ' Empty fields stay as empty cells, so every value stays in its column and the group
        ' number is always last.
        Assert.Equal("||Mueller|Juergen|||||Muenchen||||||||||1", Zeilen(1).TrimEnd(ChrW(13)).Replace(vbTab, "|"))
        Assert.Equal("||Mustermann|Erika||Praxis||70173|Stuttgart||0711 12345||||erika@example.org|||03.05.1980|0", Zeilen(2).TrimEnd(ChrW(13)).Replace(vbTab, "|"))
        ' S is the nineteenth letter, so S1 is the last header cell, "Gruppe".
        Assert.Contains("S1" & vbTab & "fett", Blatt)
    End Sub

    <Fact>
    Public Sub OffeneAufgabenAlsPDF()
        NeueDatenbank()
        ' Five entries cover the filter. There is a task already begun and due later, a task begun
        ' today and due sooner, a done task, a task that starts tomorrow, and an appointment. Only
        ' the first two may appear in the list.
        Eintrag("Steuererklaerung", False, Today.AddDays(-2), Ende:=Today.AddDays(5))
        Eintrag("Zuerst faellig", False, Today, Ende:=Today.AddDays(1))
        Eintrag("Schon erledigt", False, Today.AddDays(-2), True)
        Eintrag("Beginnt spaeter", False, Today.AddDays(1))
        Eintrag("Nur ein Termin", True, Today)
        Dim PDF = Export(Menue("auf"), "*.pdf", Sub(f) f.but_PDF1.PerformClick())
        ' Offen, schon begonnen, nach Fälligkeit
        Assert.True(PDF.IndexOf("Zuerst faellig") > 0 AndAlso PDF.IndexOf("Zuerst faellig") < PDF.IndexOf("Steuererklaerung"))
        ' The due date of the later task is printed, not only its start.
        Assert.Contains(Today.AddDays(5).ToString("dd.MM.yyyy"), PDF)
        Assert.DoesNotContain("Schon erledigt", PDF)
        Assert.DoesNotContain("Beginnt spaeter", PDF)
        Assert.DoesNotContain("Nur ein Termin", PDF)
    End Sub

    <Fact>
    Public Sub TermineEinesGewaehltenZeitraumsAlsPDF()
        NeueDatenbank()
        ' Appointments are created for today and for each of the four following days.
        For i As Integer = 0 To 4
            Eintrag("Termin" & i, True, Today.AddDays(i))
        Next
        Eintrag("Erledigter Termin", True, Today.AddDays(2), True)
        Eintrag("Aufgabe", False, Today.AddDays(2))
        ' Zeitraum builds the dialog action for a custom range given in days relative to today.
        Dim Zeitraum = Function(Von As Integer, Bis As Integer) New Action(Of Form_Exportauswahl)(
            Sub(f)
                ' The custom range option is checked before the pickers are set, because the
                ' preset options disable them, as ZeitwahlSetztVonUndBis shows.
                f.Rad_Zeitraum.Checked = True
                f.dtp_von.Value = Today.AddDays(Von)
                f.dtp_Bis.Value = Today.AddDays(Bis)
                f.but_PDF1.PerformClick()
            End Sub)
        Dim PDF = Export(Menue("ter"), "*.pdf", Zeitraum(1, 3))
        ' Beide Grenzen zählen mit
        Assert.Equal({"Termin1", "Termin2", "Termin3"}, {"Termin0", "Termin1", "Termin2", "Termin3", "Termin4", "Erledigter", "Aufgabe"}.Where(Function(t) PDF.Contains(t)))
        Assert.Contains(Today.AddDays(1).ToString("dd.MM.yyyy"), PDF)
        ' Ein leerer Zeitraum gibt einen Bericht ohne Zeilen, keinen Fehler
        PDF = Export(Menue("ter"), "*.pdf", Zeitraum(10, 12))
        ' Even with no rows, the report title is still written.
        Assert.Contains("(Terminliste)", PDF)
        Assert.DoesNotContain("Termin0", PDF)
        Assert.DoesNotContain(Today.AddDays(10).ToString("dd.MM.yyyy"), PDF)
    End Sub

    <Fact>
    Public Sub ZeitwahlSetztVonUndBis()
        ' The dialog is never shown; setting a radio button runs its handler, which updates the
        ' pickers directly.
        Using f As New Form_Exportauswahl
            f.rad_morgen.Checked = True
            ' "Morgen" sets both ends to tomorrow.
            Assert.Equal({Today.AddDays(1), Today.AddDays(1)}, {f.dtp_von.Value, f.dtp_Bis.Value})
            f.rad_Woche.Checked = True
            ' "Woche" spans today to today + 7, eight days counting both ends.
            Assert.Equal({Today, Today.AddDays(7)}, {f.dtp_von.Value, f.dtp_Bis.Value})
            f.rad_Monat.Checked = True
            Assert.Equal({Today, Today.AddMonths(1)}, {f.dtp_von.Value, f.dtp_Bis.Value})
            ' While a preset is chosen, the pickers stay disabled.
            Assert.False(f.dtp_von.Enabled)
            ' Ein eigener Zeitraum beginnt mit den zuletzt gewählten Tagen und gibt die Felder frei
            f.Rad_Zeitraum.Checked = True
            Assert.Equal({Today, Today.AddMonths(1)}, {f.dtp_von.Value, f.dtp_Bis.Value})
            Assert.True(f.dtp_von.Enabled AndAlso f.dtp_Bis.Enabled)
            f.rad_heute.Checked = True
            Assert.Equal({Today, Today}, {f.dtp_von.Value, f.dtp_Bis.Value})
            ' Going back to a preset disables the pickers again.
            Assert.False(f.dtp_Bis.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ProjektaufgabenAusDerProjektansichtAlsPDF()
        NeueDatenbank()
        ' P1 is kept as a SQL literal so it can be used both in the project insert and as the
        ' Projekt argument of Eintrag.
        Dim P1 = "{Guid {" & Guid.NewGuid.ToString & "}}"
        Ausfuehren("INSERT INTO Projekte (ID, txt_Projekt, dat_Start, dat_Ende) VALUES (" & P1 & ", 'Hausbau', #11/1/2026#, #6/30/2027#)")
        ' The second project has no tasks, so it must be missing from the report.
        Ausfuehren("INSERT INTO Projekte (ID, txt_Projekt, dat_Start, dat_Ende) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Ohne Aufgaben', #12/1/2026#, #1/31/2027#)")
        ' The task's start and end differ from those of its project, so the test can tell which
        ' dates the report prints.
        Eintrag("Handwerker beauftragen", False, #12/10/2026#, Ende:=#1/15/2027#, Projekt:=P1)
        ' This task is done and its end date is passed positionally after erledigt.
        Eintrag("Bauantrag stellen", False, #11/5/2026#, True, #12/20/2026#, P1)
        Dim PDF As String
        Using Ansicht As New Form_Projekte
            Ansicht.Show()
            PDF = Export(Sub() Ansicht.but_LLPrint.PerformClick(), "*.pdf", Sub(f) f.but_PDF1.PerformClick())
        End Using
        ' Beginn und Ende der Aufgabe (nicht des Projekts), nach Beginn sortiert
        Assert.Matches("\(Hausbau +05\.11\.2026  20\.12\.2026  erledigt  Bauantrag stellen\)", PDF)
        ' " +" in the pattern allows padding of any width after the shorter status word "offen".
        Assert.Matches("\(Hausbau +10\.12\.2026  15\.01\.2027  offen +Handwerker beauftragen\)", PDF)
        ' Tasks are sorted by start, so the task that starts earlier comes first.
        Assert.True(PDF.IndexOf("Bauantrag") < PDF.IndexOf("Handwerker"))
        Assert.DoesNotContain("Ohne Aufgaben", PDF)
    End Sub

    <Fact>
    Public Sub UrlaubEinesJahresAlsPDF()
        NeueDatenbank()
        ' Both years get the same vacation span, so only the year choice can decide which row
        ' appears.
        For Each J As Integer In {2026, 2027}
            Dim U As New cUrlaub With {.Jahr = J, .Erster = New Date(J, 8, 3), .Letzter = New Date(J, 8, 7), .TagefuerJahrA = 5}
            U.DatenSpeichernInDB("n")
        Next
        Dim PDF = Export(Menue("url"), "*.pdf", Sub(f)
                                              ' Only the year of DTP_Jahr matters, so the first
                                              ' day of the year is enough to select it.
                                              f.DTP_Jahr.Value = New Date(2027, 1, 1)
                                              f.but_PDF1.PerformClick()
                                          End Sub)
        ' The row holds the year, the first and last vacation day, and the booked day count.
        Assert.Matches("\(2027 +03\.08\.2027 +07\.08\.2027 +5\)", PDF)
        ' The other year's vacation must not appear.
        Assert.DoesNotContain("03.08.2026", PDF)
    End Sub

    <Fact>
    Public Sub NotizAlsPDF()
        NeueDatenbank()
        ' The note text is RTF markup; the report is expected to print only the plain text lines.
        Dim N As New cNotiz With {.Datum = Today, .Stichwort = "Einkauf", .Text = "{\rtf1\ansi Milch und Brot\par Zweite Zeile\par}"}
        N.DatenSpeichernInDB("n")
        Dim PDF As String
        Using d As New Dialoge
            ' Aufruf receives the note's ID here instead of a report code. No handler for
            ' Form_Exportauswahl is registered, only an OK answer, and a PDF is still expected.
            d.Meldung(DialogResult.OK)
            PDF = NeueDatei("*.pdf", Sub() Call New Class_Reports().Aufruf(N.ID))
            Assert.Empty(d.Meldungen)
        End Using
        ' Der RTF-Text als reiner Text, Zeile für Zeile
        Assert.Contains("(" & Today.ToString("dd.MM.yyyy") & "  Einkauf)", PDF)
        Assert.Contains("(Milch und Brot)", PDF)
        Assert.Contains("(Zweite Zeile)", PDF)
        ' RTF control words must not reach the PDF.
        Assert.DoesNotContain("rtf1", PDF)
    End Sub

    <Fact>
    Public Sub AbbrechenExportiertNichtsUndGibtDieFensterFrei()
        NeueDatenbank()
        Adressen()
        ' A plain extra window stays open during the export, so the test can check that cancelling
        ' leaves other windows enabled.
        Using Fenster As New Form
            Fenster.Show()
            ' With the pattern "*.pdf", NeueDatei does not wait, and returns Nothing because
            ' cancelling writes no file.
            Assert.Null(Export(Menue("adr"), "*.pdf", Sub(f) f.but_Abbrechen.PerformClick()))
            Assert.True(Fenster.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub JahreskalenderAlsExcelMitFarbeJeTagesart()
        NeueDatenbank()
        ' Ein Werktag außer heute im März als Urlaub, einer im Mai als Feiertag, einer im Juli in den Ferien
        Dim Werktag = Function(Monat As Integer) Enumerable.Range(1, 9).Select(Function(t) New Date(Today.Year, Monat, t)).First(Function(t) t.DayOfWeek = DayOfWeek.Wednesday AndAlso t <> Today)
        ' These updates change calendar rows that NeueDatenbank already created for the current
        ' year.
        Ausfuehren("UPDATE Kalenderliste SET jn__Urlaub=True WHERE dat_Datum=" & Service.DatumInSQL(Werktag(3)))
        Ausfuehren("UPDATE Kalenderliste SET jn__ArbeitsfreierFT=True, txt_Feiertag='Testfeiertag' WHERE dat_Datum=" & Service.DatumInSQL(Werktag(5)))
        Ausfuehren("UPDATE Kalenderliste SET jn__Ferien=True WHERE dat_Datum=" & Service.DatumInSQL(Werktag(7)))
        ' A Saturday in the first two weeks of February, again skipping today, checks the weekend
        ' colour.
        Dim Samstag = Enumerable.Range(1, 14).Select(Function(t) New Date(Today.Year, 2, t)).First(Function(t) t.DayOfWeek = DayOfWeek.Saturday AndAlso t <> Today)
        Dim Blatt As String
        ' AktDatum is set to today before the view opens, matching the year of the dates chosen
        ' above.
        AktDatum = Today
        Using Ansicht As New Form_Jahr(Nothing)
            ' Wie über "Jahreskalender (xls)": die Jahresansicht mit dem Knopf Excel-Export
            Ansicht.but_ExpXLS.Visible = True
            Ansicht.Show()
            ' The pattern ends in ".txt", so NeueDatei waits for the delayed save and appends the
            ' format file.
            Blatt = NeueDatei("Organizer_*.txt", Sub() Ansicht.but_ExpXLS.PerformClick())
            ' der Knopf steht für den nächsten Export wieder bereit
            Assert.True(Ansicht.but_ExpXLS.Visible)
        End Using
        ' Zelle des Tages: Spalte 2*Monat-1, Zeile Tag+1; daneben der Ferienstreifen
        Dim Farbe = Function(Tag As Date, Streifen As Integer) ChrW(64 + 2 * Tag.Month - 1 + Streifen) & (Tag.Day + 1) & vbTab & vbTab
        ' Each kind of day is expected with its own colour value, followed by CR LF.
        Assert.Contains(Farbe(Werktag(3), 0) & "42" & vbCrLf, Blatt)
        Assert.Contains(Farbe(Werktag(5), 0) & "4" & vbCrLf, Blatt)
        Assert.Contains(Farbe(Werktag(7), 1) & "26" & vbCrLf, Blatt)
        Assert.Contains(Farbe(Samstag, 0) & "35" & vbCrLf, Blatt)
        Assert.Contains(Farbe(Today, 0) & "27" & vbCrLf, Blatt)
        ' Month names sit in every second column, with the stripe column between them left empty.
        Assert.Contains("Januar" & vbTab & vbTab & "Februar", Blatt)
        ' Each day row starts with the day number and the first two letters of the current
        ' culture's weekday name.
        Assert.Contains(vbLf & "1 " & Left(New Date(Today.Year, 1, 1).ToString("ddd"), 2), Blatt)
    End Sub

End Class
