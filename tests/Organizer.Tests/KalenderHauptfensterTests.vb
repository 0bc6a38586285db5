''' <summary>
''' Das Hauptfenster wie beim Programmstart (Testversionshinweis beantwortet), mit der Tagesansicht.
''' </summary>
Friend Module Hauptfenster

    ''' <summary>
    ''' Stores the start settings first so the constructor sees them: start hint off, StartTagWoche
    ''' 1 for the day view and MenueOLR 1 for the side menu's start position.
    ''' </summary>
    Function Oeffne() As Form_Main
        Organizer.My.MySettings.Default.StarthinweisAnzeigen = False
        Organizer.My.MySettings.Default.StartTagWoche = 1
        Organizer.My.MySettings.Default.MenueOLR = 1
        AktDatum = Today
        Dim f As Form_Main
        Using d As New Dialoge
            ' The handler is registered only inside this Using block, so it answers only a
            ' registration question raised while Form_Main is being constructed, by clicking its
            ' but_beenden button.
            d.Bei(Of Form_RegisterierungsFrage)(Sub(r) r.but_beenden.PerformClick())
            f = New Form_Main
        End Using
        Return Zeige(f)
    End Function

    ''' <summary>Ohne das Beenden des Programms (FormClosing beendet die Nachrichtenschleife).</summary>
    Sub Schliesse(ByVal f As Form_Main)
        ' TimerTermine is stopped first so no tick reaches the form while it is hidden and
        ' disposed.
        f.TimerTermine.Stop()
        f.Hide()
        f.Dispose()
    End Sub

    Function Erinnerungen(ByVal f As Form_Main) As List(Of HTermin)
        ' Reads the private field TAL by reflection; the tests treat it as the list of pending
        ' HTermin reminders and add to or inspect it directly.
        Return CType(GetType(Form_Main).GetField("TAL", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), List(Of HTermin))
    End Function

End Module

Public Class KalenderHauptfensterTests

    <Fact>
    Public Sub StartZeigtTagesansichtUndUhrzeitImTitel()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        Assert.IsType(Of Form_Tag)(f.ActiveWindow1)
        Assert.Contains(Today.ToShortDateString, f.Text)
        ' The title begins with the weekday name and contains today's short date.
        Assert.StartsWith(Today.ToString("dddd"), f.Text)
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub MenueObenLinksRechtsWirdGespeichertUndSeitenmenueKlapptEin()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        Assert.True(f.ToolStrip2.Visible)
        ' While the menu sits at the top, the item that collapses the side menu is disabled.
        Assert.False(f.MenueAusblendenTSMI.Enabled)
        ' MenueOLR starts at 1 from Oeffne; the first click docks Panel1 left and hides
        ' ToolStrip2, a later click moves it right and stores 3, and the next one returns to 1
        ' with the toolbar shown again.
        f.AuswahlmenueLinksObenRechtsTSMI.PerformClick()
        Assert.Equal(DockStyle.Left, f.Panel1.Dock)
        Assert.False(f.ToolStrip2.Visible)
        f.MenueAusblendenTSMI.PerformClick()
        ' Collapsing shrinks Panel1 to 10 pixels and checks the item; clicking again restores 180
        ' pixels.
        Assert.Equal(10, f.Panel1.Width)
        Assert.True(f.MenueAusblendenTSMI.Checked)
        f.MenueAusblendenTSMI.PerformClick()
        Assert.Equal(180, f.Panel1.Width)
        f.AuswahlmenueLinksObenRechtsTSMI.PerformClick()
        Assert.Equal(DockStyle.Right, f.Panel1.Dock)
        Assert.Equal(CSByte(3), Organizer.My.MySettings.Default.MenueOLR)
        f.AuswahlmenueLinksObenRechtsTSMI.PerformClick()
        Assert.True(f.ToolStrip2.Visible)
        Assert.Equal(CSByte(1), Organizer.My.MySettings.Default.MenueOLR)
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub F5LiestDieAnsichtNeu()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        ' Both entries are written after the form has loaded, so only the refresh can bring them
        ' into DGV_TAG and DGV_AUF.
        Eintrag("nachgetragen", Today, "08:00", "09:00")
        Eintrag("Aufgabe", Today, Termin:=False, Aufgabe:=True)
        f.AktualisierenToolStripMenuItem.PerformClick()
        Assert.Equal("nachgetragen", Texte(CType(f.ActiveWindow1, Form_Tag).DGV_TAG))
        Assert.Equal("Aufgabe", Texte(CType(f.ActiveWindow1, Form_Tag).DGV_AUF))
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub StandbyVerstecktDasFensterUndDasSymbolHoltEsZurueck()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        f.StandbyToolStripMenuItem.PerformClick()
        Assert.False(f.Visible)
        Assert.True(f.NotifyIcon1.Visible)
        ' NotifyIcon has no PerformClick, so the click handler is invoked directly by its name.
        Handler(f, "NotifyIcon1_Click", f.NotifyIcon1, EventArgs.Empty)
        Assert.True(f.Visible)
        Assert.False(f.NotifyIcon1.Visible)
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub InBearbeitungBleibtOffenUndAktualisiertNachOKDieAnsicht()
        NeueDatenbank()
        Dim ID As Guid = Eintrag("Entwurf", Today, "08:00", "09:00")
        Dim f As Form_Main = Hauptfenster.Oeffne()
        Dim Tag As Form_Tag = CType(f.ActiveWindow1, Form_Tag)
        Waehle(Tag.DGV_TAG, "Entwurf")
        Tag.InBearbeitungToolStripMenuItem.PerformClick()
        ' Single fails if no edit form or more than one is open, and the form must not be modal.
        Dim t As Form_Termin = Application.OpenForms.OfType(Of Form_Termin).Single
        Assert.True(t.Visible)
        Assert.False(t.Modal)
        ' erst ohne Text: der Dialog bleibt offen, das zweite OK aktualisiert trotzdem
        t.txt_Text.Text = ""
        t.but_OK.PerformClick()
        Assert.True(t.Visible)
        t.txt_Text.Text = "Endfassung"
        t.but_OK.PerformClick()
        ' Feld reads the stored value from the database, so this checks the save itself,
        ' separately from the refreshed grid.
        Assert.Equal("Endfassung", Feld("txt_Text", ID))
        Assert.Equal("Endfassung", Texte(Tag.DGV_TAG))
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub TerminerinnerungKommtVorDemBeginnUndLaesstSichVerschiebenUndBeenden()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        ' Starting one minute from now puts the appointment inside the period the tick checks for
        ' upcoming appointments.
        Dim Beginn As Date = Now.AddMinutes(1)
        Eintrag("Anruf", Today, Beginn.ToString("HH:mm"), "23:59")
        Dim Text As String = ""
        Using d As New Dialoge
            d.Bei(Of Form_Erinnerung)(Sub(e)
                                          Text = e.Label1.Text
                                          e.but_wieder.PerformClick()
                                      End Sub)
            ' The tick is called directly instead of waiting for the timer; but_wieder postpones
            ' the reminder.
            Handler(f, "TimerTermine_Tick", f.TimerTermine, EventArgs.Empty)
        End Using
        ' The reminder text is the start time, two spaces, then the entry text.
        Assert.Equal(Beginn.ToString("HH:mm") & "  Anruf", Text)
        Assert.True(f.Enabled)
        Dim H As HTermin = Erinnerungen(f).Single
        ' Postponing keeps the HTermin in the list with its next reminder 4 to 5 minutes from now.
        Assert.InRange(H.ErinnereMichWieder, Now.AddMinutes(4), Now.AddMinutes(5))
        ' nur die verschobene Erinnerung wird fällig, der Termin selbst liegt nicht mehr in der nächsten Minute
        Ausfuehren("UPDATE AufTerm SET dat_ab='2000-01-01 00:00:00'")
        ' Setting the repeat time one second in the past makes it due on the next tick; OK then
        ' removes it from the list.
        H.ErinnereMichWieder = Now.AddSeconds(-1)
        Using d As New Dialoge
            d.Bei(Of Form_Erinnerung)(Sub(e) e.but_OK.PerformClick())
            Handler(f, "TimerTermine_Tick", f.TimerTermine, EventArgs.Empty)
        End Using
        Assert.Empty(Erinnerungen(f))
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub WeckerMeldetSichGelbUndOKEntferntIhn()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        Dim w As Form_Erinnern = Nothing
        Using d As New Dialoge
            d.Bei(Of Form_Erinnern)(Sub(e)
                                        w = e
                                        ' Choosing rad_in with 1 minute gives an Erinnerungsdatum
                                        ' 50 to 60 seconds ahead.
                                        e.rad_in.Checked = True
                                        e.txtiMin.Text = "1"
                                        e.but_OK.PerformClick()
                                    End Sub)
            f.TSB_Timer.PerformClick()
        End Using
        Assert.Equal(1, f.TimerFormListe.Count)
        ' The status bar shows how many entries TimerFormListe holds.
        Assert.Equal("1 Timer", f.TSSL_Timer.Text)
        Assert.InRange(w.Erinnerungsdatum, Now.AddSeconds(50), Now.AddSeconds(60))
        Assert.True(f.Enabled)
        ' Backdating the alarm lets the direct tick call fire it at once.
        w.Erinnerungsdatum = Now.AddSeconds(-1)
        Handler(w, "TimerErinnern_Tick", w.TimerErinnern, EventArgs.Empty)
        Assert.True(w.Visible)
        Assert.Equal(Color.Yellow, w.BackColor)
        Assert.StartsWith("ERINNERUNG", w.LabelJetzt.Text)
        w.but_erinnernOK.PerformClick()
        Assert.Empty(f.TimerFormListe)
        ' Confirming removes the alarm from TimerFormListe and empties the status text.
        Assert.Equal("", f.TSSL_Timer.Text)
        Hauptfenster.Schliesse(f)
    End Sub

    <Fact>
    Public Sub BeendenFragtNachLaufendemWeckerUndOffenenErinnerungen()
        NeueDatenbank()
        Dim f As Form_Main = Hauptfenster.Oeffne()
        ' With an alarm in TimerFormListe, closing asks about the running timer first; answering
        ' No keeps the window open.
        f.TimerFormListe.Add(New Form_Erinnern)
        Erinnerungen(f).Add(New HTermin(Today.AddHours(20), "Konzert", Guid.Empty))
        Using d As New Dialoge
            d.Meldung(DialogResult.No)
            f.Close()
            Assert.Contains("Timer (Wecker)", d.Meldungen(0))
        End Using
        f.TimerFormListe.Clear()
        Using d As New Dialoge
            d.Meldung(DialogResult.No)
            f.Close()
            ' With the list emptied, the question instead lists the open reminder, Today plus 20
            ' hours giving "20:00  Konzert".
            Assert.Contains("20:00  Konzert", d.Meldungen(0))
        End Using
        ' After No both times, the window stays visible and the appointment timer keeps running.
        Assert.True(f.Visible)
        Assert.True(f.TimerTermine.Enabled)
        Hauptfenster.Schliesse(f)
    End Sub

End Class
