' Shows, opens, creates, edits and deletes the links and notes of the active project (IdActivePr)
' on the project form, and adds a few form-level buttons. Links_einlesen and Notizen_einlesen
' query rows for that project, bind a DataView to the grid, and then run the matching Einrichten
' routine, which needs the generated columns to already exist. Menu items and double-clicks all go
' through Links_aufrufen or Notiz_aufrufen with a mode character ('n', 'ä' or 'l'). Those routines
' open a dialog and reload the grid unless the dialog result is "c". CheckBox1 and the deselect
' button reshape the layout groups and reload every list.
Imports System.ComponentModel

Partial Public Class Form_Projekte
    Inherits System.Windows.Forms.Form

#Region "Links"
    ''' <summary>
    ''' Must run after DataSource is set, because the columns are looked up by the names generated
    ''' from the query. A missing name makes .Columns(...) return Nothing, and the With block then
    ''' fails.
    ''' </summary>
    Private Sub DataGridView_LINKS_Einrichten()

        With DGV_Links
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = Color.WhiteSmoke
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.None
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' Turned off here after Links_einlesen had it on for binding. The columns generated
            ' from the query remain and are set up below.
            .AutoGenerateColumns = False
            DGV_Links.Sort(.Columns("dat_Anlage"), ListSortDirection.Ascending)

            ' Hiding every column first means any extra column from SELECT * stays hidden unless
            ' it is named below.
            For Each column As DataGridViewColumn In .Columns
                column.Visible = False
            Next

            With .Columns("txt_Text")
                .DisplayIndex = 0
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Text"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' Kept hidden but present, because Link_Anzeigen reads this cell's value to start the
            ' link.
            With .Columns("txt_UrlPfad")
                .DisplayIndex = 1
                .Visible = False
                .Width = 200
            End With

            With .Columns("dat_Anlage")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .HeaderText = "Anlage"
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With
            ' This last sort wins over both the earlier ascending sort and the query's ORDER BY,
            ' so the newest entry is shown first.
            .Sort(.Columns("dat_Anlage"), ListSortDirection.Descending)
        End With

    End Sub

    ''' <summary>
    ''' Reloads the link grid for IdActivePr and expands its layout group when any links exist.
    ''' </summary>
    Private Sub Links_einlesen()
        Dim oDT_Links As New Class_DBTabelleZumAnzeigen("Links", oDB.Conn)
        Dim sql As String

        sql = " SELECT * "
        sql &= " FROM Links "
        ' The second condition makes the result empty when no project is active. With IdActivePr =
        ' Guid.Empty, both "= Empty" and "<> Empty" would have to hold.
        sql &= " WHERE ID__Projekt = {Guid {" & IdActivePr.ToString & "}} AND ID__Projekt <> {Guid {" & System.Guid.Empty.ToString & "}} "
        sql &= " ORDER BY dat_Anlage "
        oDT_Links.DT_aus_DB_fuellen(sql)
        Dim NewDataView As DataView = oDT_Links.Get_DataView
        ' Clearing the filter makes every loaded row visible.
        oDT_Links.Get_DataView.RowFilter = ""
        ' Mono drops the columns when a grid gets a new DataSource: they are generated and set up again.
        DGV_Links.AutoGenerateColumns = True
        DGV_Links.DataSource = NewDataView
        DataGridView_LINKS_Einrichten()
        DGV_Links.ClearSelection()

        ' This only expands and never collapses. Collapsing empty groups is left to
        ' CheckBox1_CheckedChanged.
        If DGV_Links.RowCount > 0 Then LayoutControlGroupLinks.Expanded = True
    End Sub

    Private Sub TSMI_Link_aufrufen_Click(sender As Object, e As EventArgs) Handles TSMI_Link_aufrufen.Click
        Link_Anzeigen()
    End Sub

    Private Sub DGV_Links_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Links.CellDoubleClick
        ' A double-click on the column header arrives with RowIndex -1 and must not start a link.
        If e.RowIndex <= -1 Then Exit Sub
        Link_Anzeigen()
    End Sub

    ''' <summary>
    ''' A right-click first selects the row under the pointer, so the context menu acts on that row.
    ''' On the header, RowIndex is -1 and the resulting exception is caught and ignored.
    ''' </summary>
    Private Sub DGV_links_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Links.CellMouseDown

        If e.Button = MouseButtons.Right Then
            Try
                DGV_Links.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub but_LinkNeu_Click(sender As Object, e As EventArgs)
        Links_aufrufen("n"c)
    End Sub

    Private Sub TSMI_Links_aendern_Click(sender As Object, e As EventArgs) Handles TSMI_Links_aendern.Click
        Links_aufrufen("ä"c)
    End Sub

    Private Sub TSMI_Links_Neu_Click(sender As Object, e As EventArgs) Handles TSMI_Links_Neu.Click
        Links_aufrufen("n"c)
    End Sub

    Private Sub TSMI_Links_Loeschen_Click(sender As Object, e As EventArgs) Handles TSMI_Links_Loeschen.Click
        Links_aufrufen("l"c)
    End Sub

    ''' <summary>
    ''' Starts the hidden txt_UrlPfad value of the first selected row through Starten. With no row
    ''' selected, SelectedRows(0) throws, and the message is shown instead.
    ''' </summary>
    Private Sub Link_Anzeigen()
        Try
            Starten(DGV_Links.SelectedRows(0).Cells("txt_UrlPfad").Value)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' AenderArt selects the dialog mode. 'n' needs no existing row, while any other value needs
    ''' the ID of the selected link and returns silently when there is none (Guid.Empty).
    ''' </summary>
    Private Sub Links_aufrufen(ByVal AenderArt As Char)

        Dim Lnk As Form_Link
        Dim LNK_Guid As System.Guid = System.Guid.Empty
        If AenderArt <> "n" Then
            LNK_Guid = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_Links)
            If LNK_Guid = System.Guid.Empty Then Exit Sub
        End If

        If AenderArt = "l" Then
        End If

        Lnk = New Form_Link
        ' For links, a project row must be selected in DGV_PR in every mode, not only for new
        ' links.
        If Me.DGV_PR.SelectedRows.Count = 0 Then
            MessageBox.Show("Sie haben kein Projekt ausgewählt. " & vbNewLine & _
            "Bitte markieren Sie in der oberen Liste ein Projekt, zu dem Sie einen Link bearbeiten möchten.", "", _
               MessageBoxButtons.OK, _
               MessageBoxIcon.Exclamation)
            Lnk.Dispose()
        Else
            Lnk.Aufruf(LNK_Guid, AenderArt, IdActivePr, False)
            ' Any dialog result except "c" reloads the grid, so the list reflects what the dialog
            ' saved or removed.
            If Not Lnk.Result = "c" Then Links_einlesen()
            DGV_Links.ClearSelection()
            Lnk.Close()
            Lnk.Dispose()
        End If

    End Sub

#End Region

#Region "Notizen"


    ''' <summary>
    ''' Same grid setup as the links grid, showing only txt_Stichwort, which fills the width, and
    ''' dat_Datum. Rows are ordered by ascending date, so the oldest note comes first.
    ''' </summary>
    Private Sub DataGridView_NOTIZEN_Einrichten()

        With DGV_NOTIZEN
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = Color.WhiteSmoke
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.None
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AutoGenerateColumns = False

            For Each column As DataGridViewColumn In .Columns
                column.Visible = False
            Next

            With .Columns("txt_Stichwort")
                .DisplayIndex = 0
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Stichwort"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With


            With .Columns("dat_Datum")
                .DisplayIndex = 1
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .HeaderText = "erstellt/geänd."
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With
            .Sort(.Columns("dat_Datum"), ListSortDirection.Ascending)
        End With

    End Sub

    Private Sub DGV_NOTIZEN_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV_NOTIZEN.CellMouseDown

        If e.Button = MouseButtons.Right Then
            Try
                DGV_NOTIZEN.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub Notizen_einlesen()
        Dim oDT_Notiz As New Class_DBTabelleZumAnzeigen("Notiz", oDB.Conn)
        Dim sql As String

        ' The query has no ORDER BY. Row order comes from the grid sort in
        ' DataGridView_NOTIZEN_Einrichten.
        sql = " SELECT ID, txt_Stichwort, dat_Datum "
        sql &= " FROM Notiz "
        ' As with links, when IdActivePr is Guid.Empty the two conditions contradict each other
        ' and no notes are loaded.
        sql &= " WHERE id__atp = {Guid {" & IdActivePr.ToString & "}} AND id__atp <> {Guid {" & System.Guid.Empty.ToString & "}} "
        oDT_Notiz.DT_aus_DB_fuellen(sql)

        Dim NewDataView As DataView = oDT_Notiz.Get_DataView
        oDT_Notiz.Get_DataView.RowFilter = ""
        ' Mono drops the columns when a grid gets a new DataSource: they are generated and set up again.
        DGV_NOTIZEN.AutoGenerateColumns = True
        DGV_NOTIZEN.DataSource = NewDataView
        DataGridView_NOTIZEN_Einrichten()
        DGV_NOTIZEN.ClearSelection()

        If DGV_NOTIZEN.RowCount > 0 Then LayoutControlGroupNotizen.Expanded = True
    End Sub

    Private Sub DGV_Notizen_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_NOTIZEN.CellDoubleClick
        If e.RowIndex <= -1 Then Exit Sub
        Notiz_aufrufen("ä"c)
    End Sub

    Private Sub TSMI_Notiz_bearbeiten_Click(sender As Object, e As EventArgs) Handles TSMI_Notiz_bearbeiten.Click
        Notiz_aufrufen("ä"c)
    End Sub

    Private Sub TSMI_Notiz_Neu_Click(sender As Object, e As EventArgs) Handles TSMI_Notiz_Neu.Click
        Notiz_aufrufen("n"c)
    End Sub

    Private Sub but_NotizenNeu_Click(sender As Object, e As EventArgs)
        Notiz_aufrufen("n"c)
    End Sub

    Private Sub TSMI_Notiz_Loeschen_Click(sender As Object, e As EventArgs) Handles TSMI_Notiz_Loeschen.Click
        Notiz_aufrufen("l"c)
    End Sub

    Private Sub bit_NeuNotiz_Click(sender As Object, e As EventArgs)
        Notiz_aufrufen("n"c)
    End Sub

    ''' <summary>
    ''' Only new notes ('n') need a selected project, because Aufruf then receives IdActivePr and
    ''' the label text. Edit and delete pass only the note's ID.
    ''' </summary>
    Private Sub Notiz_aufrufen(ByVal AenderArt As Char)

        Dim NotizFO As Form_Notiz
        Dim NotizGuid As System.Guid = System.Guid.Empty
        If AenderArt <> "n" Then
            NotizGuid = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_NOTIZEN)
            If NotizGuid = System.Guid.Empty Then Exit Sub
        End If

        If AenderArt = "l" Then
        End If

        NotizFO = New Form_Notiz
        If AenderArt = "n" Then
            If Me.DGV_PR.SelectedRows.Count = 0 Then
                MessageBox.Show("Sie haben kein Projekt ausgewählt. " & vbNewLine & _
                "Bitte markieren Sie in der oberen Liste ein Projekt, zu dem Sie eine Notiz anlegen möchten.", "", _
                   MessageBoxButtons.OK, _
                   MessageBoxIcon.Exclamation)
                NotizFO.Dispose()
                Exit Sub
            Else
                NotizFO.Aufruf(NotizGuid, AenderArt, IdActivePr, labelUEBSPR.Text)
            End If

        Else
            NotizFO.Aufruf(NotizGuid, AenderArt)
        End If
        ' Reloads unless the dialog reports "c". The dialog is closed and disposed only after its
        ' result has been read.
        If Not NotizFO.Get_Result = "c" Then Notizen_einlesen()
        DGV_NOTIZEN.ClearSelection()
        NotizFO.Close()
        NotizFO.Dispose()

    End Sub
#End Region

    Private Sub but_LLPrint_Click(sender As Object, e As EventArgs) Handles but_LLPrint.Click
        Dim Rep As New Class_Reports
        ' Opens the report selected by the key "pro" through Class_Reports.
        Rep.Aufruf("pro")
        Rep = Nothing
    End Sub

    Private Sub but_Hilfe_Click(sender As Object, e As EventArgs) Handles but_Hilfe.Click
        ' Sends an F1 keystroke, so help opens through the same path as pressing F1 on the form.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    ''' <summary>
    ''' Makes the selected main project active again and reloads its tasks, links, notes and persons. Does
    ''' nothing if no main project is selected, and any error is shown as a message.
    ''' </summary>
    Private Sub but_TeilprojAbwaehlen_Click(sender As Object, e As EventArgs) Handles TeilprojekteAbwählenToolStripMenuItem.Click, but_abwählen.Click

        Try

            ' Clearing the sub-project selection first makes the grids below refer to the main
            ' project only.
            DGV_ProjSub.ClearSelection()

            If DGV_PR.SelectedRows.Count = 0 Then Exit Sub

            ' IdActivePr is set before the four loaders, because each of them filters by it.
            Me.IdActivePr = DGV_PR.SelectedRows(0).Cells("ID").Value
            Aufgaben_einlesen()
            Links_einlesen()
            Notizen_einlesen()
            PERSONEN_einlesen()

            ' The label is updated after loading. It is also the text that Notiz_aufrufen passes
            ' when a new note is created.
            labelUEBSPR.Text = DGV_PR.SelectedRows(0).Cells("txt_Projekt").Value

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        End Try

    End Sub

    Private Sub but_leereFelderAusblenden_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Checked collapses only the groups whose grid has zero rows, and groups with rows keep
        ' their state. Unchecked expands every group.
        If Me.CheckBox1.Checked Then
            If Me.DGV_ProjSub.RowCount = 0 Then LayoutControlGroupProjsub.Expanded = False
            If Me.DGV_AUFGABEN.RowCount = 0 Then LayoutControlGroupAufgaben.Expanded = False
            If Me.DGV_Personen.RowCount = 0 Then LayoutControlGroupPersonen.Expanded = False
            If Me.DGV_NOTIZEN.RowCount = 0 Then LayoutControlGroupNotizen.Expanded = False
            If Me.DGV_Links.RowCount = 0 Then LayoutControlGroupLinks.Expanded = False

            ' The caption names the action that the next click will perform.
            CheckBox1.Text = "alle Bereiche einblenden"

        Else
            LayoutControlGroupProjsub.Expanded = True
            LayoutControlGroupAufgaben.Expanded = True
            LayoutControlGroupPersonen.Expanded = True
            LayoutControlGroupNotizen.Expanded = True
            LayoutControlGroupLinks.Expanded = True
            CheckBox1.Text = "leere Bereiche ausblenden"

        End If

        ' Expanding or collapsing groups can leave a row selected, and clearing it avoids starting
        ' with a row preselected.
        DGV_AUFGABEN.ClearSelection()
        DGV_NOTIZEN.ClearSelection()
        DGV_Links.ClearSelection()
    End Sub

End Class
