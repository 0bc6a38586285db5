''' <summary>
''' Gemeinsames der Kalendertests: Einträge in AufTerm, Tage der Kalenderliste, Ansichten öffnen.
''' </summary>
Friend Module Kalender

    ''' <summary>
    ''' Inserts one AufTerm row by SQL and returns its new ID. Times are optional "HH:mm" strings,
    ''' and omitted ones become Null. A Start left at its default (Nothing, which for Date is
    ''' Date.MinValue) writes Null into dat_Start. dat_Ende gets the entry date only for tasks and
    ''' is Null otherwise. The two flags are concatenated as True/False literals. byt_Art is always
    ''' 0, so rows made here never show up in Daten of the series tests, which reads only byt_Art=1.
    ''' </summary>
    Function Eintrag(ByVal Text As String, ByVal Datum As Date, Optional ByVal ab As String = "", Optional ByVal bis As String = "",
                     Optional ByVal Termin As Boolean = True, Optional ByVal Aufgabe As Boolean = False, Optional ByVal Start As Date = Nothing) As Guid
        Dim ID As Guid = Guid.NewGuid
        Ausfuehren("INSERT INTO AufTerm (ID, txt_Text, dat_Datum, dat_ab, dat_bis, dat_Start, dat_Ende, jn__Termin, jn__Aufgabe, jn__erledigt, byt_SortArt, byt_Art, byt_Farbe, txt_Prio) VALUES ({Guid {" &
                   ID.ToString & "}}, '" & Text & "', " & Service.DatumInSQL(Datum) & ", " & Zeit(ab) & ", " & Zeit(bis) & ", " &
                   If(Start = Nothing, "Null", Service.DatumInSQL(Start)) & ", " & If(Aufgabe, Service.DatumInSQL(Datum), "Null") & ", " & Termin & ", " & Aufgabe & ", False, 3, 0, 5, 'B')")
        Return ID
    End Function

    ''' <summary>
    ''' Turns a clock time into a date-time literal on the fixed day 2000-01-01, so only the time
    ''' part carries meaning: "09:00" becomes '2000-01-01 09:00:00'. An empty string gives Null, and
    ''' any other input is passed through unchecked.
    ''' </summary>
    Private Function Zeit(ByVal s As String) As String
        If s = "" Then Return "Null"
        Return "'2000-01-01 " & s & ":00'"
    End Function

    ''' <summary>
    ''' Reads one column of the AufTerm row with this ID. The column name is spliced into the SQL,
    ''' so any column expression of that table works.
    ''' </summary>
    Function Feld(ByVal Spalte As String, ByVal ID As Guid) As Object
        Return Wert("SELECT " & Spalte & " FROM AufTerm WHERE ID={Guid {" & ID.ToString & "}}")
    End Function

    ''' <summary>
    ''' Setzen is a raw SET list. Being an UPDATE, it changes only a Kalenderliste row that already
    ''' exists for that date and never adds one.
    ''' </summary>
    Sub Kalendertag(ByVal Datum As Date, ByVal Setzen As String)
        Ausfuehren("UPDATE Kalenderliste SET " & Setzen & " WHERE dat_Datum=" & Service.DatumInSQL(Datum))
    End Sub

    ''' <summary>
    ''' Pumps pending messages once after Show so that work done while the form opens has run before
    ''' the test reads its controls. It returns the same instance, typed as passed in.
    ''' </summary>
    Function Zeige(Of T As Form)(ByVal f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Wählt die Zeile mit dem Text aus, wie es ein Rechtsklick tut.</summary>
    Function Waehle(ByVal g As DataGridView, ByVal Text As String) As DataGridViewRow
        ' Clearing first leaves exactly one selected row, the one chosen below.
        g.ClearSelection()
        ' Matching uses EndsWith, which is case-sensitive, so "Tag" does not pick "Arbeitstag".
        ' The first match in grid order wins, and First throws if no row matches.
        Dim r As DataGridViewRow = g.Rows.Cast(Of DataGridViewRow).First(Function(z) CStr(z.Cells("txt_Text").Value).EndsWith(Text))
        r.Selected = True
        Return r
    End Function

    Function Texte(ByVal g As DataGridView) As String
        ' Joins the texts of all rows in display order, so an assert on the result also checks
        ' order and count; an empty grid gives "".
        Return String.Join(",", g.Rows.Cast(Of DataGridViewRow).Select(Function(z) CStr(z.Cells("txt_Text").Value)))
    End Function

    ''' <summary>Füllt den Terminteil des Dialogs aus und speichert.</summary>
    Sub Speichere(ByVal t As Form_Termin, ByVal Text As String, Optional ByVal ab As String = "10:00", Optional ByVal bis As String = "11:00")
        ' An empty Text keeps what the dialog already shows, which is used when the dialog is
        ' prefilled from an existing task.
        If Text <> "" Then t.txt_Text.Text = Text
        t.comhAB.Text = ab
        t.comhBis.Text = bis
        ' OK is clicked last, so both times must already be in the combo boxes.
        t.but_OK.PerformClick()
    End Sub

    Function Montag(ByVal d As Date) As Date
        ' Steps back to the Monday of d's week, with Sunday counted as the last day. DayOfWeek is
        ' 0 for Sunday, so (0+6) Mod 7 = 6 days back. Wednesday gives (3+6) Mod 7 = 2, and Monday
        ' gives 0, which returns d itself.
        Return d.AddDays(-((d.DayOfWeek + 6) Mod 7))
    End Function

End Module

Public Class KalenderTagTests

    Private Function Tag(ByVal Datum As Date) As Form_Tag
        ' Sets the globals AktDatum and FreieTage before the form is constructed and shown; every
        ' day-view test here starts this way.
        AktDatum = Datum
        FreieTage = {True, False, False, False, False, False, True}
        Return Zeige(New Form_Tag(Nothing))
    End Function

    <Fact>
    Public Sub TagZeigtTermineMitJetztUndNaechstemSowieFeiertagUndUrlaub()
        NeueDatenbank()
        ' "vorbei" ended at 00:01 and "später" starts 20 minutes from now, so at first nothing is
        ' running. The marker column reads "" for the past entry and "»" for the upcoming one.
        Eintrag("vorbei", Today, "00:00", "00:01")
        Eintrag("später", Today, Now.AddMinutes(20).ToString("HH:mm"), "23:59")
        Kalendertag(Today.AddDays(1), "txt_Feiertag='Testfeiertag', jn__ArbeitsfreierFT=True, jn__Urlaub=True")
        Dim f As Form_Tag = Tag(Today)
        Dim Marken = Function() String.Join("|", f.DGV_TAG.Rows.Cast(Of DataGridViewRow).Select(Function(z) CStr(z.Cells("txt_jetzt").Value)))
        Assert.StartsWith("heute", f.Label1.Text)
        Assert.Equal("|»", Marken())
        ' After an entry running from 00:02 to 23:59 is added and the view is refreshed, the
        ' middle of the three rows carries "►" and no row shows "»" any more.
        Eintrag("läuft", Today, "00:02", "23:59")
        f.AktualisierenPerF5()
        Assert.Equal("|►|", Marken())

        ' The next day has holiday and vacation flags. The left label ends with the holiday name
        ' and takes colorFeiertag, the right label shows "UF", and the grid is empty because that
        ' day has no entries.
        f.but_morgen.PerformClick()
        Assert.EndsWith("|   Testfeiertag", f.lbl_TagLi.Text)
        Assert.Equal("UF", f.lbl_TagRe.Text)
        Assert.Equal(colorFeiertag, f.lbl_TagLi.BackColor)
        Assert.Equal(0, f.DGV_TAG.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub BlaetternHaeltSichAn2001Bis2100()
        NeueDatenbank()
        ' Starts on the last allowed day. One OK answer is queued for each limit message. After
        ' each click AktDatum must stay at the limit instead of passing 31.12.2100 or going below
        ' 01.01.2001.
        Dim f As Form_Tag = Tag(#12/31/2100#)
        Using d As New Dialoge
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            f.but_morgen.PerformClick()
            Assert.Equal(#12/31/2100#, AktDatum)
            ' Set directly instead of paging back a century.
            AktDatum = #1/1/2001#
            f.but_Gestern.PerformClick()
            Assert.Equal(#1/1/2001#, AktDatum)
            Assert.Equal({"Maximales Datum erreicht 31.12.2100", "Kleinstmögliches Datum erreicht 01.01.2001"}, d.Meldungen)
        End Using
        f.but_Heute.PerformClick()
        ' "Heute" returns to the current date from any position.
        Assert.Equal(Today, AktDatum)
        f.Close()
    End Sub

    <Fact>
    Public Sub NeuerTerminLandetAmGezeigtenTagOhneUhrzeit()
        NeueDatenbank()
        Dim f As Form_Tag = Tag(Today)
        ' Paging to tomorrow first shows that a new appointment takes the displayed day, not
        ' today. dat_Datum must hold the day alone, even though times were entered.
        f.but_morgen.PerformClick()
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t) Speichere(t, "Zahnarzt"))
            f.CMI_TAG_NEU.PerformClick()
        End Using
        Assert.Equal(Today.AddDays(1), Wert("SELECT dat_Datum FROM AufTerm WHERE txt_Text='Zahnarzt'"))
        Assert.Equal("Zahnarzt", Texte(f.DGV_TAG))
        ' die Einrichtung des Rasters bleibt nach dem Blättern und Neulesen erhalten
        Assert.Equal("von", f.DGV_TAG.Columns("dat_ab").HeaderText)
        Assert.False(f.DGV_TAG.Columns("ID").Visible)
        ' nach dem Dialog sind die anderen Fenster wieder bedienbar
        Assert.True(f.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub TerminAendernUndLoeschen()
        NeueDatenbank()
        Dim ID As Guid = Eintrag("alt", Today, "09:00", "10:00")
        Eintrag("bleibt", Today, "12:00", "13:00")
        Dim f As Form_Tag = Tag(Today)
        Using d As New Dialoge
            ' The dialog opened by "Ändern" rewrites text and times, and dat_Datum must stay
            ' today.
            d.Bei(Of Form_Termin)(Sub(t) Speichere(t, "neu", "09:30", "10:30"))
            Waehle(f.DGV_TAG, "alt")
            f.CMI_TAG_Aendern.PerformClick()
        End Using
        Assert.Equal("neu", Feld("txt_Text", ID))
        Assert.Equal(Today, Feld("dat_Datum", ID))
        Using d As New Dialoge
            ' Deleting also passes through the appointment dialog, which is confirmed with OK.
            ' Afterwards only the other entry remains, both in the grid and in the table.
            d.Bei(Of Form_Termin)(Sub(t) t.but_OK.PerformClick())
            Waehle(f.DGV_TAG, "neu")
            f.CMI_TAG_Loeschen.PerformClick()
        End Using
        Assert.Equal("bleibt", Texte(f.DGV_TAG))
        Assert.Equal(1, CInt(Wert("SELECT COUNT(*) FROM AufTerm")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ErledigtFaerbtNurDiesenTerminGrau()
        NeueDatenbank()
        Eintrag("eins", Today, "08:00", "09:00")
        Dim ID As Guid = Eintrag("zwei", Today, "10:00", "11:00")
        Eintrag("drei", Today, "12:00", "13:00")
        Dim f As Form_Tag = Tag(Today)
        Waehle(f.DGV_TAG, "zwei")
        f.TerminErledigt_TSMI.PerformClick()
        Assert.True(CBool(Feld("jn__erledigt", ID)))
        ' Reading FormattedValue of every row makes the grid format its cells. The ForeColor
        ' assert below relies on colors that are set in that step.
        For Each z As DataGridViewRow In f.DGV_TAG.Rows
            Dim Formatiert As Object = z.Cells("txt_Text").FormattedValue
        Next
        ' Only the done row turns LightGray; its neighbours keep DarkBlue.
        Assert.Equal({Color.DarkBlue, Color.LightGray, Color.DarkBlue}, f.DGV_TAG.Rows.Cast(Of DataGridViewRow).Select(Function(z) z.DefaultCellStyle.ForeColor))
        f.Close()
    End Sub

    <Fact>
    Public Sub VerschiebenAufNaechstenTagUndNaechstenArbeitstag()
        NeueDatenbank()
        ' Montag(Today)+11 is the Friday of next week. Fr+3 (Monday) is vacation and Fr+4
        ' (Tuesday) is a day off, so with the weekend the next working day is Fr+5, a Wednesday.
        ' The plain next day is Fr+1, a Saturday.
        Dim Fr As Date = Montag(Today).AddDays(11)
        Kalendertag(Fr.AddDays(3), "jn__Urlaub=True")
        Kalendertag(Fr.AddDays(4), "jn__ArbeitsfreierFT=True")
        Dim A As Guid = Eintrag("Arbeitstag", Fr, "08:00", "09:00")
        Dim B As Guid = Eintrag("Tag", Fr, "10:00", "11:00")
        Dim f As Form_Tag = Tag(Fr)
        Waehle(f.DGV_TAG, "Arbeitstag")
        f.TSMI_ArbeitsTagVerschieben.PerformClick()
        Waehle(f.DGV_TAG, "Tag")
        f.TSMI_TagVerschieben.PerformClick()
        Assert.Equal(Fr.AddDays(5), Feld("dat_Datum", A))
        Assert.Equal(Fr.AddDays(1), Feld("dat_Datum", B))
        ' Both entries left Friday, so the shown day's grid is empty.
        Assert.Equal(0, f.DGV_TAG.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub TerminLoeschenAufgabeBehaltenNurBeiAufgaben()
        NeueDatenbank()
        Dim A As Guid = Eintrag("mit Aufgabe", Today, "08:00", "09:00", Aufgabe:=True)
        Dim T As Guid = Eintrag("nur Termin", Today, "10:00", "11:00")
        Dim f As Form_Tag = Tag(Today)
        Waehle(f.DGV_TAG, "mit Aufgabe")
        ' The same command is applied to a task with an appointment and to a plain appointment.
        ' The first loses its appointment flag, stays a task and moves to the task grid. The
        ' second is left untouched and stays in the day grid.
        f.TSMI_TloeschAerhalten.PerformClick()
        Waehle(f.DGV_TAG, "nur Termin")
        f.TSMI_TloeschAerhalten.PerformClick()
        Assert.False(CBool(Feld("jn__Termin", A)))
        Assert.True(CBool(Feld("jn__Aufgabe", A)))
        Assert.True(CBool(Feld("jn__Termin", T)))
        Assert.Equal("nur Termin", Texte(f.DGV_TAG))
        Assert.Contains("mit Aufgabe", Texte(f.DGV_AUF))
        f.Close()
    End Sub

    <Fact>
    Public Sub OhneMarkierteZeileKommtDerKurzhinweis()
        NeueDatenbank()
        Dim ID As Guid = Eintrag("da", Today, "08:00", "09:00")
        Dim f As Form_Tag = Tag(Today)
        Dim Hinweis As String = ""
        Using d As New Dialoge
            ' The hint dialog's text is captured when it appears. With no row selected, the
            ' command must show the hint and leave jn__erledigt False.
            d.Bei(Of Form_Kurzhinweis)(Sub(k) Hinweis = k.Label1.Text)
            f.DGV_TAG.ClearSelection()
            f.TerminErledigt_TSMI.PerformClick()
        End Using
        Assert.Equal("Keine Zeile markiert", Hinweis)
        Assert.False(CBool(Feld("jn__erledigt", ID)))
        f.Close()
    End Sub

End Class

Public Class KalenderAufgabenTests

    Private Function Tag(ByVal Datum As Date) As Form_Tag
        ' FreieTage is not set here, unlike in the day tests, so it keeps whatever value the
        ' global already holds.
        AktDatum = Datum
        Return Zeige(New Form_Tag(Nothing))
    End Function

    <Fact>
    Public Sub AufgabeNeuAendernErledigenLoeschen()
        NeueDatenbank()
        Dim f As Form_Tag = Tag(Today)
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t)
                                      t.txt_Text.Text = "Steuer"
                                      t.but_OK.PerformClick()
                                  End Sub)
            ' A new task is made through the task menu. Its row is found afterwards as the only
            ' one flagged as a task but not as an appointment.
            f.NeuAnlegenToolStripMenuItem.PerformClick()
        End Using
        Dim ID As Guid = CType(Wert("SELECT ID FROM AufTerm WHERE jn__Aufgabe=True AND jn__Termin=False"), Guid)
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t)
                                      t.txt_Text.Text = "Steuererklärung"
                                      t.but_OK.PerformClick()
                                  End Sub)
            ' EndsWith("Steuer") matches only the still unchanged text.
            Waehle(f.DGV_AUF, "Steuer")
            f.ÄndernToolStripMenuItem1.PerformClick()
        End Using
        Assert.Equal("Steuererklärung", Feld("txt_Text", ID))
        Waehle(f.DGV_AUF, "Steuererklärung")
        f.ErledigtTSMI.PerformClick()
        Assert.True(CBool(Feld("jn__erledigt", ID)))
        ' The filter is switched to all tasks so that the done task is still listed when it is
        ' selected for deletion.
        f.AlleAufgabenToolStripMenuItem.PerformClick()
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t) t.but_OK.PerformClick())
            Waehle(f.DGV_AUF, "Steuererklärung")
            f.LöschenToolStripMenuItem.PerformClick()
        End Using
        ' The empty table shows that no other row was created along the way.
        Assert.Equal(0, CInt(Wert("SELECT COUNT(*) FROM AufTerm")))
        f.Close()
    End Sub

    <Fact>
    Public Sub AufgabenfilterZeigenAktuelleUnerledigteOderAlleUndBleibenGespeichert()
        NeueDatenbank()
        ' Three tasks are made: one open, one marked done by SQL, and one whose start lies three
        ' days ahead.
        Eintrag("offen", Today, Termin:=False, Aufgabe:=True)
        Dim E As Guid = Eintrag("erledigt", Today, Termin:=False, Aufgabe:=True)
        Ausfuehren("UPDATE AufTerm SET jn__erledigt=True WHERE txt_Text='erledigt'")
        Eintrag("später", Today, Termin:=False, Aufgabe:=True, Start:=Today.AddDays(3))
        Dim f As Form_Tag = Tag(Today)
        ' The active-undone filter shows only "offen", hiding both the done task and the future
        ' one.
        f.AktiveAufgabenUEToolStripMenuItem1.PerformClick()
        Assert.Equal("offen", Texte(f.DGV_AUF))
        f.AktuelleAufgabenALLEToolStripMenuItem.PerformClick()
        ' The current-all filter adds the done task. Grid order is not fixed here, so the texts
        ' are sorted before they are compared.
        Assert.Equal("erledigt,offen", String.Join(",", Texte(f.DGV_AUF).Split(","c).OrderBy(Function(s) s)))
        f.AlleAufgabenToolStripMenuItem.PerformClick()
        Assert.Equal(3, f.DGV_AUF.Rows.Count)
        ' Choosing all tasks stores 3 in the setting, and a newly opened form still lists all
        ' three.
        Assert.Equal(CByte(3), Organizer.My.MySettings.Default.AufgabenAnzeige)
        f.Close()
        Assert.Equal(3, Tag(Today).DGV_AUF.Rows.Count)
        ' Resets the setting to 2 so that later tests do not inherit the all-tasks filter.
        Organizer.My.MySettings.Default.AufgabenAnzeige = 2
    End Sub

    <Fact>
    Public Sub AufgabeEinemTerminZuweisenSetztDenGezeigtenTag()
        NeueDatenbank()
        Dim ID As Guid = Eintrag("Bericht", Today, Termin:=False, Aufgabe:=True)
        Dim Tag2 As Date = Today.AddDays(2)
        ' The view opens two days ahead. The dialog's date must default to that shown day, and the
        ' empty text in Speichere keeps "Bericht".
        Dim f As Form_Tag = Tag(Tag2)
        Dim Vorgabe As Date
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t)
                                      Vorgabe = t.dat_Termin.Value
                                      Speichere(t, "", "14:00", "15:00")
                                  End Sub)
            Waehle(f.DGV_AUF, "Bericht")
            f.EinemTerminZuweisenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(Tag2, Vorgabe)
        Assert.True(CBool(Feld("jn__Termin", ID)))
        Assert.Equal(Tag2, Feld("dat_Datum", ID))
        Assert.Equal("Bericht", Texte(f.DGV_TAG))
        f.Close()
    End Sub

    <Fact>
    Public Sub TerminAufDieAufgabenlisteZiehenMachtEineAufgabeMitFaelligkeit()
        NeueDatenbank()
        Dim ID As Guid = Eintrag("Arzt", Today, "11:00", "12:00")
        Dim f As Form_Tag = Tag(Today)
        ' The payload is the DataRowView behind the selected appointment row, the object a drag
        ' from the day grid carries.
        Dim Zeile As DataRowView = CType(Waehle(f.DGV_TAG, "Arzt").DataBoundItem, DataRowView)
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t) t.but_OK.PerformClick())
            ' Calls the task grid's drop handler by name with that payload, and the dialog that
            ' opens is accepted with OK. Afterwards the row is a task only, with dat_Ende set to
            ' its former appointment date.
            Handler(f, "DGV_AUF_DragDrop", f.DGV_AUF, New DragEventArgs(New DataObject(Zeile), 8, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        End Using
        Assert.True(CBool(Feld("jn__Aufgabe", ID)))
        Assert.False(CBool(Feld("jn__Termin", ID)))
        Assert.Equal(Today, Feld("dat_Ende", ID))
        Assert.Equal("Arzt", Texte(f.DGV_AUF))
        f.Close()
    End Sub

End Class

Public Class KalenderSerienTests

    ''' <summary>Legt über den Dialog eine Serie ab Datum an: Einheit 0 Tage, 1 Wochen, 2 Monate.</summary>
    Private Sub NeueSerie(ByVal Text As String, ByVal Datum As Date, ByVal Einheit As Integer, ByVal Anzahl As Integer)
        ' The dialog is prepared as an appointment, with the start date in dat_Termin.Tag, before
        ' Aufruf. Mode "n" with an empty ID opens it for a new entry, and the queued handler turns
        ' on repetition with the given unit and count.
        Dim f As New Form_Termin
        f.chk_Termin.Checked = True
        f.dat_Termin.Tag = Datum
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t)
                                      t.chk_WH.Checked = True
                                      t.com_WHZR.SelectedIndex = Einheit
                                      t.txtiWHAnzahl.Text = Anzahl.ToString
                                      Speichere(t, Text)
                                  End Sub)
            f.Aufruf(Guid.Empty, "n"c)
        End Using
    End Sub

    Private Function Daten(ByVal Text As String) As String
        Dim t As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
        ' Reads only rows with byt_Art=1, ordered by date and printed as "dd.MM." joined by
        ' spaces, so entries written by Eintrag are not counted.
        t.DT_aus_DB_fuellen("SELECT dat_Datum FROM AufTerm WHERE byt_Art=1 AND txt_Text='" & Text & "' ORDER BY dat_Datum")
        Return String.Join(" ", t.Get_DT.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).ToString("dd.MM.")))
    End Function

    <Fact>
    Public Sub TaeglicheWoechentlicheUndMonatlicheSerienSchreibenIhreTermine()
        NeueDatenbank()
        ' A count of 2 yields three dates: the start plus two repeats. The monthly series from
        ' 31.01. gives 28.02. (2030 is no leap year) and then 31.03., so each date comes from the
        ' start day, not from the shortened previous one.
        NeueSerie("täglich", #1/30/2030#, 0, 2)
        NeueSerie("wöchentlich", #1/30/2030#, 1, 2)
        NeueSerie("monatlich", #1/31/2030#, 2, 2)
        Assert.Equal("30.01. 31.01. 01.02.", Daten("täglich"))
        Assert.Equal("30.01. 06.02. 13.02.", Daten("wöchentlich"))
        Assert.Equal("31.01. 28.02. 31.03.", Daten("monatlich"))
        ' The weekly series is stored in TerminWH with interval text "w1".
        Assert.Equal("w1", Wert("SELECT txt_intervall FROM TerminWH WHERE txt_Text='wöchentlich'"))
    End Sub

    <Fact>
    Public Sub SerieOeffnenFragtObGanzeSerieOderNurDieserTermin()
        NeueDatenbank()
        NeueSerie("Runde", #1/30/2030#, 1, 2)
        ' The second occurrence is opened for editing ("ä"), which first brings up the
        ' whole-series-or-this-one question.
        Dim Zweiter As Guid = CType(Wert("SELECT ID FROM AufTerm WHERE dat_Datum=#2/6/2030#"), Guid)
        Dim Oeffne = Sub(Serie As Boolean, Text As String)
                         Using d As New Dialoge
                             d.Bei(Of Form_WHAbfrage)(Sub(w) CType(If(Serie, w.but_Serie, w.but_Termin), Button).PerformClick())
                             d.Bei(Of Form_Termin)(Sub(t) Speichere(t, Text))
                             Dim f As New Form_Termin
                             f.Aufruf(Zweiter, "ä"c)
                         End Using
                     End Sub
        ' Editing the whole series renames all three dates.
        Oeffne(True, "Serie neu")
        Assert.Equal("30.01. 06.02. 13.02.", Daten("Serie neu"))
        ' The ID is looked up again by date before the second edit instead of reusing the earlier
        ' value.
        Zweiter = CType(Wert("SELECT ID FROM AufTerm WHERE dat_Datum=#2/6/2030#"), Guid)
        ' Editing only this occurrence gives 06.02. its own text, while the other two keep the
        ' series text.
        Oeffne(False, "nur einer")
        Assert.Equal("30.01. 13.02.", Daten("Serie neu"))
        Assert.Equal("06.02.", Daten("nur einer"))
        ' Nur diesen Termin löschen: der Link der Serie bleibt
        Dim Link As String = "{Guid {" & Guid.NewGuid.ToString & "}}"
        ' One Links row is attached to every AufTerm row and to the series row.
        Ausfuehren("INSERT INTO Links (ID, txt_Text, txt_UrlPfad) VALUES (" & Link & ", 'Agenda', 'http://example.org/agenda')")
        Ausfuehren("UPDATE AufTerm SET ID__Link=" & Link)
        Ausfuehren("UPDATE TerminWH SET ID__Link=" & Link)
        Using d As New Dialoge
            d.Bei(Of Form_WHAbfrage)(Sub(w) w.but_Termin.PerformClick())
            ' The delete click is posted with BeginInvoke so that it runs once the dialog is up,
            ' and the Yes answer confirms it.
            d.Bei(Of Form_Termin)(Sub(t) t.BeginInvoke(Sub() t.but_Loeschen.PerformClick()))
            d.Meldung(DialogResult.Yes)
            Call New Form_Termin().Aufruf(CType(Wert("SELECT ID FROM AufTerm WHERE dat_Datum=#2/13/2030#"), Guid), "ä"c)
        End Using
        ' Only 13.02. was removed. 06.02. had already left the series, so 30.01. is the only date
        ' that remains.
        Assert.Equal("30.01.", Daten("Serie neu"))
        Assert.Equal(1, Anzahl("Links"))
    End Sub

    <Fact>
    Public Sub SerienlisteZeigtDieSerieUndLoeschtSieGanz()
        NeueDatenbank()
        NeueSerie("Runde", #1/30/2030#, 1, 2)
        ' The series list is tested with the main window open, and the main window is closed at
        ' the end.
        Dim Haupt As Form_Main = Hauptfenster.Oeffne()
        Dim f As Form_Serientermine = Zeige(New Form_Serientermine)
        Assert.Equal("wöchentlich", f.DGV.Rows(0).Cells("txt_IntervallText").Value)
        Using d As New Dialoge
            d.Bei(Of Form_WHAbfrage)(Sub(w) w.but_Serie.PerformClick())
            d.Bei(Of Form_Termin)(Sub(t) t.BeginInvoke(Sub() t.but_Loeschen.PerformClick()))
            d.Meldung(DialogResult.Yes)
            f.DGV.Rows(0).Selected = True
            ' Double-clicking the first series row leads through the series question to the
            ' dialog's delete button. The only message is the confirmation, and afterwards neither
            ' AufTerm nor TerminWH holds a row.
            Handler(f.DGV, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal({"Wirklich löschen?"}, d.Meldungen)
        End Using
        Assert.Equal(0, f.DGV.Rows.Count)
        Assert.Equal(0, CInt(Wert("SELECT COUNT(*) FROM AufTerm")) + CInt(Wert("SELECT COUNT(*) FROM TerminWH")))
        f.Close()
        Hauptfenster.Schliesse(Haupt)
    End Sub

    <Fact>
    Public Sub PersonProjektUndLinkAmTermin()
        NeueDatenbank()
        Dim Person As Guid = Guid.NewGuid, Projekt As Guid = Guid.NewGuid
        Ausfuehren("INSERT INTO Adressen (ID, txt_Name, txt_Vorname, byt_Gruppe) VALUES ({Guid {" & Person.ToString & "}}, 'Muster', 'Anna', 1)")
        Ausfuehren("INSERT INTO Projekte (ID, txt_Projekt) VALUES ({Guid {" & Projekt.ToString & "}}, 'Umbau')")
        Dim f As New Form_Termin
        Dim Bedienbar As Boolean = True
        ' klickt im Termindialog, nachdem der vorige Auswahldialog geschlossen ist
        Dim Klicke = Sub(t As Form_Termin, b As Button)
                         ' Records whether the appointment dialog was enabled on return from the
                         ' previous pick, then enables it again and posts the next button click so
                         ' that it runs after the current handler returns.
                         Bedienbar = Bedienbar And t.Enabled
                         t.Enabled = True
                         t.BeginInvoke(Sub() b.PerformClick())
                     End Sub
        f.chk_Termin.Checked = True
        f.dat_Termin.Tag = Today
        Using d As New Dialoge
            ' The handlers follow the order in which the dialogs are expected: person button,
            ' address list, project button, list choice, new-link button, link dialog, and finally
            ' saving.
            d.Bei(Of Form_Termin)(Sub(t) Klicke(t, t.but_Person_Wahl))
            d.Bei(Of Form_Adressen)(Sub(a)
                                        a.DGV_AD.Rows(0).Selected = True
                                        a.but_Wahl.PerformClick()
                                    End Sub)
            d.Bei(Of Form_Termin)(Sub(t) Klicke(t, t.but_Projekt_Wahl))
            d.Bei(Of Form_WahlAusListe)(Sub(w)
                                            w.DGV.Rows(0).Selected = True
                                            w.but_Wahl.PerformClick()
                                        End Sub)
            d.Bei(Of Form_Termin)(Sub(t) Klicke(t, t.but_LinkNeu))
            d.Bei(Of Form_Link)(Sub(l)
                                    l.txt_Link.Text = "http://example.org/agenda"
                                    l.txt_sText.Text = "Agenda"
                                    l.but_OK.PerformClick()
                                End Sub)
            d.Bei(Of Form_Termin)(Sub(t)
                                      Bedienbar = Bedienbar And t.Enabled
                                      t.Enabled = True
                                      Speichere(t, "Baubesprechung")
                                  End Sub)
            f.Aufruf(Guid.Empty, "n"c)
        End Using
        ' nach den drei Auswahldialogen ist der Termindialog wieder bedienbar
        Assert.True(Bedienbar)
        ' The project name is shown on the dialog. The saved row points to the chosen address, the
        ' chosen project and a new Links row holding the entered address.
        Assert.Equal("Umbau", f.lbl_Projekt.Text)
        Dim ID As Guid = f.ID
        Assert.Equal(Person, Feld("ID__Adresse", ID))
        Assert.Equal(Projekt, Feld("ID__Projekt", ID))
        Assert.Equal("http://example.org/agenda", Wert("SELECT txt_UrlPfad FROM Links WHERE ID={Guid {" & Feld("ID__Link", ID).ToString & "}}"))
    End Sub

End Class

Public Class KalenderWocheTests

    Private Function Woche(ByVal Datum As Date) As Form_Woche
        ' Same globals as in the day view.
        AktDatum = Datum
        FreieTage = {True, False, False, False, False, False, True}
        Return Zeige(New Form_Woche(Nothing))
    End Function

    <Fact>
    Public Sub NeuerTerminAmWochentagLandetAnDiesemTag()
        NeueDatenbank()
        ' Mo is next week's Monday. The view opens on Wednesday, yet the Tuesday command dates the
        ' entry Mo+1.
        Dim Mo As Date = Montag(Today).AddDays(7)
        Dim f As Form_Woche = Woche(Mo.AddDays(2))
        Using d As New Dialoge
            d.Bei(Of Form_Termin)(Sub(t) Speichere(t, "Dienstagstermin"))
            f.Di_NEU.PerformClick()
        End Using
        Assert.Equal(Mo.AddDays(1), Wert("SELECT dat_Datum FROM AufTerm"))
        Assert.Equal("Dienstagstermin", Texte(f.DGV_Di))
        Assert.True(f.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub BlaetternZeigtWochenMitFeiertagszeileUndBehaeltDieSpalten()
        NeueDatenbank()
        Dim Mo As Date = Montag(Today)
        ' Mo+9 is the Wednesday of next week, made a named day off. The entry goes on next week's
        ' Monday.
        Kalendertag(Mo.AddDays(9), "txt_Feiertag='Testfeiertag', jn__ArbeitsfreierFT=True")
        Eintrag("nächste Woche", Mo.AddDays(7), "08:00", "09:00")
        Dim f As Form_Woche = Woche(Today)
        ' One forward click moves a whole week. The holiday name appears as a row in Wednesday's
        ' grid, and that day's label reads "F".
        f.but_Morgen.PerformClick()
        Assert.Equal(Mo.AddDays(7), Montag(AktDatum))
        Assert.Equal("nächste Woche", Texte(f.DGV_Mo))
        Assert.Equal("Testfeiertag", Texte(f.DGV_Mi))
        Assert.Equal("F", f.lbl_MiRe.Text)
        Assert.Equal("von", f.DGV_Mo.Columns("dat_ab").HeaderText)
        Assert.False(f.DGV_Mo.Columns("ID").Visible)
        ' Two clicks back from next week reach the week before the current one.
        f.but_Gestern.PerformClick()
        f.but_Gestern.PerformClick()
        Assert.Equal(Mo.AddDays(-7), Montag(AktDatum))
        f.but_Heute.PerformClick()
        Assert.Equal(Today, AktDatum)
        f.Close()
    End Sub

    <Fact>
    Public Sub AufgabenEinesTagesOderDerWoche()
        NeueDatenbank()
        Dim Mo As Date = Montag(Today).AddDays(7)
        ' The task starts on Thursday of the shown week, so it is listed for the week. Choosing
        ' Wednesday's label shows that day's tasks only, where it is not yet due, and the week
        ' menu brings it back.
        Eintrag("ab Donnerstag", Mo, Termin:=False, Aufgabe:=True, Start:=Mo.AddDays(3))
        Dim f As Form_Woche = Woche(Mo)
        f.AktualisierenPerF5()
        Assert.Equal("ab Donnerstag", Texte(f.DGV_AUF))
        Handler(f, "lbl_Tag_Click", f.lbl_Mi, EventArgs.Empty)
        Assert.StartsWith(" Aufgaben zum Mi", f.lbl_Aufgaben.Text)
        Assert.Equal(0, f.DGV_AUF.Rows.Count)
        f.AufgabenDerWocheAnzeigenToolStripMenuItem.PerformClick()
        Assert.Equal(" Aufgaben der Woche", f.lbl_Aufgaben.Text)
        Assert.Equal(1, f.DGV_AUF.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub WochentagsterminErledigenUndAufNaechstenArbeitstagSchieben()
        NeueDatenbank()
        Dim Mo As Date = Montag(Today).AddDays(7)
        ' Mo+7, the Monday after next, is made a day off. The Friday entry on Mo+4 therefore skips
        ' Saturday, Sunday and that Monday and lands on Tuesday, Mo+8.
        Kalendertag(Mo.AddDays(7), "jn__ArbeitsfreierFT=True")
        Dim A As Guid = Eintrag("Arbeitstag", Mo.AddDays(4), "08:00", "09:00")
        Dim B As Guid = Eintrag("erledigt", Mo.AddDays(4), "10:00", "11:00")
        Dim f As Form_Woche = Woche(Mo)
        Waehle(f.DGV_Fr, "Arbeitstag")
        f.fr_TSMI_ArbeitsTagVerschieben.PerformClick()
        Waehle(f.DGV_Fr, "erledigt")
        f.fr_Erledigt.PerformClick()
        Assert.Equal(Mo.AddDays(8), Feld("dat_Datum", A))
        Assert.True(CBool(Feld("jn__erledigt", B)))
        ' The done entry stays in Friday's grid; only the moved one leaves.
        Assert.Equal("erledigt", Texte(f.DGV_Fr))
        f.Close()
    End Sub

End Class

Public Class KalenderJahrTests

    Private Function Jahr(ByVal Datum As Date) As Form_Jahr
        AktDatum = Datum
        Return Zeige(New Form_Jahr(Nothing))
    End Function

    <Fact>
    Public Sub JahrZeigtTageWochentageFeiertagsnamenUndFerienstreifen()
        NeueDatenbank()
        With Organizer.My.MySettings.Default
            ' All display options are switched on first. The two that are changed later are
            ' restored at the end.
            .FTAnzeigen = True : .WoTgAnzeigen = True : .FerienAnzeigen = True : .JToolTips = True
        End With
        Kalendertag(#12/25/2030#, "txt_Feiertag='1. Weihnachtstag', jn__ArbeitsfreierFT=True")
        Kalendertag(#7/10/2030#, "jn__Ferien=True")
        Dim f As Form_Jahr = Jahr(#6/1/2030#)
        ' Each month takes two columns: the day cell at 2*Month-2 and a stripe column beside it,
        ' with row Day-1. 25.12. is row 24, column 22; 10.07. is row 9, column 12, with its stripe
        ' in column 13.
        Dim Zelle = Function(d As Date) f.DGV_Jahr.Rows(d.Day - 1).Cells(2 * d.Month - 2)
        Assert.Equal("25 Mi  1. Weihnachtstag", Zelle(#12/25/2030#).Value)
        Assert.Equal(colorFeiertag, Zelle(#12/25/2030#).Style.BackColor)
        Assert.Equal(colorFerien, f.DGV_Jahr.Rows(9).Cells(13).Style.BackColor)
        Assert.True(f.DGV_Jahr.Columns(13).Visible)
        Assert.Contains("1. Weihnachtstag", Zelle(#12/25/2030#).ToolTipText)
        ' die Tageszahl passt in die Zeile und wird gezeichnet
        Dim Bild As New Bitmap(f.DGV_Jahr.Width, f.DGV_Jahr.Height)
        f.DGV_Jahr.DrawToBitmap(Bild, New Rectangle(0, 0, Bild.Width, Bild.Height))
        Dim r As Rectangle = f.DGV_Jahr.GetCellDisplayRectangle(0, 2, False)
        ' The cell in column 0, row 2 is drawn to a bitmap. A margin of 2 pixels at the sides and
        ' 3 at top and bottom is left out so that the cell border does not count. At least one
        ' pixel darker than brightness 0.4 must remain, meaning text was painted inside the row.
        Assert.Contains(Enumerable.Range(r.Left + 2, r.Width - 4).SelectMany(Function(x) Enumerable.Range(r.Top + 3, r.Height - 6).Select(Function(y) Bild.GetPixel(x, y).GetBrightness)), Function(b) b < 0.4)

        ' Unticking the boxes rebuilds the text without the weekday, hides the stripe column and
        ' writes both settings back.
        f.chk_WoTg.Checked = False
        f.chk_Feriensichtbar.Checked = False
        Assert.Equal("25  1. Weihnachtstag", Zelle(#12/25/2030#).Value)
        Assert.False(f.DGV_Jahr.Columns(13).Visible)
        Assert.False(Organizer.My.MySettings.Default.WoTgAnzeigen)
        Assert.False(Organizer.My.MySettings.Default.FerienAnzeigen)
        f.Close()
        Organizer.My.MySettings.Default.WoTgAnzeigen = True
        Organizer.My.MySettings.Default.FerienAnzeigen = True
    End Sub

    <Fact>
    Public Sub JahreBlaetternBis2100UndZurueckZuDiesemJahr()
        NeueDatenbank()
        Dim f As Form_Jahr = Jahr(#6/1/2099#)
        ' From 2099 one step reaches 2100. The next step is refused with the limit message, and
        ' the year stays.
        f.but_morgen.PerformClick()
        Assert.Equal("2100", f.Label1.Text)
        Using d As New Dialoge
            d.Meldung(DialogResult.OK)
            f.but_morgen.PerformClick()
            Assert.Equal({"Maximales Datum erreicht 31.12.2100"}, d.Meldungen)
        End Using
        f.but_Gestern.PerformClick()
        Assert.Equal("2099", f.Label1.Text)
        f.but_Heute.PerformClick()
        Assert.Equal(Today.Year.ToString, f.Label1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub UrlaubAusDerZelleAnlegenFaerbtDieTage()
        NeueDatenbank()
        Dim f As Form_Jahr = Jahr(#6/1/2030#)
        ' Row 9, column 12 is 10.07.2030, and the vacation dialog must start from that day.
        ' Extending it to 12.07. writes three vacation days, and 11.07. (row 10) takes
        ' colorUrlaub.
        f.DGV_Jahr.Rows(9).Cells(12).Selected = True
        Using d As New Dialoge
            d.Bei(Of Form_Urlaub)(Sub(u)
                                      Assert.Equal(#7/10/2030#, u.Dat_Erster.Value.Date)
                                      u.Dat_Letzter.Value = #7/12/2030#
                                      u.but_OK.PerformClick()
                                  End Sub)
            f.UrlaubBearbeitenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(3, CInt(Wert("SELECT COUNT(*) FROM Kalenderliste WHERE jn__Urlaub=True")))
        Assert.Equal(colorUrlaub, f.DGV_Jahr.Rows(10).Cells(12).Style.BackColor)
        Assert.True(f.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ZelleFuehrtZurTagesUndWochenansicht()
        NeueDatenbank()
        Dim Haupt As Form_Main = Hauptfenster.Oeffne()
        ' Opening through the main window's toolbar makes the year view the active child, which
        ' the view commands then replace.
        Haupt.TSB_Jahr.PerformClick()
        Dim f As Form_Jahr = CType(Haupt.ActiveWindow1, Form_Jahr)
        ' Row 2, column 2 is 03.02. of the current year, and the day command makes a day view on
        ' that date active. Row 0, column 22 is 01.12., and the week command opens the week view
        ' with AktDatum on that day.
        f.DGV_Jahr.Rows(2).Cells(2).Selected = True
        f.Tagesansicht.PerformClick()
        Assert.IsType(Of Form_Tag)(Haupt.ActiveWindow1)
        Assert.Equal(New Date(Today.Year, 2, 3), AktDatum)
        Haupt.TSB_Jahr.PerformClick()
        f = CType(Haupt.ActiveWindow1, Form_Jahr)
        f.DGV_Jahr.Rows(0).Cells(22).Selected = True
        f.Wochenansicht.PerformClick()
        Assert.IsType(Of Form_Woche)(Haupt.ActiveWindow1)
        Assert.Equal(New Date(Today.Year, 12, 1), AktDatum)
        Hauptfenster.Schliesse(Haupt)
    End Sub

End Class
