''' <summary>
''' UI tests that drive the project window, the note list, the link dialog and the e-mail entry of
''' the main window against a fresh database, then check both the grids and the rows left in the
''' tables. Each test builds its data, opens a form, queues handlers for modal dialogs (Bei) and
''' answers for message boxes (Meldung) on a Dialoge instance, clicks a button, menu item or
''' handler, and asserts. Handlers and answers must be queued before the click that opens the
''' dialog. Tests queuing several handlers for one form type rely on them being taken in
''' registration order, so that order mirrors the order in which the code under test opens dialogs.
''' </summary>
Public Class ProjekteTests

    ''' <summary>
    ''' IDs of the top-level project and its subproject, set by Daten and used in SQL checks after
    ''' the form has been disposed.
    ''' </summary>
    Private A, S As Guid

    ''' <summary>Projekt A mit Teilprojekt S; A hat eine Aufgabe, eine Person, einen Link und eine Notiz.</summary>
    Private Sub Daten()
        ' Every test starts from an empty database, so exact counts hold: after Daten,
        ' Anzahl("Projekte") is 2 (A and S only).
        NeueDatenbank()
        A = Projekt("A")
        ' The second argument makes S a child of A; the heading later shows it as "A ► S", and
        ' deleting A is refused because of it.
        S = Projekt("S", A)
        ' One task per project, so each project's task grid holds exactly one row: TA for A, TS
        ' for S.
        Neu("INSERT INTO AufTerm (ID, txt_Text, ID__Projekt, jn__Aufgabe, dat_Start) VALUES ({0}, 'TA', {1}, True, #1/2/2026#)", G(A))
        Neu("INSERT INTO AufTerm (ID, txt_Text, ID__Projekt, jn__Aufgabe, dat_Start) VALUES ({0}, 'TS', {1}, True, #1/2/2026#)", G(S))
        ' The person is linked to A only, which is why selecting S empties the person grid.
        Dim P As Guid = Adresse("Maier", "Anna", "Stuttgart", 0)
        ' This statement has no {0} ID placeholder, so it is built by concatenation and run
        ' through Ausfuehren instead of Neu.
        Ausfuehren("INSERT INTO ZuoProjPers (ID__Person, ID__Projekt, txt_Rolle) VALUES (" & G(P) & ", " & G(A) & ", 'Kunde')")
        Neu("INSERT INTO Links (ID, txt_Text, txt_UrlPfad, ID__Projekt, dat_Anlage) VALUES ({0}, 'Web', 'http://example.org/a', {1}, #1/3/2026#)", G(A))
        ' The note belongs to A through id__atp; its keyword follows the "project : title" pattern
        ' that new notes are pre-filled with.
        Neu("INSERT INTO Notiz (ID, txt_Stichwort, txt_Text, id__atp, dat_Datum) VALUES ({0}, 'A : Farben', 'blau', {1}, #1/3/2026#)", G(A))
    End Sub

    ''' <summary>
    ''' Ensures the main window exists before Form_Projekte is created. DoEvents lets pending load
    ''' work run so the grids are filled before the first assertion. The caller disposes the form
    ''' through Using.
    ''' </summary>
    Private Function Ansicht() As Form_Projekte
        If fMain Is Nothing OrElse fMain.IsDisposed Then Hauptfenster.Oeffne()
        Dim f As New Form_Projekte
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Finds the row whose ID cell equals the Guid and makes its first visible cell current. A
    ''' hidden cell cannot become CurrentCell in WinForms, and the ID column may be hidden. First
    ''' throws if no row matches, which fails the test.
    ''' </summary>
    Private Sub Waehle(ByVal DGV As DataGridView, ByVal ID As Guid)
        Dim Zeile As DataGridViewRow = DGV.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.Cells("ID").Value, Guid) = ID)
        DGV.CurrentCell = Zeile.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    ''' <summary>
    ''' Row counts of the five detail grids in fixed order: subprojects, tasks, persons, links,
    ''' notes. For A after Daten this gives "1,1,1,1,1" (S, TA, Maier, Web, Farben).
    ''' </summary>
    Private Function Zeilen(ByVal f As Form_Projekte) As String
        Return String.Join(",", {f.DGV_ProjSub, f.DGV_AUFGABEN, f.DGV_Personen, f.DGV_Links, f.DGV_NOTIZEN}.Select(Function(g) g.Rows.Count))
    End Function

    <Fact>
    Public Sub ProjektWaehlenZeigtSeineTeileUndDieGitterBehaltenIhreSpalten()
        Daten()
        ' B has no children, tasks, persons, links or notes, so switching to it must empty every
        ' detail grid ("0,0,0,0,0").
        Dim B As Guid = Neu("INSERT INTO Projekte (ID, txt_Projekt, dat_Start, dat_Ende) VALUES ({0}, 'B', #6/1/2026#, #12/31/2026#)")
        Using f As Form_Projekte = Ansicht()
            ' Right after opening, the grids already show A's rows.
            Assert.Equal("1,1,1,1,1", Zeilen(f))
            Waehle(f.DGV_PR, B)
            Assert.Equal("0,0,0,0,0", Zeilen(f))
            ' Switching back proves the grids are refilled, not just cleared.
            Waehle(f.DGV_PR, A)
            Assert.Equal("1,1,1,1,1", Zeilen(f))
            Assert.Equal("A", f.labelUEBSPR.Text)
            ' Headers and hidden columns are checked after two reloads, so the grid layout must be
            ' reapplied on every rebind.
            Assert.Equal("Text", f.DGV_AUFGABEN.Columns("txt_Text").HeaderText)
            Assert.False(f.DGV_AUFGABEN.Columns("ID").Visible)
            Assert.Equal("Rolle", f.DGV_Personen.Columns("txt_Rolle").HeaderText)
            Assert.Equal("Anlage", f.DGV_Links.Columns("dat_Anlage").HeaderText)
            Assert.False(f.DGV_Links.Columns("txt_UrlPfad").Visible)
            Assert.Equal("Stichwort", f.DGV_NOTIZEN.Columns("txt_Stichwort").HeaderText)
            Assert.Equal("Bezeichnung", f.DGV_ProjSub.Columns("txt_Projekt").HeaderText)
        End Using
    End Sub

    <Fact>
    Public Sub TeilprojektWaehlenUndWiederAbwaehlen()
        Daten()
        Using f As Form_Projekte = Ansicht()
            ' Selecting S makes it the shown project: the heading shows the path, tasks switch to
            ' TS and persons empty.
            Waehle(f.DGV_ProjSub, S)
            Assert.Equal("A ► S", f.labelUEBSPR.Text)
            Assert.Equal("TS", f.DGV_AUFGABEN.Rows(0).Cells("txt_Text").Value)
            Assert.Equal(0, f.DGV_Personen.Rows.Count)
            ' Deselecting returns to the parent: the subproject grid loses its selection and A's
            ' task and person come back.
            f.but_abwählen.PerformClick()
            Assert.Equal("A", f.labelUEBSPR.Text)
            Assert.Equal(0, f.DGV_ProjSub.SelectedRows.Count)
            Assert.Equal("TA", f.DGV_AUFGABEN.Rows(0).Cells("txt_Text").Value)
            Assert.Equal(1, f.DGV_Personen.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NeuesProjektWirdAngelegtUndGewaehlt()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            ' Handler for the modal Form_Projekt opened by but_ProjektNeu; it names the project
            ' and confirms.
            d.Bei(Of Form_Projekt)(Sub(p)
                p.txt_Projekt.Text = "Neu"
                p.but_OK.PerformClick()
            End Sub)
            f.but_ProjektNeu.PerformClick()
            ' The new project must end up as the selected row in the project grid.
            Assert.Equal("Neu", f.DGV_PR.SelectedRows(0).Cells("txt_Projekt").Value)
            Assert.True(f.Enabled)
        End Using
        ' A project created from the top level stores Guid.Empty as its parent ID, so the count
        ' filters on that.
        Assert.Equal(1, Anzahl("Projekte WHERE txt_Projekt='Neu' AND ID__idProjektUeber=" & G(Guid.Empty)))
    End Sub

    <Fact>
    Public Sub ProjektAendernBehaeltDenFormatiertenText()
        Daten()
        ' Collects three flags over two dialog openings. They are: toolbar visible after the first
        ' label click, hidden after the second, and text unchanged after reopening. The expected
        ' value is {True, False, True}.
        Dim Leiste As New List(Of Boolean)
        Dim Fett As Boolean
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            d.Bei(Of Form_Projekt)(Sub(p)
                ' Clicking the label twice shows, then hides the rich-text toolbar, as the first
                ' two flags record.
                Handler(p, "LabelZielsetzung_Click", Nothing, EventArgs.Empty)
                Leiste.Add(p.Form_rtfZiel.MyToolBar.Visible)
                p.Form_rtfZiel.MyRichtTextBox.Text = "Ziel fett"
                ' Select(5, 4) covers "fett": "Ziel " has five characters, so index 5 starts the
                ' word of length 4.
                p.Form_rtfZiel.MyRichtTextBox.Select(5, 4)
                p.Form_rtfZiel.TSB_Fett.PerformClick()
                Handler(p, "LabelZielsetzung_Click", Nothing, EventArgs.Empty)
                Leiste.Add(p.Form_rtfZiel.MyToolBar.Visible)
                ' The rename to A2 lets the later SQL find this row by name.
                p.txt_Projekt.Text = "A2"
                p.but_OK.PerformClick()
            End Sub)
            ' Second handler, for the reopened dialog: bold on the same range must have survived
            ' saving, so formatting is stored, not only plain text.
            d.Bei(Of Form_Projekt)(Sub(p)
                p.Form_rtfZiel.MyRichtTextBox.Select(5, 4)
                Fett = p.Form_rtfZiel.MyRichtTextBox.SelectionFont.Bold
                Leiste.Add(p.Form_rtfZiel.MyRichtTextBox.Text = "Ziel fett")
                p.but_OK.PerformClick()
            End Sub)
            ' Double-click on row 0, column 1 opens the selected project for editing; the handler
            ' is called by name through Handler.
            Handler(f, "DGV_PR_CellDoubleClick", f.DGV_PR, New DataGridViewCellEventArgs(1, 0))
            ' The stored text is captured after the first save, so the second, unchanged OK can be
            ' shown not to alter it.
            Dim Gespeichert As Object = Wert("SELECT txt_Zielsetzung FROM Projekte WHERE txt_Projekt='A2'")
            Handler(f, "DGV_PR_CellDoubleClick", f.DGV_PR, New DataGridViewCellEventArgs(1, 0))
            Assert.Equal({True, False, True}, Leiste)
            Assert.True(Fett)
            Assert.Equal(Gespeichert, Wert("SELECT txt_Zielsetzung FROM Projekte WHERE txt_Projekt='A2'"))
            ' Löschen verneint: OK speichert danach die Änderung
            d.Bei(Of Form_Projekt)(Sub(p)
                ' The delete confirmation is answered No by the queued Meldung; the dialog stays
                ' open and the rename to A3 is still saved.
                p.but_Loeschen.PerformClick()
                p.txt_Projekt.Text = "A3"
                p.but_OK.PerformClick()
            End Sub).Meldung(DialogResult.No)
            Handler(f, "DGV_PR_CellDoubleClick", f.DGV_PR, New DataGridViewCellEventArgs(1, 0))
            Assert.Equal(1, Anzahl("Projekte WHERE txt_Projekt='A3'"))
        End Using
    End Sub

    <Fact>
    Public Sub ProjektMitTeilprojektenWirdNichtGeloescht()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            ' The OK answer is queued for the message box that refuses the delete; its text is
            ' checked below.
            d.Bei(Of Form_Projekt)(Sub(p) p.but_OK.PerformClick()).Meldung(DialogResult.OK)
            ' A is the current project and still has child S, so deletion is refused.
            f.LöschenToolStripMenuItem.PerformClick()
            Assert.StartsWith("Es sind noch Teilprojekte vorhanden.", d.Meldungen(0))
            Assert.True(f.Enabled)
        End Using
        ' Both projects are still present.
        Assert.Equal(2, Anzahl("Projekte"))
    End Sub

    <Fact>
    Public Sub LoeschenFragtNachAufgabenLinksUndNotizen()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            Waehle(f.DGV_ProjSub, S)
            ' A link and a note for S are added straight into the database after the form has
            ' loaded; the delete must still find and remove them.
            Neu("INSERT INTO Links (ID, txt_Text, txt_UrlPfad, ID__Projekt) VALUES ({0}, 'L', '/tmp', {1})", G(S))
            Neu("INSERT INTO Notiz (ID, txt_Stichwort, id__atp) VALUES ({0}, 'N', {1})", G(S))
            ' Nein bei den Aufgaben: nichts wird gelöscht
            d.Bei(Of Form_Projekt)(Sub(p) p.but_OK.PerformClick()).Meldung(DialogResult.No).Meldung(DialogResult.OK)
            ' With No at the first question the whole delete stops, as the next assertion shows.
            f.TSMI_PrSub_Loeschen.PerformClick()
            Assert.Equal(1, Anzahl("Projekte WHERE ID=" & G(S)))
            ' Ja zu allem
            d.Bei(Of Form_Projekt)(Sub(p) p.but_OK.PerformClick())
            ' Three Yes/OK pairs, one for each question about tasks, links and notes. If fewer
            ' questions were asked, later answers would be left over or reach the wrong box.
            For Each Antwort As DialogResult In {DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK}
                d.Meldung(Antwort)
            Next
            ' S is selected again before the second attempt.
            Waehle(f.DGV_ProjSub, S)
            f.TSMI_PrSub_Loeschen.PerformClick()
            ' A has no subproject left, and the checks below show S's tasks, links and notes are
            ' gone too.
            Assert.Equal(0, f.DGV_ProjSub.Rows.Count)
        End Using
        Assert.Equal(0, Anzahl("Projekte WHERE ID=" & G(S)))
        Assert.Equal(0, Anzahl("AufTerm WHERE ID__Projekt=" & G(S)))
        Assert.Equal(0, Anzahl("Links WHERE ID__Projekt=" & G(S)))
        Assert.Equal(0, Anzahl("Notiz WHERE id__atp=" & G(S)))
    End Sub

    <Fact>
    Public Sub TeilprojektAnlegen()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            d.Bei(Of Form_Projekt)(Sub(p)
                p.txt_Projekt.Text = "S2"
                p.but_OK.PerformClick()
            End Sub)
            ' A new subproject is created under the shown project A and becomes current, as the
            ' heading shows.
            f.TSMI_PrSub_Neu.PerformClick()
            Assert.Equal("A ► S2", f.labelUEBSPR.Text)
        End Using
        ' The parent column holds A's ID, not Guid.Empty.
        Assert.Equal(1, Anzahl("Projekte WHERE txt_Projekt='S2' AND ID__idProjektUeber=" & G(A)))
    End Sub

    <Fact>
    Public Sub TeilprojektPerDoppelklickAendern()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            Waehle(f.DGV_ProjSub, S)
            d.Bei(Of Form_Projekt)(Sub(p)
                p.txt_Projekt.Text = "S2"
                p.but_OK.PerformClick()
            End Sub)
            ' Row 0 of the subproject grid is S, A's only child; the rename must show in the
            ' heading and in the table.
            Handler(f, "DGV_PROJSUB_CellDoubleClick", f.DGV_ProjSub, New DataGridViewCellEventArgs(1, 0))
            Assert.Equal("A ► S2", f.labelUEBSPR.Text)
        End Using
        Assert.Equal("S2", Wert("SELECT txt_Projekt FROM Projekte WHERE ID=" & G(S)))
    End Sub

    <Fact>
    Public Sub AufgabeAendernUndLoeschen()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            ' Row 0 is TA, A's only task; the edit and delete items act on the selected row.
            f.DGV_AUFGABEN.Rows(0).Selected = True
            d.Bei(Of Form_Termin)(Sub(t)
                t.txt_Text.Text = "TA2"
                t.but_OK.PerformClick()
            End Sub)
            f.AufTerm_Bearbeiten.PerformClick()
            Assert.Equal("TA2", f.DGV_AUFGABEN.Rows(0).Cells("txt_Text").Value)
            f.DGV_AUFGABEN.Rows(0).Selected = True
            ' Deleting also opens Form_Termin, and its OK confirms the delete; no message box
            ' answer is queued.
            d.Bei(Of Form_Termin)(Sub(t) t.but_OK.PerformClick())
            f.AufTerm_Loeschen.PerformClick()
            Assert.Equal(0, f.DGV_AUFGABEN.Rows.Count)
        End Using
        Assert.Equal(0, Anzahl("AufTerm WHERE ID__Projekt=" & G(A)))
    End Sub

    <Fact>
    Public Sub TeilprojektDarfNichtNachDemHauptprojektEnden()
        Daten()
        Dim Offen As Boolean
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            d.Bei(Of Form_Projekt)(Sub(p)
                p.txt_Projekt.Text = "S2"
                ' An end date beyond the main project's end makes OK refuse to save, so
                ' Form_Projekt appears again.
                p.Dat_Ende.Value = New Date(2027, 1, 1)
                p.but_OK.PerformClick()
            End Sub)
            ' Runs only if the dialog is shown a second time; Offen records that, and cancelling
            ' leaves nothing saved.
            d.Bei(Of Form_Projekt)(Sub(p)
                Offen = True
                p.but_Abbrechen.PerformClick()
            End Sub)
            f.TSMI_PrSub_Neu.PerformClick()
        End Using
        Assert.True(Offen)
        Assert.Equal(0, Anzahl("Projekte WHERE txt_Projekt='S2'"))
    End Sub

    <Fact>
    Public Sub PersonMitRolleHinzufuegen()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            ' First dialog is the address picker; row 0 is Maier, the only address.
            d.Bei(Of Form_Adressen)(Sub(a)
                a.DGV_AD.Rows(0).Selected = True
                a.but_Wahl.PerformClick()
            End Sub)
            ' Second dialog asks for the role of the chosen person.
            d.Bei(Of Form_Rollenwahl)(Sub(r)
                r.ComboBox1.Text = "Projektleiter"
                r.but_schliessen.PerformClick()
            End Sub)
            f.TSMI_PersonHinzu.PerformClick()
            ' Two person rows: the same person as Kunde from Daten and now as Projektleiter, so
            ' one person may be linked twice with different roles.
            Assert.Equal(2, f.DGV_Personen.Rows.Count)
            Assert.True(f.Enabled)
        End Using
        Assert.Equal(1, Anzahl("ZuoProjPers WHERE txt_Rolle='Projektleiter' AND ID__Projekt=" & G(A)))
    End Sub

    <Fact>
    Public Sub PersonAnzeigenUndEntfernen()
        Daten()
        ' Ohne gespeicherte Adresskategorien öffnet die Adresse trotzdem
        Ausfuehren("DELETE FROM Daten WHERE int_lfdNr=23")
        Dim Name As String = ""
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            f.DGV_Personen.Rows(0).Selected = True
            d.Bei(Of Form_Adresse)(Sub(a)
                ' The name field proves the selected person's address was loaded.
                Name = a.txt_Name.Text
                a.but_Abbrechen.PerformClick()
            End Sub)
            f.TSMI_AdresseAnzeigen.PerformClick()
            f.DGV_Personen.Rows(0).Selected = True
            ' Removing deletes only the link row: ZuoProjPers empties while the address stays
            ' (Adressen count 1).
            f.TSMI_AdresseEntfernen.PerformClick()
            Assert.Equal(0, f.DGV_Personen.Rows.Count)
        End Using
        Assert.Equal("Maier", Name)
        Assert.Equal(0, Anzahl("ZuoProjPers"))
        Assert.Equal(1, Anzahl("Adressen"))
    End Sub

    <Fact>
    Public Sub LinkAnlegen()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            d.Bei(Of Form_Link)(Sub(l)
                l.txt_Link.Text = "/tmp/plan.txt"
                l.txt_sText.Text = "Plan"
                l.but_OK.PerformClick()
            End Sub)
            f.TSMI_Links_Neu.PerformClick()
            ' Two rows: the Web link from Daten plus Plan.
            Assert.Equal(2, f.DGV_Links.Rows.Count)
            Assert.True(f.Enabled)
        End Using
        Assert.Equal("/tmp/plan.txt", Wert("SELECT txt_UrlPfad FROM Links WHERE txt_Text='Plan' AND ID__Projekt=" & G(A)))
    End Sub

    <Fact>
    Public Sub LinkOeffnenGehtAnDenDesktop()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            ' OK is queued in case opening shows a message box.
            d.Meldung(DialogResult.OK)
            f.DGV_Links.Rows(0).Selected = True
            ' The value AnDenDesktop returns from the click must equal the first link's stored
            ' target.
            Assert.Equal("http://example.org/a", AnDenDesktop(AddressOf f.TSMI_Link_aufrufen.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub LinkImDialogLoeschen()
        Daten()
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            ' Zum Löschen geöffnet steht der Fokus auf Abbrechen
            Dim AufAbbrechen As Boolean
            d.Bei(Of Form_Link)(Sub(l)
                                    ' Records whether focus starts on Abbrechen, then cancels, so
                                    ' the link stays.
                                    AufAbbrechen = l.ActiveControl Is l.but_Abbrechen
                                    l.but_Abbrechen.PerformClick()
                                End Sub)
            f.DGV_Links.Rows(0).Selected = True
            ' The delete item opens Form_Link rather than deleting at once.
            f.TSMI_Links_Loeschen.PerformClick()
            Assert.True(AufAbbrechen)
            f.DGV_Links.Rows(0).Selected = True
            ' Second path: delete from the edit dialog's own button, confirmed with Yes.
            d.Bei(Of Form_Link)(Sub(l) l.but_Loeschen.PerformClick()).Meldung(DialogResult.Yes)
            f.TSMI_Links_aendern.PerformClick()
            Assert.Equal(0, f.DGV_Links.Rows.Count)
        End Using
        Assert.Equal(0, Anzahl("Links"))
    End Sub

    <Fact>
    Public Sub NotizZumTeilprojektAnlegen()
        Daten()
        Dim Vorgabe As String = ""
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            Waehle(f.DGV_ProjSub, S)
            d.Bei(Of Form_Notiz)(Sub(n)
                ' The keyword is pre-filled with the project path plus " : ", so for S the user
                ' only appends the title.
                Vorgabe = n.txt_Stichwort.Text
                n.txt_Stichwort.Text &= "Skizze"
                n.but_OK.PerformClick()
            End Sub)
            f.TSMI_Notiz_Neu.PerformClick()
            Assert.Equal(1, f.DGV_NOTIZEN.Rows.Count)
            Assert.True(f.Enabled)
        End Using
        Assert.Equal("A ► S : ", Vorgabe)
        ' The note is stored under S with the full keyword "A ► S : Skizze".
        Assert.Equal(1, Anzahl("Notiz WHERE txt_Stichwort='A ► S : Skizze' AND id__atp=" & G(S)))
    End Sub

    <Fact>
    Public Sub RechtsklickWaehltDieNotizZumLoeschen()
        Daten()
        ' A second note for A, so the grid has two rows: Farben at row 0, Zweite at row 1.
        Neu("INSERT INTO Notiz (ID, txt_Stichwort, id__atp, dat_Datum) VALUES ({0}, 'A : Zweite', {1}, #1/4/2026#)", G(A))
        Using f As Form_Projekte = Ansicht(), d As New Dialoge
            f.DGV_NOTIZEN.Rows(0).Selected = True
            ' Display rectangle of row 1's keyword cell; the click below lands 3 pixels inside its
            ' top-left corner.
            Dim Zelle As Rectangle = f.DGV_NOTIZEN.GetCellDisplayRectangle(f.DGV_NOTIZEN.Columns("txt_Stichwort").Index, 1, False)
            ' A right-click through OnMouseDown must move the selection from row 0 to row 1, so
            ' the delete removes Zweite and Farben stays.
            Handler(f.DGV_NOTIZEN, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, Zelle.X + 3, Zelle.Y + 3, 0))
            d.Bei(Of Form_Notiz)(Sub(n) n.but_OK.PerformClick())
            f.TSMI_Notiz_Loeschen.PerformClick()
            Assert.Equal(1, f.DGV_NOTIZEN.Rows.Count)
        End Using
        Assert.Equal("A : Farben", Wert("SELECT txt_Stichwort FROM Notiz"))
    End Sub

    <Fact>
    Public Sub LeereBereicheAusblendenUndAlleEinblenden()
        ' Only A with one task: no subproject, person, note or link.
        NeueDatenbank()
        A = Projekt("A")
        Neu("INSERT INTO AufTerm (ID, txt_Text, ID__Projekt, jn__Aufgabe) VALUES ({0}, 'TA', {1}, True)", G(A))
        Using f As Form_Projekte = Ansicht()
            ' The order here differs from Zeilen (notes before links); the expected flags below
            ' follow this order.
            Dim Gruppen = {f.LayoutControlGroupProjsub, f.LayoutControlGroupAufgaben, f.LayoutControlGroupPersonen, f.LayoutControlGroupNotizen, f.LayoutControlGroupLinks}
            ' Checking collapses every empty group; only tasks stay expanded and the checkbox
            ' caption switches.
            f.CheckBox1.Checked = True
            Assert.Equal({False, True, False, False, False}, Gruppen.Select(Function(g) g.Expanded))
            Assert.Equal("alle Bereiche einblenden", f.CheckBox1.Text)
            ' Unchecking expands every group again, whether empty or not.
            f.CheckBox1.Checked = False
            Assert.True(Gruppen.All(Function(g) g.Expanded))
            Assert.Equal("leere Bereiche ausblenden", f.CheckBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProjektFreistehendAnzeigen()
        Daten()
        Using f As Form_Projekte = Ansicht()
            Waehle(f.DGV_ProjSub, S)
            ' The button opens Form_Projekt without ShowDialog, so the test finds it in OpenForms;
            ' Single also ensures only one is open.
            f.but_Projektziele.PerformClick()
            Dim p As Form_Projekt = Application.OpenForms.OfType(Of Form_Projekt).Single
            Assert.False(p.Modal)
            Assert.Equal("S", p.txt_Projekt.Text)
            ' The modeless window is placed at Left 5.
            Assert.Equal(5, p.Left)
            Assert.True(f.Enabled)
            ' Closed explicitly because the modeless form is not disposed by the Using block.
            p.Close()
        End Using
    End Sub

End Class

''' <summary>
''' Tests for the stand-alone note list, Form_Link opened on its own, and the e-mail program entry
''' kept as a Links row with a fixed ID.
''' </summary>
Public Class NotizenUndLinksTests

    ''' <summary>
    ''' Shows the note list and pumps messages so the grid is filled before assertions; no main
    ''' window is opened here.
    ''' </summary>
    Private Function Liste() As Form_Notizen
        Dim f As New Form_Notizen
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Two notes without owner, with keywords different enough for the search to tell them apart.
    ''' </summary>
    Private Sub Notizen()
        NeueDatenbank()
        Neu("INSERT INTO Notiz (ID, txt_Stichwort, txt_Text, dat_Datum) VALUES ({0}, 'Einkauf', 'Milch', #1/3/2026#)")
        Neu("INSERT INTO Notiz (ID, txt_Stichwort, txt_Text, dat_Datum) VALUES ({0}, 'Urlaub', 'Hotel', #1/3/2026#)")
    End Sub

    <Fact>
    Public Sub NotizenlisteSuchtImStichwort()
        Notizen()
        Using f As Form_Notizen = Liste()
            ' The search matches inside the keyword regardless of case: "KAUF" finds only Einkauf,
            ' and that match is selected.
            f.txt_Suche.Text = "KAUF"
            Assert.Equal(1, f.DGV.Rows.Count)
            Assert.True(f.DGV.Rows(0).Selected)
            ' An empty search shows every note again.
            f.txt_Suche.Text = ""
            Assert.Equal(2, f.DGV.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NeueNotizBehaeltIhrFormatUndDieListeIhreSpalten()
        Notizen()
        Dim Leiste, Kursiv As Boolean
        Using f As Form_Notizen = Liste(), d As New Dialoge
            d.Bei(Of Form_Notiz)(Sub(n)
                n.txt_Stichwort.Text = "Garten"
                ' The label click shows the formatting toolbar; Leiste records that.
                Handler(n, "LabelKlickFormat_Click", Nothing, EventArgs.Empty)
                Leiste = n.Form_rtf1.MyToolBar.Visible
                n.Form_rtf1.MyRichtTextBox.Text = "Rosen schneiden"
                ' Select(0, 5) covers "Rosen", which is then set italic.
                n.Form_rtf1.MyRichtTextBox.Select(0, 5)
                n.Form_rtf1.TSB_Kursiv.PerformClick()
                n.but_OK.PerformClick()
            End Sub)
            f.but_Neu.PerformClick()
            ' The new note is selected, and the hidden columns stay hidden after the reload.
            Assert.Equal("Garten", f.DGV.SelectedRows(0).Cells("txt_Stichwort").Value)
            Assert.False(f.DGV.Columns("ID").Visible)
            Assert.False(f.DGV.Columns("jn__gef").Visible)
            d.Bei(Of Form_Notiz)(Sub(n)
                n.Form_rtf1.MyRichtTextBox.Select(0, 5)
                Kursiv = n.Form_rtf1.MyRichtTextBox.SelectionFont.Italic AndAlso n.Form_rtf1.MyRichtTextBox.Text = "Rosen schneiden"
                n.But_Abbrechen.PerformClick()
            End Sub)
            ' Opens the selected new note; italics on its first five characters must have survived
            ' saving.
            f.but_wahl.PerformClick()
        End Using
        Assert.True(Leiste)
        Assert.True(Kursiv)
    End Sub

    <Fact>
    Public Sub NotizOeffnenUndAendern()
        Notizen()
        Using f As Form_Notizen = Liste(), d As New Dialoge
            ' Lower-case "urlaub" still finds Urlaub, leaving one row, which but_wahl opens.
            f.txt_Suche.Text = "urlaub"
            d.Bei(Of Form_Notiz)(Sub(n)
                n.txt_Stichwort.Text = "Urlaub Italien"
                n.but_OK.PerformClick()
            End Sub)
            f.but_wahl.PerformClick()
            Assert.Equal("Urlaub Italien", f.DGV.SelectedRows(0).Cells("txt_Stichwort").Value)
            ' The filter stays applied after saving: still one row, now the renamed one.
            Assert.Equal(1, f.DGV.Rows.Count)
        End Using
        Assert.Equal(1, Anzahl("Notiz WHERE txt_Stichwort='Urlaub Italien'"))
    End Sub

    <Fact>
    Public Sub NotizLoeschen()
        Notizen()
        Using f As Form_Notizen = Liste(), d As New Dialoge
            ' Marks row 1 (Urlaub) through CurrentCell; the delete is confirmed with Form_Notiz's
            ' OK.
            f.DGV.CurrentCell = f.DGV.Rows(1).Cells("txt_Stichwort")
            d.Bei(Of Form_Notiz)(Sub(n) n.but_OK.PerformClick())
            f.LöschenToolStripMenuItem.PerformClick()
            Assert.Equal(1, f.DGV.Rows.Count)
        End Using
        Assert.Equal("Einkauf", Wert("SELECT txt_Stichwort FROM Notiz"))
    End Sub

    <Fact>
    Public Sub LinkDialogVerlangtNameUndZiel()
        NeueDatenbank()
        Dim Fokus As New List(Of String)
        ' Form_Link is created directly and run through Aufruf with empty IDs, so each handler
        ' below acts on one successive opening.
        Using d As New Dialoge, f As New Form_Link
            ' OK with both fields empty is refused, and focus goes to the name field, which the
            ' next handler records.
            d.Bei(Of Form_Link)(Sub(l) l.but_OK.PerformClick())
            d.Bei(Of Form_Link)(Sub(l)
                Fokus.Add(l.ActiveControl.Name)
                l.txt_sText.Text = "Plan"
                l.but_OK.PerformClick()
            End Sub)
            ' With a name but no target, OK is refused again and focus moves to txt_Link.
            d.Bei(Of Form_Link)(Sub(l)
                Fokus.Add(l.ActiveControl.Name)
                l.but_Abbrechen.PerformClick()
            End Sub)
            f.Aufruf(Guid.Empty, "n"c, Guid.Empty)
            Assert.Equal({"txt_sText", "txt_Link"}, Fokus)
            ' After Abbrechen, Result is 'c' and no link is written.
            Assert.Equal("c"c, f.Result)
        End Using
        Assert.Equal(0, Anzahl("Links"))
    End Sub

    <Fact>
    Public Sub LinkDialogWaehltDateiUndOeffnetSie()
        NeueDatenbank()
        Dim Ordner As String = Directory.CreateDirectory(Path.Combine(Benutzerordner, "wahl")).FullName
        Dim Datei As String = Path.Combine(Ordner, "plan.txt")
        File.WriteAllText(Datei, "x")
        Dim Felder As New List(Of String)
        Using d As New Dialoge, f As New Form_Link
            ' der Dialog beginnt im Ordner des eingetragenen Ziels (in einem großen Ordner verklemmt sich Monos Dialog)
            d.Bei(Of Form_Link)(Sub(l)
                ' A file name that does not exist in the folder; only its directory decides where
                ' the file dialog starts.
                l.txt_Link.Text = Path.Combine(Ordner, "x")
                l.but_DateiWaehlen.PerformClick()
            End Sub)
            ' der Dateidialog von Mono: Dateiname eintragen und bestätigen
            d.Bei("DialogForm", Sub(fd) DateiEintragen(fd, Datei))
            ' After the choice, txt_Link holds the full path and txt_sText the file name without
            ' extension, "plan". Opening passes that path on, so Felder gets Datei twice.
            d.Bei(Of Form_Link)(Sub(l)
                Felder.Add(l.txt_Link.Text)
                Felder.Add(l.txt_sText.Text)
                Felder.Add(AnDenDesktop(AddressOf l.but_Aufrufen.PerformClick))
                l.but_Abbrechen.PerformClick()
            End Sub).Meldung(DialogResult.OK)
            f.Aufruf(Guid.Empty, "n"c, Guid.Empty)
        End Using
        Assert.Equal({Datei, "plan", Datei}, Felder)
    End Sub

    <Fact>
    Public Sub LinkDialogWaehltOrdner()
        NeueDatenbank()
        Dim Ordner As String = Directory.CreateDirectory(Path.Combine(Benutzerordner, "wahl")).FullName
        Dim Felder As New List(Of String)
        Using d As New Dialoge, f As New Form_Link
            d.Bei(Of Form_Link)(Sub(l)
                ' Same start trick as above: the folder of a not-existing file "x".
                l.txt_Link.Text = Path.Combine(Ordner, "x")
                l.but_PfadWaehlen.PerformClick()
            End Sub)
            ' The folder dialog is confirmed through its AcceptButton without navigating, so the
            ' chosen folder is the start folder, Ordner.
            d.Bei(Of Form)(Sub(fd) CType(fd.AcceptButton, Button).PerformClick())
            d.Bei(Of Form_Link)(Sub(l)
                Felder.Add(l.txt_Link.Text)
                l.but_Abbrechen.PerformClick()
            End Sub)
            f.Aufruf(Guid.Empty, "n"c, Guid.Empty)
        End Using
        Assert.Equal({Ordner}, Felder)
    End Sub

    ''' <summary>
    ''' Fixed ID of the Links row holding the e-mail program, inserted as is into SQL text.
    ''' </summary>
    Private Const MailID As String = "{Guid {43640F06-4BDA-45A0-9C90-7E2EC0F16918}}"

    <Fact>
    Public Sub EMailProgrammAusDemHauptfensterVerknuepfenUndStarten()
        NeueDatenbank()
        If fMain Is Nothing OrElse fMain.IsDisposed Then Hauptfenster.Oeffne()
        Dim Programm As String = Path.Combine(Benutzerordner, "mail.sh")
        Dim Gestartet As String = Path.Combine(Benutzerordner, "mail.txt")
        ' Shell script that only writes a marker file, so the test can see it was started.
        File.WriteAllText(Programm, "#!/bin/sh" & vbLf & "echo ja > """ & Gestartet & """" & vbLf)
        Process.Start("chmod", "+x """ & Programm & """").WaitForExit()
        ' A marker left over from an earlier run would make the final check pass without a start.
        File.Delete(Gestartet)
        Using d As New Dialoge
            ' First click with no entry stored: Yes answers the message, then Form_Link takes path
            ' and name and saves the row.
            d.Meldung(DialogResult.Yes).Bei(Of Form_Link)(Sub(l)
                l.txt_Link.Text = Programm
                l.txt_sText.Text = "Mail"
                l.but_OK.PerformClick()
            End Sub)
            Handler(fMain, "Buttons_EMails_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(Programm, Wert("SELECT txt_UrlPfad FROM Links WHERE ID=" & MailID))
        ' Second click finds the stored entry and starts the program.
        Handler(fMain, "Buttons_EMails_Click", Nothing, EventArgs.Empty)
        ' Polls up to 50 × 100 ms = 5 s, because the started process runs on its own.
        For i As Integer = 1 To 50
            If File.Exists(Gestartet) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(File.Exists(Gestartet))
    End Sub

    <Fact>
    Public Sub EMailProgrammInDenEinstellungenAendern()
        NeueDatenbank()
        ' An existing entry under the fixed ID, so the settings button edits it instead of
        ' creating one.
        Ausfuehren("INSERT INTO Links (ID, txt_Text, txt_UrlPfad) VALUES (" & MailID & ", 'Mail', '/usr/bin/alt')")
        Dim Vorher As String = ""
        Using e As New Form_Einstellungen, d As New Dialoge
            d.Bei(Of Form_Link)(Sub(l)
                Vorher = l.txt_Link.Text
                l.txt_Link.Text = "/usr/bin/neu"
                l.but_OK.PerformClick()
            End Sub)
            ' The dialog opens pre-filled with the old path (Vorher) and updates the row in place,
            ' leaving one row.
            Handler(e, "But_Mail_neu_aend_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("/usr/bin/alt", Vorher)
        Assert.Equal("/usr/bin/neu", Wert("SELECT txt_UrlPfad FROM Links WHERE ID=" & MailID))
        Assert.Equal(1, Anzahl("Links"))
    End Sub

    <Fact>
    Public Sub EMailProgrammSucheFindetHierKeines()
        NeueDatenbank()
        Using d As New Dialoge, f As New Form_Link
            ' The search finds no program here and reports it in a single message, answered OK;
            ' then the dialog is cancelled.
            d.Bei(Of Form_Link)(Sub(l) l.but_EMailProgramm_suchen.PerformClick()).Meldung(DialogResult.OK)
            d.Bei(Of Form_Link)(Sub(l) l.but_Abbrechen.PerformClick())
            f.Aufruf(Guid.Empty, "n"c, Guid.Empty, True)
            Assert.Equal({"Kein E-Mail-Programm gefunden."}, d.Meldungen)
        End Using
    End Sub

End Class
