' Fills and runs the seven day columns of the week form for the days dMo to dMo+6.
' UrlaubFeiertage_einlesen colours a pair of labels per day from Kalenderliste flags and adds
' holiday rows to otTAG's table. Termine_lesen loads appointments into that same table and binds
' one filtered DataView per day grid. The CellFormatting handler colours those rows, and the
' context menu items mark an entry done or open it. The seven grids share otTAG's table, so a
' change or refresh there shows in every column.
Option Explicit On

Partial Public Class Form_Woche
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the Kalenderliste rows for the week in date order, copies each holiday text into
    ''' otTAG's table and colours that day's label pair. Labels are picked by row position fi and
    ''' not by the row's date, so the display relies on exactly one Kalenderliste row per day of the
    ''' week.
    ''' </summary>
    Private Sub UrlaubFeiertage_einlesen()
        Dim FarbeAktuellOk As Color = Color.WhiteSmoke
        Dim dayOfWeek As Byte = 1
        Dim sysSQL As String


        sysSQL = "SELECT dat_Datum, txt_Feiertag, jn__ArbeitsfreierFT, jn__Urlaub, jn__Ferien "
        sysSQL += " FROM Kalenderliste "
        ' Both bounds are inclusive, so seven dates are read: dMo through dMo plus six days.
        sysSQL += " WHERE dat_Datum >= " & Service.DatumInSQL(dMo)
        sysSQL += " AND dat_Datum <= " & Service.DatumInSQL(dMo.AddDays(6))
        sysSQL += " ORDER BY dat_Datum "

        ' Row counter that selects the label pair; a value above 6 matches no Case below and
        ' leaves the previous pair in place.
        Dim fi As Byte = 0
        Dim LabelFarbe, LabelText As Label
        LabelFarbe = lbl_Mo
        LabelText = lbl_MoRe
        Dim xcmd As New OleDb.OleDbCommand(sysSQL, M_Prog.oDB.Conn)
        Dim OldState As ConnectionState
        Dim xReader As System.Data.OleDb.OleDbDataReader
        ' The state is stored so that the Finally block closes the connection only when this
        ' method opened it.
        OldState = M_Prog.oDB.Conn.State
        Try
            If M_Prog.oDB.Conn.State = ConnectionState.Closed Then M_Prog.oDB.Conn.Open()

            xReader = xcmd.ExecuteReader
            Using xReader
                Do While xReader.Read
                    ' 1 only when txt_Feiertag is neither DBNull nor an empty string; dates
                    ' without a holiday name add no row.
                    Dim vHasValue As Integer = If(IsDBNull(xReader("txt_Feiertag")) OrElse _
                                                      String.IsNullOrEmpty(CType(xReader("txt_Feiertag"), String)), 0, 1)
                    If vHasValue <> 0 Then
                        Dim insRow As DataRow
                        ' NewRow takes the schema of otTAG's table, so that table must already
                        ' have every column set below, or the assignments throw.
                        insRow = otTAG.Get_DT.NewRow
                        insRow("dat_Datum") = xReader("dat_Datum")
                        ' Sort kind 1 is the key that DGV_TAG_CellFormatting paints blue on light
                        ' blue, and it is the first sort field of each day view.
                        insRow("byt_SortArt") = 1    'Feiertage
                        insRow("txt_Text") = xReader("txt_Feiertag")
                        insRow("jn__Termin") = False
                        insRow("jn__Aufgabe") = False
                        insRow("jn__erledigt") = False
                        insRow("ID") = Guid.Empty
                        otTAG.Get_DT.Rows.Add(insRow)
                    End If


                    Select Case fi
                        Case 0
                            LabelFarbe = lbl_Mo
                            LabelText = lbl_MoRe
                        Case 1
                            LabelFarbe = lbl_Di
                            LabelText = lbl_DiRe

                        Case 2
                            LabelFarbe = lbl_Mi
                            LabelText = lbl_MiRe
                        Case 3
                            LabelFarbe = lbl_Do
                            LabelText = lbl_DoRe

                        Case 4
                            LabelFarbe = lbl_Fr
                            LabelText = lbl_FrRe
                        Case 5
                            LabelFarbe = lbl_Sa
                            LabelText = lbl_SaRe
                        Case 6
                            LabelFarbe = lbl_So
                            LabelText = lbl_SoRe
                    End Select

                    ' Both labels are reset to colorStd before the flags are applied, so colours
                    ' left over from an earlier week do not remain.
                    With LabelText
                        .BackColor = colorStd
                    End With

                    With LabelFarbe
                        .BackColor = colorStd
                    End With

                    LabelText.Text = ""
                    Dim Str_Feiertag As String = xReader("txt_Feiertag").ToString
                    If Not String.IsNullOrEmpty(Str_Feiertag) Then

                    End If

                    ' The text is rebuilt from the flags in a fixed order: a vacation day that is
                    ' also a work-free holiday shows "UF".
                    LabelText.Text = ""
                    ' The colour steps overwrite one another, so the last matching one wins:
                    ' holiday over free weekday over vacation.
                    If xReader("jn__Urlaub") = True Then
                        LabelText.Text += "U"
                        LabelText.BackColor = colorUrlaub
                        LabelFarbe.BackColor = colorUrlaub
                    End If

                    ' FreieTage is indexed with the weekday counter, so its entries follow the
                    ' same numbering (Sunday 0).
                    If FreieTage(dayOfWeek) Then
                        LabelText.BackColor = colorSaSo
                        LabelFarbe.BackColor = colorSaSo
                    End If


                    If xReader("jn__ArbeitsfreierFT") = True Then
                        LabelText.Text += "F"
                        LabelText.BackColor = colorFeiertag
                        LabelFarbe.BackColor = colorFeiertag

                    End If
                    ' Advances to the next label pair and weekday for the next reader row.
                    fi += CByte(1)
                    dayOfWeek += CByte(1)
                    If dayOfWeek = 7 Then dayOfWeek = 0

                Loop


            End Using


        Finally
            ' A connection that was already open on entry stays open for its other users.
            If OldState = ConnectionState.Closed Then M_Prog.oDB.Conn.Close()

        End Try

    End Sub

#Region "Datagrids einrichten"


    ''' <summary>
    ''' Loads only rows flagged jn__Termin for the week into otTAG's table and binds one DataView
    ''' per day grid.
    ''' </summary>
    Private Sub Termine_lesen()
        Dim sysSQL As String


        ' dat_ab, dat_bis and txt_Text must be selected, since DataGridView_Tag_Einrichten looks
        ' these columns up by name.
        sysSQL = "Select dat_Datum, byt_SortArt, dat_ab, dat_bis, txt_Text, jn__erledigt, ID, jn__Termin, jn__Aufgabe, byt_Art, byt_Farbe"
        sysSQL += " FROM AufTerm "
        sysSQL += " WHERE (jn__Termin = true )"
        sysSQL += " AND   (dat_Datum >= " & Service.DatumInSQL(dMo) & ")"
        sysSQL += " AND   (dat_Datum <= " & Service.DatumInSQL(dMo.AddDays(6)) & ")"
        sysSQL += " ORDER BY byt_SortArt, dat_ab"

        otTAG.DT_aus_DB_fuellen(sysSQL)

        ' The marker is written into the DataRow itself, so every view and any later read of
        ' txt_Text sees "◌ " in front; rows with DBNull byt_Art are left as they are.
        For Each row As DataRow In otTAG.Get_DT.Rows
            If Not IsDBNull(row("byt_Art")) Then
                If row("byt_Art") = 1 Then
                    row("txt_Text") = "◌ " + row("txt_Text")
                End If
            End If
        Next

        ' DoEvents lets the form repaint between the slow loading steps.
        Application.DoEvents()


        Dim functions As DataView = New DataView(otTAG.Get_DT)
        ' Each view filters the shared table to one date, from dMo+0 for Monday to dMo+6 for
        ' Sunday, and sorts it by sort kind and start time.
        functions.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(0))
        functions.Sort = "byt_SortArt, dat_ab"
        DGV_Mo.DataSource = functions
        DGV_Mo.ClearSelection()
        Application.DoEvents()

        Dim functiondi As DataView = New DataView(otTAG.Get_DT)
        functiondi.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(1))
        functiondi.Sort = "byt_SortArt, dat_ab"
        DGV_Di.DataSource = functiondi
        DGV_Di.ClearSelection()
        Application.DoEvents()

        Dim functionmi As DataView = New DataView(otTAG.Get_DT)
        functionmi.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(2))
        functionmi.Sort = "byt_SortArt, dat_ab"
        DGV_Mi.DataSource = functionmi
        DGV_Mi.ClearSelection()
        Application.DoEvents()

        Dim function_Do As DataView = New DataView(otTAG.Get_DT)
        function_Do.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(3))
        function_Do.Sort = "byt_SortArt, dat_ab"
        DGV_Do.DataSource = function_Do
        DGV_Do.ClearSelection()
        Application.DoEvents()

        Dim function_Fr As DataView = New DataView(otTAG.Get_DT)
        function_Fr.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(4))
        function_Fr.Sort = "byt_SortArt, dat_ab"
        DGV_Fr.DataSource = function_Fr
        DGV_Fr.ClearSelection()
        Application.DoEvents()

        Dim function_Sa As DataView = New DataView(otTAG.Get_DT)
        function_Sa.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(5))
        function_Sa.Sort = "byt_SortArt, dat_ab"
        DGV_Sa.DataSource = function_Sa
        DGV_Sa.ClearSelection()
        Application.DoEvents()

        Dim function_So As DataView = New DataView(otTAG.Get_DT)
        function_So.RowFilter = "dat_Datum = " & Service.DatumInSQL(dMo.AddDays(6))
        function_So.Sort = "byt_SortArt, dat_ab"
        DGV_So.DataSource = function_So
        DGV_So.ClearSelection()
        Application.DoEvents()

        'Mono erzeugt bei neuer DataSource alle Spalten neu: Einrichtung wiederholen
        For Each DGV As DataGridView In New DataGridView() {DGV_Mo, DGV_Di, DGV_Mi, DGV_Do, DGV_Fr, DGV_Sa, DGV_So}
            DataGridView_Tag_Einrichten(DGV)
        Next

    End Sub

    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown


        Try
            ' Selections that binding sets by itself are cleared so no entry looks chosen when the
            ' form first appears.
            DGV_AUF.ClearSelection()

            DGV_Mo.ClearSelection()
            DGV_Di.ClearSelection()
            DGV_Mi.ClearSelection()
            DGV_Do.ClearSelection()
            DGV_Fr.ClearSelection()
            DGV_Sa.ClearSelection()
            DGV_So.ClearSelection()

            Application.DoEvents()
        Catch ex As Exception

        End Try
        ' Start is reset even when clearing a selection threw, because the exception is swallowed
        ' above.
        Start = False

    End Sub

    Public Sub AktualisierenPerF5()
        ' Reloads all of the form's data through Daten_Einlesen with True.
        Daten_Einlesen(True)
    End Sub

    ''' <summary>
    ''' Hides every bound column and then shows only start, end and text. Each Columns(name) lookup
    ''' needs that column in the data source, otherwise the With block gets Nothing and throws.
    ''' </summary>
    Private Sub DataGridView_Tag_Einrichten(ByVal DGV As DataGridView)
        With DGV
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False

            .AllowUserToResizeColumns = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            For Each column As DataGridViewColumn In .Columns
                column.Visible = False
            Next

            With .Columns("dat_ab")
                .DisplayIndex = 0
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "von"
                ' Together with the "HH:mm" of dat_bis, an entry from 9:30 to 10:15 reads "09:30 -
                ' 10:15" across the two columns.
                .DefaultCellStyle.Format = ("HH:mm -")
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("dat_bis")
                .DisplayIndex = 1
                .Visible = True
                .Width = 34
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "bis"
                .DefaultCellStyle.Format = ("HH:mm")
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("txt_Text")
                .DisplayIndex = 2
                .Visible = True

                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Aufgabe"
                ' Fill gives the text column whatever width the two time columns leave free.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' The done flag stays hidden; it is kept configured because DGV_TAG_CellFormatting
            ' reads its value.
            With .Columns("jn__erledigt")
                .DisplayIndex = 3
                .Visible = False
                .Width = 20
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "erl"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

        End With
    End Sub

#End Region ' "Datagrids einrichten"


#Region "DataGrid - Termine Kontextmenü"

    ''' <summary>
    ''' Selects the row under a right-click before the context menu opens, so the menu handlers act
    ''' on that row. A click on the header row (index -1) throws, and the Try block swallows it.
    ''' </summary>
    Private Sub DGV_TAG_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Fr.CellMouseDown, DGV_Do.CellMouseDown, DGV_Mi.CellMouseDown, _
    DGV_Di.CellMouseDown, DGV_Sa.CellMouseDown, DGV_So.CellMouseDown, DGV_Mo.CellMouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                sender.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Styles the whole row once, when its dat_ab cell is formatted. On Error Resume Next skips any
    ''' step that fails, such as a DBNull compare.
    ''' </summary>
    Private Sub DGV_TAG_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_Fr.CellFormatting, DGV_Do.CellFormatting, DGV_Mi.CellFormatting, _
         DGV_Di.CellFormatting, DGV_Sa.CellFormatting, DGV_So.CellFormatting, DGV_Mo.CellFormatting

        On Error Resume Next
        If e.ColumnIndex = sender.Columns("dat_ab").Index Then
            EigenerZeilenstil(sender, e.RowIndex)
            ' Holiday rows come first. Among the other rows, done entries turn light gray whatever
            ' their colour code.
            If sender.Rows(e.RowIndex).Cells("byt_SortArt").Value = 1 Then
                sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Blue
                sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(224, 236, 255)
            Else
                If sender.Rows(e.RowIndex).Cells("jn__erledigt").Value = True Then
                    sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray
                Else
                    ' Maps byt_Farbe to a text colour, for example 6 gives Red. Both 0 and any
                    ' unlisted value fall back to DarkBlue.
                    Select Case sender.Rows(e.RowIndex).Cells("byt_Farbe").Value
                        Case 0
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkBlue
                        Case 1  'Grau
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkGray
                        Case 2  'Schwartz
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
                        Case 3  'Grün
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Green
                        Case 4  'Blau
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Blue
                        Case 5  'Dunkel Blau
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkBlue
                        Case 6  'Rot
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                        Case 7  'Dunkel Rot
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkRed
                        Case 8  'Orange
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkOrange
                        Case 9  'Orchid
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkOrchid
                        Case Else
                            sender.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkBlue
                    End Select
                End If
            End If

        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Handles "done" for all seven day menus: the menu item's name leads through GetDGV to its
    ''' grid, and that grid's selected row gives the ID to update.
    ''' </summary>
    Private Sub Term_Erledigt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fr_Erledigt.Click, do_erledigt.Click, _
    mi_erledigt.Click, mo_Erledigt.Click, di_Erledigt.Click, _
      sa_erledigt.Click, so_erledigt.Click
        Dim sysSQL As String

        Dim SqlBefehlAnz As Integer

        Dim recID As Guid = Guid.Empty
        Dim X As String = CType(sender, ToolStripMenuItem).Name

        recID = Class_Fenster.DGV_GewaehlteZeile_ID(GetDGV(X))
        ' With no usable selection the handler returns without touching the database.
        If recID = Guid.Empty Then Exit Sub

        ' Guid.ToString gives the hyphenated form, which is wrapped in the {Guid {…}} literal the
        ' SQL expects.
        sysSQL = "Update AufTerm Set jn__erledigt=true WHERE ID={Guid {" & recID.ToString & "}}"

        SqlBefehlAnz = Class_DBCmd.db_ExecuteNonQuery(sysSQL, oDB.Conn)

        ' Both tables are reloaded and all selections cleared only when the update changed at
        ' least one row, so the done row turns gray in every view.
        If SqlBefehlAnz > 0 Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
            DGV_Mo.ClearSelection()
            DGV_Di.ClearSelection()
            DGV_Mi.ClearSelection()
            DGV_Do.ClearSelection()
            DGV_Fr.ClearSelection()
            DGV_Sa.ClearSelection()
            DGV_So.ClearSelection()

            DGV_AUF.ClearSelection()

        End If


    End Sub

    ''' <summary>
    ''' Opens the selected entry of the grid behind the clicked menu item through Termin_aufrufen,
    ''' with mode character "ä".
    ''' </summary>
    Private Sub CMI_TAG_Aendern_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mo_Aendern.Click, Di_Aendern.Click, Mi_Aendern.Click, Do_Aendern.Click, _
                                               Fr_Aendern.Click, Sa_Aendern.Click, So_Aendern.Click
        Dim X As String = CType(sender, ToolStripMenuItem).Name
        Termin_aufrufen("ä"c, GetDGV(X))
    End Sub


#End Region

End Class
