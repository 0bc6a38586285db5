' Lists the rows of the "Jahrestage" table in a read-only grid, sorted by name. On load,
' Daten_Laden fills the table wrapper, binds it to DGV and then sets up the columns. The new,
' change and delete buttons, the menu items and a row double-click all go through Dialog_aufrufen
' with a mode character. For change and delete it first reads the selected row's ID, then opens
' Form_Jahrestag and reloads the table afterwards.
Imports System.Management

Public Class Form_Jahrestage

    Private Start As Boolean = True

    Private oForm As New Class_Fenster(Me)

    ''' <summary>
    ''' Created in Daten_Laden on form load; Dialog_aufrufen reloads through it, so that method
    ''' depends on the form having loaded first.
    ''' </summary>
    Private oJT As Class_DBTabelleZumAnzeigen

#Region "Form"

    Private Sub Form_Jahrestage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Daten_Laden()
    End Sub
#End Region

#Region "Daten laden"

    Private Sub Daten_Laden()

        oJT = New Class_DBTabelleZumAnzeigen("Jahrestage", M_Prog.oDB.Conn)
        oJT.DT_aus_DB_fuellen("")


        ' The grid must be bound before DataGridView_Einrichten runs, because the column lookups
        ' by name rely on columns generated from the table.
        DGV.DataSource = oJT.Get_DT
        DataGridView_Einrichten()


    End Sub

    Private Sub DataGridView_Einrichten()

        Dim oCol As DataGridViewColumn

        'DataGridView-------------------------------------------------
        With DGV

            'DataGrid Optik
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = System.Drawing.SystemColors.Window
            .StandardTab = True
            .ReadOnly = True 'Das Dgv ist schreibgeschützt.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False ' = Falsche wegen Optik'
            .MultiSelect = False

            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' By this point binding has already created the columns, so this setting does not
            ' remove them and only affects later rebinding.
            .AutoGenerateColumns = False

            'Spalten Einstellungen


            For Each oCol In .Columns
                oCol.Visible = False
            Next

            ' The loop above hid every column, so only these three are shown, and any other column
            ' from the table stays hidden.
            With .Columns.Item("txt_Name")
                .DisplayIndex = 0
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Name"
                ' Fill gives Name whatever width is left after Art (100) and Jahrestag (80).
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns.Item("txt_Art")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns.Item("dat_Datum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Jahrestag"
                ' Shows the day and month as two digits and the year as four, separated by dots.
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With


            'Automatisch sortieren=====================================
            .Sort(.Columns("txt_Name"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

#End Region


#Region "Formularaufsteuerung"

    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_aendern.Click
        Dialog_aufrufen("ä"c)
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

        ' A RowIndex of -1 means the header row, so double-clicking a header (which sorts the
        ' grid) does not open the dialog.
        If e.RowIndex > -1 Then
            Dialog_aufrufen("ä"c)
        End If
    End Sub


    Private Sub Dialog_aufrufen(ByVal AenderArt As Char)

        ' Nothing sets a Guid to Guid.Empty, which is the value the dialog receives when creating
        ' a new entry.
        Dim ID As Guid = Nothing


        'Die neue Anlage braucht keine ID
        If AenderArt <> "n" Then

            'Der ID brauchts zum Ändern und löschen
            ID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV)

            ' Without a usable row ID, change and delete stop here, so the dialog is never opened
            ' for them without an ID.
            If ID = Nothing Then Exit Sub
        End If
        '=====================================
        'Die Funktionalität des Löschens ist im Aufzurufended Dialog selber implementiert.
        If AenderArt = "l" Then

        End If

        Dim newAuf As New Form_Jahrestag
        With newAuf

            .Aufruf(ID, AenderArt)

            ' A "c" result skips the reload; any other result reloads the table from the database
            ' so the grid shows the dialog's changes.
            If .get_result <> "c" Then

                oJT.DT_aus_DB_Aktualisieren()

            End If

            ' The result has already been read above, so the dialog can be closed and disposed
            ' here.
            .Close()
            .Dispose()
        End With
    End Sub

#End Region

#Region "Buttons"
    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

#End Region

End Class
