''' <summary>
''' Alte Termine und Aufgaben bis zu einem Datum auflisten und die markierten aus AufTerm löschen.
''' Ein Termin zählt nach dat_Datum, eine Aufgabe nach dat_Ende (fällig), ohne Fälligkeit nach
''' dat_Datum; ist ein Eintrag beides, genügt eines davon. Einträge ganz ohne Datum erscheinen nicht.
''' Termine einer Serie (byt_Art=1) und Jahrestage (byt_Art=2) sind einzelne Zeilen: gelöscht wird
''' nur die markierte Zeile.
''' </summary>
Public Class Form_TerminListe

    ''' <summary>
    ''' True until Load has finished. While it is true, the date change made in Load does not reload
    ''' the data, and Daten_Laden does not write txt_ArtText before that column exists.
    ''' </summary>
    Private Start As Boolean = True
    ''' <summary>
    ''' One table for the form's lifetime. Daten_Laden clears and refills it, so the binding and the
    ''' added txt_ArtText column stay in place.
    ''' </summary>
    Private DT As New DataTable

    Private Sub Form_TerminListe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This raises dat_Bis_ValueChanged, which does nothing while Start is True, so the data is
        ' loaded exactly once below.
        dat_Bis.Value = Today.AddYears(-1)
        Daten_Laden()
        ' The column is added after the first fill, which is why Daten_Laden skipped ArtTexte
        ' while Start was True; it is called here instead.
        DT.Columns.Add("txt_ArtText", GetType(String))
        ArtTexte()

        ' Nur hier wird gebunden: Mono verwirft die Spalten, wenn das Grid eine neue DataSource
        ' bekommt. Daten_Laden füllt danach dieselbe Tabelle neu.
        DGV.DataSource = DT
        DataGridView_Einrichten()
        ' From now on, date changes reload the data and Daten_Laden fills txt_ArtText itself.
        Start = False
    End Sub

    Private Sub Form_TerminListe_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' A row is listed as soon as one of the three OR branches holds. Comparisons with NULL are
    ''' never true, so a row without the date that its branch needs drops out of that branch. For
    ''' example, a task with dat_Ende after the cut-off is listed only if it is also a Termin with
    ''' dat_Datum on or before the cut-off.
    ''' </summary>
    Private Sub Daten_Laden()
        Dim SQL As String = "SELECT ID, dat_Datum, dat_ab, dat_Ende, txt_Text, jn__Termin, jn__Aufgabe, jn__erledigt, byt_Art FROM AufTerm " & _
                            "WHERE (jn__Termin = True AND dat_Datum <= @Bis1) " & _
                            "OR (jn__Aufgabe = True AND dat_Ende <= @Bis2) " & _
                            "OR (jn__Aufgabe = True AND dat_Ende IS NULL AND dat_Datum <= @Bis3) " & _
                            "ORDER BY dat_Datum, dat_ab"
        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        ' OleDb bindet nach der Reihenfolge; alle drei sind dasselbe Datum.
        cmd.Parameters.Add("@Bis1", OleDb.OleDbType.Date).Value = dat_Bis.Value.Date
        cmd.Parameters.Add("@Bis2", OleDb.OleDbType.Date).Value = dat_Bis.Value.Date
        cmd.Parameters.Add("@Bis3", OleDb.OleDbType.Date).Value = dat_Bis.Value.Date
        Dim DA As New OleDb.OleDbDataAdapter(cmd)

        Try
            ' Clear removes only the rows; the columns, including txt_ArtText, stay.
            DT.Clear()
            DA.Fill(DT)
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_TerminListe > Daten_Laden")
        Finally
            ' Only closes the connection if it is still open; Fill handles the normal opening and
            ' closing itself.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
        ' On the first load from Load, the helper column does not exist yet, so ArtTexte and
        ' ClearSelection are left to Load and Shown.
        If Not Start Then
            ArtTexte()
            ' No row is marked after a reload, so each delete needs a fresh selection.
            DGV.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Art des Eintrags lesbar in die Hilfsspalte schreiben.
    ''' </summary>
    Private Sub ArtTexte()
        ' byt_Art takes precedence over the flags: 1 is Serientermin and 2 is Jahrestag, whatever
        ' the flags say. Otherwise, both flags give Termin/Aufgabe, only jn__Aufgabe gives
        ' Aufgabe, and everything else, even with no flag set, gives Termin. A null byt_Art counts
        ' as 0.
        For Each R As DataRow In DT.Rows
            Dim Art As Byte = 0
            If Not IsDBNull(R.Item("byt_Art")) Then Art = R.Item("byt_Art")
            If Art = 1 Then
                R.Item("txt_ArtText") = "Serientermin"
            ElseIf Art = 2 Then
                R.Item("txt_ArtText") = "Jahrestag"
            ElseIf R.Item("jn__Termin") = True And R.Item("jn__Aufgabe") = True Then
                R.Item("txt_ArtText") = "Termin/Aufgabe"
            ElseIf R.Item("jn__Aufgabe") = True Then
                R.Item("txt_ArtText") = "Aufgabe"
            Else
                R.Item("txt_ArtText") = "Termin"
            End If
        Next
    End Sub

    Private Sub DataGridView_Einrichten()
        With DGV
            .RowTemplate.Height = 18
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            ' Several rows may be marked, so that but_AlleMarkieren and the delete can work on
            ' more than one entry.
            .MultiSelect = True
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False

            For Each oCol As DataGridViewColumn In .Columns
                oCol.Visible = False
            Next

            With .Columns("dat_Datum")
                .DisplayIndex = 0
                .Visible = True
                .Width = 80
                .HeaderText = "Datum"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_ab")
                .DisplayIndex = 1
                .Visible = True
                .Width = 50
                .HeaderText = "Zeit"
                .DefaultCellStyle.Format = "HH:mm"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_Ende")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .HeaderText = "fällig"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("txt_Text")
                .DisplayIndex = 3
                .Visible = True
                .HeaderText = "Text"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("txt_ArtText")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .HeaderText = "Art"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("jn__erledigt")
                .DisplayIndex = 5
                .Visible = True
                .Width = 55
                .HeaderText = "erledigt"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
        End With
    End Sub

    Private Sub dat_Bis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dat_Bis.ValueChanged
        ' Changes made while Start is True are ignored; after that, every change of the cut-off
        ' date refetches the list.
        If Start Then Exit Sub
        Daten_Laden()
    End Sub

    Private Sub but_AlleMarkieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AlleMarkieren.Click
        DGV.SelectAll()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        ' Collects the IDs of all marked rows. Their order does not matter, since each row is
        ' deleted by its own ID.
        Dim IDs As New List(Of Guid)
        For Each Zeile As DataGridViewRow In DGV.SelectedRows
            IDs.Add(CType(Zeile.Cells("ID").Value, Guid))
        Next
        If IDs.Count = 0 Then
            Dim frm As New Form_Kurzhinweis
            frm.Aufruf("Keine Zeile markiert", 1)
            frm.Dispose()
            Exit Sub
        End If

        Dim meldung As DialogResult
        ' The second button (No) is the default, so pressing Enter does not delete.
        meldung = MessageBox.Show(IDs.Count.ToString & " markierte Termine/Aufgaben endgültig löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If meldung <> Windows.Forms.DialogResult.Yes Then Exit Sub

        ' Alle Zeilen in einer Transaktion: ganz oder gar nicht.
        oDB.Conn.Open()
        ' Each DELETE command is given TR, because OleDb refuses to run a command without it while
        ' the connection has a pending transaction.
        Dim TR As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            For Each ID As Guid In IDs
                Dim cmd As New OleDb.OleDbCommand("DELETE FROM AufTerm WHERE ID = @ID", oDB.Conn)
                cmd.Transaction = TR
                cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = ID
                cmd.ExecuteNonQuery()
            Next
            TR.Commit()
        Catch ex As Exception
            ' Any failing DELETE undoes all deletes made so far, so either every marked row is
            ' removed or none is.
            TR.Rollback()
            class_Fehler.Fehler(ex, "Form_TerminListe > Löschen")
        Finally
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try

        ' Reloads whether the delete succeeded or was rolled back, so the list matches the
        ' database again.
        Daten_Laden()
    End Sub

    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

End Class
