''' <summary>
''' Schulferien: Tabelle Ferien in die Kalenderliste übertragen und aus dem Internet aktualisieren.
''' </summary>
Public Class Class_Ferien

    ' Dateiname der Ferientermine im Download-Ordner (My.Settings.DownloadPfad)
    Private Const FerienDatei As String = "ferien.csv"

    ''' <summary>
    ''' Löscht alle Ferienkennzeichen der Kalenderliste und setzt sie neu für die Ferien des gewählten
    ''' Bundeslandes (Daten int_lfdNr=21). Ohne gewähltes Bundesland bleibt die Kalenderliste ohne Ferien.
    ''' </summary>
    Public Sub FerienInKalenderlisteSchreiben()
        ' Reads the Bundesland chosen in Daten row 21. With no row or a null value, BuLa stays
        ' empty and the query below looks for rows whose txt_BuLa is empty text.
        Dim o As Object = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten Where int_lfdNr=21", M_Prog.oDB.Conn)
        Dim BuLa As String = ""
        If o IsNot Nothing AndAlso Not IsDBNull(o) Then BuLa = o.ToString

        Dim dt As New DataTable
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM Ferien WHERE txt_BuLa = @BuLa", M_Prog.oDB.Conn)
        cmd.Parameters.Add("@BuLa", OleDb.OleDbType.VarChar).Value = BuLa

        ' Class_DB_Access leaves Conn closed, so it is opened here. Clearing and re-marking run in
        ' one transaction, so a failure restores the previous flags instead of leaving a calendar
        ' without holidays.
        M_Prog.oDB.Conn.Open()
        Dim tr As OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction
        Try
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Kalenderliste SET jn__Ferien=False WHERE jn__Ferien=True", M_Prog.oDB.Conn, tr)

            ' The select must be given the open transaction; OleDb rejects a command without it
            ' while the connection has one pending.
            cmd.Transaction = tr
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)

            For Each dr As DataRow In dt.Rows
                ' Entries lacking a start or end date are skipped, not reported.
                If IsDBNull(dr("dat_Erster")) OrElse IsDBNull(dr("dat_Letzter")) Then Continue For
                Dim upd As New OleDb.OleDbCommand("UPDATE Kalenderliste SET jn__Ferien=True WHERE dat_Datum >= @Von AND dat_Datum <= @Bis", M_Prog.oDB.Conn, tr)
                ' Time parts are dropped, and both ends are inclusive. Erster 01.07. and Letzter
                ' 10.08. mark every Kalenderliste date from July 1 through August 10.
                upd.Parameters.Add("@Von", OleDb.OleDbType.Date).Value = CDate(dr("dat_Erster")).Date
                upd.Parameters.Add("@Bis", OleDb.OleDbType.Date).Value = CDate(dr("dat_Letzter")).Date
                upd.ExecuteNonQuery()
            Next

            tr.Commit()
        Catch ex As Exception
            tr.Rollback()
            class_Fehler.Fehler(ex, "Class_Ferien > FerienInKalenderlisteSchreiben")
        Finally
            ' Closes Conn whether the work committed or rolled back.
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lädt die Ferientermine (ferien.csv) aus dem Download-Ordner, ersetzt die Ferien der darin
    ''' enthaltenen Bundesländer und Jahre und schreibt sie in die Kalenderliste.
    ''' Zeilenformat: Bundesland;Jahr;Bezeichnung;erster Tag;letzter Tag;Bemerkung (Datum TT.MM.JJJJ),
    ''' Zeilen mit # am Anfang sind Kommentare.
    ''' </summary>
    ''' <returns>True, wenn die Ferien aktualisiert wurden</returns>
    Public Function FerienAusInternetAktualisieren() As Boolean
        ' The file is saved in the temp folder, and any old copy is deleted first so only the new
        ' download is parsed.
        Dim Datei As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, FerienDatei)
        Dim Liste As New List(Of cFerien)

        Try
            If IO.File.Exists(Datei) Then IO.File.Delete(Datei)
            ' The file name is appended directly to DownloadPfad, so that setting must end with
            ' its separator. No credentials, no progress dialog, 3000 ms timeout, overwrite on.
            My.Computer.Network.DownloadFile(My.Settings.DownloadPfad & FerienDatei, Datei, "", "", False, 3000, True)

            Dim nr As Integer = 0
            For Each Zeile As String In IO.File.ReadAllLines(Datei, System.Text.Encoding.UTF8)
                nr += 1
                ' Blank and # lines are skipped but still counted, so nr in an error text matches
                ' the line in the file.
                If Zeile.Trim = "" OrElse Zeile.TrimStart.StartsWith("#") Then Continue For
                Dim f() As String = Zeile.Split(";"c)
                ' Too few fields, a non-numeric year or a bad date throws. The whole import is
                ' then abandoned before the database is touched.
                If f.Length < 5 Then Throw New FormatException("Zeile " & nr.ToString & ": zu wenige Felder")
                Dim oFe As New cFerien
                With oFe
                    .BuLa = f(0).Trim
                    .Jahr = CInt(f(1).Trim)
                    .Bezeichnung = f(2).Trim
                    ' Exact format only: "01.07.2024" parses, "1.7.2024" throws.
                    .Erster = Date.ParseExact(f(3).Trim, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
                    .Letzter = Date.ParseExact(f(4).Trim, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
                    ' The sixth field is optional; any fields after it are ignored.
                    If f.Length > 5 Then .Bemerkung = f(5).Trim
                End With
                Liste.Add(oFe)
            Next
            IO.File.Delete(Datei)
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Die Ferientermine konnten nicht aus dem Internet geladen werden.")
            Return False
        End Try

        ' A file holding only comments or blank lines returns False without changing the database.
        If Liste.Count = 0 Then
            class_Fehler.Fehler("Die geladene Datei enthält keine Ferientermine.")
            Return False
        End If

        M_Prog.oDB.Conn.Open()
        Dim tr As OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction
        Try
            ' die vorhandenen Ferien der geladenen Bundesländer und Jahre werden ersetzt
            Dim Erledigt As New List(Of String)
            ' Each Bundesland/year pair is deleted once. The key is lowercased, so "Bayern" and
            ' "bayern" in the file count as one pair.
            For Each oFe As cFerien In Liste
                If Erledigt.Contains(oFe.BuLa.ToLower & "|" & oFe.Jahr.ToString) Then Continue For
                Erledigt.Add(oFe.BuLa.ToLower & "|" & oFe.Jahr.ToString)
                Dim del As New OleDb.OleDbCommand("DELETE FROM Ferien WHERE txt_BuLa = @BuLa AND int_Jahr = @Jahr", M_Prog.oDB.Conn, tr)
                del.Parameters.Add("@BuLa", OleDb.OleDbType.VarChar).Value = oFe.BuLa
                del.Parameters.Add("@Jahr", OleDb.OleDbType.SmallInt).Value = oFe.Jahr
                del.ExecuteNonQuery()
            Next
            For Each oFe As cFerien In Liste
                ' Each entry is saved in mode "n" inside the same transaction, so the deletes and
                ' inserts commit or roll back together.
                oFe.DatenSpeichernInDB("n", tr)
            Next
            tr.Commit()
            M_Prog.oDB.Conn.Close()
        Catch ex As Exception
            tr.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            class_Fehler.Fehler(ex, "Class_Ferien > FerienAusInternetAktualisieren")
            Return False
        End Try

        ' Runs only after the commit and after Conn is closed, because this method opens Conn
        ' itself.
        FerienInKalenderlisteSchreiben()
        Return True
    End Function

End Class
