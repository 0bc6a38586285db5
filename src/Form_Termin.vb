''' <summary>
''' Edits one calendar entry, which can be a task, an appointment or both, or a whole recurring
''' appointment series. Callers enter through one of the Aufruf methods. These set ID and the mode
''' character AenderArt and run Start. Start reads the stored row through oAT, may ask whether the
''' series is meant and then read it through oTWH, and adjusts the controls for the mode. Values are
''' staged in each control's Tag and handed to oForm.TagToSTE. ENDE calls oForm.STEtoTag, reads the
''' Tags back, validates them and writes either the single row or the series plus all its generated
''' rows. Callers read Result and ID once the form has closed.
''' </summary>
Public Class Form_Termin

    ''' <summary>
    ''' Stays "c" unless ENDE finishes. ENDE then stores the mode character, so a caller can tell a
    ''' cancel from a save or a delete.
    ''' </summary>
    Public Result As Char = "c"
    Public ID As Guid
    Private AenderArt As Char
    ''' <summary>
    ''' Read once in the Shown handler. While it is False, the date staged in dat_Termin.Tag
    ''' replaces dat_Termin.Value.
    ''' </summary>
    Public jnFormDatumNachAufruf As Object = False
    ''' <summary>
    ''' Built with this form, and used for start-up, for locking the controls and for moving values
    ''' between the controls and their Tags.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds the single entry being edited. WHTermineInTabelleAufTermSchreiben also reuses it as
    ''' the buffer for every generated occurrence, and ENDE sets it to Nothing.
    ''' </summary>
    Private oAT As New cAufTerm
    ''' <summary>
    ''' Holds the series record. It is filled only when a series is read or written.
    ''' </summary>
    Private oTWH As New cTerminWH
    ''' <summary>
    ''' Guid.Empty in any of these three IDs means no person, project or link is attached.
    ''' </summary>
    Private ID_Person As Guid = Guid.Empty
    Private ID_Projekt As Guid = Guid.Empty
    Private ID_Link As Guid = Guid.Empty
    ''' <summary>
    ''' Tells whether the edit concerns the whole series. Start sets it, and ENDE overwrites it from
    ''' chk_WH before saving.
    ''' </summary>
    Private WHTermin As Boolean = False
    Dim f As New Form_DetailAufgaben
    '-----------------------------
    'STANDARDPROZEDUREN
    '1. Sub Aufruf
    '2. FormStarten
    '3. StartValidierung
    '4. Listen_Laden
    '5. DatenEinlesen_1Termin oder ..._WH
    '6. ENDE
    '------------------------------
    Public Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As Char, ByVal IDProjekt As Guid, ByVal sProjBez As String)
        ' Same as the two-argument overload, but it also presets the project and pre-ticks the
        ' task checkbox before Start runs. Mode "i" opens non-modally; every other mode opens as a
        ' dialog.
        ID = ID_
        AenderArt = AenderArt_
        ID_Projekt = IDProjekt
        ' Keeps at most the first 50 characters; shorter names pass unchanged.
        lbl_Projekt.Text = Mid(sProjBez, 1, 50)
        chk_Aufgabe.Checked = True
        Start(True)
        If AenderArt = "i" Then
            WHTermin = False
            ' Manual positioning puts the form flush with the bottom-right corner of the working
            ' area, so it does not cover the main window's centre.
            Me.StartPosition = FormStartPosition.Manual
            Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
            Me.Show()
        Else
            Me.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' General entry point. It asks about the series in Start, except in mode "i", and shows the
    ''' form modally except in mode "i".
    ''' </summary>
    Public Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As Char)
        ID = ID_
        AenderArt = AenderArt_
        Start(True)
        If AenderArt <> "i" Then
            Me.ShowDialog()
        Else
            WHTermin = False
            Me.StartPosition = FormStartPosition.Manual
            Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
            Me.Show()
        End If
    End Sub
    ''' <summary>
    ''' Passes False to Start, so an occurrence opened from the task list is always edited alone,
    ''' without the series question.
    ''' </summary>
    Public Sub Aufruf_aus_Aufgabenliste(ByVal ID_ As Guid, ByVal AenderArt_ As Char)
        ID = ID_
        AenderArt = AenderArt_
        Start(False)
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Prepares the form without showing it. The caller decides how to continue, for example by
    ''' calling ENDE-triggering buttons or showing it itself.
    ''' </summary>
    Public Sub AufrufDragDropA2T(ByVal ID_ As Guid, ByVal AenderArt_ As Char)
        ID = ID_
        AenderArt = AenderArt_
        Start(False)
    End Sub

    ''' <summary>
    ''' The order matters. Lists need a selected index before data is read, and the single row must
    ''' be read before the series question, because oAT.Art decides whether to ask and oAT.WH names
    ''' the series to load.
    ''' </summary>
    Private Sub Start(ByVal WHAbfrage As Boolean)
        oForm.FormStarten()
        StartValidierung()
        Listen_Laden()
        ' Limits the form to 450 pixels wide and 1000 high.
        Me.MaximumSize = New Size(450, 1000)
        DatenEinlesen_1Termin()
        ' Pending items ("i") are always treated as single entries.
        If AenderArt = "i" Then WHAbfrage = False
        'Bestimmen,ob nur 1 Termin oder WH-Serie
        If WHAbfrage Then
            ' Only existing rows with Art 1, the value given to generated series occurrences, can
            ' stand for a series.
            If AenderArt <> "n" And oAT.Art = 1 Then
                Dim frmWHAbfrage As New Form_WHAbfrage
                frmWHAbfrage.ShowDialog()
                If frmWHAbfrage.Serie = False Then
                    WHTermin = False
                Else
                    WHTermin = True
                    DatenEinlesen_WH()
                End If
            End If
        Else
            WHTermin = False
        End If
        Ueberschrift()
        ' An existing entry cannot be turned into a series or back, so the series checkbox is
        ' locked.
        If AenderArt <> "n" Then
            chk_WH.Enabled = False
            chk_Aufgabe.TabStop = True
        End If
        ' New entry: no delete button, start date today, appointment date AktDatum only if the
        ' caller left the picker empty, and priority B.
        If AenderArt = "n" Then     'N E U
            but_Loeschen.Visible = False
            dat_Start.Text = Today.ToShortDateString
            If dat_Termin.Text = "" Then
                dat_Termin.Value = AktDatum
            End If
            com_Prio.Text = "B"
            chk_Aufgabe.TabStop = False
        End If
        ' Delete mode shows the question and locks every input. OK then runs ENDE with "l", which
        ' skips validation.
        If AenderArt = "l" Then
            but_Loeschen.Visible = False
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren()
            Me.ActiveControl = but_Abbrechen
        End If
        ' View mode hides OK and delete. Only marking as done remains, and only while the entry is
        ' still open.
        If AenderArt = "a" Or AenderArt = "aä" Then
            but_Loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren()
            If chk_erledigt.Checked = False Then but_erledigt.Visible = True
        End If
        ' In edit and pending modes, a done entry shows the done marker; otherwise the done button
        ' is offered.
        If AenderArt = "ä" Or AenderArt = "i" Then
            If chk_erledigt.Checked = True Then
                chk_erledigt.Visible = True
                Pic_erledigt.Visible = True
            End If
            If chk_erledigt.Checked = False Then but_erledigt.Visible = True
        End If
        ' Mirrors lbl_Person_TextChanged, because that event does not fire when the label text
        ' never changed during start-up.
        If lbl_Person.Text <> "" Then
            but_AnzPers.Enabled = True
            but_Person_Loeschen.Enabled = True
        Else
            but_AnzPers.Enabled = False
            but_Person_Loeschen.Enabled = False
        End If
        If lbl_Projekt.Text <> "" Then
            but_AnzProjekt.Enabled = True
            but_Projekt_Loeschen.Enabled = True
        Else
            but_AnzProjekt.Enabled = False
            but_Projekt_Loeschen.Enabled = False
        End If
        ' When the whole series is edited, the occurrence-only fields (done state, task or
        ' appointment type) are hidden or locked.
        If WHTermin Then
            chk_WH.Enabled = False
            but_erledigt.Visible = False
            chk_Aufgabe.Enabled = False
            chk_Termin.Enabled = False
            chk_erledigt.Visible = False
            Pic_erledigt.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Matches the 1 to 50 length that Validierung checks for txt_Text.
    ''' </summary>
    Private Sub StartValidierung()
        txt_Text.MaxLength = 50
    End Sub
    ''' <summary>
    ''' Index 0 gives every list a value. DatenFromFormToObj reads com_Farbe.SelectedItem without
    ''' checking for Nothing.
    ''' </summary>
    Private Sub Listen_Laden()
        com_WHNr.SelectedIndex = 0
        com_WHZR.SelectedIndex = 0
        com_Farbe.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads the AufTerm row for ID into the Tags. Person and project names and the link text come
    ''' from separate lookups. New entries have no row, so it returns at once.
    ''' </summary>
    Private Sub DatenEinlesen_1Termin()
        If AenderArt = "n" Then Exit Sub
        oAT.DatenLesenAusDB(Me.ID)
        'Tag-Property anstelle von .Text verwendet, damit Font nicht verändert wird.
        With oAT
            chk_Termin.Tag = .Termin
            chk_Aufgabe.Tag = .Aufgabe
            dat_Termin.Tag = .Datum
            comhAB.Tag = .ab
            comhBis.Tag = .bis
            dat_Start.Tag = .Start
            dat_Ende.Tag = .Ende
            txt_Text.Tag = .Text
            txt_Memo.Tag = .Memo
            chk_erledigt.Tag = .erledigt
            com_Prio.Tag = .Prio
            ID_Projekt = .Projekt
            ID_Person = .Adresse
            ' A start time equal to the empty date (the literal has no date part) means no time
            ' was stored. DatenFromFormToObj writes exactly that value when "ohne Zeit" is ticked.
            If .ab = #12:00:00 AM# Then
                chk_ohneZeit.Checked = True
            End If
            Dim o As Object
            If ID_Person <> Guid.Empty Then
                ' Trim removes the space left when the first or last name is blank. For example,
                ' an empty first name gives " Meyer", which becomes "Meyer".
                o = DB_Scalar("Select txt_Vorname + ' ' + txt_Name as Name FROM Adressen WHERE ID = {Guid {" & ID_Person.ToString & "}}", oDB.Conn)
                If Not o Is Nothing Then
                    lbl_Person.Tag = Trim(o.ToString) 'Tag wird verwendet, damit der Font nicht auch verändert wird.
                End If
            End If
            If ID_Projekt <> Guid.Empty Then
                o = DB_Scalar("Select txt_Projekt FROM Projekte WHERE ID = {Guid {" & ID_Projekt.ToString & "}}", oDB.Conn)
                If Not o Is Nothing Then
                    lbl_Projekt.Tag = Trim(o.ToString) 'Tag wird verwendet, damit der Font nicht auch verändert wird.
                End If
            End If
            Dim i As Integer
            Dim b As Byte
            ' Colour items begin with their number. For example, Farbe 3 selects the first item
            ' whose text starts with "3". If nothing matches, the index 0 set in Listen_Laden
            ' stays.
            For i = 0 To com_Farbe.Items.Count - 1
                b = .Farbe
                If b.ToString = com_Farbe.Items(i).ToString.Substring(0, 1) Then
                    com_Farbe.SelectedItem = com_Farbe.Items(i)
                    Exit For
                End If
            Next
            ID_Link = .Link
            ' lbl_Link keeps its text when the lookup returns Nothing.
            Dim lo As Object = DB_Scalar("SELECT txt_Text FROM Links WHERE ID={Guid {" & ID_Link.ToString & "}}", oDB.Conn)
            If Not IsNothing(lo) Then lbl_Link.Text = lo.ToString
        End With
        ' Runs once, after every Tag has been staged.
        oForm.TagToSTE()
    End Sub

    ''' <summary>
    ''' Must run after DatenEinlesen_1Termin, because the series ID comes from oAT.WH. It overwrites
    ''' the occurrence's Tags with series values, and a series is always appointment-only. Priority,
    ''' task dates and done state keep the occurrence's values.
    ''' </summary>
    Private Sub DatenEinlesen_WH()
        If AenderArt = "n" Then Exit Sub
        oTWH.DatenLesenAusDB(oAT.WH)
        'Tag-Property anstelle von .Text verwendet, damit Font nicht verändert wird.
        With oTWH
            chk_Termin.Tag = True
            chk_Aufgabe.Tag = False
            chk_WH.Checked = True
            dat_Termin.Tag = .StartWH
            comhAB.Tag = .ab
            comhBis.Tag = .bis
            txt_Text.Tag = .Text
            txt_Memo.Tag = .Memo
            ID_Person = .Adresse
            If .ab = #12:00:00 AM# Then
                chk_ohneZeit.Checked = True
            End If
            Dim o As Object
            If ID_Person <> Guid.Empty Then
                o = DB_Scalar("Select txt_Vorname + ' ' + txt_Name as Name FROM Adressen WHERE ID = {Guid {" & ID_Person.ToString & "}}", oDB.Conn)
                If Not o Is Nothing Then
                    lbl_Person.Tag = Trim(o.ToString) 'Tag wird verwendet, damit der Font nicht auch verändert wird.
                End If
            End If
            ' Set directly on the control rather than through its Tag.
            chk_verschiebenAT.Checked = .verschiebenAT
            dat_EndeWH.Tag = .EndeWH
            'Intervall
            Dim s As String = .intervall.Substring(0, 1)
            ' intervall is one unit letter followed by the count. For example, "w2" shows "Wochen"
            ' with count 2. Any other letter leaves com_WHZR at its default index 0.
            If s = "t" Then
                com_WHZR.Text = "Tage"
            ElseIf s = "w" Then
                com_WHZR.Text = "Wochen"
            ElseIf s = "m" Then
                com_WHZR.Text = "Monate"
            End If
            ' Everything after the unit letter is the count, so "t14" gives "14".
            com_WHNr.Text = .intervall.Substring(1).ToString
            'Farbe
            Dim i As Integer
            Dim b As Byte
            For i = 0 To com_Farbe.Items.Count - 1
                b = .Farbe
                If b.ToString = com_Farbe.Items(i).ToString.Substring(0, 1) Then
                    com_Farbe.SelectedItem = com_Farbe.Items(i)
                    Exit For
                End If
            Next
            'Link
            ID_Link = .Link
            Dim lo As Object = DB_Scalar("SELECT txt_Text FROM Links WHERE ID={Guid {" & ID_Link.ToString & "}}", oDB.Conn)
            If Not IsNothing(lo) Then lbl_Link.Text = lo.ToString
        End With
        oForm.TagToSTE()
    End Sub

    Private Sub Form_Termin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'vom Aufrufer in Tag vorbelegte Daten übernehmen (außer er hat dat_Termin.Value selbst gesetzt)
        If jnFormDatumNachAufruf = False AndAlso IsDate(dat_Termin.Tag) AndAlso dat_Termin.Tag > Date.MinValue Then dat_Termin.Value = CDate(dat_Termin.Tag).Date
        ' The empty date in a Tag means "no date". Such a picker keeps its unchecked state;
        ' otherwise it is checked and set. Task start and end come from the staged Tags here, not
        ' from TagToSTE.
        For Each d As DateTimePicker In New DateTimePicker() {dat_Start, dat_Ende}
            If IsDate(d.Tag) AndAlso d.Tag > Date.MinValue Then d.Checked = True : d.Value = d.Tag
        Next
    End Sub

    ''' <summary>
    ''' Ticks the box and saves through the same path as OK. ENDE reads chk_erledigt.Tag only after
    ''' oForm.STEtoTag, so the tick is picked up.
    ''' </summary>
    Private Sub but_erledigt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_erledigt.Click
        chk_erledigt.Checked = True
        ENDE()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub
    ''' <summary>
    ''' After confirmation, the mode becomes "l". ENDE then deletes without validating the fields.
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim meldung As DialogResult
        meldung = MessageBox.Show("Wirklich löschen?", "Löschen", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Exclamation)
        If meldung = Windows.Forms.DialogResult.Yes Then
            Me.AenderArt = "l"
            ENDE()
        End If
    End Sub
    ''' <summary>
    ''' Saves according to the mode. WHTermin is taken from chk_WH here. For existing entries that
    ''' box is locked and was ticked only by DatenEinlesen_WH, so the start-up choice stands; for
    ''' new entries the user's tick decides.
    ''' </summary>
    Private Sub ENDE()
        Dim Aktualisieren As Boolean = False
        'Für Änderung Anstehende wird AenderArt ('i') später auch auf 'ä' (geändert)geändert:
        If AenderArt = "i" Then Aktualisieren = True
        'Serienwiederholung?
        WHTermin = chk_WH.Checked
        'Daten in Objekt übernehmen
        'Validierung
        If AenderArt <> "l" Then
            ' Deleting skips both the Tag refresh and validation, so invalid field contents never
            ' block a delete. A failed validation leaves the form open with Result unchanged.
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
        End If
        If Aktualisieren Then AenderArt = "ä"

        ' A single entry, including one occurrence of a series, is copied from the Tags and saved
        ' with the mode character, which covers "n", "ä" and "l".
        If WHTermin = False Then
            DatenFromFormToObj()
            oAT.DatenSpeichernInDB(AenderArt)
        End If
        ' Deleting the item also deletes its row in Links, unless it is one occurrence of a series.
        If AenderArt = "l" Then 'Link löschen
            If ID_Link <> Guid.Empty AndAlso (WHTermin OrElse oAT.Art <> 1) Then
                Dim i As Integer = db_ExecuteNonQuery("DELETE FROM Links WHERE ID={Guid {" & ID_Link.ToString & "}}", M_Prog.oDB.Conn)
            End If
        End If
        ' The series row and all generated rows are written under one transaction, so either all
        ' of them change or none does.
        If WHTermin Then
            'in DB schreiben (innerhalb einer Transaktion)
            oDB.Conn.Open()
            ' The connection is opened here explicitly because BeginTransaction needs an open
            ' connection. Both branches below close it again.
            Dim TR As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
            Try
                DatenFromFormToObj_WH()
                oTWH.DatenSpeichernInDB(AenderArt, TR)  'speichert die WH-Serie als 1 Termin in die WH-Tabelle
                WHTermineInTabelleAufTermSchreiben(oTWH.ID, AenderArt, TR) 'speichert die WH-Serie als x Termine in die AufTerm-Tabelle
                TR.Commit()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Catch ex As Exception
                ' Any exception from either step, including one leaving the generator's Finally,
                ' undoes the whole series write. The form then stays open with Result still
                ' unchanged.
                TR.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                'Fehler
                class_Fehler.Fehler(ex, "Form_Termin > ENDE oder WHTermineInTabelleAufTermSchreiben")
                Exit Sub
            End Try
        End If
        ' Only reached after a successful save, so a caller seeing a mode character in Result can
        ' rely on the database having been written.
        Result = AenderArt
        If AenderArt = "n" Then ID = oAT.ID
        ' oAT and oTWH are dropped, so ENDE must not run a second time on this instance. The form
        ' is closed (a dialog is only hidden), and the caller still reads Result and ID.
        oAT = Nothing
        oTWH = Nothing
        ' After a pending item has been saved, the main window's refresh handler is called
        ' directly with empty arguments so its lists show the change.
        If Aktualisieren Then
            fMain.AktualisierenToolStripMenuItem_Click(Nothing, Nothing)
        End If
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub
    ''' <summary>
    ''' Rebuilds every AufTerm row of series IDWH. Existing rows are deleted first, and then one row
    ''' is written for each date from oTWH.StartWH, stepping by the interval, up to the clamped end
    ''' date. Every write uses TR, so it belongs to the caller's transaction.
    ''' </summary>
    Public Sub WHTermineInTabelleAufTermSchreiben(ByVal IDWH As Guid, ByVal AenderArt As String, ByRef TR As OleDb.OleDbTransaction)
        Dim IntervallIndex As Integer = -1
        Dim DatumT As DateTime
        ' The interval string splits into unit letter and count. For example, "m3" gives "m" and
        ' "3". The count stays a string and is converted implicitly in the arithmetic below.
        Dim Intervall As String = oTWH.intervall.Substring(0, 1)
        Dim IntervallAnzahl As String = oTWH.intervall.Substring(1)
        ' New series have no rows yet, so only changes and deletes clear the old ones.
        If AenderArt <> "n" Then
            'Erst einmal alle Termine löschen:
            Dim SQL As String = "DELETE FROM AufTerm WHERE ID__WH={Guid {" & IDWH.ToString & "}}"
            Dim i = db_ExecuteNonQuery(SQL, oDB.Conn, TR)
        End If
        'Warten-Fenster
        Dim f As New Form_warten("bitte warten ..")
        ' DoEvents lets the wait window paint before the loop starts. In delete mode it is closed
        ' again at once, because deleting the rows was all there was to do.
        f.Show()
        System.Windows.Forms.Application.DoEvents()
        'Neue Termine speichern
        If AenderArt = "l" Then f.Ende() : Exit Sub
        Try
            ' Clamps the generation window to 2001-01-01 through 2100-12-31. An empty start or end
            ' counts as unbounded. For example, an end date in 2150 stops at 2100-12-31.
            Dim StartWH, EndeWH As DateTime
            'Zeiträume überprüfen
            If oTWH.StartWH = #12:00:00 AM# Then
                StartWH = #1/1/2001#
            ElseIf oTWH.StartWH < #1/1/2001# Then
                StartWH = #1/1/2001#
            Else
                StartWH = oTWH.StartWH
            End If
            If oTWH.EndeWH = #12:00:00 AM# Then
                EndeWH = #12/31/2100#
            ElseIf oTWH.EndeWH < #12/31/2100# Then
                EndeWH = oTWH.EndeWH
            Else
                EndeWH = #12/31/2100#
            End If
            'Termine schreiben
            Dim jahr As Integer = 2001
            ' Stepping always starts from the unclamped series start. Dates before the clamped
            ' start are computed but not saved, at the check below.
            Dim DatumTErsterTermin As DateTime = oTWH.StartWH
            DatumT = DatumTErsterTermin
            IntervallIndex = -1
            ' Each date is computed from the first one, not from the previous date, so month steps
            ' do not drift. For example, monthly from 31 January gives February's last day, then
            ' 31 March.
            Do
                IntervallIndex += 1
                ' Examples: "w2" at index 3 adds 7*3*2 = 42 days; "t1" at index 5 adds 5 days;
                ' "j1" at index 2 adds 2 years.
                Select Case Intervall
                    Case "t"
                        DatumT = DatumTErsterTermin.AddDays(IntervallIndex * IntervallAnzahl)
                    Case "w"
                        DatumT = DatumTErsterTermin.AddDays(7 * IntervallIndex * IntervallAnzahl)
                    Case "m"
                        DatumT = DatumTErsterTermin.AddMonths(IntervallIndex * IntervallAnzahl)
                    Case "j"
                        DatumT = DatumTErsterTermin.AddYears(IntervallIndex * IntervallAnzahl)
                End Select
                ' Verschieben der Wiederholung (nur beim Typ TAGE!!!)
                '  - Nur beim Intervalltyp Tage (täglich oder 2-tägig ..)
                If oTWH.verschiebenAT AndAlso "t" = Intervall AndAlso ("1" = IntervallAnzahl Or "2" = IntervallAnzahl) Then
                    If DatumT.DayOfWeek = DayOfWeek.Saturday Or DatumT.DayOfWeek = DayOfWeek.Sunday Then GoTo nächterTermin
                    Dim obj As Object = DB_Scalar("Select jn__ArbeitsfreierFT FROM Kalenderliste Where dat_Datum=" & DatumInSQL(DatumT), oDB.Conn, TR)
                    If Not obj Is Nothing AndAlso obj = True Then GoTo nächterTermin
                End If
                ' Other intervals, and daily dates that got past the check above, are moved
                ' forward one day at a time. They move while FreieTage marks the weekday or
                ' Kalenderliste flags the date as a holiday. Both checks repeat until a day passes
                ' both.
                Dim nächsterTagTesten As Boolean = True
                If oTWH.verschiebenAT Then
                    While nächsterTagTesten
                        nächsterTagTesten = False
                        If FreieTage(DatumT.DayOfWeek) Then
                            DatumT = DatumT.AddDays(1)
                            nächsterTagTesten = True
                        End If
                        Dim obj As Object = DB_Scalar("Select jn__ArbeitsfreierFT FROM Kalenderliste Where dat_Datum=" & DatumInSQL(DatumT), oDB.Conn, TR)
                        If Not obj Is Nothing AndAlso obj = True Then
                            DatumT = DatumT.AddDays(1)
                            nächsterTagTesten = True
                        End If
                    End While
                End If


                ' Tested after shifting, so a date pushed past the end finishes the series.
                If DatumT > EndeWH Then Exit Do
                If DatumT >= StartWH Then
                    ' oAT is refilled completely for every occurrence, so no value from the entry
                    ' read at start-up carries over. The fixed values are priority C, appointment
                    ' only, not done, and no task end.
                    With oAT
                        'Serienwiederholung
                        .WH = IDWH
                        .ab = oTWH.ab
                        .Adresse = oTWH.Adresse
                        .Aufgabe = False
                        .bis = oTWH.bis
                        .Datum = DatumT
                        .Ende = Nothing
                        .erledigt = False
                        .Memo = oTWH.Memo
                        .Prio = "C"
                        .Projekt = oTWH.projekt
                        .SortArt = 3 'Termine
                        .Start = oTWH.StartWH
                        .Termin = True
                        .Text = oTWH.Text
                        ' Art 1 marks the row as a series occurrence. Start checks this value
                        ' before asking whether to edit the series.
                        .Art = 1 'Wiederholung
                        .Farbe = oTWH.Farbe
                        .Link = oTWH.Link
                    End With
                    ' Saved as new each time. The earlier rows were removed above, so a change
                    ' produces a fresh set.
                    oAT.DatenSpeichernInDB("n", TR)
                End If
                'Warten-Fenster
                System.Windows.Forms.Application.DoEvents()
nächterTermin:
            Loop Until DatumT > EndeWH
        Finally
            ' Closes the wait window even when a save fails. The exception still reaches ENDE,
            ' which rolls back.
            f.Ende()
        End Try
    End Sub

    ''' <summary>
    ''' Stops at the first failed check and returns False. Each check reports its own message,
    ''' either through the validator (a non-empty return means failure) or through class_Fehler.
    ''' </summary>
    Private Function Validierung() As Boolean
        Validierung = False
        Dim v As New Validierung
        If v.Pruefe_Text(txt_Text, True, 1, 50) <> "" Then Exit Function
        ' Only compares task dates when both pickers are checked. Time of day is ignored, so the
        ' same start and end day passes.
        If dat_Start.Checked And dat_Ende.Checked Then
            If CType(dat_Ende.Tag, Date).Date < CType(dat_Start.Tag, Date).Date Then
                class_Fehler.Validierungsfehler(dat_Ende, 1, "erledigen bis", "darf nicht vor 'Aufgabe ab' liegen.")
                Exit Function
            End If
        End If
        If chk_Termin.Checked Then
            If chk_ohneZeit.Checked = False Then
                If IsDate(comhAB.Tag) = False Then
                    class_Fehler.Validierungsfehler(comhAB, 1, "ab", "Kein gültiges Datum erfaßt.")
                    Exit Function
                End If
                If IsDate(comhBis.Tag) = False Then
                    class_Fehler.Validierungsfehler(comhBis, 1, "bis", "Kein gültiges Datum erfaßt.")
                    Exit Function
                End If
                ' An end equal to the start is allowed; only an end earlier than the start is
                ' rejected.
                If comhAB.Tag > comhBis.Tag Then
                    class_Fehler.Validierungsfehler(comhBis, 1, "bis", "BIS liegt vor AB")
                    Exit Function
                End If
            End If
        End If
        ' Series checks. Integer.MinValue in txtiWHAnzahl.Tag means no count was entered.
        If chk_WH.Checked Then
            If v.Pruefe_GanzZahl(txtiWHAnzahl, False, 2, 1, 30000) <> "" Then Exit Function
            If dat_EndeWH.Checked AndAlso dat_EndeWH.Value.Date < dat_Termin.Value.Date Then
                class_Fehler.Validierungsfehler(dat_EndeWH, 1, "bis inkl.", "darf nicht vor " & dat_Termin.Value.ToShortDateString & " liegen.")
                Exit Function
            End If
            ' A series ends either after a count or at a date, never both.
            If dat_EndeWH.Checked And IsNumeric(txtiWHAnzahl.Text) Then
                class_Fehler.Validierungsfehler(dat_EndeWH, 1, "Wiederholen bis", "Bitte Anzahl der Wiederholungen ODER End-Datum anzeigen. Nicht beides erfassen!")
                Exit Function
            End If
            ' Day intervals under 7 are limited to about one year. The count is capped at Int(360
            ' / step), so step 1 allows 360 and step 5 allows 72. The end date may be at most 366
            ' days away, and one of the two must be given.
            If com_WHZR.Text.Substring(0, 1).ToLower = "t" And CInt(com_WHNr.Text) < 7 Then
                If txtiWHAnzahl.Tag <> Integer.MinValue And txtiWHAnzahl.Tag > Int(360 / CInt(com_WHNr.Text)) Then
                    class_Fehler.Validierungsfehler(txtiWHAnzahl, 1, "Anzahl Wiederholungen", "Bitte " & com_WHNr.Text & "-tägliche Wiederholungen auf " & Int(360 / CInt(com_WHNr.Text)).ToString & " Stück (= ca. 1 Jahr) begrenzen")
                    Exit Function
                End If
                If dat_EndeWH.Checked And DateDiff(DateInterval.Day, CType(dat_Termin.Tag, Date), CType(dat_EndeWH.Tag, Date)) > 366 Then
                    class_Fehler.Validierungsfehler(dat_EndeWH, 1, "Ende-Datum", "Bitte x-tägliche Wiederholungen auf 1 Jahr begrenzen.")
                    Exit Function
                End If
                If txtiWHAnzahl.Tag = Integer.MinValue And dat_EndeWH.Checked = False Then
                    class_Fehler.Validierungsfehler(dat_EndeWH, 1, "Wiederholungszeitraum", "Bitte x-tägliche Wiederholungen auf 1 Jahr begrenzen.")
                    Exit Function
                End If
            End If
        End If
        ' The memo is optional, up to 50000 characters.
        If v.Pruefe_Text(txt_Memo, False, 0, 50000) <> "" Then Exit Function
        v = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Copies the Tags into oAT. Fields of a type that is not ticked are reset: a non-task gets
    ''' priority B and empty task dates, and a non-appointment gets empty date and times. Errors are
    ''' reported and not passed on, so ENDE still saves what oAT holds.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
            With oAT
                .Termin = CType(chk_Termin.Tag, Boolean)
                .Aufgabe = CType(chk_Aufgabe.Tag, Boolean)
                If .Aufgabe Then
                    .Prio = com_Prio.Tag
                    .Start = CType(dat_Start.Tag, Date).Date
                    .Ende = CType(dat_Ende.Tag, Date)
                Else
                    .Prio = "B"
                    .Start = Nothing
                    .Ende = Nothing
                End If
                ' With "ohne Zeit", both time Tags are first set to the empty date, which
                ' DatenEinlesen_1Termin reads back as no time.
                If .Termin Then
                    If chk_ohneZeit.Checked Then
                        comhAB.Tag = Date.MinValue
                        comhBis.Tag = Date.MinValue
                    End If
                    .Datum = CType(dat_Termin.Tag, Date)
                    .ab = CType(comhAB.Tag, Date)
                    .bis = CType(comhBis.Tag, Date)
                    ' A range of exactly midnight to midnight on 1 January 2000 is also stored as
                    ' no time.
                    If .ab = #1/1/2000# AndAlso .bis = #1/1/2000# Then
                        .ab = Nothing
                        .bis = Nothing
                    End If
                Else
                    .Datum = Nothing
                    .ab = Nothing
                    .bis = Nothing
                End If
                .Text = CType(txt_Text.Tag, String)
                .Memo = CType(txt_Memo.Tag, String)
                .erledigt = CType(chk_erledigt.Tag, Boolean)
                .Projekt = ID_Projekt
                .Adresse = ID_Person
                .SortArt = 3
                .Link = ID_Link
                ' The colour is the first character of the selected item. Colour 0 becomes 5 for
                ' single entries, while series use 2 at the same point.
                .Farbe = com_Farbe.SelectedItem.Substring(0, 1)
                If .Farbe = 0 Then .Farbe = 5
            End With
        Catch ex As Exception
            'Fehler
            class_Fehler.Fehler(ex, "Form_Termin > DatenFromToObj")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the Tags into oTWH and derives the end date. It reports errors the same way as
    ''' DatenFromFormToObj.
    ''' </summary>
    Private Sub DatenFromFormToObj_WH()
        Try
            With oTWH
                If chk_ohneZeit.Checked Then
                    comhAB.Tag = Date.MinValue
                    comhBis.Tag = Date.MinValue
                End If
                .StartWH = CType(dat_Termin.Tag, Date)
                .ab = CType(comhAB.Tag, Date)
                .bis = CType(comhBis.Tag, Date)
                .Text = txt_Text.Tag
                .Memo = txt_Memo.Tag
                .Adresse = ID_Person
                .projekt = ID_Projekt
                ' Builds the format parsed in DatenEinlesen_WH. For example, "Wochen" with "2"
                ' becomes "w2".
                .intervall = com_WHZR.Text.Substring(0, 1).ToLower & com_WHNr.Text
                .verschiebenAT = chk_verschiebenAT.Checked
                .Farbe = com_Farbe.SelectedItem.Substring(0, 1)
                If .Farbe = 0 Then .Farbe = 2
                .Link = ID_Link
                ' A date from the end picker is taken first. A repetition count, if given,
                ' overrides it below.
                If dat_EndeWH.Tag > #12:00:00 AM# = True Then
                    .EndeWH = dat_EndeWH.Tag
                End If
                'Berechnen EndeWH: (Außer bei "jährlich", da EndeWH immer ausgefüllt ist oder erzwungen wird)
                If txtiWHAnzahl.Tag <> Integer.MinValue Then
                    ' The end is the start plus count times step. For example, 10 repetitions
                    ' every 3 days from 1 March end on 31 March. Because the generator also writes
                    ' index 0, this allows up to 11 dates.
                    Dim w As String = com_WHZR.Text.Substring(0, 1).ToLower
                    If w = "t" Then
                        .EndeWH = CType(dat_Termin.Tag, Date).AddDays(CDbl(txtiWHAnzahl.Tag) * CInt(com_WHNr.Text))
                    ElseIf w = "w" Then
                        .EndeWH = CType(dat_Termin.Tag, Date).AddDays(7 * CDbl(txtiWHAnzahl.Tag) * CInt(com_WHNr.Text))
                    ElseIf w = "m" Then
                        .EndeWH = CType(dat_Termin.Tag, Date).AddMonths(CInt(CDbl(txtiWHAnzahl.Tag) * CInt(com_WHNr.Text)))
                    ElseIf w = "j" Then
                        .EndeWH = CType(dat_Termin.Tag, Date).AddYears(CInt(CDbl(txtiWHAnzahl.Tag) * CInt(com_WHNr.Text)))
                    End If
                End If
            End With
        Catch ex As Exception
            'Fehler
            class_Fehler.Fehler(ex, "Form_Termin > DatenFromToObj_WH")
        End Try
    End Sub
    ''' <summary>
    ''' Closes without writing anything. Result "c" tells the caller nothing changed.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub

    Private Sub But_infoKurzbezeichnung_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The choice only reaches the database when the form is saved. Setting the label text triggers
    ''' lbl_Person_TextChanged, which enables the related buttons.
    ''' </summary>
    Private Sub but_Person_Wahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Person_Wahl.Click
        Dim frmAuswahl As New Form_Adressen
        frmAuswahl.Height = Me.Height
        frmAuswahl.Aufruf_AlsAuswahlListe()
        If frmAuswahl.Get_Result = "ok" Then  'Wahl
            ID_Person = frmAuswahl.Get_ResultID
            lbl_Person.Text = frmAuswahl.get_resultname
        End If
        frmAuswahl.Close()
        frmAuswahl.Dispose()
    End Sub
    ''' <summary>
    ''' Clearing the person takes effect on save, like a new choice.
    ''' </summary>
    Private Sub but_Person_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Person_Loeschen.Click
        ID_Person = Guid.Empty
        lbl_Person.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the linked person for editing in its own form. Nothing is opened when no person is
    ''' attached.
    ''' </summary>
    Private Sub but_PersAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_AnzPers.Click
        Dim frmAdressen As New Form_Adresse
        If ID_Person = Guid.Empty Then
            Exit Sub
        End If
        frmAdressen.Aufruf(ID_Person, "ä", Nothing, "")
        frmAdressen.Dispose()
    End Sub

    ''' <summary>
    ''' An empty label acts as the choose button; a filled one acts as the show button.
    ''' </summary>
    Private Sub lbl_Person_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Person.Click
        If lbl_Person.Text = "" Then
            but_Person_Wahl_Click(sender, e)
        Else
            but_PersAnzeigen_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as choosing a person. The project ID is only written on save.
    ''' </summary>
    Private Sub but_Projekt_Wahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Projekt_Wahl.Click
        Dim frmAuswahl As New Form_WahlAusListe
        frmAuswahl.Aufruf()
        If frmAuswahl.Get_Result = "ok" Then  'Wahl
            ID_Projekt = frmAuswahl.Get_ResultID
            lbl_Projekt.Text = frmAuswahl.get_resultname
        End If
        frmAuswahl.Close()
        frmAuswahl.Dispose()
    End Sub

    Private Sub but_Projekt_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Projekt_Loeschen.Click
        ID_Projekt = Guid.Empty
        lbl_Projekt.Text = ""
    End Sub

    Private Sub but_AnzProjekt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_AnzProjekt.Click
        Dim frmProjekt As New Form_Projekt
        If ID_Projekt = Guid.Empty Then
            Exit Sub
        End If
        frmProjekt.Aufruf(ID_Projekt, "ä", Nothing, False)
        frmProjekt.Dispose()
    End Sub

    Private Sub lbl_Projekt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Projekt.Click
        If lbl_Projekt.Text = "" Then
            but_Projekt_Wahl_Click(sender, e)
        Else
            but_AnzProjekt_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' An existing link opens for editing, and none opens a new one. Only the link dialog's Result
    ''' decides whether ID_Link and the label change: "ä" takes the edited link, "l" drops it, and
    ''' "n" takes a new one.
    ''' </summary>
    Private Sub but_LinkNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_LinkNeu.Click
        Dim frmLink As New Form_Link
        If ID_Link <> Guid.Empty Then
            frmLink.Aufruf(ID_Link, "ä", Nothing, False)
            If frmLink.Result = "ä" Then
                ID_Link = frmLink.ID
                lbl_Link.Text = frmLink.txt_sText.Text
            End If
            ' Assigning Nothing to a Guid gives Guid.Empty, the same "no link" value used
            ' elsewhere.
            If frmLink.Result = "l" Then
                ID_Link = Nothing
                lbl_Link.Text = ""
            End If
        Else
            frmLink.Aufruf(Nothing, "n", Nothing, False)
            If frmLink.Result = "n" Then
                ID_Link = frmLink.ID
                lbl_Link.Text = frmLink.txt_sText.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the stored path and hands it to Starten. Any failure is shown as a message instead of
    ''' ending the form.
    ''' </summary>
    Private Sub but_LinkAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_LinkAnzeigen.Click
        If ID_Link = Guid.Empty Then Exit Sub
        Dim uPfad As Object
        Try
            uPfad = DB_Scalar("SELECT txt_UrlPfad FROM Links WHERE ID={Guid {" & ID_Link.ToString & "}}", oDB.Conn)
            If Not IsNothing(uPfad) Then Starten(uPfad.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        End Try
    End Sub

    Private Sub lbl_Link_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Link.Click
        but_LinkAnzeigen_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The Links row is deleted at once, whether the form is later saved or cancelled. Only the
    ''' reference on the entry waits for the save.
    ''' </summary>
    Private Sub but_LinkLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_LinkLoeschen.Click
        If ID_Link <> Guid.Empty Then
            Dim i As Integer = db_ExecuteNonQuery("DELETE FROM Links WHERE ID={Guid {" & ID_Link.ToString & "}}", M_Prog.oDB.Conn)
            If i = 0 Then class_Fehler.Fehler("Link beim Linklöschen aus Aufgabe nicht gelöscht")
        End If
        ID_Link = Guid.Empty
        lbl_Link.Text = ""
    End Sub

    Private Sub chk_WH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WH.CheckedChanged
        GroupBox_WH.Visible = chk_WH.Checked
        If chk_WH.Checked Then
            GroupBox_WH.Visible = True
        Else
            GroupBox_WH.Visible = False
        End If
        Ueberschrift()
    End Sub

    ''' <summary>
    ''' Together with chk_Aufgabe_CheckedChanged, this keeps at least one of task and appointment
    ''' ticked. Unticking one ticks the other.
    ''' </summary>
    Private Sub chk_Termin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Termin.CheckedChanged
        If chk_Termin.Checked Then
            GroupBox_Termin.Visible = True
            chk_WH.Visible = True
            If AenderArt <> Nothing And AenderArt <> "n" Then chk_WH.Enabled = False
        Else
            GroupBox_Termin.Visible = False
            If chk_Aufgabe.Checked = False Then chk_Aufgabe.Checked = True 'Automatisch wieder als Aufgabe wählen
            chk_WH.Visible = False
        End If
        Position_Setzen()
        Ueberschrift()
    End Sub

    Private Sub chk_Aufgabe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Aufgabe.CheckedChanged
        If chk_Aufgabe.Checked Then
            GroupBox_Aufgabe.Visible = True
        Else
            GroupBox_Aufgabe.Visible = False
            If chk_Termin.Checked = False Then chk_Termin.Checked = True 'Automatisch wieder als Termin wählen

        End If
        Position_Setzen()
        Ueberschrift()
    End Sub

    ''' <summary>
    ''' When ticked, both times are preset to the next half hour on the fixed date 1 January 2000.
    ''' For example, 14:00 stays 14:00, 14:17 becomes 14:30 and 14:45 becomes 15:00. After 23:30 the
    ''' time becomes 00:00 on the same fixed date.
    ''' </summary>
    Private Sub chk_ganztaegig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneZeit.CheckedChanged
        Panel1.Visible = Not chk_ohneZeit.Checked
        If chk_ohneZeit.Checked Then
            com_Zeitraum.Text = ""
            Dim dd As DateTime
            Select Case Now.Minute
                Case 0
                    dd = New DateTime(2000, 1, 1, Now.Hour, 0, 0)
                Case 1 To 30
                    dd = New DateTime(2000, 1, 1, Now.Hour, 30, 0)
                Case 31 To 59
                    If Now.Hour = 23 Then
                        dd = New DateTime(2000, 1, 1, 0, 0, 0)
                    Else
                        dd = New DateTime(2000, 1, 1, Now.AddHours(1).Hour, 0, 0)
                    End If
            End Select
            comhAB.Text = Format(dd, "HH:mm")
            comhAB.Tag = dd
            comhBis.Text = Format(dd, "HH:mm")
            comhBis.Tag = dd
        End If
    End Sub

    ''' <summary>
    ''' A series can only be chosen for a new appointment that is not also a task.
    ''' </summary>
    Private Sub Position_Setzen()
        If chk_Termin.Checked And chk_Aufgabe.Checked = False Then
            chk_WH.Enabled = True
        Else
            chk_WH.Checked = False
            chk_WH.Enabled = False
        End If
        ' Before an Aufruf method sets the mode, AenderArt is the null character. Events fired
        ' during start-up therefore do not lock the box.
        If AenderArt <> Nothing And AenderArt <> "n" Then chk_WH.Enabled = False
    End Sub

    ''' <summary>
    ''' Adds the chosen duration to the start time. The first two characters are the number, so "2
    ''' Std" turns 09:30 into 11:30 and "30 Min" turns 09:30 into 10:00.
    ''' </summary>
    Private Sub com_Zeitraum_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Zeitraum.SelectedIndexChanged
        If com_Zeitraum.Text = "" Then Exit Sub
        Dim Std As Integer = 0
        Dim Min As Integer = 0
        If com_Zeitraum.Text.EndsWith("Std") Then Std = CInt(Mid(com_Zeitraum.Text, 1, 2))
        If com_Zeitraum.Text.EndsWith("Min") Then Min = CInt(Mid(com_Zeitraum.Text, 1, 2))
        If IsDate(comhAB.Tag) Then
            comhBis.Tag = CType(comhAB.Tag, Date).AddHours(Std)
            comhBis.Tag = CType(comhBis.Tag, Date).AddMinutes(Min)
            comhBis.Text = CType(comhBis.Tag, Date).Hour.ToString("00") & ":" & CType(comhBis.Tag, Date).Minute.ToString("00")
        End If
    End Sub

    ''' <summary>
    ''' Shows the weekday abbreviation of the appointment date.
    ''' </summary>
    Private Sub dat_Termin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dat_Termin.ValueChanged
        LabelTWoTg.Text = Format(dat_Termin.Value, "ddd")
    End Sub

    ''' <summary>
    ''' Keeps the show and clear buttons enabled only while a person is shown.
    ''' </summary>
    Private Sub lbl_Person_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Person.TextChanged
        If lbl_Person.Text <> "" Then
            but_AnzPers.Enabled = True
            but_Person_Loeschen.Enabled = True
        Else
            but_AnzPers.Enabled = False
            but_Person_Loeschen.Enabled = False
        End If
    End Sub

    Private Sub lbl_Projekt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Projekt.TextChanged
        If lbl_Projekt.Text <> "" Then
            but_AnzProjekt.Enabled = True
            but_Projekt_Loeschen.Enabled = True
        Else
            but_AnzProjekt.Enabled = False
            but_Projekt_Loeschen.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends F1 so the form's normal help handling takes over.
    ''' </summary>
    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        SendKeys.Send("{F1}")
    End Sub
    ''' <summary>
    ''' Builds the window title. Later rules override earlier ones, and the mode suffix comes last.
    ''' For example, a new task with appointment gives " Aufgabe / Termin  neu anlegen".
    ''' </summary>
    Private Sub Ueberschrift()
        If chk_Aufgabe.Checked Then
            Text = " Aufgabe "
        Else
            Text = ""
        End If
        If chk_Termin.Checked Then
            If Text <> "" Then Text = Text & "/"
            Text = Text & " Termin "
        End If
        If chk_WH.Checked Then
            Text = " Gesamte Terminserie "
        End If
        ' Art 2 entries replace any title built so far, and only the mode suffix is added after
        ' it.
        If AenderArt <> "n" And oAT.Art = 2 Then
            Text = "-Jahrestag-  Nur diesen Termin"
        End If
        If AenderArt = "ä" Then
            Text = Text & ""
        End If
        If AenderArt = "a" Then
            Text = Text & " anzeigen"
        End If
        If AenderArt = "l" Then
            Text = Text & " LÖSCHEN"
        End If
        If AenderArt = "n" Then
            Text = Text & " neu anlegen"
        End If
    End Sub
End Class
