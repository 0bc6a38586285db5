''' <summary>
''' Hilfen für die Tests der Adressen, Projekte, Notizen und Links: Datensätze anlegen.
''' </summary>
Friend Module AdrHilfe

    ''' <summary>
    ''' A fresh Guid is put in front of the caller's values, so {0} is always the new ID and the
    ''' caller's values start at {1}. With Adresse("Maier", "Anna", "Stuttgart", 0), {0} is the Guid
    ''' literal, {1} Maier, {2} Anna, {3} Stuttgart and {4} 0. The ID is returned so tests can find
    ''' the row.
    ''' </summary>
    Function Neu(ByVal SQL As String, ParamArray Werte() As Object) As Guid
        Dim ID As Guid = Guid.NewGuid
        Ausfuehren(String.Format(SQL, New Object() {G(ID)}.Concat(Werte).ToArray))
        Return ID
    End Function

    ''' <summary>
    ''' Writes the ID in Jet's SQL literal form for GUID columns, the default hyphenated text inside
    ''' {Guid {...}}, so it can go straight into INSERT values and WHERE clauses.
    ''' </summary>
    Function G(ByVal ID As Guid) As String
        Return "{Guid {" & ID.ToString & "}}"
    End Function

    ''' <summary>
    ''' Street, postcode, e-mail and homepage are fixed because the clipboard and desktop tests
    ''' below expect exactly these values. Gruppe is the zero-based category index stored in
    ''' byt_Gruppe.
    ''' </summary>
    Function Adresse(ByVal Name As String, ByVal Vorname As String, ByVal Ort As String, ByVal Gruppe As Integer) As Guid
        Return Neu("INSERT INTO Adressen (ID, txt_Name, txt_Vorname, txt_Ort, byt_Gruppe, txt_Strasse, txt_PLZ, txt_eMail, txt_URL) " &
                   "VALUES ({0}, '{1}', '{2}', '{3}', {4}, 'Hauptstr. 5', '70173', 'anna@example.org', 'http://example.org/anna')", Name, Vorname, Ort, Gruppe)
    End Function

    Function Projekt(ByVal Name As String, Optional ByVal Ueber As Guid = Nothing) As Guid
        Return Neu("INSERT INTO Projekte (ID, txt_Projekt, dat_Start, dat_Ende, ID__idProjektUeber) VALUES ({0}, '{1}', #1/1/2026#, #12/31/2026#, {2})", Name, G(Ueber))
    End Function

End Module

Public Class AdressenTests

    ''' <summary>
    ''' Showing the form and pumping the message queue once lets its load code fill DGV_AD before
    ''' the test reads the grid.
    ''' </summary>
    Private Function Liste() As Form_Adressen
        Dim f As New Form_Adressen
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub ListeZeigtKategorienAusDenEinstellungenUndFiltertNachGruppe()
        NeueDatenbank()
        ' The list splits this setting at '|'. Privat, Firma, Kunden and Familie become rad_2 to
        ' rad_5, while rad_1 lists all groups. So rad_4 shows group index 2, and the empty fifth
        ' part leaves rad_6 hidden.
        Ausfuehren("UPDATE Daten SET txt_Text='Privat|Firma|Kunden|Familie|' WHERE int_lfdNr=23")
        Adresse("Maier", "Anna", "Stuttgart", 0)
        Adresse("Acme", "", "Berlin", 2)
        Using f As Form_Adressen = Liste()
            Assert.Equal("Kunden", f.rad_4.Text)
            Assert.False(f.rad_6.Visible)
            Assert.Equal(2, f.DGV_AD.Rows.Count)
            Assert.False(f.DGV_AD.Columns("ID").Visible)
            f.rad_4.PerformClick()
            Assert.Equal(1, f.DGV_AD.Rows.Count)
            ' The Name column joins name and first name with a blank, so an empty first name
            ' leaves the trailing blank.
            Assert.Equal("Acme ", f.DGV_AD.Rows(0).Cells("Name").Value)
            f.rad_1.PerformClick()
            Assert.Equal(2, f.DGV_AD.Rows.Count)
        End Using
        ' Mit weniger als fünf Teilen gespeichert: die fehlenden Kategorien bleiben leer
        Ausfuehren("UPDATE Daten SET txt_Text='Privat|Firma' WHERE int_lfdNr=23")
        Using f As Form_Adressen = Liste(), d As New Dialoge
            Assert.Equal("Firma", f.rad_3.Text)
            Assert.False(f.rad_4.Visible)
            ' und eine Adresse der dritten Gruppe öffnet trotzdem
            Dim Gruppe As Integer = -1
            f.DGV_AD.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Name").Value) = "Acme ").Selected = True
            ' The action registered with Bei runs on the Form_Adresse that but_Aendern opens. It
            ' records the selected group and cancels, so nothing is saved and the captured index
            ' can be checked once the click returns.
            d.Bei(Of Form_Adresse)(Sub(a)
                                       Gruppe = a.comxGruppe.SelectedIndex
                                       a.but_Abbrechen.PerformClick()
                                   End Sub)
            f.but_Aendern.PerformClick()
            Assert.Equal(2, Gruppe)
        End Using
    End Sub

    <Fact>
    Public Sub SucheBeimTippenUndLeeren()
        NeueDatenbank()
        Adresse("Maier", "Anna", "Stuttgart", 0)
        Adresse("Acme", "", "Berlin", 1)
        Using f As Form_Adressen = Liste()
            ' Setting the text filters at once, and "STUTT" still finds Stuttgart, so the match
            ' ignores case. The first remaining row is selected.
            f.Text_Suche.Text = "STUTT"
            Assert.Equal(1, f.DGV_AD.Rows.Count)
            Assert.True(f.DGV_AD.Rows(0).Selected)
            ' Search and group filter combine: rad_3 is group index 1, which holds only Acme, and
            ' Acme does not match the search, so no row is left.
            f.rad_3.PerformClick()
            Assert.Equal(0, f.DGV_AD.Rows.Count)
            f.rad_1.PerformClick()
            f.but_loe.PerformClick()
            Assert.Equal("", f.Text_Suche.Text)
            Assert.Equal(2, f.DGV_AD.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NeuAnlegenUebernimmtGruppeUndWaehltDieNeueZeile()
        NeueDatenbank()
        Adresse("Maier", "Anna", "Stuttgart", 0)
        Using f As Form_Adressen = Liste(), d As New Dialoge
            ' rad_3 is group index 1. A new address takes over the group selected in the list,
            ' hence byt_Gruppe 1 below.
            f.rad_3.PerformClick()
            d.Bei(Of Form_Adresse)(Sub(a)
                a.txt_Name.Text = "Zeta"
                a.but_OK.PerformClick()
            End Sub)
            f.but_Neu.PerformClick()
            Assert.Equal(1, CInt(Wert("SELECT byt_Gruppe FROM Adressen WHERE txt_Name='Zeta'")))
            ' After saving, the list reloads and selects the new row; its Name cell is Zeta plus
            ' the blank of the empty first name.
            Assert.Equal("Zeta ", f.DGV_AD.SelectedRows(0).Cells("Name").Value)
            ' Der Dialog gibt die übrigen Fenster wieder frei
            Assert.True(f.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DoppelklickOeffnetZumAendern()
        NeueDatenbank()
        Adresse("Maier", "Anna", "Stuttgart", 0)
        Using f As Form_Adressen = Liste(), d As New Dialoge
            f.DGV_AD.Rows(0).Selected = True
            d.Bei(Of Form_Adresse)(Sub(a)
                a.txt_Ort.Text = "Ulm"
                a.but_OK.PerformClick()
            End Sub)
            ' Raises the double-click through the form's handler of that name, for row 0, column
            ' 0.
            Handler(f, "DGV_VP_CellDoubleClick", f.DGV_AD, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("Ulm", Wert("SELECT txt_Ort FROM Adressen"))
            ' ohne Geburtsdatum bleibt es leer
            Assert.True(IsDBNull(Wert("SELECT dat_GebDat FROM Adressen")))
            Assert.Equal("Ulm", f.DGV_AD.SelectedRows(0).Cells("txt_Ort").Value)
            Assert.True(f.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LoeschenEntferntAdresseUndIhreGeburtstage()
        NeueDatenbank()
        Dim ID As Guid = MitGeburtstag()
        Using f As Form_Adressen = Liste(), d As New Dialoge
            f.DGV_AD.Rows(0).Selected = True
            ' Deleting from the list opens the address dialog, and OK there confirms. The address,
            ' its anniversary and the 100 calendar entries from MitGeburtstag must all go.
            d.Bei(Of Form_Adresse)(Sub(a) a.but_OK.PerformClick())
            f.but_Loeschen.PerformClick()
            Assert.Equal(0, f.DGV_AD.Rows.Count)
        End Using
        Assert.Equal(0, Anzahl("Adressen"))
        Assert.Equal(0, Anzahl("Jahrestage"))
        Assert.Equal(0, Anzahl("AufTerm"))
    End Sub

    ''' <summary>
    ''' The action is registered for Form_Adressen because Aufruf_AlsAuswahlListe shows the list
    ''' itself and waits. The form is returned undisposed so its results can still be read.
    ''' </summary>
    Private Function Auswahl(ByVal Aktion As Action(Of Form_Adressen)) As Form_Adressen
        Dim f As New Form_Adressen
        Using d As New Dialoge
            d.Bei(Of Form_Adressen)(Aktion)
            f.Aufruf_AlsAuswahlListe()
        End Using
        Return f
    End Function

    <Fact>
    Public Sub AuswahllisteWaehltPerDoppelklick()
        NeueDatenbank()
        Dim ID As Guid = Adresse("Maier", "Anna", "Stuttgart", 0)
        Using f As Form_Adressen = Auswahl(Sub(a)
            a.DGV_AD.Rows(0).Selected = True
            Handler(a, "DGV_VP_CellDoubleClick", a.DGV_AD, New DataGridViewCellEventArgs(0, 0))
        End Sub)
            ' A chosen row gives "ok", its ID, and the name as name then first name.
            Assert.Equal("ok", f.Get_Result)
            Assert.Equal(ID, f.Get_ResultID)
            Assert.Equal("Maier Anna", f.get_resultname)
        End Using
    End Sub

    <Fact>
    Public Sub AuswahllisteAbbrechen()
        NeueDatenbank()
        Adresse("Maier", "Anna", "Stuttgart", 0)
        Using f As Form_Adressen = Auswahl(Sub(a) a.but_Abbrechen.PerformClick())
            Assert.Equal("c", f.Get_Result)
            Assert.Equal(Guid.Empty, f.Get_ResultID)
        End Using
    End Sub

    ' ----- Dialog einer Adresse -----

    ''' <summary>Öffnet den Dialog, führt die Aktionen in ihm aus und gibt ihn zurück.</summary>
    Private Function Dialog(ByVal ID As Guid, ByVal Art As Char, ParamArray Aktionen() As Action(Of Form_Adresse)) As Form_Adresse
        ' Actions run in the given order on the same open dialog, which
        ' SpeichernPrueftEingabenAmFeldUndBleibtOffen relies on. Art 'n' opens a new address and
        ' 'ä' an existing one.
        Dim f As New Form_Adresse
        Using d As New Dialoge
            For Each a As Action(Of Form_Adresse) In Aktionen
                d.Bei(Of Form_Adresse)(a)
            Next
            f.Aufruf(ID, Art, Nothing, "")
        End Using
        Return f
    End Function

    ''' <summary>Eine Adresse, deren Geburtstag (15.3.1980) über den Dialog in den Kalender kam, mit der Uhrzeit, die der Datumswähler mitgibt.</summary>
    Private Function MitGeburtstag() As Guid
        Dim ID As Guid = Adresse("Maier", "Anna", "Stuttgart", 0)
        Dialog(ID, "ä"c, Sub(a)
                              a.dat_GebDat.Checked = True
                              a.dat_GebDat.Value = New Date(1980, 3, 15, 16, 34, 42)
                              ' Checking chk_Jahrestag together with a birth date is what writes
                              ' the Jahrestage row and its entries in AufTerm.
                              a.chk_Jahrestag.Checked = True
                              a.but_OK.PerformClick()
                          End Sub).Dispose()
        Return ID
    End Function

    <Fact>
    Public Sub SpeichernPrueftEingabenAmFeldUndBleibtOffen()
        NeueDatenbank()
        Dim Fokus As New List(Of String)
        Dim f As Form_Adresse = Dialog(Guid.Empty, "n"c,
            Sub(a) a.but_OK.PerformClick(),
            Sub(a)
                ' The first OK with an empty name is refused and the dialog stays open with focus
                ' on txt_Name. The three-digit postcode is refused next, with focus on txt_PLZ.
                Fokus.Add(a.ActiveControl.Name)
                a.txt_Name.Text = "Maier"
                a.txt_PLZ.Text = "123"
                a.but_OK.PerformClick()
            End Sub,
            Sub(a)
                Fokus.Add(a.ActiveControl.Name)
                a.but_Abbrechen.PerformClick()
            End Sub)
        Assert.Equal({"txt_Name", "txt_PLZ"}, Fokus)
        ' Cancel gives 'c', and neither refused OK stored an address, as the count below shows.
        Assert.Equal("c"c, f.Result)
        f.Dispose()
        Assert.Equal(0, Anzahl("Adressen"))
    End Sub

    <Fact>
    Public Sub GeburtstagAnkreuzenTraegtJaehrlicheEintraegeMitAlterEin()
        NeueDatenbank()
        Dim ID As Guid = MitGeburtstag()
        Assert.Equal("Anna Maier", Wert("SELECT txt_Name FROM Jahrestage WHERE txt_Art='Geburtstag' AND ID__Adresse=" & G(ID)))
        ' There are 100 yearly entries. The one in 2027 reads 47 because 2027 - 1980 = 47, and it
        ' puts the first name before the name, unlike the list.
        Assert.Equal(100, Anzahl("AufTerm"))
        Assert.Equal("47. Geburtstag Anna Maier", Wert("SELECT txt_Text FROM AufTerm WHERE dat_Datum=#3/15/2027#"))
        AktDatum = #3/15/2027#
        Using f As Form_Tag = Zeige(New Form_Tag(Nothing))
            Assert.Equal("47. Geburtstag Anna Maier", Texte(f.DGV_TAG))
        End Using
    End Sub

    <Fact>
    Public Sub GeaendertesGeburtsdatumVerschiebtDieEintraege()
        NeueDatenbank()
        Dim ID As Guid = MitGeburtstag()
        Dialog(ID, "ä"c, Sub(a)
                              a.dat_GebDat.Value = New Date(1981, 4, 20)
                              a.but_OK.PerformClick()
                          End Sub).Dispose()
        ' The entries move with the date: none is left on 15.3.2027, 20.4.2027 reads 46 (2027 -
        ' 1981), and the count stays 100.
        Assert.Equal(New Date(1981, 4, 20), Wert("SELECT dat_Datum FROM Jahrestage"))
        Assert.Equal(0, Anzahl("AufTerm WHERE dat_Datum=#3/15/2027#"))
        Assert.Equal("46. Geburtstag Anna Maier", Wert("SELECT txt_Text FROM AufTerm WHERE dat_Datum=#4/20/2027#"))
        Assert.Equal(100, Anzahl("AufTerm"))
    End Sub

    <Fact>
    Public Sub GeburtstagAbwaehlenNimmtIhnAusDemKalender()
        NeueDatenbank()
        Dim ID As Guid = MitGeburtstag()
        Dialog(ID, "ä"c, Sub(a)
                              a.chk_Jahrestag.Checked = False
                              a.but_OK.PerformClick()
                          End Sub).Dispose()
        ' Unchecking removes the anniversary and all its calendar entries but keeps the address.
        Assert.Equal(0, Anzahl("Jahrestage"))
        Assert.Equal(0, Anzahl("AufTerm"))
        Assert.Equal(1, Anzahl("Adressen"))
    End Sub

    <Fact>
    Public Sub EMailUndHomepageGehenAnDenDesktop()
        NeueDatenbank()
        Dim ID As Guid = Adresse("Maier", "Anna", "Stuttgart", 0)
        ' The e-mail and homepage buttons hand mailto: and http: targets to AnDenDesktop, which
        ' returns what was opened joined by line feeds.
        Dim Geoeffnet As String = AnDenDesktop(Sub()
                                                   Using d As New Dialoge
                                                       d.Meldung(DialogResult.OK)
                                                       Dialog(ID, "ä"c, Sub(a) a.but_eMail.PerformClick(), Sub(a) a.but_Url.PerformClick(), Sub(a) a.but_Abbrechen.PerformClick()).Dispose()
                                                   End Using
                                               End Sub, 2)
        ' Sorting descending puts mailto before http because 'm' sorts after 'h', so the check
        ' does not depend on the order of opening.
        Assert.Equal({"mailto:anna@example.org", "http://example.org/anna"}, Geoeffnet.Split(CChar(vbLf)).OrderByDescending(Function(s) s))
    End Sub

    <Fact>
    Public Sub BriefadresseKommtInDieZwischenablage()
        NeueDatenbank()
        Dim ID As Guid = Adresse("Maier", "Anna", "Stuttgart", 0)
        Using d As New Dialoge
            d.Meldung(DialogResult.OK)
            Dialog(ID, "ä"c, Sub(a)
                                  a.but_Briefadresse.PerformClick()
                                  a.but_Abbrechen.PerformClick()
                              End Sub).Dispose()
            ' First name and name, street, then postcode and city, each line ended by CR LF; the
            ' message shown must contain the same text.
            Dim Text As String = "Anna Maier" & vbCrLf & "Hauptstr. 5" & vbCrLf & "70173 Stuttgart" & vbCrLf
            Assert.Equal(Text, Clipboard.GetText)
            Assert.Contains(Text, d.Meldungen(0))
        End Using
    End Sub

    <Fact>
    Public Sub LoeschenImDialogFragtErst()
        NeueDatenbank()
        Dim ID As Guid = MitGeburtstag()
        Dim f As New Form_Adresse
        ' Nein, dann OK: die Änderung wird gespeichert, nichts gelöscht
        Using d As New Dialoge
            ' Meldung chained after Bei answers the confirmation this delete click raises. No
            ' keeps the dialog open, so the next action can edit and save with result 'ä'.
            d.Bei(Of Form_Adresse)(Sub(a) a.but_Loeschen.PerformClick()).Meldung(DialogResult.No)
            d.Bei(Of Form_Adresse)(Sub(a)
                                       a.txt_Ort.Text = "Ulm"
                                       a.but_OK.PerformClick()
                                   End Sub)
            f.Aufruf(ID, "ä"c, Nothing, "")
            Assert.Equal(1, d.Meldungen.Count)
        End Using
        Assert.Equal("ä"c, f.Result)
        Assert.Equal("Ulm", Wert("SELECT txt_Ort FROM Adressen"))
        f.Dispose()
        f = New Form_Adresse
        Using d As New Dialoge
            ' Yes confirms the delete, which ends the dialog with result 'l'.
            d.Bei(Of Form_Adresse)(Sub(a) a.but_Loeschen.PerformClick()).Meldung(DialogResult.Yes)
            f.Aufruf(ID, "ä"c, Nothing, "")
            Assert.Equal(1, d.Meldungen.Count)
        End Using
        Assert.Equal("l"c, f.Result)
        Assert.Equal(0, Anzahl("Adressen"))
        ' mit ihr gehen ihr Geburtstag und seine Kalendereinträge
        Assert.Equal(0, Anzahl("Jahrestage"))
        Assert.Equal(0, Anzahl("AufTerm"))
        f.Dispose()
    End Sub

End Class
