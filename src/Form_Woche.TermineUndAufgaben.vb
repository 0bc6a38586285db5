' Handles the week view's seven day grids and its task grid. Menu items and double-clicks open
' Form_Termin in a mode given by one character, and several menu actions write straight to the
' AufTerm table. The seven day handlers share code: the first two letters of the clicked item's
' name pick a grid from DGV_Mo to DGV_So and, where a date is needed, an offset from dMo. Every
' path that changes data follows the same order: take the selected row's Guid, write or edit,
' reload otTAG and otAUF, then clear the grid selections. Task rows are coloured in CellFormatting
' against dMo or dHeutMo, and the task filter choice goes into AufgabenAnzeige and My.Settings
' before AufgabenFiltern runs.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class Form_Woche
    Inherits System.Windows.Forms.Form

#Region "DGV_Click"
    ''' <summary>
    ''' The three day-menu handlers differ only in the mode character they pass on. Mode "i" is the
    ''' only mode that leaves the Form_Termin instance open after Termin_aufrufen returns.
    ''' </summary>
    Private Sub InBearbeitungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mo_InBearbeitungToolStripMenuItem.Click, di_InBearbeitungToolStripMenuItem.Click, mi_InBearbeitungToolStripMenuItem.Click, do_InBearbeitungToolStripMenuItem.Click, fr_InBearbeitungToolStripMenuItem.Click, Sa_InBearbeitungToolStripMenuItem.Click, so_InBearbeitungToolStripMenuItem.Click
        Dim MName As String = CType(sender, ToolStripMenuItem).Name
        Termin_aufrufen("i", GetDGV(MName))
    End Sub

    Private Sub CMI_TAG_NEU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mo_NEU.Click, Di_NEU.Click, Mi_NEU.Click, Do_NEU.Click, Fr_NEU.Click, Sa_NEU.Click, So_NEU.Click
        Dim MName As String = CType(sender, ToolStripMenuItem).Name
        Termin_aufrufen("n", GetDGV(MName))
    End Sub

    Private Sub CMI_TAG_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mo_Loeschen.Click, Di_Loeschen.Click, Mi_Loeschen.Click, Do_Loeschen.Click, Fr_Loeschen.Click, Sa_Loeschen.Click, So_Loeschen.Click
        Dim MName As String = CType(sender, ToolStripMenuItem).Name
        Termin_aufrufen("l", GetDGV(MName))
    End Sub
    ''' <summary>
    ''' Maps an item name to its day grid by its first two characters, lowercased, so "Mo_NEU" and
    ''' "mo_TSMI_TagVerschieben" both give DGV_Mo. A name without a known day prefix returns
    ''' Nothing.
    ''' </summary>
    Private Function GetDGV(ByVal s As String) As DataGridView

        Select Case Strings.Mid(s, 1, 2).ToLower
            Case "mo" : Return DGV_Mo
            Case "di" : Return DGV_Di
            Case "mi" : Return DGV_Mi
            Case "do" : Return DGV_Do
            Case "fr" : Return DGV_Fr
            Case "sa" : Return DGV_Sa
            Case "so" : Return DGV_So
        End Select
        Return Nothing
    End Function


    ''' <summary>
    ''' A double-click on a data row opens the selected appointment in mode "ä". RowIndex -1 means
    ''' the column header; there the selection is cleared and a new entry is opened instead.
    ''' </summary>
    Private Sub DGV_TAG_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Fr.CellDoubleClick, DGV_Do.CellDoubleClick, DGV_Mi.CellDoubleClick, DGV_Di.CellDoubleClick, DGV_Sa.CellDoubleClick, DGV_So.CellDoubleClick, DGV_Mo.CellDoubleClick
        If e.RowIndex > -1 Then
            Termin_aufrufen("ä", CType(sender, DataGridView))
        Else
            sender.ClearSelection()
            Termin_aufrufen("n", CType(sender, DataGridView))
        End If
    End Sub


    ''' <summary>
    ''' Mode "n" needs no selected row and pre-checks chk_Termin. Every other mode first needs the
    ''' selected row's Guid, and an empty Guid ends the method before any window is created.
    ''' </summary>
    Private Sub Termin_aufrufen(ByVal AenderArt As Char, ByVal DGV_TAG As DataGridView)
        Dim ID As Guid = Guid.Empty
        If AenderArt <> "n" Then
            ID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_TAG)
            If ID = Guid.Empty Then Exit Sub
        End If
        If AenderArt = "l" Then
        End If

        Dim Fenster_Termin As New Form_Termin
        If AenderArt = "n" Then
            Fenster_Termin.chk_Termin.Checked = True
        End If
        ' The grid name picks the day's date, dMo plus 0 to 6 days, and hands it to the form
        ' through dat_Termin.Tag; for example, DGV_Do gives dMo plus 3 days.
        Select Case DGV_TAG.Name
            Case "DGV_Mo" : Fenster_Termin.dat_Termin.Tag = dMo
            Case "DGV_Di" : Fenster_Termin.dat_Termin.Tag = dMo.AddDays(1)
            Case "DGV_Mi" : Fenster_Termin.dat_Termin.Tag = dMo.AddDays(2)
            Case "DGV_Do" : Fenster_Termin.dat_Termin.Tag = dMo.AddDays(3)
            Case "DGV_Fr" : Fenster_Termin.dat_Termin.Tag = dMo.AddDays(4)
            Case "DGV_Sa" : Fenster_Termin.dat_Termin.Tag = dMo.AddDays(5)
            Case "DGV_So" : Fenster_Termin.dat_Termin.Tag = dMo.AddDays(6)
        End Select

        Fenster_Termin.Aufruf(ID, AenderArt)
        ' A Result of "c" skips the reload. Any other result re-reads appointments, holidays and
        ' tasks, so every grid shows the change.
        If Fenster_Termin.Result <> "c" Then
            otTAG.DT_aus_DB_Aktualisieren()
            Dim dr As DataRow
            For Each dr In otTAG.Get_DT.Rows
                ' After the reload, rows whose byt_Art is 1 get a "◌ " marker in front of
                ' txt_Text, in the in-memory table only. DBNull values are skipped before the
                ' numeric comparison.
                If Not IsDBNull(dr.Item("byt_Art")) Then
                    If dr.Item("byt_Art") = 1 Then
                        dr.Item("txt_Text") = "◌ " + dr.Item("txt_Text")
                    End If
                End If
            Next
            UrlaubFeiertage_einlesen()
            otAUF.DT_aus_DB_Aktualisieren()
        End If

        ' For mode "i" the form is left open. All other modes close and dispose it here.
        If AenderArt <> "i" Then
            Fenster_Termin.Close()
            Fenster_Termin.Dispose()
        End If
        ' All eight grids lose their selection, so no row stays highlighted after the reload.
        DGV_Mo.ClearSelection()
        DGV_Di.ClearSelection()
        DGV_Mi.ClearSelection()
        DGV_Do.ClearSelection()
        DGV_Fr.ClearSelection()
        DGV_Sa.ClearSelection()
        DGV_So.ClearSelection()
        DGV_AUF.ClearSelection()
    End Sub


    ''' <summary>
    ''' Removes only the appointment flag from an entry that is also a task. jn__Aufgabe is read
    ''' first, and jn__Termin is set to False only when jn__Aufgabe is True, so the entry keeps its
    ''' task flag.
    ''' </summary>
    Private Sub TSMI_TloeschAerhalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mo_TSMI_TloeschAerhalten.Click, fr_TSMI_TloeschAerhalten.Click, do_TSMI_TloeschAerhalten.Click, mi_TSMI_TloeschAerhalten.Click, di_TSMI_TloeschAerhalten.Click, sa_TSMI_TloeschAerhalten.Click, so_TSMI_TloeschAerhalten.Click
        Dim ID As Guid = Guid.Empty
        Dim o As Object
        Dim i As Integer
        Dim s As String = CType(sender, ToolStripMenuItem).Name
        ID = Class_Fenster.DGV_GewaehlteZeile_ID(GetDGV(s))
        If ID = Guid.Empty Then Exit Sub
        ' The Guid goes into the WHERE clause as a {Guid {...}} literal built from ID.ToString.
        o = Class_DBCmd.DB_Scalar("Select jn__Aufgabe FROM AufTerm WHERE ID={Guid {" + ID.ToString + "}}", oDB.Conn)
        ' A result of Nothing from DB_Scalar ends the handler without any change.
        If IsNothing(o) Then Exit Sub
        If o = True Then
            i = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set jn__Termin=False WHERE ID={Guid {" + ID.ToString + "}}", oDB.Conn)
            ' i is the affected row count. Zero means no row matched, and that case is reported
            ' through class_Fehler.
            If i > 0 Then
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
                GetDGV(s).ClearSelection()
                DGV_AUF.ClearSelection()

            Else
                class_Fehler.Fehler("Konnte nicht aktualisiert werden (Form_Woche > TSMI_TloeschAerhalten_Click)")
            End If
        Else
            ' Static keeps one ToolTip for all calls of this handler rather than creating one per
            ' click. The tip shows for 2000 ms at 10,10 inside the day grid.
            Static T As New ToolTip
            T.ToolTipTitle = "Dem Termin ist keine Aufgabe zugeordnet"
            T.ToolTipIcon = ToolTipIcon.Error
            T.Show(" ", GetDGV(s), 10, 10, 2000)
        End If

    End Sub
#End Region

#Region "ADO"
    ''' <summary>
    ''' Moves the selected entry to the next working day after the grid's day. The start date comes
    ''' from the two-letter prefix, compared case-sensitively: the handled lowercase item names
    ''' match it, and any other prefix exits.
    ''' </summary>
    Private Sub sa_TSMI_ArbeitsTagVerschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mo_TSMI_ArbeitsTagVerschieben.Click, di_TSMI_ArbeitsTagVerschieben.Click, mi_TSMI_ArbeitsTagVerschieben.Click, do_TSMI_ArbeitsTagVerschieben.Click, fr_TSMI_ArbeitsTagVerschieben.Click, sa_TSMI_ArbeitsTagVerschieben.Click, so_TSMI_ArbeitsTagVerschieben.Click


        Dim ID As Guid = Guid.Empty
        Dim i As Integer
        Dim s As String = CType(sender, ToolStripMenuItem).Name
        Dim NeuesDat As Date
        Dim verschiebeTag As Boolean
        ID = Class_Fenster.DGV_GewaehlteZeile_ID(GetDGV(s))
        If ID = Guid.Empty Then Exit Sub
        Select Case Strings.Mid(s, 1, 2)
            Case "mo" : NeuesDat = dMo
            Case "di" : NeuesDat = dMo.AddDays(1)
            Case "mi" : NeuesDat = dMo.AddDays(2)
            Case "do" : NeuesDat = dMo.AddDays(3)
            Case "fr" : NeuesDat = dMo.AddDays(4)
            Case "sa" : NeuesDat = dMo.AddDays(5)
            Case "so" : NeuesDat = dMo.AddDays(6)
            Case Else : Exit Sub
        End Select
        verschiebeTag = True

        Try
            ' Each pass advances one day and treats it as usable, then rejects it if FreieTage
            ' marks its weekday or Kalenderliste flags it. Example: starting from sa, with Sunday
            ' in FreieTage and Monday not, Sunday is rejected and the next Monday is looked up in
            ' Kalenderliste. If that row has neither flag, or no row exists, Monday is kept.
            Do
                NeuesDat = NeuesDat.AddDays(1)

                verschiebeTag = True


                If FreieTage(NeuesDat.DayOfWeek) Then
                    verschiebeTag = False
                Else
                    Dim cmd As OleDbCommand
                    Dim DBAbfr As String = "SELECT jn__ArbeitsfreierFT, jn__Urlaub FROM Kalenderliste WHERE dat_Datum=" + Service.DatumInSQL(NeuesDat)
                    cmd = New OleDbCommand(DBAbfr, oDB.Conn)

                    ' The connection's earlier state is saved so the connection is closed again
                    ' only if this code opened it. A connection opened elsewhere stays open.
                    Dim OleCnState As ConnectionState = oDB.Conn.State
                    Try
                        If oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Open()

                        Dim r As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
                        Using r
                            While r.Read
                                ' Either flag being True rejects the date. With SingleRow, at most
                                ' one row is read.
                                If r("jn__Urlaub") = True Then verschiebeTag = False
                                If r("jn__ArbeitsfreierFT") = True Then verschiebeTag = False
                            End While
                        End Using
                    Finally
                        If OleCnState = ConnectionState.Closed Then oDB.Conn.Close()
                    End Try


                End If
            Loop Until verschiebeTag = True

            ' The update runs only after a usable date is found. Any exception in the loop or the
            ' update goes to class_Fehler, and nothing is refreshed.
            i = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set dat_Datum=" + Service.DatumInSQL(NeuesDat) + " WHERE ID={Guid {" + ID.ToString + "}}", oDB.Conn)
            If i > 0 Then
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
                GetDGV(s).ClearSelection()
                DGV_AUF.ClearSelection()
            End If
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler bei Termin verschieben")
        End Try

    End Sub

    ''' <summary>
    ''' Moves the selected entry to the calendar day after the grid's day, with no check of free
    ''' days or holidays. For example, fr gives dMo plus 5 days; the prefix match is case-sensitive,
    ''' as in the working-day handler.
    ''' </summary>
    Private Sub mo_TSMI_TagVerschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mo_TSMI_TagVerschieben.Click, di_TSMI_TagVerschieben.Click, mi_TSMI_TagVerschieben.Click, do_TSMI_TagVerschieben.Click, fr_TSMI_TagVerschieben.Click, sa_TSMI_TagVerschieben.Click, so_TSMI_TagVerschieben.Click
        Dim ID As Guid = Guid.Empty
        Dim i As Integer
        Dim s As String = CType(sender, ToolStripMenuItem).Name
        Dim NeuesDat As Date
        ID = Class_Fenster.DGV_GewaehlteZeile_ID(GetDGV(s))
        If ID = Guid.Empty Then Exit Sub
        Select Case Strings.Mid(s, 1, 2)
            Case "mo" : NeuesDat = dMo
            Case "di" : NeuesDat = dMo.AddDays(1)
            Case "mi" : NeuesDat = dMo.AddDays(2)
            Case "do" : NeuesDat = dMo.AddDays(3)
            Case "fr" : NeuesDat = dMo.AddDays(4)
            Case "sa" : NeuesDat = dMo.AddDays(5)
            Case "so" : NeuesDat = dMo.AddDays(6)
            Case Else : Exit Sub
        End Select
        i = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set dat_Datum=" + Service.DatumInSQL(NeuesDat.AddDays(1)) + " WHERE ID={Guid {" + ID.ToString + "}}", oDB.Conn)
        If i > 0 Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
            GetDGV(s).ClearSelection()
            DGV_AUF.ClearSelection()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Sets up the task grid: every existing column is hidden, then four are shown in the order
    ''' txt_Prio, dat_Ende, txt_Text, jn__Termin. AutoGenerateColumns is False, so these named
    ''' columns must already exist when this runs.
    ''' </summary>
    Private Sub DataGridView_AUFGABEN_Einrichten()
        With DGV_AUF
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            ' Read-only, full-row selection with MultiSelect off means at most one task row is
            ' selected for DGV_GewaehlteZeile_ID to read.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            .AutoGenerateColumns = False
            Dim col As DataGridViewColumn
            For Each col In .Columns
                col.Visible = False
            Next

            With .Columns.Item("txt_Prio")
                .DisplayIndex = 0
                .Visible = True
                .Width = 15

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = ""
            End With
            With .Columns.Item("dat_Ende")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "bis"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                .DefaultCellStyle.Format = "dd.MM.yy"
            End With
            With .Columns.Item("txt_Text")
                .DisplayIndex = 3
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Aufgabe"
                ' Fill lets the text column take the width left over by the fixed and auto-sized
                ' columns.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With .Columns.Item("jn__Termin")
                .DisplayIndex = 4
                .Visible = True
                .Width = 10
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "T"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End With

        End With

    End Sub
    ''' <summary>
    ''' A right-click selects the row under the mouse so the context menu acts on that row. On the
    ''' header, RowIndex is -1 and Rows(-1) throws; the exception is ignored and the selection stays
    ''' as it was.
    ''' </summary>
    Private Sub DGV_VP_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_AUF.CellMouseDown
        If e.Button = MouseButtons.Right Then
            Try
                DGV_AUF.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Sets jn__erledigt on the selected task and reloads both tables, so CellFormatting can show
    ''' the row greyed out.
    ''' </summary>
    Private Sub AufgErledigt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgErledigt.Click
        Dim ID As Guid = Guid.Empty
        Dim i As Integer
        ID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AUF)
        If ID = Guid.Empty Then Exit Sub
        i = Class_DBCmd.db_ExecuteNonQuery("Update AufTerm Set jn__erledigt=true WHERE ID={Guid {" + ID.ToString + "}}", oDB.Conn)
        If i > 0 Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
            DGV_AUF.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Acting only on the dat_Ende cell runs the styling once per row. The whole row's
    ''' DefaultCellStyle is set after EigenerZeilenstil, so these colours override its style.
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
                If e.Value IsNot DBNull.Value Then

                    ' #12:00:00 AM# is the default Date value, so an unset dHeutMo selects the
                    ' week comparison. End dates before dMo are red, those from dMo to dMo plus 6
                    ' days are black on yellow, and later ones keep the normal blue-grey. Example:
                    ' an end date of dMo plus 3 days falls in the week and is shown yellow.
                    If dHeutMo = #12:00:00 AM# Then ' Wochenblick Aufgabe anzeigen
                        If e.Value < dMo Then
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red 'Vergangenheit
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.Yellow
                        ElseIf e.Value >= dMo And e.Value <= dMo.AddDays(6) Then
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
                    Else
                        ' With dHeutMo set, the end date is compared with that single value
                        ' instead: earlier is red, equal including time of day is yellow, and
                        ' later is normal.
                        If e.Value < dHeutMo Then
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red 'Vergangenheit
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                            DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.Yellow
                        ElseIf e.Value = dHeutMo Then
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
                    ' A task with no end date gets the normal colours.
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(234, 239, 247)
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Black
                    DGV_AUF.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.LightBlue
                End If

            End If
        End If


    End Sub


    Private Sub lbl_Aufgaben_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Aufgaben.DoubleClick
        Aufgaben_aufrufen("n")
    End Sub

    Private Sub lbl_Aufgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Aufgaben.Click
        DGV_AUF.ClearSelection()
        ContextMenuStrip_Aufgaben.Show(lbl_Aufgaben, 20, 20)
    End Sub

    ''' <summary>
    ''' The week-tasks item is enabled only when dHeutMo holds a date other than the default, which
    ''' is when the single-day comparison in CellFormatting is active.
    ''' </summary>
    Private Sub ContextMenuStrip_Aufgaben_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_Aufgaben.Opening
        If dHeutMo = #12:00:00 AM# Then AufgabenDerWocheAnzeigenToolStripMenuItem.Enabled = False Else AufgabenDerWocheAnzeigenToolStripMenuItem.Enabled = True
    End Sub

    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Aufgaben_aufrufen("ä")
    End Sub

    Private Sub DGV_AUF_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_AUF.CellDoubleClick
        If e.RowIndex > -1 Then
            Aufgaben_aufrufen("ä")
        Else
            DGV_AUF.ClearSelection()
            Aufgaben_aufrufen("n")
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Aufgaben_aufrufen("l")
    End Sub

    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Aufgaben_aufrufen("n")
    End Sub


    ''' <summary>
    ''' Works like Termin_aufrufen for the task grid, with these differences: no day date is passed,
    ''' "n" pre-checks chk_Aufgabe, the form opens through Aufruf_aus_Aufgabenliste, and the form is
    ''' closed and disposed in every mode. Holidays are not re-read here.
    ''' </summary>
    Private Sub Aufgaben_aufrufen(ByVal AenderArt As Char)
        Dim ID As Guid = Guid.Empty
        If AenderArt <> "n" Then
            ID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AUF)
            If ID = Guid.Empty Then Exit Sub
        End If
        If AenderArt = "l" Then
        End If

        Dim Fenster_Termin As New Form_Termin
        If AenderArt = "n" Then
            Fenster_Termin.chk_Aufgabe.Checked = True
        End If
        Fenster_Termin.Aufruf_aus_Aufgabenliste(ID, AenderArt)
        If Fenster_Termin.Result <> "c" Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
        End If
        Fenster_Termin.Close()
        Fenster_Termin.Dispose()
        DGV_Mo.ClearSelection()
        DGV_Di.ClearSelection()
        DGV_Mi.ClearSelection()
        DGV_Do.ClearSelection()
        DGV_Fr.ClearSelection()
        DGV_Sa.ClearSelection()
        DGV_So.ClearSelection()
        DGV_AUF.ClearSelection()

    End Sub

    ''' <summary>
    ''' Each filter item sets AufgabenAnzeige to 1, 2 or 3, updates the check marks, and stores the
    ''' choice in My.Settings. Only then does AufgabenFiltern apply the filter.
    ''' </summary>
    Private Sub AktuelleAufgabenALLEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktuelleAufgabenALLEToolStripMenuItem.Click
        AufgabenAnzeige = 1
        AufgabenfilterAnzeigeEinstellen()
        My.Settings.AufgabenAnzeige = AufgabenAnzeige
        AufgabenFiltern()
    End Sub

    Private Sub AktiveAufgabenUEToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktiveAufgabenUEToolStripMenuItem1.Click
        AufgabenAnzeige = 2
        AufgabenfilterAnzeigeEinstellen()
        My.Settings.AufgabenAnzeige = AufgabenAnzeige
        AufgabenFiltern()
    End Sub

    Private Sub AlleAufgabenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleAufgabenToolStripMenuItem.Click
        AufgabenAnzeige = 3
        AufgabenfilterAnzeigeEinstellen()
        My.Settings.AufgabenAnzeige = AufgabenAnzeige
        AufgabenFiltern()
    End Sub
    ''' <summary>
    ''' All three check marks are cleared before one is set, so exactly one is checked for values 1
    ''' to 3 and none for any other value.
    ''' </summary>
    Private Sub AufgabenfilterAnzeigeEinstellen()
        AktuelleAufgabenALLEToolStripMenuItem.Checked = False
        AktiveAufgabenUEToolStripMenuItem1.Checked = False
        AlleAufgabenToolStripMenuItem.Checked = False
        Select Case AufgabenAnzeige
            Case 1 : AktuelleAufgabenALLEToolStripMenuItem.Checked = True
            Case 2 : AktiveAufgabenUEToolStripMenuItem1.Checked = True
            Case 3 : AlleAufgabenToolStripMenuItem.Checked = True
        End Select
    End Sub
End Class
