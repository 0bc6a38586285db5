''' <summary>
''' Einstellungen, Feiertage, Schulferien, Urlaub und Jahrestage: jede Aufgabe so, wie der Benutzer sie
''' auslöst (Knöpfe, Registerkarten, Dialoge), geprüft an Datenbank, Einstellungen und Anzeige.
''' </summary>
Public Class EinstellungenTests
    Implements IDisposable

    ''' <summary>
    ''' Haupt is created once and reused by every later test in this class, because the field is
    ''' Shared while xUnit builds a new test instance per test.
    ''' </summary>
    Private Shared Haupt As Form_Main

    ''' <summary>Fenster, die das Programm nach ShowDialog nicht freigibt: hier freigeben, denn Mono
    ''' räumt sie sonst erst beim Entladen auf, wenn die Schrift ihres Besitzers schon fort ist.</summary>
    Private Shared Fenster As New List(Of Form)

    ''' <summary>
    ''' Merke returns its argument, so a form can be recorded inline inside a dialog handler.
    ''' </summary>
    Private Shared Function Merke(Of T As Form)(ByVal f As T) As T
        Fenster.Add(f)
        Return f
    End Function

    ''' <summary>
    ''' xUnit calls Dispose after each test, so the forms recorded during that test are disposed at
    ''' its end. The list is cleared because it is Shared.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Fenster
            If Not f.IsDisposed Then f.Dispose()
        Next
        Fenster.Clear()
    End Sub

    ''' <summary>
    ''' The settings object is the shared default instance, so values a test changes stay in effect
    ''' for later tests unless that test restores them.
    ''' </summary>
    Private Shared ReadOnly Property Einst As Global.Organizer.My.MySettings
        Get
            Return Global.Organizer.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Das Hauptfenster einmal wie beim Programmstart (Testversion: Hinweis "Software starten").</summary>
    Private Shared Function Hauptfenster() As Form_Main
        ' NoSplaschScreen is set before the main window is built, so no start image is shown.
        If Haupt Is Nothing Then
            Einst.NoSplaschScreen = True
            Using d As New Dialoge
                ' The registration prompt that appears while the main window is built is answered
                ' with but_beenden and recorded for disposal.
                d.Bei(Of Form_RegisterierungsFrage)(Sub(f) Merke(f).but_beenden.PerformClick())
                Haupt = New Form_Main
            End Using
        End If
        Return Haupt
    End Function

    ''' <summary>
    ''' Seite is the Name of a TabPage. When it is given, that page is selected and its Enter event
    ''' is raised.
    ''' </summary>
    Private Function Einstellungen(Optional ByVal Seite As String = "") As Form_Einstellungen
        Dim f As New Form_Einstellungen
        f.Aufruf(Hauptfenster())
        If Seite <> "" Then
            Dim tp As TabPage = f.TabControl1.TabPages(Seite)
            f.TabControl1.SelectedTab = tp
            ' The settings form is never shown, so selecting a tab changes no focus; Enter is
            ' raised by hand instead.
            Ereignis(tp, "Enter")
        End If
        Return f
    End Function

    ''' <summary>Löst ein Ereignis wie Enter oder Leave aus, wie es der Fokuswechsel tut.</summary>
    Private Shared Sub Ereignis(ByVal c As Control, ByVal Name As String)
        ' Reflection looks up the protected Control.On<Name>(EventArgs) method. Invoking it raises
        ' the event to all handlers just as a real focus change would. Name must therefore be an
        ' event with such a method.
        Dim m = GetType(Control).GetMethod("On" & Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing)
        m.Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>InputBox oder Dateidialog: Text eintragen (wenn angegeben) und den Standardknopf drücken.</summary>
    Private Shared Sub Bestaetigen(ByVal f As Form, Optional ByVal Text As String = Nothing)
        Merke(f)
        If Text IsNot Nothing Then
            ' The first TextBox, or the first exact ComboBox whose text can be edited, receives
            ' the text. The exact type test skips controls derived from ComboBox.
            Dim Feld As Control = Alle(f).FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (c.GetType Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
            Feld.Text = Text
        End If
        ' The form's AcceptButton must be a Button, and it is clicked as if Enter were pressed.
        CType(f.AcceptButton, Button).PerformClick()
    End Sub

    Private Shared Function Kalender(ByVal Spalte As String, ByVal Tag As Date) As Object
        ' The result is the raw column value of the calendar row for that day.
        Return Wert("SELECT " & Spalte & " FROM Kalenderliste WHERE dat_Datum=" & Service.DatumInSQL(Tag))
    End Function

    Private Shared Function Ferien(ByVal BuLa As String, ByVal Von As Date, ByVal Bis As Date, Optional ByVal Name As String = "Ferien") As cFerien
        ' Jahr is taken from the first day, and the period is saved straight to the database.
        Dim fe As New cFerien With {.BuLa = BuLa, .Jahr = Von.Year, .Bezeichnung = Name, .Erster = Von, .Letzter = Bis, .Bemerkung = ""}
        fe.DatenSpeichernInDB("n")
        Return fe
    End Function

    Private Shared Function Ordner() As String
        ' The folder name uses the first eight hex digits of a fresh GUID, so each test gets its
        ' own folder under Benutzerordner.
        Dim o As String = Path.Combine(Benutzerordner, "Ordner-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(o)
        Return o
    End Function

    Private Shared Sub Waehlen(ByVal Liste As ListView, ByVal Text As String)
        ' The selection is cleared first, so only the matching item is selected. First throws if
        ' no item has that text.
        Liste.SelectedItems.Clear()
        Liste.Items.Cast(Of ListViewItem).First(Function(i) i.Text = Text).Selected = True
    End Sub

#Region " Registerkarte Allgemein "

    <Fact>
    Public Sub Fensterposition_Startbild_und_Startansicht_werden_gemerkt()
        NeueDatenbank()
        Using f = Einstellungen()
            ' Each radio button writes its setting at once, without an OK.
            f.rad_HFePos_Letztes.Checked = True
            Assert.Equal(CSByte(HauptfensterStartPosition1.LetztePos), Einst.HauptfensterStartPos)
            f.rad_HFePos_Maximiert.Checked = True
            Assert.Equal(CSByte(HauptfensterStartPosition1.Maximiert), Einst.HauptfensterStartPos)
            f.rad_SplashNein.Checked = True
            Assert.True(Einst.NoSplaschScreen)
            f.rad_Wochenansicht.Checked = True
            ' 2 stands for the week view and 1 for the day view, as the two assertions show.
            Assert.Equal(2, CInt(Einst.StartTagWoche))
            f.rad_Tagesansicht.Checked = True
            Assert.Equal(1, CInt(Einst.StartTagWoche))
        End Using
    End Sub

    <Fact>
    Public Sub Menueknopf_schaltet_das_Auswahlmenue_weiter()
        NeueDatenbank()
        ' The test starts from 1. Each click advances the value by one and docks Panel1 to match:
        ' 2 docks it left, 3 right.
        Einst.MenueOLR = 1
        Using f = Einstellungen()
            f.but_MenuePosition.PerformClick()
            Assert.Equal(2, CInt(Einst.MenueOLR))
            Assert.Equal(DockStyle.Left, Haupt.Panel1.Dock)
            f.but_MenuePosition.PerformClick()
            Assert.Equal(3, CInt(Einst.MenueOLR))
            Assert.Equal(DockStyle.Right, Haupt.Panel1.Dock)
        End Using
    End Sub

    <Fact>
    Public Sub Autostart_schreibt_und_leert_den_Run_Wert()
        NeueDatenbank()
        Dim Run As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        Using f = Einstellungen()
            f.rad_AutostartJA.Checked = True
            Dim Name As String
            Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Run)
                ' Exactly one value under the Run key may point at the executable; its name is
                ' kept for the next steps.
                Name = k.GetValueNames.Single(Function(n) CStr(k.GetValue(n)) = Application.ExecutablePath)
            End Using
            f.rad_AutostartNein.Checked = True
            Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Run, True)
                ' Switching autostart off leaves the value empty instead of removing it, so the
                ' test deletes it itself.
                Assert.Equal("", k.GetValue(Name))
                k.DeleteValue(Name)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Freie_Wochentage_werden_gespeichert()
        NeueDatenbank()
        Using f = Einstellungen()
            f.chk_Mo.Checked = True
            ' Checking chk_Mo rewrites the Daten row 22 at once.
            Assert.Equal("TTFFFFT", Wert("SELECT txt_Text FROM Daten WHERE int_lfdNr=22"))
            ' FreieTage(1) follows chk_Mo while the settings are open.
            Assert.True(M_Prog.FreieTage(1))
            f.chk_Mo.Checked = False
        End Using
        ' Unchecking resets FreieTage(1) again.
        Assert.False(M_Prog.FreieTage(1))
    End Sub

    <Fact>
    Public Sub Bundeslandwechsel_traegt_Feiertage_und_Ferien_neu_ein()
        NeueDatenbank()
        Bundesland("Berlin")
        ' Each state gets its own holiday period, so the test can tell which state's period was
        ' written to the calendar.
        Ferien("Bayern", #8/3/2026#, #8/5/2026#)
        Ferien("Berlin", #7/9/2026#, #7/10/2026#)
        Using f = Einstellungen()
            ' Enter is raised before the change, as it would be when the tab gets focus. Leave
            ' afterwards triggers the rewrite.
            Ereignis(f.TP_Allgemein, "Enter")
            f.com_Bundesland.Text = "Bayern"
            ' Mono meldet Enter bei jedem Fokuswechsel innerhalb der Seite erneut
            Ereignis(f.TP_Allgemein, "Enter")
            Ereignis(f.TP_Allgemein, "Leave")
        End Using
        Assert.Equal("Bayern", Wert("SELECT txt_Text FROM Daten WHERE int_lfdNr=21"))
        Assert.Equal("Heilige Drei Könige", Kalender("txt_Feiertag", #1/6/2026#))
        Assert.True(CBool(Kalender("jn__Ferien", #8/4/2026#)))
        ' The period of the previous state is removed from the calendar.
        Assert.False(CBool(Kalender("jn__Ferien", #7/9/2026#)))
        ' The status bar of the main window shows the new state.
        Assert.Equal("Bayern", Haupt.TSSL_Bundesland.Text)
    End Sub

    <Fact>
    Public Sub Adresskategorien_gelten_nach_dem_Verlassen_in_den_Adressen()
        NeueDatenbank()
        Bundesland("Bayern")
        Using f = Einstellungen()
            f.txt_AdrKat5.Text = "Hobby"
            ' On Leave, the categories are joined with "|" into Daten row 23.
            Ereignis(f.TP_Allgemein, "Leave")
        End Using
        Assert.Equal("Privat|Firma|Verein|Familie|Hobby", Wert("SELECT txt_Text FROM Daten WHERE int_lfdNr=23"))
        Using a As New Form_Adressen
            a.Show()
            ' The fifth category is shown on the address view's rad_6.
            Assert.Equal("Hobby", a.rad_6.Text)
        End Using
        ' auch wenn weniger als fünf Kategorien gespeichert sind
        Ausfuehren("UPDATE Daten SET txt_Text='Privat|Firma' WHERE int_lfdNr=23")
        Using f = Einstellungen()
            f.txt_AdrKat5.Text = "Hobby"
            Ereignis(f.TP_Allgemein, "Leave")
        End Using
        ' Missing categories are padded with empty entries, so "Hobby" stays in the fifth
        ' position.
        Assert.Equal("Privat|Firma|||Hobby", Wert("SELECT txt_Text FROM Daten WHERE int_lfdNr=23"))
    End Sub

    <Fact>
    Public Sub Starthinweis_waehlt_Bundesland_und_laesst_sich_wieder_einschalten()
        NeueDatenbank()
        Einst.StarthinweisAnzeigen = True
        Using d As New Dialoge
            d.Bei(Of Form_Information)(Sub(f)
                                           f.com_Bundesland.Text = "Bayern"
                                           ' chk_1 switches the start hint off, as the assertion
                                           ' after the dialog shows.
                                           f.chk_1.Checked = True
                                           f.But_OK.PerformClick()
                                       End Sub)
            Using fi As New Form_Information
                ' ShowDialog returns once the registered handler has clicked But_OK.
                fi.ShowDialog()
            End Using
        End Using
        Assert.False(Einst.StarthinweisAnzeigen)
        Assert.Equal("Bayern", Wert("SELECT txt_Text FROM Daten WHERE int_lfdNr=21"))
        ' Choosing the state in the hint dialog also writes its holidays to the calendar.
        Assert.Equal("Mariä Himmelfahrt", Kalender("txt_Feiertag", #8/15/2026#))
        Using f = Einstellungen()
            f.but_Starthinweis.PerformClick()
        End Using
        Assert.True(Einst.StarthinweisAnzeigen)
    End Sub

    <Fact>
    Public Sub EMail_Programm_anlegen_aendern_und_loeschen()
        NeueDatenbank()
        ' Sql is a table-and-condition fragment placed after "SELECT … FROM" and passed to Anzahl.
        ' It names the fixed row of the mail program link.
        Dim Sql As String = "Links WHERE ID={Guid {43640F06-4BDA-45A0-9C90-7E2EC0F16918}}"
        Using f = Einstellungen(), d As New Dialoge
            d.Bei(Of Form_Link)(Sub(l)
                                    Merke(l).txt_Link.Text = "/usr/bin/thunderbird"
                                    l.txt_sText.Text = "Mail"
                                    l.but_OK.PerformClick()
                                End Sub)
            ' While no row exists, the button opens an empty link dialog and saves a new row.
            f.But_Mail_neu_aend.PerformClick()
            Assert.Equal("/usr/bin/thunderbird", Wert("SELECT txt_UrlPfad FROM " & Sql))
            Dim Geladen As String = ""
            ' On the second click the dialog is filled from the saved row; Geladen captures that
            ' text.
            d.Bei(Of Form_Link)(Sub(l)
                                    Geladen = Merke(l).txt_Link.Text
                                    l.txt_Link.Text = "mailto:"
                                    l.but_OK.PerformClick()
                                End Sub)
            f.But_Mail_neu_aend.PerformClick()
            Assert.Equal("/usr/bin/thunderbird", Geladen)
            Assert.Equal("mailto:", Wert("SELECT txt_UrlPfad FROM " & Sql))
            ' The delete click is queued with BeginInvoke, so it runs only once the link dialog is
            ' open. The confirmation that follows is answered with Yes.
            d.Bei(Of Form_Link)(Sub(l) Merke(l).BeginInvoke(Sub() l.but_Loeschen.PerformClick())).Meldung(DialogResult.Yes)
            f.But_Mail_neu_aend.PerformClick()
            Assert.Equal(0, Anzahl(Sql))
        End Using
    End Sub

    <Fact>
    Public Sub Alte_Termine_werden_ueber_die_Einstellungen_geloescht()
        NeueDatenbank()
        Dim t As New cAufTerm With {.Datum = #3/2/2020#, .Text = "alt", .Termin = True}
        t.DatenSpeichernInDB("n")
        Using f = Einstellungen(), d As New Dialoge
            ' Handlers and answers are registered in the order the program asks for them. The list
            ' marks all entries and queues the delete, Yes confirms it, and the next opening of
            ' the list is closed.
            d.Bei(Of Form_TerminListe)(Sub(tl)
                                           tl.but_AlleMarkieren.PerformClick()
                                           tl.BeginInvoke(Sub() tl.but_Loeschen.PerformClick())
                                       End Sub)
            d.Meldung(DialogResult.Yes).Bei(Of Form_TerminListe)(Sub(tl) tl.but_Schliessen.PerformClick())
            f.but_TermineAufgabenLoeschen.PerformClick()
        End Using
        ' The only row was the old appointment, so no rows may remain.
        Assert.Equal(0, Anzahl("AufTerm"))
    End Sub

#End Region

#Region " Registerkarte Ferien "

    <Fact>
    Public Sub Schulferien_anlegen_und_aendern_markiert_den_Kalender()
        NeueDatenbank()
        Bundesland("Bayern")
        Using f = Einstellungen("TabPageFerien")
            Ereignis(f.TabPageFerien, "Enter")
            ' The holiday periods list is a form placed inside the tab page, so it is found among
            ' the page's controls.
            Dim sf = f.TabPageFerien.Controls.OfType(Of Form_FerienListe).Single
            sf.txt_Bezeichnung.Text = "Winterferien"
            sf.dat_Erster.Value = #2/2/2026#
            sf.dat_Letzter.Value = #2/7/2026#
            sf.but_speichern.PerformClick()
            Assert.Equal("Bayern", Wert("SELECT txt_BuLa FROM Ferien WHERE txt_Bezeichnung='Winterferien'"))
            ' Six calendar days are marked: the second through the seventh, both ends included.
            Assert.Equal(6, Anzahl("Kalenderliste WHERE jn__Ferien=True"))

            ' Selecting the existing entry makes the next save change it instead of adding a new
            ' one, so the count stays at 1.
            Waehlen(sf.LiV_Liste, "Bayern")
            sf.dat_Letzter.Value = #2/8/2026#
            sf.but_speichern.PerformClick()
            Assert.Equal(1, Anzahl("Ferien"))
            ' The day added by the later end date is now marked.
            Assert.True(CBool(Kalender("jn__Ferien", #2/8/2026#)))
        End Using
    End Sub

    <Fact>
    Public Sub Schulferien_loeschen_nimmt_sie_aus_dem_Kalender()
        NeueDatenbank()
        Bundesland("Bayern")
        Ferien("Bayern", #2/2/2026#, #2/7/2026#)
        ' The periods are written into the calendar beforehand, so deleting has marks to remove.
        Call New Class_Ferien().FerienInKalenderlisteSchreiben()
        Using f = Einstellungen("TabPageFerien"), d As New Dialoge
            Dim sf = f.TabPageFerien.Controls.OfType(Of Form_FerienListe).Single
            Waehlen(sf.LiV_Liste, "Bayern")
            ' The Yes answer is registered before the delete click that asks for it.
            d.Meldung(DialogResult.Yes)
            sf.but_loeschen.PerformClick()
        End Using
        Assert.Equal(0, Anzahl("Ferien"))
        Assert.Equal(0, Anzahl("Kalenderliste WHERE jn__Ferien=True"))
    End Sub

    <Fact>
    Public Sub Schulferien_online_ersetzen_Land_und_Jahr_der_Datei()
        NeueDatenbank()
        Bundesland("Bayern")
        Ferien("Bayern", #7/1/2026#, #7/2/2026#, "Alt")
        Ferien("Hessen", #7/1/2026#, #7/2/2026#, "Hessen")
        Dim o As String = Ordner()
        ' The file holds one comment line and one data row, with semicolon-separated fields:
        ' state, year, name, first day, last day and note.
        File.WriteAllText(Path.Combine(o, "ferien.csv"), "# Kommentar" & vbLf & "Bayern;2026;Pfingstferien;26.05.2026;05.06.2026;" & vbLf, Text.Encoding.UTF8)
        Dim Alt As Object = Einst("DownloadPfad")
        ' DownloadPfad becomes the file URI of the prepared folder with a trailing slash, so the
        ' update reads the local file instead of a server.
        Einst("DownloadPfad") = New Uri(o & "/").AbsoluteUri
        Try
            Using d As New Dialoge
                d.Meldung(DialogResult.OK)
                Hauptfenster().SchulferienAktualisierenwwwToolStripMenuItem.PerformClick()
                Assert.Equal("Die Ferientermine wurden aktualisiert.", d.Meldungen.Single)
            End Using
        Finally
            ' The setting is restored in Finally because settings are shared across tests.
            Einst("DownloadPfad") = Alt
        End Try
        ' The Bayern entry is replaced by the row from the file, while the Hessen entry stays.
        Assert.Equal("Pfingstferien", Wert("SELECT txt_Bezeichnung FROM Ferien WHERE txt_BuLa='Bayern'"))
        Assert.Equal(1, Anzahl("Ferien WHERE txt_BuLa='Hessen'"))
        ' Eleven days are marked: six at the end of May and five at the start of June. The old
        ' Bayern period is gone, and Hessen is not the chosen state.
        Assert.Equal(11, Anzahl("Kalenderliste WHERE jn__Ferien=True"))
    End Sub

    <Fact>
    Public Sub Schulferien_online_meldet_den_fehlenden_Server()
        NeueDatenbank()
        Ferien("Bayern", #7/1/2026#, #7/2/2026#)
        Dim Alt As Object = Einst("DownloadPfad")
        ' Port 1 on the local machine has no server, so the download fails.
        Einst("DownloadPfad") = "http://127.0.0.1:1/"
        Try
            Using f = Einstellungen("TabPageFerien"), d As New Dialoge
                d.Meldung(DialogResult.OK)
                f.TabPageFerien.Controls.OfType(Of Form_FerienListe).Single.but_Internet.PerformClick()
                Assert.Contains("nicht aus dem Internet geladen", d.Meldungen.Single)
            End Using
        Finally
            Einst("DownloadPfad") = Alt
        End Try
        ' A failed download keeps the existing period.
        Assert.Equal(1, Anzahl("Ferien"))
    End Sub

#End Region

#Region " Registerkarte Feiertage "

    <Fact>
    Public Sub Neuer_Feiertag_kommt_beim_Verlassen_in_den_Kalender_und_geht_beim_Loeschen()
        NeueDatenbank()
        Bundesland("Bayern")
        Using f = Einstellungen("TabPageFeiertage"), d As New Dialoge
            Ereignis(f.TabPageFeiertage, "Enter")
            Dim ff = f.TabPageFeiertage.Controls.OfType(Of Form_Feiertage).Single
            d.Bei(Of Form_Feiertag)(Sub(fd)
                                        fd.txt_Feiertag.Text = "Stadtfest"
                                        ' The day in the year is entered as "dd.MM" text.
                                        fd.txttTagImJahr.Text = "15.07"
                                        fd.LiV_BL.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Bayern").Checked = True
                                        fd.but_OK.PerformClick()
                                    End Sub)
            ff.but_neu.PerformClick()
            ' The new holiday reaches the calendar only on Leave.
            Ereignis(f.TabPageFeiertage, "Leave")
            Assert.Equal("Stadtfest", Kalender("txt_Feiertag", #7/15/2026#))
            Assert.True(CBool(Kalender("jn__ArbeitsfreierFT", #7/15/2026#)))

            ' Löschen und Nein, dann OK speichert die Änderung
            Ereignis(f.TabPageFeiertage, "Enter")
            ' The list form is looked up again after Enter, not reused from the earlier lookup.
            ff = f.TabPageFeiertage.Controls.OfType(Of Form_Feiertage).Single
            Waehlen(ff.LiV_Liste, "Stadtfest")
            d.Bei(Of Form_Feiertag)(Sub(fd) fd.but_loeschen.PerformClick()).Meldung(DialogResult.No)
            d.Bei(Of Form_Feiertag)(Sub(fd)
                                        fd.txt_Feiertag.Text = "Sommerfest"
                                        fd.but_OK.PerformClick()
                                    End Sub)
            ff.but_aendern.PerformClick()
            Ereignis(f.TabPageFeiertage, "Leave")
            Assert.Equal("Sommerfest", Kalender("txt_Feiertag", #7/15/2026#))

            Ereignis(f.TabPageFeiertage, "Enter")
            ff = f.TabPageFeiertage.Controls.OfType(Of Form_Feiertage).Single
            Waehlen(ff.LiV_Liste, "Sommerfest")
            ' Deleting from the list opens the dialog, whose OK is queued with BeginInvoke. The
            ' confirmation after it is answered with Yes.
            d.Bei(Of Form_Feiertag)(Sub(fd) fd.BeginInvoke(Sub() fd.but_OK.PerformClick())).Meldung(DialogResult.Yes)
            ff.but_loeschen.PerformClick()
            Ereignis(f.TabPageFeiertage, "Leave")
        End Using
        ' After deletion, the day's holiday text is empty.
        Assert.Equal("", Kalender("txt_Feiertag", #7/15/2026#))
        Assert.Equal(0, Anzahl("Feiertage WHERE txt_Feiertag='Sommerfest'"))
    End Sub

    <Fact>
    Public Sub Feiertag_auf_Tage_nach_Ostern_umstellen_verlegt_ihn_im_Kalender()
        NeueDatenbank()
        Bundesland("Bayern", True)
        Using f = Einstellungen("TabPageFeiertage"), d As New Dialoge
            Dim ff = f.TabPageFeiertage.Controls.OfType(Of Form_Feiertage).Single
            Waehlen(ff.LiV_Liste, "Mariä Himmelfahrt")
            d.Bei(Of Form_Feiertag)(Sub(fd)
                                        fd.rad_Ostern.Checked = True
                                        ' Ten days after Easter Sunday of that year is the day the
                                        ' second assertion checks.
                                        fd.numiTageNachOstern.Value = 10
                                        fd.but_OK.PerformClick()
                                    End Sub)
            ff.but_aendern.PerformClick()
            Ereignis(f.TabPageFeiertage, "Leave")
        End Using
        ' The former fixed day is free again.
        Assert.Equal("", Kalender("txt_Feiertag", #8/15/2026#))
        Assert.Equal("Mariä Himmelfahrt", Kalender("txt_Feiertag", #4/15/2026#))
    End Sub

    <Fact>
    Public Sub Unloeschbare_und_berechnete_Feiertage_werden_nicht_geloescht()
        NeueDatenbank()
        Bundesland("Bayern")
        Using f = Einstellungen("TabPageFeiertage"), d As New Dialoge
            Dim ff = f.TabPageFeiertage.Controls.OfType(Of Form_Feiertage).Single
            ' One fixed holiday and one calculated holiday are both tried.
            For Each Name As String In {"Neujahr", "1. Advent"}
                Waehlen(ff.LiV_Liste, Name)
                ' Each attempt gets a queued OK in the dialog, an OK for the refusal message and a
                ' cancel for a further opening of the dialog, so no step is left waiting.
                d.Bei(Of Form_Feiertag)(Sub(fd) fd.BeginInvoke(Sub() fd.but_OK.PerformClick())).Meldung(DialogResult.OK)
                d.Bei(Of Form_Feiertag)(Sub(fd) fd.but_Abbrechen.PerformClick())
                ff.but_loeschen.PerformClick()
            Next
            ' Both attempts must end in the refusal message, one per holiday.
            Assert.All(d.Meldungen, Sub(m) Assert.StartsWith("Dieser Feiertag darf nicht gelöscht werden.", m))
            Assert.Equal(2, d.Meldungen.Count)
        End Using
        ' No holiday may be flagged as deleted.
        Assert.Equal(0, Anzahl("Feiertage WHERE jn__geloescht=True"))
    End Sub

    <Fact>
    Public Sub Unbekannter_berechneter_Feiertag_haelt_die_Uebernahme_nicht_auf()
        NeueDatenbank()
        Bundesland("Bayern")
        Using f = Einstellungen("TabPageFeiertage"), d As New Dialoge
            Dim ff = f.TabPageFeiertage.Controls.OfType(Of Form_Feiertage).Single
            Waehlen(ff.LiV_Liste, "Muttertag")
            d.Bei(Of Form_Feiertag)(Sub(fd)
                                        fd.txt_Feiertag.Text = "Vatertag"
                                        fd.but_OK.PerformClick()
                                    End Sub)
            ff.but_aendern.PerformClick()
            ' The OK is for the message raised during Leave, when the renamed holiday cannot be
            ' calculated.
            d.Meldung(DialogResult.OK)
            Ereignis(f.TabPageFeiertage, "Leave")
            Assert.Equal("Vatertag ist nicht als Feiertag zu berechnen.", d.Meldungen.Single)
        End Using
        Assert.Equal(0, Anzahl("Kalenderliste WHERE txt_Feiertag='Vatertag'"))
        ' The rename neither enters the calendar nor flags any row as changed.
        Assert.Equal(0, Anzahl("Feiertage WHERE jn__geaendert=True"))
    End Sub

#End Region

#Region " Registerkarte Datenbank "

    <Fact>
    Public Sub Zugangskennwort_nur_bei_gleichen_Eingaben_setzen_und_wieder_loeschen()
        NeueDatenbank()
        Using f = Einstellungen("TP_Datenbank"), d As New Dialoge
            d.Bei(Of Form_PW2)(Sub(p)
                                   ' The first attempt uses different entries. Its OK is queued
                                   ' with BeginInvoke, and the mismatch message is answered with
                                   ' OK.
                                   p.txt_PW1.Text = "abc" : p.txt_PW2.Text = "abd"
                                   p.BeginInvoke(Sub() p.but_OK.PerformClick())
                               End Sub).Meldung(DialogResult.OK)
            d.Bei(Of Form_PW2)(Sub(p)
                                   p.txt_PW1.Text = "geheim" : p.txt_PW2.Text = "geheim"
                                   p.but_OK.PerformClick()
                               End Sub).Meldung(DialogResult.OK)
            f.but_PW.PerformClick()
            Assert.StartsWith("Die Eingaben stimmen nicht überein.", d.Meldungen(0))
            ' The matching entries are stored in the Jet_Kennwort table.
            Assert.Equal("geheim", Wert("SELECT txt_Kennwort FROM Jet_Kennwort"))
            d.Meldung(DialogResult.OK)
            f.but_PW_Loe.PerformClick()
            ' Deleting writes this fixed value into the field; it does not leave the field empty.
            Assert.Equal(">18c", Wert("SELECT txt_Kennwort FROM Jet_Kennwort"))
        End Using
    End Sub

    <Fact>
    Public Sub Datenbankordner_nur_mit_Stichwort_festlegen_und_wieder_loeschen()
        NeueDatenbank()
        ' organizer.ini sits in the parent folder of the user's application data folder.
        Dim Ini As String = Path.Combine(New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).Parent.FullName, "organizer.ini")
        Dim o As String = Ordner()
        Call New Class_Datei().INIWrite(Ini, "Pfade", "DBPfad", o)
        ' With Testversion empty, the folder choice is refused with a message. The fixed value set
        ' below allows it.
        Einst.Testversion = ""
        Try
            Using f = Einstellungen("TP_Datenbank"), d As New Dialoge
                d.Meldung(DialogResult.OK)
                f.But_PfadDatenbank.PerformClick()
                Assert.Equal("Diese Aktion ist in Testanwendungen nicht zugelassen.", d.Meldungen(0))
                Einst.Testversion = "ierfzten"
                ' The folder dialog is confirmed with its default button, and the follow-up
                ' question is answered with No.
                d.Bei("DialogForm", Sub(fb) Bestaetigen(fb)).Meldung(DialogResult.No)
                f.But_PfadDatenbank.PerformClick()
                ' The folder is stored with a trailing backslash.
                Assert.Equal(o & "\", New Class_Datei().INIRead(Ini, "Pfade", "DBPfad", ""))
                ' Yes confirms the deletion, and No answers the next question.
                d.Meldung(DialogResult.Yes).Meldung(DialogResult.No)
                f.but_PfadLoeschen.PerformClick()
                Assert.Equal("", f.lbl_PfadDatenbank.Text)
            End Using
            ' The default "x" is not returned, so the key still exists, with an empty value.
            Assert.Equal("", New Class_Datei().INIRead(Ini, "Pfade", "DBPfad", "x"))
        Finally
            Call New Class_Datei().INIWrite(Ini, "Pfade", "DBPfad", "")
            Einst.Testversion = ""
        End Try
    End Sub

    <Fact>
    Public Sub Sicherungsordner_Intervall_und_Sichern_werden_gespeichert()
        NeueDatenbank()
        Dim o As String = Ordner()
        Using f = Einstellungen("TP_Datenbank"), d As New Dialoge
            f.nud_AnzStarts.Value = 3
            f.chk_Sichern.Checked = True
            d.Meldung(DialogResult.OK)
            ' Leaving without a backup folder shows a message, and the stored interval stays at
            ' its old value of 25.
            Ereignis(f.TP_Datenbank, "Leave")
            Assert.StartsWith("Bitte Sicherungspfad festlegen", d.Meldungen.Single)
            Assert.Equal(25, CInt(Wert("SELECT lon_Zahl FROM Daten WHERE txt_Text='ReorgSaveIntervall'")))

            ' The label is filled before the folder dialog opens, and the dialog is confirmed
            ' without changes.
            f.lbl_PfadSicherung.Text = o
            d.Bei("DialogForm", Sub(fb) Bestaetigen(fb))
            f.but_PfadSicherung.PerformClick()
            ' Daten row 19 holds the backup folder with a trailing backslash.
            Assert.Equal(o & "\", Wert("SELECT txt_Text FROM Daten WHERE int_lfdNr=19"))
            ' Only this second Leave, made once a folder exists, stores the interval and the
            ' backup flag.
            Ereignis(f.TP_Datenbank, "Leave")
        End Using
        Assert.Equal(3, CInt(Wert("SELECT lon_Zahl FROM Daten WHERE txt_Text='ReorgSaveIntervall'")))
        Assert.Equal(1, CInt(Wert("SELECT lon_Zahl FROM Daten WHERE txt_Text='DBSichern'")))
    End Sub

    <Fact>
    Public Sub Komprimieren_und_Sicherungskopie_von_Hand()
        NeueDatenbank()
        Dim o As String = Ordner()
        ' The backup folder is written straight into row 19, with a forward slash.
        Ausfuehren("UPDATE Daten SET txt_Text='" & o & "/' WHERE int_lfdNr=19")
        Using f = Einstellungen("TP_Datenbank"), d As New Dialoge
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            f.but_komprimieren.PerformClick()
            f.but_Sicherungskopie.PerformClick()
            Assert.Equal("Die Datenbank wurde komprimiert.", d.Meldungen(0))
        End Using
        ' A hand-made backup is named "wkorg-*.mdb". It matches the compacted database byte for
        ' byte in length.
        Dim Kopie As String = Directory.GetFiles(o, "wkorg-*.mdb").Single
        Assert.Equal(New FileInfo(oDB.Get_DBPfadDatei).Length, New FileInfo(Kopie).Length)
    End Sub

    <Fact>
    Public Sub Ruecksicherung_legt_die_aktuelle_Datei_beiseite()
        NeueDatenbank()
        Dim o As String = Ordner()
        Dim Sicherung As String = Path.Combine(o, "wkorg-alt.mdb")
        ' The backup is copied before the holiday period is inserted, so restoring brings back a
        ' database without it.
        File.Copy(oDB.Get_DBPfadDatei, Sicherung)
        Ferien("Bayern", #7/1/2026#, #7/2/2026#)
        Using f = Einstellungen("TP_Datenbank"), d As New Dialoge
            ' The file dialog receives the backup path as typed text and is confirmed.
            d.Bei("DialogForm", Sub(fo) Bestaetigen(fo, Sicherung)).Meldung(DialogResult.OK)
            f.but_Ruecksicherung.PerformClick()
            Assert.StartsWith("Sicherungsdatei wurde wiederhergestellt.", d.Meldungen.Single)
        End Using
        ' The missing holiday period proves the backup replaced the database.
        Assert.Equal(0, Anzahl("Ferien"))
        Dim Beiseite As String = Directory.GetFiles(o, "wkorg-*.mdb").Single(Function(p) p <> Sicherung)
        Assert.Matches("wkorg-\d{4}-\d\d-\d\d-\d\d-\d\d-\d\d\.mdb$", Beiseite)
        ' The hour starts at index 17: "wkorg-" takes 6 characters, "yyyy-" 5, "MM-" 3 and "dd-"
        ' 3.
        Assert.Equal(Now.ToString("HH"), Path.GetFileName(Beiseite).Substring(17, 2))
    End Sub

#End Region

#Region " Registerkarte Registrierung / Lizenz "

    <Fact>
    Public Sub Lizenzseite_zeigt_Testzeitraum_und_Stichwort_Testversion()
        NeueDatenbank()
        Einst.Testversion = ""
        Using f = Einstellungen("TabPageRegLiz"), d As New Dialoge
            ' The labels show the first start date and the number of days used, both taken from
            ' Lizenz.
            Assert.Contains("Erster Programmstart: " & Lizenz.sevLock_InstallDate, f.lbl_Lizenz1.Text)
            Assert.Contains("Bisher an Tagen genutzt: " & Lizenz.sevLock_DaysUsed.ToString, f.lbl_Lizenz1.Text)
            ' The input box is found by the type name "Form"; the keyword is entered and
            ' confirmed, and the message is answered with OK.
            d.Bei("Form", Sub(ib) Bestaetigen(ib, "NetzFrei")).Meldung(DialogResult.OK)
            f.but_Testversion.PerformClick()
            Assert.Equal("ierfzten", Einst.Testversion)
            ' The upper-case word leaves the value unchanged, so the comparison is case-sensitive.
            d.Bei("Form", Sub(ib) Bestaetigen(ib, "LOESCHEN"))
            f.but_Testversion.PerformClick()
            Assert.Equal("ierfzten", Einst.Testversion)
            ' The lower-case word clears the value.
            d.Bei("Form", Sub(ib) Bestaetigen(ib, "loeschen")).Meldung(DialogResult.OK)
            f.but_Testversion.PerformClick()
            Assert.Equal("", Einst.Testversion)
        End Using
    End Sub

#End Region

#Region " Urlaub "

    <Fact>
    Public Sub Neuer_Urlaub_zaehlt_nur_Arbeitstage_und_markiert_den_Kalender()
        NeueDatenbank()
        Hauptfenster()
        Bundesland("Bayern", True)
        Using l As New Form_Urlaubsliste, d As New Dialoge
            l.Show()
            d.Bei(Of Form_Urlaub)(Sub(u)
                                      u.Dat_Erster.Value = #4/1/2026#
                                      u.Dat_Letzter.Value = #4/14/2026#
                                      u.but_OK.PerformClick()
                                  End Sub)
            ' The year is set before the new-entry click, so the new vacation is booked to it.
            l.numiJahr.Value = 2026
            l.but_neu.PerformClick()
            ' The sum label pads the count with spaces.
            Assert.Equal("Gesamt:     8 Tage", l.lbl_Summe.Text)
        End Using
        ' 1.-14.4.2026 ohne Samstage, Sonntage, Karfreitag und Ostermontag
        Assert.Equal(8, CInt(Wert("SELECT int_TagefuerJahrA FROM Urlaub WHERE int_Jahr=2026")))
        ' All fourteen calendar days of the span are marked and linked to the vacation, weekends
        ' and holidays included, while only eight are counted.
        Assert.Equal(14, Anzahl("Kalenderliste WHERE jn__Urlaub=True AND ID__Urlaub IS NOT NULL"))
    End Sub

    <Fact>
    Public Sub Urlaub_aendern_und_loeschen_folgt_im_Kalender()
        NeueDatenbank()
        Using l As New Form_Urlaubsliste, d As New Dialoge
            l.Show()
            l.numiJahr.Value = 2026
            d.Bei(Of Form_Urlaub)(Sub(u)
                                      u.Dat_Erster.Value = #4/1/2026#
                                      u.Dat_Letzter.Value = #4/3/2026#
                                      u.but_OK.PerformClick()
                                  End Sub)
            l.but_neu.PerformClick()
            ' The vacation row is selected by its year text.
            Waehlen(l.LiV_Liste, "2026")
            d.Bei(Of Form_Urlaub)(Sub(u)
                                      u.Dat_Erster.Value = #5/4/2026#
                                      u.Dat_Letzter.Value = #5/5/2026#
                                      u.but_OK.PerformClick()
                                  End Sub)
            ' Changing the dates moves the calendar marks, and the two new weekdays become the
            ' booked count.
            l.but_aendern.PerformClick()
            Assert.False(CBool(Kalender("jn__Urlaub", #4/1/2026#)))
            Assert.True(CBool(Kalender("jn__Urlaub", #5/5/2026#)))
            Assert.Equal(2, CInt(Wert("SELECT int_TagefuerJahrA FROM Urlaub")))

            Waehlen(l.LiV_Liste, "2026")
            ' The delete is queued with BeginInvoke so it runs inside the open dialog, and the
            ' confirmation is answered with Yes.
            d.Bei(Of Form_Urlaub)(Sub(u) u.BeginInvoke(Sub() u.but_Loeschen.PerformClick())).Meldung(DialogResult.Yes)
            l.but_aendern.PerformClick()
            Assert.Equal(0, l.LiV_Liste.Items.Count)
        End Using
        Assert.Equal(0, Anzahl("Urlaub"))
        Assert.Equal(0, Anzahl("Kalenderliste WHERE jn__Urlaub=True"))
    End Sub

    <Fact>
    Public Sub Urlaubsliste_nach_Urlaubsjahr_oder_Kalenderjahr()
        NeueDatenbank()
        ' The first vacation reaches into the next year and is booked to its starting year with
        ' seven days.
        For Each u In {New cUrlaub With {.Jahr = 2026, .Erster = #12/28/2026#, .Letzter = #1/7/2027#, .TagefuerJahrA = 7},
                       New cUrlaub With {.Jahr = 2027, .Erster = #3/1/2027#, .Letzter = #3/2/2027#, .TagefuerJahrA = 2}}
            u.DatenSpeichernInDB("n")
        Next
        Using l As New Form_Urlaubsliste
            l.Show()
            l.numiJahr.Value = 2027
            ' By vacation year, 2027 shows only the second entry, with two days.
            Assert.Equal(1, l.LiV_Liste.Items.Count)
            Assert.Equal("Gesamt:     2 Tage", l.lbl_Summe.Text)
            l.rad_KalJahr.Checked = True
            Assert.Equal(2, l.LiV_Liste.Items.Count)
            ' By calendar year, the entry reaching into 2027 is added, so the sum is 7 + 2 = 9.
            Assert.Equal("Gesamt:     9 Tage", l.lbl_Summe.Text)
        End Using
    End Sub

#End Region

#Region " Jahrestage "

    Private Shared Function Kontakt() As Guid
        ' The contact has a birth date, so the anniversary can take its birthday.
        Dim a As New cAdressen With {.Name = "Maier", .Vorname = "Anna", .GebDat = #3/5/1980#, .Gruppe = 1}
        a.DatenSpeichernInDB("n")
        Return a.ID
    End Function

    <Fact>
    Public Sub Jahrestag_mit_Geburtstag_eines_Kontakts_anlegen()
        NeueDatenbank()
        Dim Adresse As Guid = Kontakt()
        Using j As New Form_Jahrestage, d As New Dialoge
            j.Show()
            ' The address button is queued with BeginInvoke, so the address list opens from within
            ' the open anniversary dialog. The next handler picks the first row, and the last one
            ' confirms the anniversary.
            d.Bei(Of Form_Jahrestag)(Sub(fj) fj.BeginInvoke(Sub() fj.but_Adressen.PerformClick()))
            d.Bei(Of Form_Adressen)(Sub(a)
                                        a.DGV_AD.Rows(0).Selected = True
                                        a.but_Wahl.PerformClick()
                                    End Sub)
            d.Bei(Of Form_Jahrestag)(Sub(fj) fj.but_OK.PerformClick())
            j.but_Neu.PerformClick()
            Assert.Equal(1, j.DGV.Rows.Count)
        End Using
        Assert.Equal(#3/5/1980#, CDate(Wert("SELECT dat_Datum FROM Jahrestage WHERE txt_Art='Geburtstag'")))
        Assert.Equal(Adresse, Wert("SELECT ID__Adresse FROM Jahrestage"))
        ' One hundred appointments are generated for the anniversary.
        Assert.Equal(100, Anzahl("AufTerm WHERE jn__Termin=True AND byt_Art=2"))
        ' The age in the text is the appointment's year minus the birth year, 46.
        Assert.Equal("46. Geburtstag Maier Anna", Wert("SELECT txt_Text FROM AufTerm WHERE dat_Datum=#3/5/2026#"))
    End Sub

    <Fact>
    Public Sub Jahrestag_aendern_behaelt_den_Kontakt_und_loeschen_entfernt_die_Termine()
        NeueDatenbank()
        Dim Adresse As Guid = Kontakt()
        Using j As New Form_Jahrestage, d As New Dialoge
            j.Show()
            d.Bei(Of Form_Jahrestag)(Sub(fj) fj.BeginInvoke(Sub() fj.but_Adressen.PerformClick()))
            d.Bei(Of Form_Adressen)(Sub(a)
                                        a.DGV_AD.Rows(0).Selected = True
                                        a.but_Wahl.PerformClick()
                                    End Sub)
            d.Bei(Of Form_Jahrestag)(Sub(fj) fj.but_OK.PerformClick())
            j.but_Neu.PerformClick()

            j.DGV.Rows(0).Selected = True
            ' Löschen und Nein, dann OK speichert die Änderung
            d.Bei(Of Form_Jahrestag)(Sub(fj) fj.but_Loeschen.PerformClick()).Meldung(DialogResult.No)
            d.Bei(Of Form_Jahrestag)(Sub(fj)
                                         fj.txt_Name.Text = "Anna Maier"
                                         fj.but_OK.PerformClick()
                                     End Sub)
            j.but_aendern.PerformClick()
            ' Renaming keeps the link to the contact.
            Assert.Equal(Adresse, Wert("SELECT ID__Adresse FROM Jahrestage"))
            ' The generated appointment text follows the new name.
            Assert.Equal("46. Geburtstag Anna Maier", Wert("SELECT txt_Text FROM AufTerm WHERE dat_Datum=#3/5/2026#"))
            ' Changing replaces the generated appointments instead of adding to them.
            Assert.Equal(100, Anzahl("AufTerm"))

            j.DGV.Rows(0).Selected = True
            ' The menu delete opens the dialog, which is confirmed with OK.
            d.Bei(Of Form_Jahrestag)(Sub(fj) fj.but_OK.PerformClick())
            j.LöschenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(0, Anzahl("Jahrestage"))
        ' Deleting removes the anniversary together with its generated appointments.
        Assert.Equal(0, Anzahl("AufTerm"))
    End Sub

#End Region

End Class
