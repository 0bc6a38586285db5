' Shows and maintains three detail lists of the project form: the subprojects under the chosen
' main project, and the tasks and assigned people of the active project. Each list follows one
' pattern: a loader queries the database into a DataView, binds it to its grid, then calls a setup
' routine that hides every column and shows only the chosen ones. Selecting a subproject sets
' IdActivePr and reloads tasks, people, links and notes, so the task and person lists always
' follow that field. Edits run through dialog forms; any result other than "c" triggers a reload
' of the matching list.
Option Explicit On
Imports System.Data.OleDb

Partial Public Class Form_Projekte
    Inherits System.Windows.Forms.Form

  
#Region "Sub Projekte"

    ''' <summary>
    ''' Runs after every rebinding in Subprojekte_einlesen, because the columns are generated fresh
    ''' each time and lose their setup. Display indices 0, 3, 4 and 5 leave gaps, which only fixes
    ''' the order of the four visible columns.
    ''' </summary>
    Private Sub DataGridView_Subprojekte_Einrichten()

      With Me.DGV_ProjSub
        '------ Build new DataGridView
        .RowTemplate.Height = 20
        .GridColor = SystemColors.Control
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


        ' Vorbereitung: alle Spalten über Eigenschaft Visible ausblenden
        Dim Spalte As DataGridViewColumn
        ' Hiding all columns first keeps ID and the other fetched fields bound but invisible, so
        ' code can still read row.Cells("ID") while the user sees only the columns switched on
        ' below.
        For Each Spalte In .Columns
          Spalte.Visible = False
        Next

        Dim S As DataGridViewColumn
        S = .Columns("txt_Projekt")
        With S
          .DisplayIndex = 0
          .Visible = True
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Bezeichnung"
          ' Fill lets the description take all the width the three fixed-width columns leave free.
          .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        S = Nothing

        S = .Columns("dat_Start")
        With S
          .DisplayIndex = 3
          .Visible = True
          .Width = 100
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Startdatum"
        End With
        S = Nothing
        S = .Columns("dat_Ende")
        With S
          .DisplayIndex = 4
          .Visible = True
          .Width = 100
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Endedatum"
        End With
        S = Nothing

        S = .Columns("jn__erledigt")
        With S
          .DisplayIndex = 5
          .Visible = True
          .Width = 40
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

          .HeaderText = "erl."
        End With
        S = Nothing
      End With 'DGV_PR

    End Sub


    ''' <summary>
    ''' The subprojects are the Projekte rows whose ID__idProjektUeber points at IDProjekt, ordered
    ''' by start date.
    ''' </summary>
    Private Sub Subprojekte_einlesen()
      ' Projekte aus der DB in DataGridView anzeigen

      Dim dbT As New Class_DBTabelleZumAnzeigen("Projekte", oDB.Conn)
      Dim SQL As String
      ' The GUID goes into the SQL as a braced literal, so IDProjekt must be set before this runs;
      ' Guid.Empty simply matches no rows.
      SQL = " SELECT ID, txt_Projekt, txt_ProjektL, dat_Start, Dat_Ende, txt_Zielsetzung, jn__erledigt " & _
            " FROM Projekte " & _
            " WHERE ID__idProjektUeber = {Guid {" & IDProjekt.ToString & "}}" & _
            " ORDER BY dat_Start "

      dbT.DT_aus_DB_fuellen(SQL)
      Dim DV As DataView = dbT.Get_DataView
      dbT.Get_DataView.RowFilter = ""

      '--- DataGridView an die Datenquelle binden
      ' Mono drops the columns when a grid gets a new DataSource: they are generated and set up again.
      Me.DGV_ProjSub.AutoGenerateColumns = True
      Me.DGV_ProjSub.DataSource = DV
      DataGridView_Subprojekte_Einrichten()


      '---- Zeilenselektion löschen
      Me.DGV_ProjSub.ClearSelection()


      '--- Falls die Gruppe ausgeblendet ist, dann wegen Neueinträgen einblenden
      If DGV_ProjSub.RowCount > 0 Then
        ' The group is only expanded here, never collapsed, so an empty result leaves it in
        ' whatever state the user chose.
        LayoutControlGroupProjsub.Expanded = True
      End If

    End Sub

    ''' <summary>
    ''' A right click selects the row under the pointer, so the context menu items then act on that
    ''' row. On a header RowIndex is -1, Rows.Item throws, and the empty Catch ignores it.
    ''' </summary>
    Private Sub DGV_ProjSub_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_ProjSub.CellMouseDown
      If e.Button = Windows.Forms.MouseButtons.Right Then
        Try
          Me.DGV_ProjSub.Rows().Item(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
      End If
    End Sub


    Private Sub DGV_PROJSUB_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV_ProjSub.CellDoubleClick
      ' RowIndex -1 is the header row, so a double click there opens nothing.
      If e.RowIndex > -1 Then SubProjekt_aufrufen("ä"c)
    End Sub

    ''' <summary>
    ''' Runs for every cell painted. Column indices are looked up by name because the columns are
    ''' regenerated on every load.
    ''' </summary>
    Private Sub DGV_ProjSub_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_ProjSub.CellFormatting
      With Me.DGV_ProjSub

        If e.ColumnIndex = .Columns("dat_Ende").Index Then
          ' The comparison is late bound. For example, an end date of yesterday turns that single
          ' cell red, while today or later keeps the normal colour.
          If Not IsDBNull(e.Value) AndAlso e.Value < Date.Today Then  ' überfällig: Rot
            e.CellStyle.ForeColor = Color.Red
          End If
        End If

        If e.ColumnIndex = .Columns("jn__erledigt").Index Then
          ' A finished subproject greys its whole row through the row style, not just the checkbox
          ' cell.
          If e.Value = True Then
            .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray
          End If
        End If
      End With

    End Sub
    Private Sub TSMI_PrSub_Aend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_PrSub_Aend.Click
      SubProjekt_aufrufen("ä"c)
    End Sub
    Private Sub TSMI_PrSub_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_PrSub_Neu.Click
      SubProjekt_aufrufen("n"c)
    End Sub
    Private Sub SubProjektNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      SubProjekt_aufrufen("n"c)
    End Sub

    Private Sub TSMI_PrSub_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_PrSub_Loeschen.Click
      SubProjekt_aufrufen("l"c)
    End Sub

    ''' <summary>
    ''' Shared by double click and the context menu. For "ä" and "l" a selected row is required and
    ''' its ID is passed on; for "n" ID_Auf stays empty. IDProjekt is always needed because the
    ''' dialog gets it as the parent.
    ''' </summary>
    Private Sub SubProjekt_aufrufen(ByVal AenderArt As Char)
      ' Form zur Änderung aufrufen: EventHandler
      ' Aenderart = n:= neuer Eintrag, ä: Änderung ,l: löschen

      Dim ID_Auf As Guid = Guid.Empty
      If Not AenderArt = "n"c Then
        ID_Auf = Class_Fenster.DGV_GewaehlteZeile_ID(Me.DGV_ProjSub)
        If ID_Auf = Guid.Empty Then
          Exit Sub
        End If
      End If

      If IDProjekt = Guid.Empty Then
        MessageBox.Show("Hauptprojekt nicht gewählt")
        Exit Sub
      End If
      Dim f As Form_Projekt = New Form_Projekt
      ' The dialog takes the main window's height, 20 less when maximized, capped at 800. Example:
      ' a maximized main window of 1050 gives 1030, which the cap lowers to 800.
      f.Height = fMain.Height   ' um einiges größer wenn m,öglich
      If fMain.WindowState = FormWindowState.Maximized Then
        f.Height = fMain.Height - 20
      End If
      If f.Height > 800 Then
        f.Height = 800
      End If

      f.Aufruf(ID_Auf, AenderArt, IDProjekt, False)

      ' Any result other than "c" reloads the list; f.ID then holds the affected record's ID, for
      ' a new record as well.
      If Not f.Result = "c" Then
        ' eventl. neue Liste anzeigen wenn Eintrag angelegt oder geändert
        ' eventl. Eintrag auswählen
        Subprojekte_einlesen()
        ID_Auf = f.ID
        If f.Result = "ä" Or f.Result = "n" Then
          f.Close()
          f.Dispose()

          Dim row As DataGridViewRow
          Dim EC_ID As Guid
          ' Finds the row with the returned ID again after the reload and makes it current, so the
          ' grid scrolls to it and the selection handler loads its details.
          For Each row In DGV_ProjSub.Rows
            If row.Cells("ID").Value Is Nothing Then EC_ID = Guid.Empty Else EC_ID = CType(row.Cells("ID").Value, Guid)
            If EC_ID = ID_Auf Then
              row.Selected = True
              Me.DGV_ProjSub.CurrentCell = row.Cells(1)
              Exit For
            End If
          Next row

        End If

        If f.Result = "l" Then
          If DGV_ProjSub.RowCount = 0 Then
            ' After deleting the last subproject the grid raises no useful selection change, so
            ' the main project grid's handler is called directly with Nothing for both arguments,
            ' and it has to accept that.
            DGV_PR_SelectionChanged(Nothing, Nothing)
          End If
        End If
      End If

      f.Close()
      f.Dispose()
    End Sub

    ''' <summary>
    ''' Reacts only when exactly one row is selected; ClearSelection during a reload therefore
    ''' triggers no detail loading. The order matters: IdActivePr is set first, because each of the
    ''' four loaders below queries by it.
    ''' </summary>
    Private Sub DGV_ProjSub_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_ProjSub.SelectionChanged
      If DGV_ProjSub.SelectedRows.Count <> 1 Then
        Exit Sub
      End If

      With Me.DGV_ProjSub
        If Me.jnHP Then
          ' bei Refill keine weiteren Aktionen
          Exit Sub
        End If

        ' The ID is read from the hidden ID column, so that column must stay in the query.
        Me.IdActivePr = CType(.SelectedRows(0).Cells("ID").Value, Guid)

        '--- Aufgaben anzeigen
        Aufgaben_einlesen()

        '--- Adressen einlesen
        PERSONEN_einlesen()

        '-- Hyperlinks anzeigen
        Links_einlesen()

        '-- Notizzettel 
        Notizen_einlesen()
        Try
          ' Builds a breadcrumb such as "Main project ► Subproject" from both grids. The empty
          ' Catch covers the case where the main grid has no selected row or a name is missing.
          labelUEBSPR.Text = CType(Me.DGV_PR.SelectedRows(0).Cells("txt_Projekt").Value + " ► " + Me.DGV_ProjSub.SelectedRows(0).Cells("txt_Projekt").Value, String)
        Catch ex As Exception
        End Try
      End With

    End Sub


    Private Sub but_Projektziele_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Projektziele.Click
      Anzeigenfreistehend()
    End Sub

    Private Sub AnzeigenfreistehendToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnzeigenfreistehendToolStripMenuItem.Click, AnzeigenfreistehendToolStripMenuItem1.Click
      Anzeigenfreistehend()
    End Sub

    ''' <summary>
    ''' A selected subproject wins; without one the selected main project is opened instead.
    ''' </summary>
    Private Sub Anzeigenfreistehend()
      ' Form Projekt Anzeigen in eignenm Form: Unterprojekt, wenn vorhanden.
      Dim ID_Auf As Guid = Guid.Empty
      If Me.DGV_ProjSub.SelectedRows.Count() > 0 Then
        ID_Auf = Class_Fenster.DGV_GewaehlteZeile_ID(Me.DGV_ProjSub)
      Else
        ID_Auf = Class_Fenster.DGV_GewaehlteZeile_ID(Me.DGV_PR)
      End If
      If ID_Auf = Guid.Empty Then
        Exit Sub
      End If

      Dim f As Form_Projekt = New Form_Projekt
      ' In normal window state the dialog is placed at x = 5 with the main window's top and
      ' height, and the main window moves to its right. Example: dialog 600 wide, main 1000,
      ' screen 1920: 1600 fits, so the main window moves to x = 605; otherwise it is pushed
      ' against the right screen edge.
      If f.WindowState = FormWindowState.Normal Then
        f.StartPosition = FormStartPosition.Manual
        f.Location = New Point(5, fMain.Top)
        f.Height = fMain.Height
        ' für groß genug? Form_main verschieben.
        If f.Width + fMain.Width <= My.Computer.Screen.Bounds.Width Then
          fMain.Location = New Point(f.Width + 5, fMain.Top)
        Else
          fMain.Location = New Point(My.Computer.Screen.Bounds.Width - fMain.Width, fMain.Top)
        End If
      End If

      ' Unlike SubProjekt_aufrufen, the fourth argument is True here, and the result is not
      ' checked and no list is reloaded afterwards.
      f.Aufruf(ID_Auf, "ä"c, IDProjekt, True)
      Me.Focus()
    End Sub

#End Region 'SubProjekte

#Region "Aufgaben"

    ''' <summary>
    ''' Same hide-then-show pattern as the subproject grid, here with dd.MM.yyyy formatting for the
    ''' three date columns.
    ''' </summary>
    Private Sub DataGridView_AUFGABEN_Einrichten()
      With Me.DGV_AUFGABEN
        '------ Build new DataGridView
        .RowTemplate.Height = 18
        .GridColor = SystemColors.Control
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

        ' This sort runs on the columns just generated, before any of them is set up.
        Me.DGV_AUFGABEN.Sort(.Columns("dat_Start"), System.ComponentModel.ListSortDirection.Ascending)

        ' Vorbereitung: alle Spalten über Eigenschaft Visible ausblenden
        Dim Spalte As DataGridViewColumn
        For Each Spalte In .Columns
          Spalte.Visible = False
        Next

        Dim S As DataGridViewColumn
        S = .Columns("dat_Start")
        With S
          .DisplayIndex = 0
          .Visible = True
          .Width = 80
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .DefaultCellStyle.Format = "dd.MM.yyyy"
          .HeaderText = "Start Aufg."
          ' Automatic lets the user sort again by clicking the start column header.
          .SortMode = DataGridViewColumnSortMode.Automatic
        End With
        S = Nothing

        S = .Columns("txt_Text")
        With S
          .DisplayIndex = 1
          .Visible = True
          .Width = 200
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Text"
          .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        S = Nothing

        S = .Columns("dat_Ende")
        With S
          .DisplayIndex = 2
          .Visible = True
          .Width = 75
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .DefaultCellStyle.Format = "dd.MM.yyyy"
          .HeaderText = "erledigen bis"
        End With
        S = Nothing

        S = .Columns("jn__erledigt")
        With S
          .DisplayIndex = 3
          .Visible = True
          .Width = 50
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
          .HeaderText = "erledigt"
        End With
        S = Nothing

        S = .Columns("dat_Datum")
        With S
          .DisplayIndex = 4
          .Visible = True
          .Width = 75
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .DefaultCellStyle.Format = "dd.MM.yyyy"
          .HeaderText = "Termin am"
        End With
        S = Nothing
        ' This later sort decides the order shown: newest start date first, which replaces the
        ' ascending ORDER BY of the query.
        Me.DGV_AUFGABEN.Sort(.Columns("dat_Start"), System.ComponentModel.ListSortDirection.Descending)

      End With 'DGV_PR

    End Sub

    ''' <summary>
    ''' The whole row style is decided only while the jn__erledigt cell is formatted. Done rows turn
    ''' grey; open rows with an end date before today turn red on white; other open rows with an end
    ''' date turn black on white. An open row without an end date keeps whatever style it had.
    ''' </summary>
    Private Sub DGV_AUF_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_AUFGABEN.CellFormatting
      With Me.DGV_AUFGABEN

        If e.ColumnIndex = .Columns("jn__erledigt").Index Then
          If .Rows(e.RowIndex).Cells("jn__erledigt").Value = True Then
            .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray  ' erledigte grau
          ElseIf Not IsDBNull(.Rows(e.RowIndex).Cells("dat_Ende").Value) Then
            If .Rows(e.RowIndex).Cells("dat_Ende").Value < Date.Today Then  ' überfällig: Rot
              .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
              .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            Else
              .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
              .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
            End If
          End If
        End If

      End With
    End Sub
    ''' <summary>
    ''' Same right-click selection as the subproject grid; the empty Catch absorbs the header row
    ''' index -1.
    ''' </summary>
    Private Sub DGV_AUFGABEN_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_AUFGABEN.CellMouseDown
      If e.Button = Windows.Forms.MouseButtons.Right Then
        Try
          Me.DGV_AUFGABEN.Rows().Item(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
      End If
    End Sub

    ''' <summary>
    ''' Loads only rows flagged as tasks (jn__Aufgabe) for IdActivePr. The extra condition against
    ''' Guid.Empty makes the list empty while no project is active, instead of showing unassigned
    ''' rows.
    ''' </summary>
    Private Sub Aufgaben_einlesen()
      ' Aufgaben für Projek in DataGridView einlesen

      Dim dbT As New Class_DBTabelleZumAnzeigen("AufTerm", oDB.Conn)
      Dim SQL As String
      SQL = " SELECT ID, byt_SortArt, jn__Aufgabe, jn__Termin, dat_Start, txt_Text, dat_Ende, jn__erledigt, dat_Datum "
      SQL &= " FROM AufTerm "
      SQL &= " WHERE ID__Projekt = {Guid {" & IdActivePr.ToString & "}} AND ID__Projekt <> {Guid {" & Guid.Empty.ToString & "}} AND jn__Aufgabe=true"
      SQL &= " ORDER BY dat_Start "

      dbT.DT_aus_DB_fuellen(SQL)
      Dim DV As DataView = dbT.Get_DataView
      dbT.Get_DataView.RowFilter = ""

      '--- DataGridView an die Datenquelle binden
      ' Mono drops the columns when a grid gets a new DataSource: they are generated and set up again.
      Me.DGV_AUFGABEN.AutoGenerateColumns = True
      Me.DGV_AUFGABEN.DataSource = DV
      ' As with the subprojects, the setup has to run after each rebinding.
      DataGridView_AUFGABEN_Einrichten()


      '---- Zeilenselektion löschen
      Me.DGV_AUFGABEN.ClearSelection()


      '--- Falls die Gruppe ausgeblendet ist, dann wegen Neueinträgen einblenden
      If DGV_AUFGABEN.RowCount > 0 Then
        LayoutControlGroupAufgaben.Expanded = True
      End If
    End Sub

    Private Sub AufTerm_Bearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AufTerm_Bearbeiten.Click
      AufTerm_aufrufen("ä"c)
    End Sub
    Private Sub DGV_AUFGABEN_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_AUFGABEN.CellDoubleClick
      If e.RowIndex > -1 Then AufTerm_aufrufen("ä"c)
    End Sub
    Private Sub AufTerm_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AufTerm_Loeschen.Click
      AufTerm_aufrufen("l"c)
    End Sub
    Private Sub AufTerm_NEU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AufTerm_NEu.Click
      AufTerm_aufrufen("n"c)
    End Sub
    Private Sub but_AufgabeNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      AufTerm_aufrufen("n"c)
    End Sub
    Private Sub but_NeuAufgabe_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      AufTerm_aufrufen("n"c)
    End Sub

    ''' <summary>
    ''' Works like SubProjekt_aufrufen, but a new task also needs a selected main project row. It
    ''' then gets IdActivePr and the breadcrumb label as its context.
    ''' </summary>
    Private Sub AufTerm_aufrufen(ByVal AenderArt As Char)
      ' Form zur Änderung aufrufen: EventHandler
      ' Aenderart = n:= neuer Eintrag, ä: Änderung ,l: löschen

      Dim ID_Auf As Guid = Guid.Empty
      If Not AenderArt = "n"c Then
        ID_Auf = Class_Fenster.DGV_GewaehlteZeile_ID(Me.DGV_AUFGABEN)
        If ID_Auf = Guid.Empty Then
          Exit Sub
        End If
      End If

      Dim f As Form_Termin = New Form_Termin

      If AenderArt = "n"c Then
        If Me.DGV_PR.SelectedRows.Count = 0 Then
          MessageBox.Show("Sie haben kein Projekt ausgewählt. " & vbNewLine & _
              "Bitte markieren Sie in der oberen Liste ein Projekt, zu dem Sie eine Aufgabe anlegen möchten.", _
              "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          ' The dialog was already created, so it is disposed before the early exit.
          f.Dispose()
          Exit Sub
        End If
        f.Aufruf(ID_Auf, AenderArt, Me.IdActivePr, Me.labelUEBSPR.Text)
      Else
        f.Aufruf(ID_Auf, AenderArt)
      End If

      ' Only a result other than "c" reloads the tasks. The selection is cleared in either case,
      ' so no row stays highlighted after the dialog closes.
      If Not f.Result = "c" Then
        ' eventl. neue Liste anzeigen wenn Eintrag angelegt oder geändert
        Aufgaben_einlesen()
      End If

      Me.DGV_AUFGABEN.ClearSelection()
      f.Close()
      f.Dispose()
    End Sub

#End Region 'Aufgaben

#Region "PERSONEN"

    ''' <summary>
    ''' The columns shown are name, first name and role. Adressen.ID stays hidden, and
    ''' Adresse_anzeigen and the remove handler read it from there.
    ''' </summary>
    Private Sub DataGridView_PERSONEN_Einrichten()
      With Me.DGV_Personen
        '------ Build new DataGridView
        .RowTemplate.Height = 18
        .GridColor = SystemColors.Control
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

        ' Vorbereitung: alle Spalten über Eigenschaft Visible ausblenden
        Dim Spalte As DataGridViewColumn
        For Each Spalte In .Columns
          Spalte.Visible = False
        Next

        Dim S As DataGridViewColumn
        S = .Columns("txt_Name")
        With S
          .DisplayIndex = 0
          .Visible = True
          .Width = 150
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Name"
        End With
        S = Nothing

        S = .Columns("txt_Vorname")
        With S
          .DisplayIndex = 1
          .Visible = True
          .Width = 150
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Vorname"
        End With
        S = Nothing

        S = .Columns("txt_Rolle")
        With S
          .DisplayIndex = 2
          .Visible = True
          .Width = 100
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Rolle"
          .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        S = Nothing

        ' The grid ends up sorted by surname in descending order; the query itself has no ORDER
        ' BY.
        Me.DGV_Personen.Sort(.Columns("txt_Name"), System.ComponentModel.ListSortDirection.Descending)

      End With 'DGV_PR

    End Sub
    ''' <summary>
    ''' People reach a project through the link table ZuoProjPers, which also holds the role. So one
    ''' address linked twice to the same project shows up twice.
    ''' </summary>
    Private Sub PERSONEN_einlesen()
      '--- Datagridview: Personen mit Kontaktdaten anzeigen 
      Dim dbT As New Class_DBTabelleZumAnzeigen("ADRESSEN", oDB.Conn)
      Dim SQL As String
      SQL = " SELECT Adressen.txt_Name, Adressen.txt_Vorname, Adressen.ID, ZuoProjPers.txt_Rolle " & _
            " FROM (ZuoProjPers INNER JOIN  Adressen ON ZuoProjPers.ID__Person = Adressen.ID) " & _
            " WHERE(ZuoProjPers.ID__Projekt = {Guid {" & IdActivePr.ToString & "}} )"

      dbT.DT_aus_DB_fuellen(SQL)

      Dim DV As DataView = dbT.Get_DataView
      dbT.Get_DataView.RowFilter = ""


      '--- DataGridView an die Datenquelle binden
      ' Mono drops the columns when a grid gets a new DataSource: they are generated and set up again.
      Me.DGV_Personen.AutoGenerateColumns = True
      Me.DGV_Personen.DataSource = DV
      DataGridView_PERSONEN_Einrichten()

      '---- Zeilenselektion löschen
      Me.DGV_Personen.ClearSelection()


      '--- Falls die Gruppe ausgeblendet ist, dann wegen Neueinträgen einblenden
      If DGV_Personen.RowCount > 0 Then
        LayoutControlGroupPersonen.Expanded = True
      End If

    End Sub

    ''' <summary>
    ''' Right-click selection again, so the show and remove menu items act on the row under the
    ''' pointer.
    ''' </summary>
    Private Sub DGV_Personen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Personen.CellMouseDown
      If e.Button = Windows.Forms.MouseButtons.Right Then
        Try
          Me.DGV_Personen.Rows().Item(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
      End If
    End Sub

    Private Sub TSMI_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_AdresseAnzeigen.Click
      Adresse_anzeigen()
    End Sub
    ''' <summary>
    ''' Opens the selected address in edit mode without a project context. Nothing is reloaded
    ''' afterwards, so changes to the name appear only on the next load.
    ''' </summary>
    Private Sub Adresse_anzeigen()

      Dim AdressID As Guid = Guid.Empty
      AdressID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_Personen)

      If AdressID = Guid.Empty Then
        Exit Sub
      End If

      Dim f As Form_Adresse = New Form_Adresse
      f.Aufruf(AdressID, "ä"c, Nothing, "")
      f.Dispose()
    End Sub
    Private Sub DGV_Personen_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Personen.CellDoubleClick
      If e.RowIndex > -1 Then Adresse_anzeigen()
    End Sub

    Private Sub TSMI_PersonHinzu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_PersonHinzu.Click
      Person_anlegen()
    End Sub

    ''' <summary>
    ''' Order of steps: pick an address from the address list, pick a role, then insert the link row
    ''' for IdActivePr and reload. The check is made on the main grid, but the link is written for
    ''' IdActivePr, which the subproject selection may have set.
    ''' </summary>
    Private Sub Person_anlegen()

      'Formular öffnen - Person wählen

      If Me.DGV_PR.SelectedRows.Count = 0 Then
        MessageBox.Show("Sie haben kein Projekt ausgewählt. " & vbNewLine & _
            "Bitte markieren Sie in der oberen Liste ein Projekt, dem Sie eine Person zuordnen möchten.", _
            "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
      End If

      Dim fa As Form_Adressen = New Form_Adressen()
      fa.Height = Me.Height
      fa.Aufruf_AlsAuswahlListe()

      If fa.Get_Result = "ok" Then
        ' Person gewählt -> anlegen
        Dim ID_neuePers As Guid = fa.Get_ResultID

        ' Rolle wählen
        Dim f As Form_Rollenwahl = New Form_Rollenwahl
        f.ShowDialog()
        ' The role is whatever text the combo box holds after the dialog closes; an empty text is
        ' stored as an empty role.
        Dim Rolle As String = f.ComboBox1.Text
        f.Dispose()

        ' Anlegen in DB
        Dim sql As String

        sql = "INSERT INTO ZuoProjPers (ID__Person, ID__Projekt, txt_Rolle) VALUES (@Person, @Projekt, @Rolle)"

        ' Here the values go in as OleDb parameters, and the provider binds them by position, so
        ' the Add order must match the column order of VALUES.
        Dim cmd As OleDbCommand = New OleDbCommand(sql, oDB.Conn)

        With cmd.Parameters
          .Add("@Person", OleDbType.Guid).Value = ID_neuePers
          .Add("@Projekt", OleDbType.Guid).Value = IdActivePr
          .Add("@Rolle", OleDbType.VarChar).Value = Rolle.ToString
        End With

        ' The connection is opened just for this command and closed in Finally, so a failed insert
        ' still leaves it closed. Open itself sits outside the Try.
        oDB.Conn.Open()
        Try
          Dim d As Integer = cmd.ExecuteNonQuery()
          ' Exactly one row is expected; any other count is reported to the user but not treated
          ' as an error.
          If d <> 1 Then
            MsgBox(d.ToString & " Datensätze geändert/aufgenommen/gelöscht")
          End If
        Finally
          oDB.Conn.Close()
        End Try

        PERSONEN_einlesen()
        '---- Zeilenselektion löschen
        Me.DGV_Personen.ClearSelection()
      End If
      fa.Close()
      fa.Dispose()

    End Sub
    ''' <summary>
    ''' Removes only the link between the selected person and IdActivePr. The address record stays,
    ''' and the person's links to other projects remain.
    ''' </summary>
    Private Sub TSMI_AdresseEntfernen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_AdresseEntfernen.Click
      Dim AdressID As Guid = Guid.Empty
      AdressID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_Personen)

      If AdressID = Guid.Empty Then
        Exit Sub
      End If

      Dim sql As String = "DELETE FROM ZuoProjPers WHERE ID__Person={Guid {" & _
                            AdressID.ToString & "}} AND ID__Projekt={Guid {" & _
                            IdActivePr.ToString & "}}"
      Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)

      PERSONEN_einlesen()
      '---- Zeilenselektion löschen
      Me.DGV_Personen.ClearSelection()

    End Sub

#End Region '   'Personen

#Region "Variablen"

#End Region 'Variablen

End Class
