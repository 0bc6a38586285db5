' Shows one day's appointments (DGV_TAG) and a filtered task list (DGV_AUF), both read from the
' AufTerm table through two separate table wrappers, and lets the user edit, move, complete and
' convert entries. Daten_Einlesen drives a refresh for the current date AktDatum: it fills the
' header labels, colours the day from Kalenderliste, loads that day's appointments, marks the
' current time slot when the day is today, and then either re-queries the tasks or only reapplies
' their filter. The day buttons change AktDatum and call Daten_Einlesen again, so AktDatum is the
' shared state every query and filter depends on. Changes are made either through a Form_Termin
' dialog or by direct UPDATE statements; on success both wrappers are refreshed and both grid
' selections cleared. Ctrl+left drag moves rows between the grids: a task dropped on the day list
' becomes an appointment, and an appointment dropped on the task list becomes a task.
Imports System.Data.OleDb

Public Class Form_Tag

#Region " Objekte "

    ''' <summary>
    ''' Wrapper for the task grid; its query in Aufgaben_lesen reads every AufTerm row, and dv_AUF
    ''' filters them.
    ''' </summary>
    Private otAUF As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
    Private dv_AUF As Data.DataView
    ''' <summary>
    ''' A second wrapper on the same table, so the day list has its own DataTable and query,
    ''' independent of the task list.
    ''' </summary>
    Private otTAG As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
    Private dv_TAG As Data.DataView

    Private StartForm As Form_Main
    Private oForm As New Class_Fenster(Me)

    Private Start As Boolean = True

    'Filter:  1: aktuelle Aufgaben (alle) 2: aktuelle Aufgaben(unerl)  3:alle
    Private AufgabenAnzeige As Byte = 2

#End Region

#Region "Lifetime - New Load Shown"

    ''' <summary>
    ''' The gradients are applied after InitializeComponent because the panel and label exist only
    ''' once it has run.
    ''' </summary>
    Public Sub New(ByVal Startform_ As Form_Main)

        'Aufruf des Designers
        InitializeComponent()

        SetGradientToPanel(Me.PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        SetGradientToLabel(Me.lbl_Aufgaben, Color.FromArgb(216, 228, 248), Color.FromArgb(120, 163, 218), 180)

        StartForm = Startform_

    End Sub

    ''' <summary>
    ''' The order matters: the stored filter is loaded first, so the first AufgabenFiltern already
    ''' uses it. The grids are bound inside Daten_Einlesen, and only after that are they set up,
    ''' because the setup methods look up columns by name and those columns are generated when the
    ''' DataSource is set.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Restores the filter mode that the three filter menu handlers wrote to My.Settings.
        Me.AufgabenAnzeige = My.Settings.AufgabenAnzeige

        'Filteranzeige Aufgaben einstellen
        AufgabenfilterAnzeigeEinstellen()

        ' True makes Daten_Einlesen query and bind the tasks, which must happen once before any
        ' call that only refilters them.
        Daten_Einlesen(True)

        DataGridView_AUFGABEN_Einrichten()
        DataGridView_Tag_Einrichten()

    End Sub

#End Region

#Region "Lesen"

    ''' <summary>
    ''' The parameter Start shadows the field of the same name. True re-reads the task table from
    ''' the database; False only reapplies the RowFilter, which is enough after a date change
    ''' because the task query has no date condition and only the filter depends on AktDatum.
    ''' </summary>
    Private Sub Daten_Einlesen(ByVal Start As Boolean)

        ' Long German day-month-year text for AktDatum; the next line prefixes "heute," when
        ' AktDatum is today.
        Me.Label1.Text = AktDatum.ToString("d. MMMM yyyy")
        If AktDatum.Date = Today.Date Then Me.Label1.Text = "heute,   " & Me.Label1.Text
        Me.LabelUEBS.Text = "KW " & KalenderberechnungenEuropa.GetCalendarWeek(AktDatum).ToWeekString()
        ' Resets the left label text here because UrlaubFeiertage_einlesen appends a holiday name
        ' with &=, which would otherwise pile up across date changes.
        Me.lbl_TagLi.Text = " " & AktDatum.ToLongDateString

        ' Must run after the label text is reset and before anything else colours the labels,
        ' since it first restores the standard colours.
        UrlaubFeiertage_einlesen()
        ' Loads the appointments before Heute_setzen, which writes its markers into the rows of
        ' otTAG.
        Termine_lesen()
        'damit muss beim Öffnen nichts ausgewählt werden
        Me.DGV_TAG.ClearSelection()

        ' Does nothing unless AktDatum is today.
        Call Heute_setzen()

        If Start = True Then
            Aufgaben_lesen()
        Else
            Call AufgabenFiltern()
        End If
        'damit muss beim Öffnen nichts ausgewählt werden
        Me.DGV_AUF.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reads all AufTerm rows without a date condition. Open rows come first because False sorts
    ''' before True on jn__erledigt, then rows are ordered by end date and priority. Which rows
    ''' count as tasks is decided later by the RowFilter in AufgabenFiltern.
    ''' </summary>
    Private Sub Aufgaben_lesen()

        Dim SQL As String = "Select ID, jn__Termin, jn__Aufgabe, txt_Prio, dat_Start, dat_Ende, txt_Text, jn__erledigt "
        SQL &= " FROM AufTerm "
        SQL &= " ORDER BY jn__erledigt, dat_Ende, txt_Prio"

        otAUF.DT_aus_DB_fuellen(SQL)
        'nur einmal binden: Mono verwirft bei neuer DataSource die eingerichteten Spalten (DT bleibt dieselbe)
        If Me.dv_AUF Is Nothing Then
            Me.dv_AUF = otAUF.Get_DataView
            Me.DGV_AUF.DataSource = Me.dv_AUF
        End If

        ' Needs dv_AUF, so it must follow the binding above; on the first call dv_AUF is created
        ' just before.
        Call AufgabenFiltern()

    End Sub

    ''' <summary>
    ''' Loads only the rows flagged as appointments whose dat_Datum equals AktDatum, with the date
    ''' literal built by Service.DatumInSQL.
    ''' </summary>
    Private Sub Termine_lesen()

        Dim SQL As String = "Select dat_Datum, txt_jetzt, byt_SortArt, dat_ab, dat_bis, txt_Text, jn__erledigt, ID, jn__Termin, jn__Aufgabe, byt_Art, byt_Farbe " & _
                            " FROM AufTerm " & _
                            " WHERE (jn__Termin = true ) AND  " & _
                            " (dat_Datum = " & Service.DatumInSQL(AktDatum) & ")" & _
                            " ORDER BY byt_SortArt, dat_ab"

        otTAG.DT_aus_DB_fuellen(SQL)

        ' Rows with byt_Art = 1 get "◌ " put in front of their text in the in-memory table, so
        ' they stand out in the grid.
        For Each row As DataRow In otTAG.Get_DT.Rows
            ' The DBNull test comes first because a late-bound comparison of DBNull with 1 throws
            ' instead of returning False.
            If Not IsDBNull(row("byt_Art")) Then
                If row("byt_Art") = 1 Then
                    row("txt_Text") = "◌ " + row("txt_Text")
                End If
            End If
        Next
        'nur einmal binden: Mono verwirft bei neuer DataSource die eingerichteten Spalten (DT bleibt dieselbe)
        If Me.dv_TAG Is Nothing Then
            Me.dv_TAG = otTAG.Get_DataView
            ' View sort on byt_SortArt, the first key of the SQL ORDER BY.
            Me.dv_TAG.Sort = "byt_SortArt"
            Me.DGV_TAG.DataSource = Me.dv_TAG
        End If

    End Sub

    ''' <summary>
    ''' Marks time slots in txt_jetzt for today only. "►" goes on each row whose dat_ab–dat_bis span
    ''' contains the current time. "»" goes on the first later-starting row, and only if no row has
    ''' been marked yet. Example, rows in table order 09:00–10:00 and 11:00–12:00: at 10:30 the
    ''' first row is over and the second gets "»"; at 09:30 the first row gets "►" and the second
    ''' stays blank.
    ''' </summary>
    Public Sub Heute_setzen()

        'Zeitschlitz heute markieren
        Dim ThisRow As DataRow
        ' Compares full Date values, so a match also requires AktDatum to carry no time part.
        If Today.Date <> AktDatum Then
            'nur heute markieren
            Exit Sub
        Else
            Dim markiert As Boolean = False
            For Each ThisRow In Me.otTAG.Get_DT.Rows
                ' Clears earlier markers first, so rows without both times, or rows no longer
                ' current, end up blank.
                ThisRow.Item("txt_jetzt") = ""
                If Not IsDBNull(ThisRow.Item("dat_ab")) AndAlso Not IsDBNull(ThisRow.Item("dat_bis")) Then
                    ' TimeSerial keeps only hour, minute and second, so this compares times of day
                    ' no matter which date is stored in dat_ab or dat_bis.
                    If TimeSerial(CDate(ThisRow.Item("dat_ab")).Hour, CDate(ThisRow.Item("dat_ab")).Minute, CDate(ThisRow.Item("dat_ab")).Second) <= TimeOfDay Then
                        If (TimeSerial(CDate(ThisRow.Item("dat_bis")).Hour, CDate(ThisRow.Item("dat_bis")).Minute, CDate(ThisRow.Item("dat_bis")).Second) > TimeOfDay) Then
                            ThisRow.Item("txt_jetzt") = "►"
                            markiert = True
                        End If
                    End If
                    ' Checked for every row, but the markiert flag lets only the first upcoming
                    ' row get "»", and never after a "►".
                    If TimeOfDay < TimeSerial(CDate(ThisRow.Item("dat_ab")).Hour, CDate(ThisRow.Item("dat_ab")).Minute, CDate(ThisRow.Item("dat_ab")).Second) Then
                        If markiert = False Then
                            ThisRow.Item("txt_jetzt") = "»"
                            markiert = True
                        End If
                    End If
                End If
            Next
        End If

    End Sub

#End Region

#Region "Kalender"

    ''' <summary>
    ''' Colours the two day labels and fills lbl_TagRe with letters from the Kalenderliste row for
    ''' AktDatum. The flags are applied in a fixed order: vacation, then free weekday, then
    ''' work-free holiday, and the last colour set wins. For example, a vacation day that is also a
    ''' work-free holiday shows "UF" in the holiday colour. If no Kalenderliste row exists for the
    ''' date, the labels keep the standard colour, even on a free weekday.
    ''' </summary>
    Private Sub UrlaubFeiertage_einlesen()

        Me.lbl_TagRe.BackColor = colorStd
        Me.lbl_TagLi.BackColor = colorStd
        Me.lbl_TagRe.Text = ""

        'nur Feiertage Urlaub einlesen
        Dim SQL As String = "SELECT dat_Datum, txt_Feiertag, jn__ArbeitsfreierFT, jn__Urlaub, jn__Ferien "
        SQL &= " FROM Kalenderliste "
        SQL &= " WHERE dat_Datum = " & Service.DatumInSQL(AktDatum)
        Dim cmd As New OleDbCommand(SQL, oDB.Conn)

        ' Remembers the connection state so the Finally block closes the connection only if this
        ' method opened it, and leaves a connection opened by a caller open.
        Dim conO As System.Data.ConnectionState = oDB.Conn.State

        Try
            If oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Open()
            End If
            ' SingleRow asks the provider for at most one row, so the loop runs at most once.
            Dim DR As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            Using (DR)
                While DR.Read
                    If DR.Item("jn__Urlaub") = True Then
                        Me.lbl_TagRe.Text &= "U"
                        Me.lbl_TagRe.BackColor = colorUrlaub
                        Me.lbl_TagLi.BackColor = colorUrlaub
                    End If
                    ' FreieTage is indexed by weekday; a True entry gives the weekend colour.
                    If FreieTage(AktDatum.DayOfWeek) = True Then
                        Me.lbl_TagRe.BackColor = colorSaSo
                        Me.lbl_TagLi.BackColor = colorSaSo
                    End If
                    ' ToString turns a DBNull holiday name into an empty string, which the
                    ' IsNullOrEmpty test then skips.
                    Dim Feiertag As String = DR("txt_Feiertag").ToString
                    If Not String.IsNullOrEmpty(Feiertag) Then
                        Me.lbl_TagLi.Text &= "  |   " & Feiertag
                    End If
                    If DR.Item("jn__ArbeitsfreierFT") = True Then
                        Me.lbl_TagRe.Text &= "F"
                        Me.lbl_TagRe.BackColor = colorFeiertag
                        Me.lbl_TagLi.BackColor = colorFeiertag
                    End If
                End While
            End Using
        Finally
            If conO = ConnectionState.Closed Then oDB.Conn.Close()
        End Try

    End Sub

#End Region

#Region "DGV_TAG"

    ''' <summary>
    ''' Clears both selections once more after the form is visible, since the earlier ClearSelection
    ''' calls run before it is shown; any error here is ignored.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try

            Me.DGV_AUF.ClearSelection()
            Me.DGV_TAG.ClearSelection()

        Catch ex As Exception

        End Try

        Start = False

    End Sub

    ''' <summary>
    ''' Full refresh that also re-queries the task table, unlike the date buttons.
    ''' </summary>
    Public Sub AktualisierenPerF5()

        Call Daten_Einlesen(True)

    End Sub

    ''' <summary>
    ''' Works on the columns generated when the grid was bound. Every column is hidden first, then
    ''' the wanted ones are shown by name, so each name used here must appear in the SELECT of
    ''' Termine_lesen; otherwise the With block gets Nothing and throws.
    ''' </summary>
    Private Sub DataGridView_Tag_Einrichten()

        With Me.DGV_TAG
            'Zeilenhöhe 
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            'selection
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            'Border
            .BorderStyle = BorderStyle.Fixed3D
            'no resize Cells
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' Set after binding, so the generated columns stay and no new ones are generated
            ' later.
            .AutoGenerateColumns = False

            Dim dgvC As DataGridViewColumn
            For Each dgvC In .Columns
                With dgvC
                    .Visible = False
                End With
            Next

            With .Columns("dat_ab")
                .DisplayIndex = 1
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "von"
                ' The trailing " -" makes a start time such as 09:30 read as "09:30 -" in front of
                ' the "bis" column.
                .DefaultCellStyle.Format = "HH:mm -"
            End With

            With .Columns("dat_bis")
                .DisplayIndex = 2
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "bis"
                .DefaultCellStyle.Format = "HH:mm"
            End With

            With .Columns("txt_Text")
                .DisplayIndex = 3
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Aufgabe"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' Stays hidden but must exist, because DGV_TAG_CellFormatting reads it, as it does
            ' byt_Farbe below.
            With .Columns("jn__erledigt")
                .DisplayIndex = 4
                .Visible = False
                .Width = 20
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "erl"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End With

            With .Columns("byt_Farbe")
                .DisplayIndex = 5
                .Visible = False
                .Width = .MinimumWidth
                .HeaderText = ""
            End With

            ' Gets DisplayIndex 1 after dat_ab already had it; the grid then shifts dat_ab right,
            ' so the marker appears in front of the start time.
            With .Columns("txt_jetzt")
                .DisplayIndex = 1
                .Visible = True
                .Width = 20
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = ""
            End With

            'sortieren nach dat_ab
            .Sort(.Columns("dat_ab"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    ''' <summary>
    ''' A right click selects the row under the mouse first, so the context menu items, which act on
    ''' the selected row, use the clicked row. On a header RowIndex is -1, and the resulting
    ''' exception is ignored.
    ''' </summary>
    Private Sub DGV_TAG_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV_TAG.CellMouseDown
        'Make sure you only actuate on right clicks:
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_TAG.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sets the text colour of the whole row, triggered only when the txt_Text cell is formatted so
    ''' it runs once per row. Done rows are light grey; otherwise byt_Farbe 0–9 picks a colour (for
    ''' example 6 gives red) and any other value gives dark blue. Errors are skipped by On Error
    ''' Resume Next.
    ''' </summary>
    Private Sub DGV_TAG_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_TAG.CellFormatting
        'Make sure you only actuate over text column:
        'unter Windows 7 ist die Maske Farbe eine "1" während die Maske jn__erledigt "true" ist 

        On Error Resume Next

        With Me.DGV_TAG
            If e.ColumnIndex = .Columns("txt_Text").Index Then
                EigenerZeilenstil(DGV_TAG, e.RowIndex)

                If .Rows(e.RowIndex).Cells("jn__erledigt").Value = True Then
                    .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray
                Else

                    If .Rows(e.RowIndex).Cells("byt_Farbe").Value = 0 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkBlue
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 1 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkGray
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 2 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 3 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Green
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 4 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Blue
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 5 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkBlue
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 6 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 7 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkRed
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 8 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkOrange
                    ElseIf .Rows(e.RowIndex).Cells("byt_Farbe").Value = 9 Then
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkOrchid
                    Else
                        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkBlue
                    End If

                End If
            End If

        End With

        On Error GoTo 0

    End Sub

    Private Sub lbl_TagLi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_TagLi.Click
        DGV_TAG.ClearSelection()

    End Sub

    ''' <summary>
    ''' Opens the dialog for a new appointment on AktDatum.
    ''' </summary>
    Private Sub lbl_TagLi_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_TagLi.DoubleClick
        'Neuer eintrag
        Call Termin_aufrufen("n"c)

    End Sub

    ''' <summary>
    ''' The mode letter ("ä", "n", "l", "i") is passed through Termin_aufrufen to
    ''' Form_Termin.Aufruf.
    ''' </summary>
    Private Sub CMI_TAG_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMI_TAG_Aendern.Click
        Call Termin_aufrufen("ä"c)

    End Sub

    Private Sub CMI_TAG_NEU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMI_TAG_NEU.Click
        Call Termin_aufrufen("n"c)

    End Sub

    Private Sub CMI_TAG_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMI_TAG_Loeschen.Click
        Call Termin_aufrufen("l"c)

    End Sub

    Private Sub InBearbeitungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InBearbeitungToolStripMenuItem.Click
        Call Termin_aufrufen("i"c)

    End Sub

    ''' <summary>
    ''' Marks the selected appointment as done directly in the database, using the {Guid {...}}
    ''' literal form this file uses for every ID match.
    ''' </summary>
    Private Sub TerminErledigt_TSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminErledigt_TSMI.Click
        Dim AufgID As Guid = Guid.Empty
        Dim ret As Integer
        AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_TAG)
        If AufgID = Guid.Empty Then Exit Sub

        ret = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set jn__erledigt=true WHERE ID={Guid {" & AufgID.ToString & "}}", oDB.Conn)

        ' ret is the number of rows affected. Both wrappers are refreshed only when a row changed,
        ' because the same AufTerm row can show in both grids.
        If ret > 0 Then
            'erfolgreiche Änderung
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
            Me.DGV_TAG.ClearSelection()
            Me.DGV_AUF.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' A double-click on a data row edits it; a double-click on the header row (RowIndex -1) clears
    ''' the selection and starts a new appointment instead.
    ''' </summary>
    Private Sub DGV_TAG_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_TAG.CellDoubleClick
        If e.RowIndex > -1 Then
            Call Termin_aufrufen("ä"c)
        Else
            DGV_TAG.ClearSelection()
            Call Termin_aufrufen("n"c)
        End If

    End Sub

    ''' <summary>
    ''' Every mode except "n" needs the ID of the selected day row and stops if none is selected.
    ''' Mode "i" only opens the dialog and does no refresh afterwards. The other modes refresh the
    ''' day table, redo the markers and the "◌ " prefixes, and refresh the tasks, unless the dialog
    ''' result is "c".
    ''' </summary>
    Private Sub Termin_aufrufen(ByVal AenderArt As Char)

        Dim AufgID As Guid = Guid.Empty
        Dim tag As System.Data.DataRow
        If AenderArt <> "n" Then
            AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_TAG)
            If AufgID = Guid.Empty Then Exit Sub
        End If

        If AenderArt = "l" Then
            'Aufräumen bei Löschenaufruf

        End If

        If AenderArt = "i" Then

            Dim ndlg As New Form_Termin()

            ndlg.Aufruf(AufgID, "i"c)


        Else

            Dim ndlg As New Form_Termin()


            '******* Neuer Eintrag  > AktDatum wieder eintragen
            If AenderArt = "n" Then
                ndlg.chk_Termin.Checked = True
                ndlg.dat_Termin.Tag = AktDatum
            End If
            ndlg.Aufruf(AufgID, AenderArt)
            If ndlg.Result <> "c" Then
                otTAG.DT_aus_DB_Aktualisieren()
                Heute_setzen()
                ' Refreshed rows carry the database text, so the "◌ " prefix from Termine_lesen is
                ' applied again here; Heute_setzen runs once per row inside the loop.
                For Each tag In Me.otTAG.Get_DT.Rows
                    If Not IsDBNull(tag.Item("byt_Art")) Then
                        If tag.Item("byt_Art") = 1 Then
                            tag.Item("txt_Text") = "◌ " + tag.Item("txt_Text")
                        End If
                    End If
                    Heute_setzen()
                Next
                otAUF.DT_aus_DB_Aktualisieren()
            End If
            ' The dialog is created for each call, so it is closed and disposed here.
            ndlg.Close()
            ndlg.Dispose()
            'damit muss beim Öffnen nichts ausgewählt werden
            DGV_TAG.ClearSelection()
            DGV_AUF.ClearSelection()

        End If

    End Sub

    ''' <summary>
    ''' Moves the selected appointment to the calendar day after AktDatum, whether or not that day
    ''' is a working day.
    ''' </summary>
    Private Sub TSMI_TagVerschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_TagVerschieben.Click

        Dim AufgID As Guid = Guid.Empty
        Dim ret As Integer
        AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_TAG)
        If AufgID = Guid.Empty Then Exit Sub

        ret = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set dat_Datum=" & Service.DatumInSQL(AktDatum.AddDays(1)) & " WHERE ID={Guid {" & AufgID.ToString & "}}", oDB.Conn)

        If ret > 0 Then
            'erfolgreiche Änderung

            otTAG.DT_aus_DB_Aktualisieren()
            Heute_setzen()
            otAUF.DT_aus_DB_Aktualisieren()
            Me.DGV_TAG.ClearSelection()
            Me.DGV_AUF.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected appointment to the next working day after AktDatum. Days whose weekday is
    ''' free in FreieTage are skipped without a query. Other days are skipped if their Kalenderliste
    ''' row has the vacation or work-free holiday flag, and a day without a Kalenderliste row counts
    ''' as a working day. Example: with Saturday and Sunday free and Monday a flagged holiday, an
    ''' appointment on Friday moves to Tuesday.
    ''' </summary>
    Private Sub TSMI_ArbeitsTagVerschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_ArbeitsTagVerschieben.Click

        Dim AufgID As Guid = Guid.Empty
        AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_TAG)
        If AufgID = Guid.Empty Then Exit Sub

        Dim TG As Date = AktDatum
        Dim isArbeitsTag As Boolean = True
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim conO As ConnectionState
        Dim dr As OleDbDataReader

        'Schleife solage, bis Arbeitstag erreicht 

        Try
            Do
                TG = TG.AddDays(1)
                ' Reset on every pass so a free day found earlier does not carry over to the next
                ' day.
                isArbeitsTag = True
                If FreieTage(TG.DayOfWeek) = True Then
                    isArbeitsTag = False
                Else
                    'Ist es ein Urlaubstag?
                    sql = "SELECT jn__ArbeitsfreierFT, jn__Urlaub FROM Kalenderliste WHERE dat_Datum=" & _
                         Service.DatumInSQL(TG)
                    cmd = New OleDbCommand(sql, oDB.Conn)
                    ' The state is taken per pass, so the connection is closed again only if this
                    ' pass opened it.
                    conO = oDB.Conn.State
                    Try
                        If oDB.Conn.State = ConnectionState.Closed Then
                            oDB.Conn.Open()
                        End If
                        dr = cmd.ExecuteReader(System.Data.CommandBehavior.SingleRow)
                        Using dr
                            While dr.Read
                                If dr.Item("jn__Urlaub") = True Then isArbeitsTag = False
                                If dr.Item("jn__ArbeitsfreierFT") = True Then isArbeitsTag = False
                            End While
                        End Using
                    Finally
                        If conO = ConnectionState.Closed Then oDB.Conn.Close()
                    End Try
                End If
            Loop Until isArbeitsTag = True

            Dim ret As Integer
            sql = "Update AufTerm Set dat_Datum=" & _
                      Service.DatumInSQL(TG) & _
                      " WHERE ID={Guid {" & AufgID.ToString & "}}"

            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)

            If ret > 0 Then
                'erfolgreiche Änderung

                otTAG.DT_aus_DB_Aktualisieren()
                Heute_setzen()
                otAUF.DT_aus_DB_Aktualisieren()
                Me.DGV_TAG.ClearSelection()
                Me.DGV_AUF.ClearSelection()
            End If
        Catch ex As Exception
            ' Any error in the day search or the update is reported here; if it happens before the
            ' UPDATE, the appointment stays on its date.
            class_Fehler.Fehler(ex, "Fehler bei Termin verschieben")
        End Try

    End Sub

    ''' <summary>
    ''' Removes the selected row from the day list by clearing jn__Termin, but only when the row is
    ''' also a task, so the entry remains in the task list. Without the task flag the row would
    ''' vanish from both lists, so a tooltip error is shown instead and nothing is changed.
    ''' </summary>
    Private Sub TSMI_TloeschAerhalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_TloeschAerhalten.Click
        'Termin löschen Aufgabe erhalten

        Dim AufgID As Guid = Guid.Empty
        AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_TAG)
        If AufgID = Guid.Empty Then Exit Sub

        Dim TG As Date = AktDatum
        Dim objA As Object
        Dim retI As Integer
        ' Static, so the same ToolTip object is reused on every call instead of a new one each
        ' time.
        Static ToolTip1 As New ToolTip

        'ist die Aufgabe zugeordnet?
        objA = Class_DBCmd.DB_Scalar("Select jn__Aufgabe FROM AufTerm WHERE ID={Guid {" & AufgID.ToString & "}}", oDB.Conn)
        ' Stops without a message when DB_Scalar returns Nothing for the ID.
        If IsNothing(objA) = True Then Exit Sub 'Fehler!!!

        If objA = True Then
            'ist die Aufgabe zugeordnet -> weiter machen
            retI = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set jn__Termin=False WHERE ID={Guid {" & AufgID.ToString & "}}", oDB.Conn)

            If retI > 0 Then
                'erfolgreiche Änderung
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
                Me.DGV_TAG.ClearSelection()
                Me.DGV_AUF.ClearSelection()
            Else
                class_Fehler.Fehler("Konnte nicht aktualisiert werden (TSMI_TloeschAerhalten_Click)")
            End If
        Else
            'ist keine Aufgabe zugeordnet -> Fehlermeldung 
            ToolTip1.ToolTipTitle = "Dem Termin ist keine Aufgabe zugeordnet"
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
            ' The message is the tooltip title; a non-empty text is passed so the tooltip is
            ' shown, for 2000 ms near the top-left of the day grid.
            ToolTip1.Show(" ", DGV_TAG, 50, 50, 2000)

        End If

    End Sub

#End Region

#Region "DGV_AUF"

    ''' <summary>
    ''' Same setup pattern as the day grid: all generated columns are hidden and then priority, end
    ''' date, text and the appointment flag are shown by name. jn__erledigt stays hidden but must
    ''' exist for DGV_AUF_CellFormatting.
    ''' </summary>
    Private Sub DataGridView_AUFGABEN_Einrichten()

        With Me.DGV_AUF
            'Zeilenhöhe 
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            'selection
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            'Border
            .BorderStyle = BorderStyle.Fixed3D
            'no resize Cells
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AutoGenerateColumns = False

            Dim dgvC As DataGridViewColumn
            For Each dgvC In .Columns
                With dgvC
                    .Visible = False
                End With
            Next

            With .Columns("txt_Prio")
                .DisplayIndex = 0
                .Visible = True
                .Width = 29
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Prio"
            End With

            With .Columns("dat_Ende")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "bis"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                ' Short weekday name, then a two-digit day, month and year.
                .DefaultCellStyle.Format = "ddd, dd.MM.yy"
            End With

            With .Columns("txt_Text")
                .DisplayIndex = 3
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Aufgabe"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' Narrow "T" column showing whether the task is also an appointment.
            With .Columns("jn__Termin")
                .DisplayIndex = 4
                .Visible = True
                .Width = 10
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "T"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End With

        End With

    End Sub

    Private Sub DGV_AUF_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV_AUF.CellMouseDown
        'Make sure you only actuate on right clicks:
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_AUF.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same update as TerminErledigt_TSMI_Click, but it takes the ID from the task grid.
    ''' </summary>
    Private Sub ErledigtTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErledigtTSMI.Click
        Dim AufgID As Guid = Guid.Empty
        Dim ret As Integer
        AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AUF)
        If AufgID = Guid.Empty Then Exit Sub

        ret = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set jn__erledigt=true WHERE ID={Guid {" & AufgID.ToString & "}}", oDB.Conn)

        If ret > 0 Then
            'erfolgreiche Änderung
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
            Me.DGV_TAG.ClearSelection()
            Me.DGV_AUF.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' Colours a whole task row, triggered once per row by the dat_Ende cell. Done rows are grey on
    ''' pale blue. Otherwise an end date before AktDatum gives red on light yellow, an end date
    ''' equal to AktDatum gives black on light yellow, and a later or missing end date gives black
    ''' on pale blue. Because the test uses AktDatum, not the system date, moving to another day
    ''' changes which tasks look overdue.
    ''' </summary>
    Private Sub DGV_AUF_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_AUF.CellFormatting

        If e.ColumnIndex = DGV_AUF.Columns("dat_Ende").Index Then
            EigenerZeilenstil(DGV_AUF, e.RowIndex)
            If DGV_AUF.Rows(e.RowIndex).Cells("jn__erledigt").Value = True Then
                DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray
                DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(234, 239, 247)
                DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Gray
                DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.LightBlue
            Else
                ' The DBNull test must come before the late-bound < and = comparisons, which would
                ' throw on DBNull.
                If e.Value IsNot DBNull.Value Then
                    ' Compares full Date values: an end date equal to AktDatum, both without a
                    ' time part, falls through to the "due today" branch below.
                    If e.Value < AktDatum Then
                        DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                        DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                        DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                        DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.Yellow
                    Else
                        If e.Value = AktDatum Then
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Black
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.Yellow
                        Else
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(234, 239, 247)
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Black
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.LightBlue
                        End If
                    End If
                Else
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(234, 239, 247)
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Black
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.LightBlue
                End If
            End If
        End If

    End Sub

    Private Sub lbl_Aufgaben_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Aufgaben.DoubleClick
        'Neuer Eintrag
        Call Aufgaben_aufrufen("n"c)

    End Sub

    Private Sub lbl_Aufgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Aufgaben.Click

        DGV_AUF.ClearSelection()
        ' A single click on the task header opens the task context menu just below its corner.
        ContextMenuStrip_Aufgaben.Show(lbl_Aufgaben, 20, 20)

    End Sub

    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click

        Call Aufgaben_aufrufen("ä"c)

    End Sub

    Private Sub DGV_AUF_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_AUF.CellDoubleClick

        If e.RowIndex > -1 Then
            Call Aufgaben_aufrufen("ä"c)
        Else
            DGV_AUF.ClearSelection()
            Call Aufgaben_aufrufen("n"c)
        End If


    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click

        Call Aufgaben_aufrufen("l"c)

    End Sub

    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Call Aufgaben_aufrufen("n"c)

    End Sub

    Private Sub but_NeueAufgabe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call Aufgaben_aufrufen("n"c)

    End Sub

    ''' <summary>
    ''' Task-side version of Termin_aufrufen: it takes the ID from the task grid (except for "n"),
    ''' opens the dialog through Aufruf_aus_Aufgabenliste, and refreshes both wrappers unless the
    ''' result is "c".
    ''' </summary>
    Private Sub Aufgaben_aufrufen(ByVal AenderArt As Char)

        Dim AufgID As Guid = Guid.Empty

        If AenderArt <> "n" Then
            AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AUF)
            If AufgID = Guid.Empty Then Exit Sub
        End If

        If AenderArt = "l" Then
            'Aufräumen bei Löschenaufruf

        End If

        Dim ndlg As New Form_Termin()

        If AenderArt = "n" Then
            'legt fest, dass bei neuen Aufgaben die eingaben richtig sind 
            ndlg.chk_Aufgabe.Checked = True
        End If
        ndlg.Aufruf_aus_Aufgabenliste(AufgID, AenderArt)
        If ndlg.Result <> "c" Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
        End If

        ndlg.Close()
        ndlg.Dispose()

        'damit muss beim Öffnen nichts ausgewählt werden
        DGV_AUF.ClearSelection()
        DGV_TAG.ClearSelection()

    End Sub

    ''' <summary>
    ''' If the selected task is already an appointment, the user is told so and the dialog opens
    ''' limited to the appointment fields; otherwise Aufgabe_Termin makes it an appointment on
    ''' AktDatum.
    ''' </summary>
    Private Sub EinemTerminZuweisenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinemTerminZuweisenToolStripMenuItem.Click
        Dim AufgID As Guid = Guid.Empty
        Dim Row As System.Data.DataRow
        AufgID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AUF)
        If AufgID = Guid.Empty Then Exit Sub

        ' Gets the DataRow behind the selected grid row through its DataRowView; the lower-case
        ' "jn__termin" below still matches, since DataRow column lookup ignores case when the name
        ' is unambiguous.
        Row = CType(DirectCast(DGV_AUF.SelectedRows(0).DataBoundItem, System.Data.DataRowView).Row, System.Data.DataRow)

        If Row("jn__termin") = True Then
            MessageBox.Show("Aufgabe ist bereits einem Termin zugeordnet", "")
            Dim ndlg As New Form_Termin()

            ndlg.AufrufDragDropA2T(AufgID, "ä"c)

            With ndlg
                .chk_Termin.Checked = True
                .GroupBox_Termin.BackColor = Color.White
                ' Disables every top-level control of the dialog and then enables only the
                ' appointment group, the buttons and the two checkboxes; controls inside the group
                ' follow the group's Enabled state.
                For Each ctl As Control In ndlg.Controls
                    ctl.Enabled = False
                Next
                .GroupBox_Termin.Enabled = True
                .but_Abbrechen.Enabled = True
                .but_OK.Enabled = True
                .but_Hilfe.Enabled = True
                .chk_Termin.Enabled = True
                .chk_Aufgabe.Enabled = True

                ' Puts the focus in the start-time box before the dialog opens modally.
                .comhAB.Select()
                .ShowDialog()
            End With
            If ndlg.Result <> "c" Then
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
            End If

            ndlg.Close()
            ndlg.Dispose()

            'damit muss beim Öffnen nichts ausgewählt werden
            DGV_AUF.ClearSelection()
            DGV_TAG.ClearSelection()
        Else
            Aufgabe_Termin(AufgID)
        End If
    End Sub

    ''' <summary>
    ''' The three filter handlers set the mode, update the menu checks, store the mode in
    ''' My.Settings for the next Form_Load, and refilter.
    ''' </summary>
    Private Sub AktuelleAufgabenALLEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktuelleAufgabenALLEToolStripMenuItem.Click

        AufgabenAnzeige = 1
        AufgabenfilterAnzeigeEinstellen()
        My.Settings.AufgabenAnzeige = AufgabenAnzeige
        Call AufgabenFiltern()

    End Sub

    Private Sub AktiveAufgabenUEToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktiveAufgabenUEToolStripMenuItem1.Click

        AufgabenAnzeige = 2
        AufgabenfilterAnzeigeEinstellen()
        My.Settings.AufgabenAnzeige = AufgabenAnzeige
        Call AufgabenFiltern()

    End Sub

    Private Sub AlleAufgabenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleAufgabenToolStripMenuItem.Click

        AufgabenAnzeige = 3
        AufgabenfilterAnzeigeEinstellen()
        My.Settings.AufgabenAnzeige = AufgabenAnzeige
        Call AufgabenFiltern()

    End Sub

    ''' <summary>
    ''' Works like a radio group: all three items are unchecked, then the one for the current mode
    ''' is checked.
    ''' </summary>
    Private Sub AufgabenfilterAnzeigeEinstellen()

        Me.AktuelleAufgabenALLEToolStripMenuItem.Checked = False
        Me.AktiveAufgabenUEToolStripMenuItem1.Checked = False
        Me.AlleAufgabenToolStripMenuItem.Checked = False

        Select Case AufgabenAnzeige
            Case 1
                Me.AktuelleAufgabenALLEToolStripMenuItem.Checked = True
            Case 2
                Me.AktiveAufgabenUEToolStripMenuItem1.Checked = True
            Case 3
                Me.AlleAufgabenToolStripMenuItem.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Builds the RowFilter on dv_AUF; every mode keeps only rows with jn__Aufgabe. Mode 1 adds
    ''' tasks already started by AktDatum or without a start date; mode 2 also requires them not
    ''' done; mode 3 adds an always-true term so the expression stays complete. AufgabenAnzeige must
    ''' be 1, 2 or 3, otherwise the text ends in "AND ".
    ''' </summary>
    Private Sub AufgabenFiltern()

        'Selektion zusammenbasteln
        Dim AufgSel As String = "(jn__Aufgabe = true) AND "
        Select Case AufgabenAnzeige
            Case 1
                AufgSel &= "((Dat_Start <= " & Service.DatumInSQL(AktDatum) & ") OR (Dat_Start IS NULL))"
            Case 2
                AufgSel &= "(((Dat_Start <= " & Service.DatumInSQL(AktDatum) & ") OR (Dat_Start IS NULL)) AND (jn__Erledigt = FALSE))"
            Case 3
                AufgSel &= " (True = True)"
        End Select
        ' dv_AUF must have been created by Aufgaben_lesen before this runs.
        Me.dv_AUF.RowFilter = AufgSel

        'damit nichts angezeigt wird
        Me.DGV_AUF.ClearSelection()

    End Sub

    Private Sub Form_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        otAUF = Nothing

    End Sub

#End Region

#Region "buttons Heute, morgen und gestern"
    Private Sub but_Heute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Heute.Click

        ' A date change needs only the refilter, so False is passed.
        AktDatum = Today()
        Call Daten_Einlesen(False)

    End Sub

    Private Sub but_morgen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_morgen.Click

        AktDatum = AktDatum.AddDays(+1)
        ' Upper bound: the step is undone and a warning shown, and no reload happens.
        If AktDatum > #12/31/2100# Then
            AktDatum = AktDatum.AddDays(-1)
            MessageBox.Show("Maximales Datum erreicht " & #12/31/2100#.ToShortDateString, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Call Daten_Einlesen(False)
        End If

    End Sub

    Private Sub but_Gestern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Gestern.Click

        AktDatum = AktDatum.AddDays(-1)
        ' Lower bound, handled like the upper bound in but_morgen_Click.
        If AktDatum < #1/1/2001# Then
            AktDatum = AktDatum.AddDays(1)
            MessageBox.Show("Kleinstmögliches Datum erreicht " & #1/1/2001#.ToShortDateString, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Call Daten_Einlesen(False)
        End If

    End Sub
#End Region

    Public Sub starten()

        ' DGV_TAG accepts drops from the task grid only with AllowDrop, which is set here.
        DGV_TAG.AllowDrop = True

    End Sub


    ''' <summary>
    ''' Ctrl+left click on a task row starts a drag that carries its DataRowView, with the Copy
    ''' effect that DGV_TAG_DragEnter offers.
    ''' </summary>
    Private Sub DGV_AUF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_AUF.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Left) And (My.Computer.Keyboard.CtrlKeyDown()) Then

            'Bestimmen, welche Zeile angeklickt ist
            Dim hti As System.Windows.Forms.DataGridView.HitTestInfo = DGV_AUF.HitTest(e.X, e.Y)

            If hti.RowIndex >= 0 Then
                'Ausgewählte Zeile ermitteln
                Dim dr As System.Data.DataRowView = DirectCast(Me.DGV_AUF.Rows(hti.RowIndex).DataBoundItem, System.Data.DataRowView)

                If Not dr Is Nothing Then
                    'Datenzeile kopieren
                    DGV_AUF.DoDragDrop(dr, DragDropEffects.Copy)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Offers Copy only for rows that are not yet appointments. A row dragged from the day grid
    ''' itself has jn__Termin True and gets None.
    ''' </summary>
    Private Sub DGV_TAG_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGV_TAG.DragEnter
        Dim type As Type = GetType(System.Data.DataRowView)

        If e.Data.GetDataPresent(type) Then
            Dim dr As System.Data.DataRowView = DirectCast(e.Data.GetData(type), System.Data.DataRowView)
            If dr("jn__Termin") = False Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub DGV_TAG_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGV_TAG.DragOver

    End Sub

    ''' <summary>
    ''' Turns the dropped task into an appointment for AktDatum; the late-bound ID value is
    ''' converted to Guid in the call.
    ''' </summary>
    Private Sub DGV_TAG_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGV_TAG.DragDrop
        Dim type As Type = GetType(System.Data.DataRowView)

        If e.Data.GetDataPresent(type) Then
            Dim dr As System.Data.DataRowView = DirectCast(e.Data.GetData(type), System.Data.DataRowView)

            Aufgabe_Termin(dr("ID"))
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog for the given ID as an appointment on AktDatum, with ohneZeit unchecked and
    ''' empty start and end times so the user must enter a time slot. Only the appointment group,
    ''' the buttons and the two checkboxes are enabled. If the result is not "c", the day table, the
    ''' markers and the tasks are refreshed.
    ''' </summary>
    Private Sub Aufgabe_Termin(ByVal ID As Guid)


        Dim ndlg As New Form_Termin()
        ndlg.AufrufDragDropA2T(ID, "ä"c)

        With ndlg
            .chk_Termin.Checked = True
            .dat_Termin.Tag = AktDatum
            .GroupBox_Termin.BackColor = Color.White
            .chk_ohneZeit.Checked = False
            .comhAB.Text = ""
            .comhBis.Text = ""

            For Each E As Control In ndlg.Controls
                E.Enabled = False
            Next
            .GroupBox_Termin.Enabled = True
            .but_Abbrechen.Enabled = True
            .but_OK.Enabled = True
            .but_Hilfe.Enabled = True
            .chk_Termin.Enabled = True
            .chk_Aufgabe.Enabled = True

            .comhAB.Select()
            .ShowDialog()
        End With
        If ndlg.Result <> "c" Then
            otTAG.DT_aus_DB_Aktualisieren()
            Heute_setzen()
            otAUF.DT_aus_DB_Aktualisieren()
        End If

        ndlg.Close()
        ndlg.Dispose()

        'damit muss beim Öffnen nichts ausgewählt werden
        DGV_AUF.ClearSelection()
        DGV_TAG.ClearSelection()

    End Sub

    ''' <summary>
    ''' Ctrl+left click on a day row starts a drag with the Move effect that DGV_AUF_DragEnter
    ''' offers.
    ''' </summary>
    Private Sub DGV_TAG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_TAG.MouseDown

        If (e.Button = Windows.Forms.MouseButtons.Left) And (My.Computer.Keyboard.CtrlKeyDown()) Then

            'Bestimmen, welche Zeile angeklickt ist
            Dim hti As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV_TAG.HitTest(e.X, e.Y)

            If hti.RowIndex >= 0 Then
                'Ausgewählte Zeile ermitteln
                Dim dr As System.Data.DataRowView = DirectCast(Me.DGV_TAG.Rows(hti.RowIndex).DataBoundItem, System.Data.DataRowView)

                If Not dr Is Nothing Then
                    'Datenzeile verschieben
                    DirectCast(sender, DataGridView).DoDragDrop(dr, DragDropEffects.Move)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any DataRowView, so a row can come from either grid.
    ''' </summary>
    Private Sub DGV_AUF_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGV_AUF.DragEnter
        Dim type As Type = GetType(System.Data.DataRowView)

        If e.Data.GetDataPresent(type) Then
            Dim dr As System.Data.DataRowView = DirectCast(e.Data.GetData(type), System.Data.DataRowView)

            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' byt_Art is passed when it is numeric; DBNull is not numeric and becomes 0. Any error is
    ''' reported instead of ending the drag with an exception.
    ''' </summary>
    Private Sub DGV_AUF_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGV_AUF.DragDrop

        Try
            Dim type As Type = GetType(System.Data.DataRowView)

            If e.Data.GetDataPresent(type) Then
                Dim dr As System.Data.DataRowView = DirectCast(e.Data.GetData(type), System.Data.DataRowView)

                If IsNumeric(dr("byt_Art")) Then
                    Termin_Aufgabe(dr("ID"), dr("byt_Art"))
                Else
                    Termin_Aufgabe(dr("ID"), 0)
                End If
            End If
        Catch ex As Exception
            class_Fehler.Fehler(ex)
        End Try


    End Sub

    ''' <summary>
    ''' AufrufDragDropA2T loads the entry into the dialog, and its chk_Aufgabe state decides the
    ''' path. If the entry is already a task and Art is not 2, jn__Termin is cleared directly and no
    ''' dialog is shown; with Art 2 nothing changes. If it is not yet a task, the dialog opens with
    ''' only the task fields enabled and the end date preset to AktDatum.
    ''' </summary>
    Private Sub Termin_Aufgabe(ByVal ID As Guid, ByVal Art As Byte)

        'Aufrufen der Dialogbox vom Termin
        Dim ndlg As New Form_Termin()
        ndlg.AufrufDragDropA2T(ID, "ä"c)

        Dim SQL As String
        If ndlg.chk_Aufgabe.Checked Then
            If Not Art = 2 Then
                SQL = "UPDATE AufTerm SET jn__Termin = false WHERE ID = {Guid {" & ID.ToString & "}}"
                ' Both wrappers are refreshed whether or not Ret shows a changed row.
                Dim Ret As Integer = Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn)
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
            End If
        End If
        ' The first block never changes chk_Aufgabe, so exactly one of the two blocks can act.
        If Not ndlg.chk_Aufgabe.Checked Then
            With ndlg
                .chk_Aufgabe.Checked = True
                .chk_Termin.Checked = False
                .dat_Ende.Tag = AktDatum
                .GroupBox_Aufgabe.BackColor = Color.White
                For Each E As Control In ndlg.Controls
                    E.Enabled = False
                Next
                .GroupBox_Aufgabe.Enabled = True
                .but_Abbrechen.Enabled = True
                .but_OK.Enabled = True
                .but_Hilfe.Enabled = True
                .chk_Termin.Enabled = True
                .chk_Aufgabe.Enabled = True

                ' For Art 2 the entry stays an appointment as well as becoming a task, and both
                ' checkboxes are locked so the user cannot change that.
                If Art = 2 Then
                    .chk_Termin.Checked = True
                    .chk_Termin.Enabled = False
                    .chk_Aufgabe.Enabled = False
                End If
                .dat_Ende.Select()

                .ShowDialog()
            End With
            If ndlg.Result <> "c" Then
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
            End If
        End If

        ndlg.Close()
        ndlg.Dispose()

        'damit muss beim Öffnen nichts ausgewählt werden
        DGV_AUF.ClearSelection()
        DGV_TAG.ClearSelection()

    End Sub

End Class
