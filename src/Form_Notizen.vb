''' <summary>
''' Lists notes by keyword in a read-only grid, filters them as the user types into the search box,
''' and opens a Form_Notiz dialog to create, change or delete a note. Daten_Laden loads the table
''' once, binds a sorted DataView to the grid and calls DataGridView_Einrichten to show only the
''' keyword column. DGV_Filtern marks matches in the jn__gef column of the underlying table and
''' filters the view on that mark. Every menu, button and double-click goes through Dialog_aufrufen,
''' which reloads, reformats and refilters the grid after a non-"c" dialog result, then reselects
''' the affected note by its ID.
''' </summary>
Public Class Form_Notizen
    ''' <summary>
    ''' Stays True until Daten_Laden has bound the grid, so DGV_Filtern does nothing before DV
    ''' exists.
    ''' </summary>
    Private Start As Boolean = True
    Private oForm As New Class_Fenster(Me)
    Private oNZ As Class_DBTabelleZumAnzeigen
    Private DV As DataView
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Daten_Laden()
    End Sub
    Private Sub Daten_Laden()
        oNZ = New Class_DBTabelleZumAnzeigen("Notiz", oDB.Conn)
        oNZ.DT_aus_DB_fuellen("Select ID, txt_Stichwort, jn__gef From Notiz Order by txt_Stichwort")
        DV = DirectCast(oNZ.Get_DataView, DataView)
        DV.Sort = "txt_Stichwort"
        Me.DGV.DataSource = DV
        DataGridView_Einrichten()
        Start = False
    End Sub
    Private Sub DataGridView_Einrichten()
        With Me.DGV
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = System.Drawing.Color.WhiteSmoke
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' ID and jn__gef stay in the data source while hidden, so row IDs can still be read
            ' and the filter column still works.
            For Each dgvColumn As DataGridViewColumn In .Columns
                dgvColumn.Visible = False
            Next

            With .Columns("txt_Stichwort")
                .DisplayIndex = 0
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = " "
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            .Sort(.Columns("txt_Stichwort"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub
    ''' <summary>
    ''' A right-click selects the row under the pointer so later actions use it; a header click
    ''' gives RowIndex -1, and the resulting exception is swallowed.
    ''' </summary>
    Private Sub DGV_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                Me.DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub Txt_Suche_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Suche.TextChanged
        DGV_Filtern()
    End Sub
    Private Sub DGV_Filtern()
        If Start Then Exit Sub 'wegen Textfeld
        If txt_Suche.Text = "" Then
            Me.DV.RowFilter = ""
            Me.DGV.ClearSelection()
        Else
            Dim r As DataRow
            ' Resets every row of the table, not just the visible ones, so rows hidden by the
            ' previous search can match again.
            For Each r In Me.DV.Table.Rows
                r("jn__gef") = False
            Next r
            Dim R1 As DataRow
            For Each R1 In Me.DV.Table.Rows
                If R1("jn__gef") = False Then
                    ' The match is case-insensitive and anywhere in the keyword: for the search
                    ' "kauf", InStr("einkaufen", "kauf") returns 4, which is greater than 0, so
                    ' the row is marked.
                    If InStr(R1.Item("txt_stichwort").ToString.ToLower, txt_Suche.Text.ToLower) > 0 Then
                        R1("jn__gef") = True
                    End If
                End If
            Next R1
            Me.DV.RowFilter = "jn__gef=true"
            Me.DGV.ClearSelection()
            ' A single remaining match is preselected so it can be opened directly, and no match
            ' at all gives an audible beep.
            If Me.DGV.Rows.Count = 1 Then Me.DGV.Rows(0).Selected = True
            If Me.DGV.Rows.Count = 0 Then Beep()
        End If
    End Sub
    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_wahl.Click
        Dialog_aufrufen("ä"c)
    End Sub
    Private Sub TSB_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dialog_aufrufen("n"c)
    End Sub
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Dialog_aufrufen("n"c)
    End Sub
    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Dialog_aufrufen("ä"c)
    End Sub
    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Dialog_aufrufen("n"c)
    End Sub
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Dialog_aufrufen("l"c)
    End Sub
    Private Sub DGV_VP_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex > -1 Then
            Dialog_aufrufen("ä"c)
        End If
    End Sub
    ''' <summary>
    ''' AenderArt is "n" for a new note, "ä" for a change and "l" for a delete. Every mode except
    ''' "n" needs a selected row and stops silently when none is chosen.
    ''' </summary>
    Private Sub Dialog_aufrufen(ByVal AenderArt As Char)
        Dim ID As Guid = Guid.Empty
        If AenderArt <> "n"c Then
            ID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV)
            If ID = Guid.Empty Then Exit Sub
        End If
        Dim FormNZ As New Form_Notiz
        FormNZ.Aufruf(ID, AenderArt)

        ' Any result other than "c" reloads the table from the database and rebinds the grid, then
        ' reapplies the current search text.
        If FormNZ.Get_Result <> "c" Then
            oNZ.DT_aus_DB_Aktualisieren()
            DV = oNZ.Get_DataView()
            DV.Sort = "txt_Stichwort"
            Me.DGV.DataSource = DV
            ' Mono generates the columns anew for a new DataSource, so the grid is set up again.
            DataGridView_Einrichten()
            DGV_Filtern()
            ' A new note gets its ID only inside the dialog, so the ID is taken from the dialog
            ' for reselection.
            If AenderArt = "n"c Then ID = FormNZ.ID
            If FormNZ.Get_Result = "ä" Or FormNZ.Get_Result = "n" Then
                FormNZ.Close()
                FormNZ.Dispose()
                For Each row As DataGridViewRow In Me.DGV.Rows
                    If CType(row.Cells("ID").Value, Guid) = ID Then
                        row.Selected = True
                        ' Index 1 is txt_Stichwort, the second column of the query and the only
                        ' visible one. Setting CurrentCell to a hidden column would fail.
                        Me.DGV.CurrentCell = row.Cells(1)
                        Exit For
                    End If
                Next
            End If
        End If
        FormNZ.Close()
        FormNZ.Dispose()
    End Sub
    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub
End Class
