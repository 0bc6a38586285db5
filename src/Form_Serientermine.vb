''' <summary>
''' Liste der Serientermine (TerminWH). Ein Doppelklick öffnet die Serie über einen ihrer Termine
''' in Form_Termin, das dann nach Serie oder Einzeltermin fragt.
''' </summary>
Public Class Form_Serientermine

    ''' <summary>
    ''' Holds the TerminWH table for the whole lifetime of the form, so that Serie_oeffnen can
    ''' refresh it in place and the grid stays bound to the same DataTable.
    ''' </summary>
    Private oWH As Class_DBTabelleZumAnzeigen

    Private Sub Form_Serientermine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Daten_Laden()
    End Sub

    ''' <summary>
    ''' Loads once, in a fixed order: fill the table, add the display column, fill that column, bind
    ''' the grid, then set up the grid columns. The column has to exist before IntervallTexte writes
    ''' to it and before DataGridView_Einrichten looks it up by name.
    ''' </summary>
    Private Sub Daten_Laden()
        oWH = New Class_DBTabelleZumAnzeigen("TerminWH", oDB.Conn)
        oWH.DT_aus_DB_fuellen("SELECT ID, txt_Text, txt_intervall, dat_StartWH, dat_EndeWH, dat_ab, dat_bis FROM TerminWH ORDER BY txt_Text")
        ' The added column is not part of the SELECT and lives only in memory, so IntervallTexte
        ' must refill it after every reload.
        oWH.Get_DT.Columns.Add("txt_IntervallText", GetType(String))
        IntervallTexte()

        ' Nur hier wird gebunden: Mono verwirft die Spalten, wenn das Grid eine neue DataSource
        ' bekommt. Neu gelesen wird mit DT_aus_DB_Aktualisieren in dieselbe Tabelle.
        DGV.DataSource = oWH.Get_DT
        DataGridView_Einrichten()
    End Sub

    ''' <summary>
    ''' Schreibt das Intervall lesbar in die Hilfsspalte, z.B. "w2" als "alle 2 Wochen".
    ''' </summary>
    Private Sub IntervallTexte()
        ' Runs over every row of the current table; Serie_oeffnen calls it again after each
        ' refresh to rewrite the texts.
        For Each R As DataRow In oWH.Get_DT.Rows
            R.Item("txt_IntervallText") = IntervallText(R.Item("txt_intervall").ToString)
        Next
    End Sub

    ''' <summary>
    ''' The first character picks the unit, and the rest is used unchanged as the count. For
    ''' example, "m3" gives n = "3" and returns "alle 3 Monate", while "t1" returns "täglich".
    ''' </summary>
    Private Function IntervallText(ByVal s As String) As String
        ' Erste Stelle t/w/m/j, danach die Anzahl (siehe Form_Termin.DatenFromFormToObj_WH).
        If s.Length < 2 Then Return s
        Dim n As String = s.Substring(1)
        Select Case s.Substring(0, 1)
            Case "t"
                If n = "1" Then Return "täglich"
                Return "alle " & n & " Tage"
            Case "w"
                If n = "1" Then Return "wöchentlich"
                Return "alle " & n & " Wochen"
            Case "m"
                If n = "1" Then Return "monatlich"
                Return "alle " & n & " Monate"
            Case "j"
                If n = "1" Then Return "jährlich"
                Return "alle " & n & " Jahre"
        End Select
        ' An unknown first character, such as "x2", falls through the Select and is shown as
        ' stored.
        Return s
    End Function

    ''' <summary>
    ''' Hides every column of the bound table first, then shows only six named ones in a fixed
    ''' order. Each name must exist in the bound table, which means the five selected fields plus
    ''' txt_IntervallText.
    ''' </summary>
    Private Sub DataGridView_Einrichten()
        With DGV
            .RowTemplate.Height = 18
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False

            ' ID and txt_intervall are hidden here and never switched back on below, so they stay
            ' in the grid without being visible.
            For Each oCol As DataGridViewColumn In .Columns
                oCol.Visible = False
            Next

            With .Columns("txt_Text")
                .DisplayIndex = 0
                .Visible = True
                .HeaderText = "Termin"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("txt_IntervallText")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .HeaderText = "Wiederholung"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_StartWH")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .HeaderText = "ab"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_EndeWH")
                .DisplayIndex = 3
                .Visible = True
                .Width = 80
                .HeaderText = "bis"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            ' dat_ab and dat_bis use HH:mm, so only their time part is shown, while the two series
            ' dates above show only the date.
            With .Columns("dat_ab")
                .DisplayIndex = 4
                .Visible = True
                .Width = 50
                .HeaderText = "von"
                .DefaultCellStyle.Format = "HH:mm"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_bis")
                .DisplayIndex = 5
                .Visible = True
                .Width = 50
                .HeaderText = "bis"
                .DefaultCellStyle.Format = "HH:mm"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
        End With
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' A double click on the header row arrives with RowIndex -1 and is ignored, so only data
        ' rows open a series.
        If e.RowIndex > -1 Then
            Serie_oeffnen()
        End If
    End Sub

    ''' <summary>
    ''' Öffnet einen Termin der Serie mit "ä"; Form_Termin fragt dann (Form_WHAbfrage), ob die
    ''' ganze Serie oder nur dieser Termin bearbeitet wird.
    ''' </summary>
    Private Sub Serie_oeffnen()
        ' Guid.Empty stands for no usable selection; nothing is opened then.
        Dim IDWH As Guid = Class_Fenster.DGV_GewaehlteZeile_ID(DGV)
        If IDWH = Guid.Empty Then Exit Sub

        ' Der nächste Termin ab heute, sonst der letzte der Serie.
        Dim IDTermin As Guid = TerminDerSerie(IDWH, True)
        ' If the series has no appointment from today on, the latest one is used instead. If both
        ' searches are empty, the series has no stored appointment at all.
        If IDTermin = Guid.Empty Then IDTermin = TerminDerSerie(IDWH, False)
        If IDTermin = Guid.Empty Then
            MessageBox.Show("Zu dieser Serie ist kein Termin gespeichert.", "Serientermine", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Every Result other than "c" reloads TerminWH into the same DataTable, rewrites the
        ' interval texts and calls the main window's refresh handler with Nothing arguments. The
        ' dialog is closed and disposed afterwards in either case.
        Dim ndlg As New Form_Termin()
        ndlg.Aufruf(IDTermin, "ä"c)
        If ndlg.Result <> "c" Then
            oWH.DT_aus_DB_Aktualisieren()
            IntervallTexte()
            fMain.AktualisierenToolStripMenuItem_Click(Nothing, Nothing)
        End If
        ndlg.Close()
        ndlg.Dispose()
    End Sub

    ''' <summary>
    ''' ID eines Termins (byt_Art=1) der Serie: mit abHeute der erste ab heute, sonst der letzte.
    ''' Guid.Empty, wenn es keinen gibt.
    ''' </summary>
    Private Function TerminDerSerie(ByVal IDWH As Guid, ByVal abHeute As Boolean) As Guid
        ' Both queries take only byt_Art = 1 rows of the series and differ in the date filter and
        ' sort direction. ExecuteScalar returns the first column of the first row. Example: for
        ' appointments on the 10th and 20th with today the 15th, the ascending query gives the
        ' 20th. With today the 25th, it finds nothing and the descending query gives the 20th.
        Dim SQL As String
        If abHeute Then
            SQL = "SELECT ID FROM AufTerm WHERE ID__WH = @WH AND byt_Art = 1 AND dat_Datum >= @Heute ORDER BY dat_Datum"
        Else
            SQL = "SELECT ID FROM AufTerm WHERE ID__WH = @WH AND byt_Art = 1 ORDER BY dat_Datum DESC"
        End If
        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        cmd.Parameters.Add("@WH", OleDb.OleDbType.Guid).Value = IDWH
        ' @Heute is added only for the first query, because OleDb binds by position and the
        ' parameter count must match the placeholders of the chosen SQL.
        If abHeute Then cmd.Parameters.Add("@Heute", OleDb.OleDbType.Date).Value = Today

        Dim o As Object = Nothing
        Try
            ' The connection is opened just for this query, and Finally closes it again even after
            ' an error.
            oDB.Conn.Open()
            o = cmd.ExecuteScalar
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Serientermine > TerminDerSerie")
        Finally
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try

        ' Nothing means no matching row; DBNull covers a null ID.
        If o Is Nothing OrElse IsDBNull(o) Then Return Guid.Empty
        Return CType(o, Guid)
    End Function

    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

End Class
