''' <summary>
''' Shows a modal dialog that creates, edits or deletes one vacation record held in a cUrlaub
''' object. Aufruf stores the ID and mode, and DatenEinlesen puts the start values into the
''' controls' Tag properties, which oForm.TagToSTE carries over. ENDE reads them back through
''' oForm.STEtoTag. While the dialog is open, each change of either date recounts the vacation days.
''' ENDE writes the record and the vacation flags in Kalenderliste in one transaction and sets
''' Result only after a successful commit, so a failed save leaves the dialog open and Result
''' unchanged.
''' </summary>
Public Class Form_Urlaub
    Private ID As System.Guid
    Private Aenderart As Char
    Private oForm As New Class_Fenster(Me)
    Private oU As New cUrlaub
    ''' <summary>
    ''' "c" bleibt stehen, wenn das Formular ohne OK geschlossen wird.
    ''' </summary>
    Private Result As Char = "c"c
    ''' <summary>
    ''' Stays True while Aufruf fills the controls, so the ValueChanged handler does not recount
    ''' during setup; Aufruf then counts once itself.
    ''' </summary>
    Private Start As Boolean = True

    ''' <summary>
    ''' c=Cancel, sonst die Änderungsart (n, ä, l)
    ''' </summary>
    Public ReadOnly Property Get_Result() As Char
        Get
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Standardaufruf, modal. Bei "n" gelten die vorher gesetzten numiJahr.Value und Dat_Erster.Tag.
    ''' </summary>
    ''' <param name="ID_">ID des Urlaubs (bei "n" Guid.Empty)</param>
    ''' <param name="AenderArt_">"n"=neu anlegen; "ä"=ändern; "l"=löschen</param>
    Public Sub Aufruf(ByVal ID_ As System.Guid, ByVal AenderArt_ As Char)
        ID = ID_
        Aenderart = AenderArt_
        oForm.FormStarten()
        DatenEinlesen()

        If Aenderart = "ä" Then Me.Text &= " ändern"
        If Aenderart = "l" Then Me.Text &= " LÖSCHEN"
        If Aenderart = "n" Then Me.Text &= " neu anlegen"

        If Aenderart = "n" Then
            but_Loeschen.Visible = False
        End If
        If Aenderart = "l" Then
            but_Loeschen.Visible = False
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren()
            numiJahr.Enabled = False
            Me.ActiveControl = but_Abbrechen
        End If

        Start = False
        TageAnzeigen()
        Me.ShowDialog()
    End Sub

    Private Sub DatenEinlesen()
        If Aenderart = "n" Then
            ' Vorgaben des Aufrufers übernehmen; der letzte Tag beginnt mit dem ersten
            numiJahr.Tag = CInt(numiJahr.Value)
            ' Without a value from the caller, a new vacation starts today.
            If Dat_Erster.Tag Is Nothing Then Dat_Erster.Tag = Today
            Dat_Letzter.Tag = Dat_Erster.Tag
        Else
            ' Edit and delete both load the stored record, so oU already holds the ID that ENDE
            ' uses to clear flags and to save or delete.
            oU.DatenLesenAusDB(ID)
            numiJahr.Tag = oU.Jahr
            Dat_Erster.Tag = oU.Erster
            Dat_Letzter.Tag = oU.Letzter
        End If
        oForm.TagToSTE()
    End Sub

    ''' <summary>
    ''' Urlaubstage im Zeitraum: ohne freie Wochentage (M_Prog.FreieTage) und ohne arbeitsfreie Feiertage.
    ''' </summary>
    Private Function UrlaubstageZaehlen(ByVal Von As Date, ByVal Bis As Date) As Integer
        ' Loads the work-free holidays in the range, then counts every day from Von to Bis
        ' inclusive unless its weekday is marked in FreieTage or it is one of those holidays.
        ' Example: Monday to Sunday, with Saturday and Sunday marked free and a holiday on
        ' Wednesday, gives 7 - 2 - 1 = 4. If Von is after Bis, the result is 0.
        Dim Feiertage As New List(Of Date)
        Dim cmd As New OleDb.OleDbCommand("SELECT dat_Datum FROM Kalenderliste WHERE jn__ArbeitsfreierFT = True AND dat_Datum >= @Von AND dat_Datum <= @Bis", oDB.Conn)
        cmd.Parameters.Add("@Von", OleDb.OleDbType.Date).Value = Von
        cmd.Parameters.Add("@Bis", OleDb.OleDbType.Date).Value = Bis
        If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
        Try
            Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' Only the date part is kept so that Contains matches the midnight dates of
                    ' the loop; both callers pass Von already cut to .Date.
                    Feiertage.Add(CDate(dr(0)).Date)
                End While
            End Using
        Finally
            oDB.Conn.Close()
        End Try

        Dim Anzahl As Integer = 0
        Dim d As Date = Von
        While d <= Bis
            If Not M_Prog.FreieTage(d.DayOfWeek) AndAlso Not Feiertage.Contains(d) Then Anzahl += 1
            d = d.AddDays(1)
        End While
        Return Anzahl
    End Function

    Private Sub TageAnzeigen()
        If Dat_Letzter.Value.Date < Dat_Erster.Value.Date Then
            lbl_Tage.Text = ""
        Else
            lbl_Tage.Text = UrlaubstageZaehlen(Dat_Erster.Value.Date, Dat_Letzter.Value.Date).ToString & " Urlaubstage"
        End If
    End Sub

    Private Sub Dat_Erster_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dat_Erster.ValueChanged, Dat_Letzter.ValueChanged
        If Start Then Exit Sub
        TageAnzeigen()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        If MessageBox.Show("Urlaub wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
            Exit Sub
        End If
        ' In delete mode, ENDE skips validation and reports "l" as the result.
        Aenderart = "l"c
        ENDE()
    End Sub

    ''' <summary>
    ''' Speichert den Urlaub und seine Kennzeichen in der Kalenderliste in einer Transaktion.
    ''' </summary>
    Private Sub ENDE()
        ' Deleting needs no form values; the other modes validate first and leave the dialog open
        ' if the range is reversed.
        If Aenderart <> "l" Then
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
            With oU
                .Jahr = CInt(numiJahr.Tag)
                .Erster = CDate(Dat_Erster.Tag).Date
                .Letzter = CDate(Dat_Letzter.Tag).Date
                .TagefuerJahrA = UrlaubstageZaehlen(.Erster, .Letzter)
            End With
        End If

        oDB.Conn.Open()
        Dim oTrans As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            Dim cmd As OleDb.OleDbCommand
            ' alte Kennzeichen dieses Urlaubs entfernen
            If Aenderart <> "n" Then
                cmd = New OleDb.OleDbCommand("UPDATE Kalenderliste SET jn__Urlaub = False, ID__Urlaub = Null WHERE ID__Urlaub = @ID", oDB.Conn, oTrans)
                cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = oU.ID
                cmd.ExecuteNonQuery()
            End If

            ' bei "n" vergibt DatenSpeichernInDB die neue ID
            oU.DatenSpeichernInDB(Aenderart, oTrans)

            ' Marking follows the save, so the days get the ID the record holds after saving;
            ' every date from Erster to Letzter inclusive is flagged, free days and holidays
            ' included.
            If Aenderart <> "l" Then
                cmd = New OleDb.OleDbCommand("UPDATE Kalenderliste SET jn__Urlaub = True, ID__Urlaub = @ID WHERE dat_Datum >= @Von AND dat_Datum <= @Bis", oDB.Conn, oTrans)
                cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = oU.ID
                cmd.Parameters.Add("@Von", OleDb.OleDbType.Date).Value = oU.Erster
                cmd.Parameters.Add("@Bis", OleDb.OleDbType.Date).Value = oU.Letzter
                cmd.ExecuteNonQuery()
            End If

            oTrans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch ex As Exception
            ' The rollback undoes the flag changes together with the record; Result keeps its
            ' value and the dialog stays open.
            oTrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            class_Fehler.Fehler(ex, "Form_Urlaub > ENDE")
            Exit Sub
        End Try

        ' The caller sees the final mode, which is "l" even when the dialog was opened for editing
        ' and Löschen was pressed.
        Result = Aenderart
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub

    Private Function Validierung() As Boolean
        Dim Von As Date = CDate(Dat_Erster.Tag).Date
        Dim Bis As Date = CDate(Dat_Letzter.Tag).Date
        If Bis < Von Then
            class_Fehler.Validierungsfehler(Dat_Letzter, 0, "bis", "der letzte Urlaubstag liegt vor dem ersten")
            Return False
        End If
        Return True
    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"c
        Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)
    End Sub

End Class
