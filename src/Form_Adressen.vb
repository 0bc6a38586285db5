''' <summary>
''' Shows the address records from the Adressen table in a grid. The user can narrow the list by
''' group radio button and by free-text search, and open a detail form to create, change or delete
''' an entry. Aufruf_AlsAuswahlListe runs the same form as a modal pick list, where Wählen or a
''' double-click stores the chosen ID and name in fields read through the Get_ properties. Load
''' reads the group labels and then fills and sets up the grid. The Start flag stays true until
''' Shown, so radio and search events fired during loading do not filter. All filtering goes through
''' the shared DataView DV: a search marks matching rows in jn__gef, and the row filter then keeps
''' only the marked rows.
''' </summary>
Public Class Form_Adressen

    ''' <summary>
    ''' Wraps the Adressen table; its DataView is stored in DV, bound to the grid, and refreshed
    ''' after the detail form saves.
    ''' </summary>
    Private oADR As Class_DBTabelleZumAnzeigen
    Private oForm As Class_Fenster
    ''' <summary>
    ''' True until Shown runs, so DGV_Filtern does nothing while Load is still setting radio texts
    ''' and binding data.
    ''' </summary>
    Private Start As Boolean = True
    ''' <summary>
    ''' Set to "ok" after a successful Wählen and to "c" after Abbrechen; if neither button was used
    ''' it keeps its initial value.
    ''' </summary>
    Private Result As String
    ''' <summary>
    ''' Nothing for a Guid is Guid.Empty, the same value but_Wahl_Click treats as no selection.
    ''' </summary>
    Private ResultID As Guid = Nothing
    Private ResultName As String = ""
    ''' <summary>
    ''' Group labels indexed 0 to 4; they match byt_Gruppe values 0 to 4, which DGV_Filtern uses for
    ''' rad_2 to rad_6. The whole array is passed to Form_Adresse.Aufruf.
    ''' </summary>
    Private AdrKats(4) As String
    Private DV As DataView

    Public ReadOnly Property Get_Result() As String
        Get
            Return Result
        End Get
    End Property
    Public ReadOnly Property Get_ResultID() As Guid
        Get
            Return ResultID
        End Get
    End Property
    Public ReadOnly Property get_resultname() As String
        Get
            Return ResultName
        End Get
    End Property

    ''' <summary>
    ''' Creates the table wrapper on the shared connection before the controls exist;
    ''' Aufruf_AlsAuswahlListe later replaces this darker header gradient with a lighter one.
    ''' </summary>
    Public Sub New()

        oADR = New Class_DBTabelleZumAnzeigen("Adressen", oDB.Conn)
        oForm = New Class_Fenster(Me)

        InitializeComponent()

        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' Opens as a modal pick list. It returns only after Wählen or Abbrechen closes the form.
    ''' </summary>
    Public Sub Aufruf_AlsAuswahlListe()
        ' In pick-list mode the choose and cancel buttons appear and printing is hidden.
        but_Wahl.Visible = True
        but_Abbrechen.Visible = True
        but_LLPrint.Visible = False

        Me.Width = 800

        SetGradientToPanel(PanelUEBS, Color.FromArgb(141, 179, 229), Color.FromArgb(120, 163, 218), 90)

        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the group labels from the Daten record with int_lfdNr 23 as one "|"-separated string.
    ''' If that record is missing, the radio buttons keep their designer texts and AdrKats stays
    ''' five Nothing entries.
    ''' </summary>
    Private Sub Form_Vertragspartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oText As Object
        Dim AdrKat As String

        oText = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=23", oDB.Conn)

        If oText IsNot Nothing Then
            AdrKat = oText.ToString

            ' Split replaces the five-entry array. Indexes 0 to 4 are read below; missing parts
            ' are taken as empty. For example, "A|B||C|" gives rad_4 and rad_6 no text.
            AdrKats = AdrKat.Split("|"c)
            ' Split can also return more than five parts; the extra parts stay in AdrKats and are
            ' passed to Form_Adresse, but no radio button shows them.
            If AdrKats.Length < 5 Then ReDim Preserve AdrKats(4)
            rad_2.Text = Trim(AdrKats(0))
            rad_3.Text = Trim(AdrKats(1))
            rad_4.Text = Trim(AdrKats(2))
            rad_5.Text = Trim(AdrKats(3))
            rad_6.Text = Trim(AdrKats(4))
            ' A group with an empty label is hidden, so it can be used neither as a filter nor as
            ' the preset for a new address.
            If rad_2.Text = "" Then rad_2.Visible = False
            If rad_3.Text = "" Then rad_3.Visible = False
            If rad_4.Text = "" Then rad_4.Visible = False
            If rad_5.Text = "" Then rad_5.Visible = False
            If rad_6.Text = "" Then rad_6.Visible = False
        End If
        Daten_Einlesen()
        DataGridView_Einrichten()
    End Sub
    
    Private Sub Daten_Einlesen()
        ' Name joins surname and first name with a space; jn__gef is the search-hit flag that
        ' DGV_Filtern writes and filters on.
        oADR.DT_aus_DB_fuellen("Select [txt_Name] + ' ' + [txt_Vorname] AS Name, txt_Zusatz, txt_Beruf, txt_Ort, byt_Gruppe, txt_Telefon, txt_eMail, ID, jn__gef FROM Adressen ORDER BY txt_Name")
        DV = oADR.Get_DataView
        ' Puts rows already marked as hits above the rest, each part ordered by Name.
        DV.Sort = "jn__gef DESC, Name ASC"
        DGV_AD.DataSource = DV
    End Sub

    ''' <summary>
    ''' Removes the automatic selection of the first row so the form opens with nothing selected;
    ''' the Try absorbs the error when the grid has no rows.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DGV_AD.Rows(0).Selected = False
        Catch ex As Exception

        End Try
        Start = False
    End Sub

    Private Sub DataGridView_Einrichten()
        Dim Column As DataGridViewColumn

        With DGV_AD
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.WhiteSmoke
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .BorderStyle = BorderStyle.Fixed3D

            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False

            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            .ShowCellToolTips = False

            ' The columns were already generated when Daten_Einlesen bound DV, so they remain;
            ' turning this off only prevents further automatic columns.
            .AutoGenerateColumns = False
            .MultiSelect = False

            ' Hide every column first, so only the ones switched on below are visible; ID and
            ' byt_Gruppe stay hidden yet are still readable from cells.
            For Each Column In .Columns
                Column.Visible = False
            Next

            Column = .Columns("Name")
            Column.DisplayIndex = 0
            Column.Visible = True
            Column.Width = 250
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = "Firma / Name, Vorname"
            Column = Nothing

            Column = .Columns("txt_Zusatz")
            Column.DisplayIndex = 1
            Column.Visible = True
            Column.Width = 150
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = "Zusatz"
            Column = Nothing

            Column = .Columns("txt_Beruf")
            Column.DisplayIndex = 2
            Column.Visible = True
            Column.Width = 150
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = "Beruf, Sparte"
            Column = Nothing

            Column = .Columns("txt_Ort")
            Column.DisplayIndex = 3
            Column.Visible = True
            Column.Width = 150
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = "Ort"
            Column = Nothing

            Column = .Columns("txt_Telefon")
            Column.DisplayIndex = 5
            Column.Visible = True
            Column.Width = 150
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = "Telefon"
            Column = Nothing

            Column = .Columns("txt_eMail")
            ' Fill makes the e-mail column take the width left over after the fixed-width columns.
            Column.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Column.DisplayIndex = 6
            Column.Visible = True
            Column.Width = 100
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = "E-Mail"
            Column = Nothing

            Column = .Columns("jn__gef")
            Column.DisplayIndex = 7
            Column.Visible = False
            Column.Width = Column.MinimumWidth
            Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Column.HeaderText = ""
            Column = Nothing

            .Sort(.Columns("Name"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    Private Sub DGV_AD_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_AD.CellMouseDown
        ' A right click makes the row under the pointer the selected row before a menu item is
        ' chosen; header clicks give RowIndex -1, and the Try absorbs the resulting error.
        If e.Button = MouseButtons.Right Then
            Try
                DGV_AD.Rows(e.RowIndex).Selected = True 'FullRowSelect
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TSB_Anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Adresse_aufrufen("ä"c)
    End Sub

    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Adresse_aufrufen("ä"c)
    End Sub

    Private Sub but_Anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Adresse_aufrufen("a"c)
    End Sub

    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Adresse_aufrufen("ä"c)
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Adresse_aufrufen("ä"c)
    End Sub

    Private Sub DGV_VP_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_AD.CellDoubleClick
        ' Ignores header double-clicks. In pick-list mode (but_Wahl visible) a double-click
        ' chooses the row; otherwise it opens the row for editing.
        If e.RowIndex > -1 Then
            If Not but_Wahl.Visible Then
                Adresse_aufrufen("ä"c)
            Else
                but_Wahl_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Adresse_aufrufen("l"c)
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Adresse_aufrufen("l"c)
    End Sub

    Private Sub but_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Adresse_aufrufen("n"c)
    End Sub

    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Adresse_aufrufen("n"c)
    End Sub

    Private Sub But_Loe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loe.Click
        ' Clearing the text fires TextChanged, so the list falls back to the group filter alone.
        Text_Suche.Text = ""
    End Sub

    ''' <summary>
    ''' Runs the detail form for an action code: "n" for new, "ä" for change, "l" for delete, as the
    ''' handlers pass them. Every code except "n" needs a selected row and returns quietly without
    ''' one. Unless the detail form reports "c", the table is reloaded, the search is reapplied and
    ''' the affected row is selected again.
    ''' </summary>
    Private Sub Adresse_aufrufen(ByVal AenderArt As Char)

        Dim IDx As Guid = Guid.Empty
        Dim oAdresse As Form_Adresse
        Dim Adressart As String = ""
        Dim Suchtext As String
        Dim oDGVZeile As DataGridViewRow

        If AenderArt <> "n" Then
            IDx = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AD)
            If IDx = Guid.Empty Then Exit Sub
        End If

        oAdresse = New Form_Adresse

        ' The label of the checked group button becomes the preset kind of the new address.
        If AenderArt = "n" Then
            If rad_1.Checked = True Then
                Adressart = rad_1.Text
            End If
            If rad_2.Checked = True Then
                Adressart = rad_2.Text
            End If
            If rad_3.Checked = True Then
                Adressart = rad_3.Text
            End If
            If rad_4.Checked = True Then
                Adressart = rad_4.Text
            End If
            If rad_5.Checked = True Then
                Adressart = rad_5.Text
            End If
            If rad_6.Checked = True Then
                Adressart = rad_6.Text
            End If
        End If

        ' For a new record IDx is still Guid.Empty here.
        oAdresse.Aufruf(IDx, AenderArt, AdrKats, Adressart)

        ' Clearing and then restoring Text_Suche fires TextChanged twice; the second run
        ' recomputes the jn__gef hits on the reloaded rows.
        If oAdresse.Result <> "c" Then
            oADR.DT_aus_DB_Aktualisieren()
            If Text_Suche.Text <> "" Then
                Suchtext = Text_Suche.Text
                Text_Suche.Text = ""
                Text_Suche.Text = Suchtext
            End If

            If AenderArt = "n" Then
                ' A new record's ID is known only after the detail form has saved it, so it is
                ' read back to find its row.
                IDx = oAdresse.ID
            End If
            If oAdresse.Result = "ä" Or oAdresse.Result = "n" Then
                oAdresse.Close()
                oAdresse.Dispose()

                ' Selects the matching row and makes it current so the grid scrolls to it; if the
                ' active filter hides that row, no row matches and nothing is selected.
                For Each oDGVZeile In DGV_AD.Rows
                    If CType(oDGVZeile.Cells("ID").Value, Guid) = IDx Then
                        oDGVZeile.Selected = True 'FullRowSelect
                        DGV_AD.CurrentCell = oDGVZeile.Cells(0)
                        Exit For
                    End If
                Next
            End If
        End If

        oAdresse.Close()
        oAdresse.Dispose()
    End Sub

    Private Sub but_LLPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_LLPrint.Click
        Dim oReports As New Class_Reports
        oReports.Aufruf("adr")
    End Sub

    Private Sub Form_Vertragspartner_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        oADR = Nothing
    End Sub

    Private Sub but_Wahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Wahl.Click
        ' The name is trimmed, so an empty first name leaves no trailing space: "Meier " becomes
        ' "Meier". With no selection the method returns and the form stays open.
        ResultID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV_AD)

        If Not ResultID = Guid.Empty Then
            ResultName = " " & CType(DGV_AD.SelectedRows(0).Cells("Name").Value, String)
            ResultName = Trim(ResultName)
        Else
            Exit Sub
        End If

        Result = "ok"
        ' Close ends ShowDialog but keeps the modal form alive, so the caller can still read
        ' Get_Result, Get_ResultID and get_resultname. (Hide would leave the other windows disabled
        ' under Mono, which enables them again only when the dialog closes.)
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' "c" tells the caller the pick was cancelled; ResultID keeps whatever value it held
        ' before.
        Result = "c"
        Me.Close()
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_1.CheckedChanged, rad_2.CheckedChanged, rad_3.CheckedChanged, rad_4.CheckedChanged, rad_5.CheckedChanged, rad_6.CheckedChanged
        If Start Then Exit Sub
        DGV_Filtern()
    End Sub

    Private Sub Text_Suche_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Suche.TextChanged
        DGV_Filtern()
    End Sub

    ''' <summary>
    ''' Maps the checked radio button to a group filter, with rad_2 to rad_6 giving byt_Gruppe 0 to
    ''' 4 and rad_1 no group condition. Without search text only that filter applies. With search
    ''' text each row is marked in jn__gef and the condition jn__gef=true is added. Example: rad_3
    ''' checked and search "berlin" give "byt_Gruppe = 1 AND jn__gef=true".
    ''' </summary>
    Private Sub DGV_Filtern()
        Dim Filterzeichenkette As String
        Dim DR As DataRow
        Dim Ydx As Boolean
        Dim oDV As DataView
        
        ' Needed here as well because the search-text handler does not check Start itself.
        If Start Then Exit Sub
        Filterzeichenkette = ""

        oDV = DV

        If rad_1.Checked = True Then Filterzeichenkette = ""
        If rad_2.Checked = True Then Filterzeichenkette = "byt_Gruppe = 0"
        If rad_3.Checked = True Then Filterzeichenkette = "byt_Gruppe = 1"
        If rad_4.Checked = True Then Filterzeichenkette = "byt_Gruppe = 2"
        If rad_5.Checked = True Then Filterzeichenkette = "byt_Gruppe = 3"
        If rad_6.Checked = True Then Filterzeichenkette = "byt_Gruppe = 4"

        oDV = Nothing

        If Text_Suche.Text = "" Then
            DV.RowFilter = Filterzeichenkette
            DGV_AD.ClearSelection()
        Else
            ' Tabelle durchlaufen und allle Felder in der Spalte jn__gef mit false vorbelegen
            For Each DR In DV.Table.Rows
                ' Without this reset, a row marked by an earlier search would be skipped by the
                ' check below and stay visible even when it no longer matches.
                DR("jn__gef") = False
            Next
            ' Tabelle durchlaufen und bei Treffern auf true setzen:
            For Each DR In DV.Table.Rows
                ' nur, wenn noch nicht gefunden:
                If DR("jn__gef") = False Then
                    ' InStr returns a 1-based position or 0, so > 0 means "contains". Both sides
                    ' are lowercased for a case-insensitive match: "ber" hits Ort "Berlin" at
                    ' position 1. The columns are tried in order and stop at the first hit. DBNull
                    ' values turn into empty text.
                    Ydx = InStr(DR("Name").ToString.ToLower, Text_Suche.Text.ToLower) > 0
                    If Ydx Then
                        DR("jn__gef") = True
                    Else
                        Ydx = InStr(DR("txt_Zusatz").ToString.ToLower, Text_Suche.Text.ToLower) > 0
                        If Ydx Then
                            DR("jn__gef") = True
                        Else
                            Ydx = InStr(DR("txt_Beruf").ToString.ToLower, Text_Suche.Text.ToLower) > 0
                            If Ydx Then
                                DR("jn__gef") = True
                            Else
                                Ydx = InStr(DR("txt_Ort").ToString.ToLower, Text_Suche.Text.ToLower) > 0
                                If Ydx Then
                                    DR("jn__gef") = True
                                Else
                                    Ydx = InStr(DR("txt_Telefon").ToString.ToLower, Text_Suche.Text.ToLower) > 0
                                    If Ydx Then
                                        DR("jn__gef") = True
                                    Else
                                        Ydx = InStr(DR("txt_eMail").ToString.ToLower, Text_Suche.Text.ToLower) > 0
                                        If Ydx Then
                                            DR("jn__gef") = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' schon da, nix machen
                End If
            Next

            If Filterzeichenkette <> "" Then
                Filterzeichenkette &= " AND "
            End If
            DV.RowFilter = Filterzeichenkette & "jn__gef=true"

            DGV_AD.ClearSelection()

            ' A single hit is preselected so Wählen or Ändern can act on it without a click; no
            ' hit at all gives an audible beep.
            If DGV_AD.Rows.Count = 1 Then
                DGV_AD.Rows(0).Selected = True 'FullRowSelect
            End If
            If DGV_AD.Rows.Count = 0 Then
                Beep()
            End If

        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the label clears the search just as the clear button does.
        Text_Suche.Text = ""
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Sends F1 as a keystroke to the active window, so help opens through whatever handles F1
        ' there, as if the key had been pressed.
        SendKeys.Send("{F1}")
    End Sub
End Class
