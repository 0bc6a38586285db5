''' <summary>
''' Liste der Schulferien, eingebettet in die Registerkarte Ferien der Einstellungen. Bearbeitet wird in
''' den Feldern unter der Liste; jede Änderung wird sofort in die Kalenderliste übertragen.
''' </summary>
Public Class Form_FerienListe
    ''' <summary>
    ''' Holds every row of the Ferien table, read over the shared oDB connection.
    ''' </summary>
    Dim oT As New Class_DBTabelleZumAnzeigen("Ferien", oDB.Conn)
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' The record in the edit fields: Guid.Empty with Aenderart "n" for a new entry, or the
    ''' selected row's ID with "ä".
    ''' </summary>
    Dim ID As Guid
    Dim Aenderart As String = "n"
    Dim AktBuLa As String = ""

    Private Sub Form_FerienListe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oForm.FormStarten()
        txt_Bezeichnung.MaxLength = 50
        txt_Bemerkung.MaxLength = 100

        ' Bundesländer are listed in int_Land order, then by name.
        oForm.ListeInComboLaden(comsBuLa, "SELECT txt_Bundesland FROM Bundeslaender ORDER BY int_Land, txt_Bundesland", False)
        ' Reads the same Daten row 21 that Class_Ferien uses to choose which holidays reach the
        ' calendar.
        Dim o As Object = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten Where int_lfdNr=21", oDB.Conn)
        If o IsNot Nothing AndAlso Not IsDBNull(o) Then AktBuLa = o.ToString
        lbl_Hinweis.Text = "Im Kalender werden die Ferien des gewählten Bundeslandes angezeigt: " & AktBuLa

        ListView_Einrichten()
        Daten_einlesen()
        Neu_Vorbereiten()
    End Sub

    Private Sub ListView_Einrichten()
        With LiV_Liste
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bundesland", 150, HorizontalAlignment.Left)
            .Columns.Add("Jahr", 50, HorizontalAlignment.Left)
            .Columns.Add("Bezeichnung", 160, HorizontalAlignment.Left)
            .Columns.Add("von", 80, HorizontalAlignment.Left)
            .Columns.Add("bis", 80, HorizontalAlignment.Left)
            .Columns.Add("Bemerkung", 220, HorizontalAlignment.Left)
        End With
    End Sub

    Private Sub Daten_einlesen()
        ' Shows the holidays of every Bundesland, not only AktBuLa, sorted by Bundesland and then
        ' by start date.
        oT.DT_aus_DB_fuellen("SELECT * FROM Ferien ORDER BY txt_BuLa, dat_Erster")
        Dim Lvi As ListViewItem
        LiV_Liste.Items.Clear()
        Try
            LiV_Liste.BeginUpdate()
            For Each oRow As DataRow In oT.Get_DT.Rows
                Lvi = New ListViewItem(oRow("txt_BuLa").ToString)
                Lvi.SubItems.Add(oRow("int_Jahr").ToString)
                Lvi.SubItems.Add(oRow("txt_Bezeichnung").ToString)
                ' Null dates show as empty cells; other dates use the current culture's short date
                ' format.
                Lvi.SubItems.Add(If(IsDBNull(oRow("dat_Erster")), "", CDate(oRow("dat_Erster")).ToShortDateString))
                Lvi.SubItems.Add(If(IsDBNull(oRow("dat_Letzter")), "", CDate(oRow("dat_Letzter")).ToShortDateString))
                Lvi.SubItems.Add(oRow("txt_Bemerkung").ToString)
                Lvi.Tag = oRow("ID")
                LiV_Liste.Items.Add(Lvi)
            Next
        Catch ex As Exception
            Fehler(ex, "Form_FerienListe > Daten_einlesen")
        Finally
            LiV_Liste.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Leere Felder für neue Ferien; das Bundesland ist das gewählte.
    ''' </summary>
    Private Sub Neu_Vorbereiten()
        ' The values are staged in each control's Tag, then TagToSTE copies them into the
        ' controls. All Tags must be set before that call.
        ID = Guid.Empty
        Aenderart = "n"
        comsBuLa.Tag = AktBuLa
        numiJahr.Tag = Today.Year
        txt_Bezeichnung.Tag = ""
        dat_Erster.Tag = Today
        dat_Letzter.Tag = Today
        txt_Bemerkung.Tag = ""
        oForm.TagToSTE()
        ' A new entry has no stored record yet, so delete is disabled.
        but_loeschen.Enabled = False
    End Sub

    Private Sub LiV_Liste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiV_Liste.SelectedIndexChanged
        ' The event also fires when the selection is cleared; then the fields keep their values.
        If LiV_Liste.SelectedItems.Count = 0 Then Exit Sub
        Dim oFe As New cFerien
        ' The record is read again from the database by its ID, not taken from the list text.
        oFe.DatenLesenAusDB(CType(LiV_Liste.SelectedItems(0).Tag, Guid))
        ID = oFe.ID
        Aenderart = "ä"
        comsBuLa.Tag = oFe.BuLa
        numiJahr.Tag = oFe.Jahr
        txt_Bezeichnung.Tag = oFe.Bezeichnung
        dat_Erster.Tag = oFe.Erster
        dat_Letzter.Tag = oFe.Letzter
        txt_Bemerkung.Tag = oFe.Bemerkung
        oForm.TagToSTE()
        but_loeschen.Enabled = True
    End Sub

    Private Sub but_neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neu.Click
        LiV_Liste.SelectedItems.Clear()
        Neu_Vorbereiten()
        txt_Bezeichnung.Focus()
    End Sub

    Private Sub but_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_speichern.Click
        ' Copies the control contents into the Tags first, so validation and the cFerien below
        ' both see the user's input.
        oForm.STEtoTag()
        If Validierung() = False Then Exit Sub
        Dim oFe As New cFerien
        With oFe
            .ID = ID
            .BuLa = CStr(comsBuLa.Tag)
            .Jahr = CInt(numiJahr.Tag)
            .Bezeichnung = CStr(txt_Bezeichnung.Tag)
            ' Time parts from the date pickers are dropped.
            .Erster = CDate(dat_Erster.Tag).Date
            .Letzter = CDate(dat_Letzter.Tag).Date
            .Bemerkung = CStr(txt_Bemerkung.Tag)
        End With
        If Speichern(oFe, Aenderart) = False Then Exit Sub
        Daten_einlesen()
        ' Selects the row with oFe.ID. For a new entry, a row is found only if saving filled in
        ' that ID.
        ZeileSelektieren(oFe.ID)
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' Only a record loaded from the list can be deleted.
        If Aenderart <> "ä" Then Exit Sub
        If MessageBox.Show("Ferien wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
            Exit Sub
        End If
        Dim oFe As New cFerien
        oFe.ID = ID
        ' Deleting needs nothing but the ID.
        If Speichern(oFe, "l") = False Then Exit Sub
        Daten_einlesen()
        Neu_Vorbereiten()
    End Sub

    ''' <summary>
    ''' Speichert die Ferien und überträgt die Ferien neu in die Kalenderliste.
    ''' </summary>
    Private Function Speichern(ByVal oFe As cFerien, ByVal Art As String) As Boolean
        ' On failure Conn is closed if it was left open, the error is shown, and the calendar is
        ' not refreshed.
        Try
            oFe.DatenSpeichernInDB(Art)
        Catch ex As Exception
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            class_Fehler.Fehler(ex, "Form_FerienListe > Speichern")
            Return False
        End Try
        Dim FE As New Class_Ferien
        ' Every successful change rewrites all holiday flags in Kalenderliste, even when the
        ' edited row belongs to another Bundesland.
        FE.FerienInKalenderlisteSchreiben()
        Return True
    End Function

    Private Function Validierung() As Boolean
        Dim oV As New Validierung
        ' A non-empty text from Pruefe_Text means the field failed; both fields need 1 to 50
        ' characters.
        If oV.Pruefe_Text(comsBuLa, True, 1, 50) <> "" Then Return False
        If oV.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then Return False
        ' Only the days are compared, so a holiday that starts and ends on the same day is
        ' accepted.
        If CDate(dat_Letzter.Tag).Date < CDate(dat_Erster.Tag).Date Then
            class_Fehler.Validierungsfehler(dat_Letzter, 0, "bis", "der letzte Ferientag liegt vor dem ersten")
            Return False
        End If
        Return True
    End Function

    Private Sub ZeileSelektieren(ByVal suchGuid As Guid)
        For Each lvi As ListViewItem In LiV_Liste.Items
            If CType(lvi.Tag, Guid) = suchGuid Then
                lvi.Selected = True
                lvi.Focused = True
                lvi.EnsureVisible()
                Exit For
            End If
        Next
        LiV_Liste.Focus()
    End Sub

    Private Sub but_Internet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Internet.Click
        Dim FE As New Class_Ferien
        ' After an import the list reloads and the fields reset, because the imported years
        ' replaced their old rows and a loaded ID may no longer exist.
        If FE.FerienAusInternetAktualisieren() = True Then
            Daten_einlesen()
            Neu_Vorbereiten()
            MessageBox.Show("Die Ferientermine wurden aktualisiert.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
