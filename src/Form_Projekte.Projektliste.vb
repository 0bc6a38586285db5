' Shows the top-level projects in a read-only grid and, for the selected project, reloads its
' tasks, people, links, notes and subprojects into neighbouring grids. Form_Load fills the project
' grid first and then each detail grid, reading data before configuring columns. Selecting a
' project row sets IDProjekt and IdActivePr, which drive the detail reloads. Creating, editing and
' deleting go through Hauptprojekt_aufrufen, which opens Form_Projekt and then refreshes and
' reselects the row. The jnHP flag is raised around detail reloads in both Form_Load and
' DGV_PR_SelectionChanged.
Imports System
Imports DevExpress.XtraEditors.Controls

Partial Public Class Form_Projekte
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The panel gets a vertical gradient (angle 90) between two shades of blue, applied once
        ' the designer has created it.
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each list is read before its grid is set up, because the set-up code looks up columns by
        ' name and those columns only exist once the grid is bound.
        Daten_Einlesen()
        DataGridView_PROJEKTE_Einrichten()

        ' Mono selects the first project while binding it, and binding its subprojects here would
        ' select the first of them and make it active; jnHP keeps them out as on the first display.
        jnHP = True
        Subprojekte_einlesen()
        jnHP = False
        DataGridView_Subprojekte_Einrichten()

        Aufgaben_einlesen()
        DataGridView_AUFGABEN_Einrichten()

        PERSONEN_einlesen()
        DataGridView_PERSONEN_Einrichten()

        Notizen_einlesen()
        DataGridView_NOTIZEN_Einrichten()

        Links_einlesen()
        DataGridView_LINKS_Einrichten()


    End Sub
    ''' <summary>
    ''' Created with the form, so the project table object exists before Form_Load fills it.
    ''' </summary>
    Private otPR As Class_DBTabelleZumAnzeigen = New Class_DBTabelleZumAnzeigen("Projekte", oDB.Conn)
    Private oForm As Class_Fenster = New Class_Fenster(Me)
    Private Sub Form_Projekte_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clears the preselection the grids make while binding, so no task, link or note appears
        ' chosen on first display.
        DGV_AUFGABEN.ClearSelection()
        DGV_Links.ClearSelection()
        DGV_NOTIZEN.ClearSelection()
        Start = False
    End Sub
#Region "Subs/Funktionen allgemein"

    Public IDProjekt As Guid = Guid.Empty
    Public Start As Boolean = True
    Public IdActivePr As Guid = Guid.Empty
    Dim jnHP As Boolean = False
#End Region


#Region "DGV PROJEKT"
    Private Sub Daten_Einlesen()

        ' Loads only top-level projects, those whose parent ID is NULL or the empty Guid, which is
        ' embedded as a literal; completed projects sort first, then by start date.
        Dim Befehlstext As String = " SELECT ID, txt_Projekt, txt_ProjektL, dat_Start, Dat_Ende, txt_Zielsetzung, jn__erledigt " _
                                & " FROM Projekte " _
                                & " WHERE (ID__idProjektUeber = {Guid {" & Guid.Empty.ToString & "}} OR ID__idProjektUeber IS NULL) " _
                                & "ORDER BY jn__erledigt DESC, dat_Start"
        otPR.DT_aus_DB_fuellen(Befehlstext)
        Dim R As DataRow
        For Each R In otPR.Get_DT.Rows
            ' Null completion flags become False so that DGV_pr_CellFormatting compares a Boolean
            ' rather than DBNull for loaded rows.
            If IsDBNull(R.Item("jn__erledigt")) Then R.Item("jn__erledigt") = False
        Next
        DGV_PR.DataSource = otPR.Get_DT
    End Sub
    Private Sub DGV_VP_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_PR.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub DataGridView_PROJEKTE_Einrichten()
        With Me.DGV_PR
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
            ' This is set after binding, so the columns already generated stay; the loop below
            ' hides them all and only four are shown again.
            .AutoGenerateColumns = False


            For Each _Column As DataGridViewColumn In .Columns
                _Column.Visible = False
            Next

            With .Columns("txt_Projekt")
                .DisplayIndex = 0
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With .Columns("dat_Start")
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Startdatum"
            End With

            With .Columns("dat_Ende")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .HeaderText = "Endedatum"
            End With

            With .Columns("jn__erledigt")
                .DisplayIndex = 5
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "erl."
            End With

        End With
    End Sub
    Private Sub DGV_pr_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_PR.CellFormatting
        With DGV_PR
            ' Marks end dates that have passed in red. For example, an end date of yesterday is
            ' less than DateTime.Today and turns red, while today's date does not.
            If e.ColumnIndex = .Columns("dat_Ende").Index AndAlso Not IsDBNull(e.Value) AndAlso e.Value < DateTime.Today Then
                e.CellStyle.ForeColor = Color.Red
            End If

            If e.ColumnIndex = .Columns("jn__erledigt").Index AndAlso e.Value = True Then
                ' A completed project greys out its whole row by changing the row's default style,
                ' not just this cell.
                .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray
            End If

        End With
    End Sub
    Private Sub DGV_PR_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_PR.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' A right click selects the row under the mouse, so the context menu acts on it; a
                ' header click gives RowIndex -1, and the resulting exception is swallowed.
                DGV_PR.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub AnzeigenBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenBearbeitenToolStripMenuItem.Click
        Hauptprojekt_aufrufen("ä"c)
    End Sub
    Private Sub DGV_PR_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_PR.CellDoubleClick
        ' Row index -1 is the header row, so double-clicking a header does not open a project.
        If e.RowIndex > -1 Then Hauptprojekt_aufrufen("ä"c)
    End Sub
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        Hauptprojekt_aufrufen("l"c)
    End Sub
    Private Sub NeuAnlegenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Hauptprojekt_aufrufen("n"c)
    End Sub
    Private Sub but_neuesProjekt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ProjektNeu.Click
        Hauptprojekt_aufrufen("n"c)
    End Sub
    ''' <summary>
    ''' AenderArt is the mode character passed on to Form_Projekt.Aufruf: "n" creates, "ä" edits,
    ''' "l" deletes. Every mode except "n" needs a selected row and returns silently when none is
    ''' selected.
    ''' </summary>
    Private Sub Hauptprojekt_aufrufen(ByVal AenderArt As Char)
        Dim ZuBearbeitendeID As Guid = Guid.Empty
        If AenderArt <> "n" Then
            ZuBearbeitendeID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_PR)
            If ZuBearbeitendeID = Guid.Empty Then Exit Sub
        End If
        If AenderArt = "l" Then
        End If

        Dim fHP As New Form_Projekt
        ' The dialog is as tall as the main window, 20 less when that window is maximized, and at
        ' most 800. For example, a maximized window 1040 high gives 1020, which is then capped to
        ' 800.
        fHP.Height = fMain.Height
        If fMain.WindowState = FormWindowState.Maximized Then fHP.Height = fMain.Height - 20
        If fHP.Height > 800 Then fHP.Height = 800
        fHP.Aufruf(ZuBearbeitendeID, AenderArt, Guid.Empty, False)
        ' A result of "c" leaves the list unchanged; any other result refreshes it and takes the
        ' ID back from the dialog.
        If fHP.Result <> "c" Then
            otPR.DT_aus_DB_Aktualisieren()
            IDProjekt = fHP.ID
            If fHP.Result = "ä" Or fHP.Result = "n" Then
                fHP.Close()
                fHP.Dispose()
                For Each R As DataGridViewRow In DGV_PR.Rows
                    If CType(R.Cells("ID").Value, Guid) = IDProjekt Then
                        R.Selected = True
                        ' Cells(1) is txt_Projekt, going by the SELECT column order, and that
                        ' column is visible, as CurrentCell requires.
                        DGV_PR.CurrentCell = R.Cells(1)
                        Exit For
                    End If
                Next
            End If
        End If

        fHP.Close()
        fHP.Dispose()

    End Sub
    Private Sub DGV_PR_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_PR.SelectionChanged
        ' This runs only with exactly one selected row, so the grid's zero-selection states while
        ' binding or refreshing do not reload the detail lists.
        If DGV_PR.SelectedRows.Count = 1 Then
            jnHP = True

            ' Both IDs are taken from the selected row's hidden ID column before the detail lists
            ' are reloaded.
            IDProjekt = CType(DGV_PR.SelectedRows(0).Cells("ID").Value, Guid)
            IdActivePr = CType(DGV_PR.SelectedRows(0).Cells("ID").Value, Guid)

            Aufgaben_einlesen()
            PERSONEN_einlesen()
            Links_einlesen()
            Notizen_einlesen()

            LabelUEBSPR.Text = DGV_PR.SelectedRows(0).Cells("txt_Projekt").Value
            Subprojekte_einlesen()
            jnHP = False
        End If
    End Sub

#End Region

End Class
