''' <summary>
''' Auswahlliste der Projekte (auch Teilprojekte) für Form_Termin, wie der Auswahlmodus von
''' Form_Adressen: Aufruf zeigt sie modal, gewählt wird per Doppelklick oder "Wählen".
''' </summary>
Public Class Form_WahlAusListe

    Private oPR As Class_DBTabelleZumAnzeigen
    Private Result As String
    Private ResultID As Guid = Guid.Empty
    Private ResultName As String = ""

    ''' <summary>
    ''' "ok" nach einer Wahl, "c" nach Abbrechen, Nothing wenn das Fenster anders geschlossen wurde.
    ''' </summary>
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
    ''' Kehrt erst zurück, wenn Wählen oder Abbrechen das Fenster schließt.
    ''' </summary>
    Public Sub Aufruf()
        Me.ShowDialog()
    End Sub

    Private Sub Form_WahlAusListe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Daten_Laden()
    End Sub

    Private Sub Daten_Laden()
        oPR = New Class_DBTabelleZumAnzeigen("Projekte", oDB.Conn)
        oPR.DT_aus_DB_fuellen("SELECT ID, txt_Projekt, dat_Start, dat_Ende, ID__idProjektUeber FROM Projekte ORDER BY txt_Projekt")

        ' Bei Teilprojekten steht der Name des übergeordneten Projekts in einer Hilfsspalte.
        ' Oberste Projekte haben die leere Guid oder NULL und finden keine Zeile.
        oPR.Get_DT.Columns.Add("txt_Ueber", GetType(String))
        For Each R As DataRow In oPR.Get_DT.Rows
            If Not IsDBNull(R.Item("ID__idProjektUeber")) Then
                Dim RU As DataRow = oPR.Get_DataRowByID(CType(R.Item("ID__idProjektUeber"), Guid))
                If RU IsNot Nothing Then R.Item("txt_Ueber") = RU.Item("txt_Projekt")
            End If
        Next

        DGV.DataSource = oPR.Get_DT
        DataGridView_Einrichten()
    End Sub

    Private Sub DataGridView_Einrichten()
        With DGV
            .RowTemplate.Height = 18
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False

            For Each oCol As DataGridViewColumn In .Columns
                oCol.Visible = False
            Next

            With .Columns("txt_Projekt")
                .DisplayIndex = 0
                .Visible = True
                .HeaderText = "Projekt"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("txt_Ueber")
                .DisplayIndex = 1
                .Visible = True
                .Width = 150
                .HeaderText = "Teilprojekt von"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_Start")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .HeaderText = "Start"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("dat_Ende")
                .DisplayIndex = 3
                .Visible = True
                .Width = 80
                .HeaderText = "Ende"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
        End With
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Ein Doppelklick auf die Spaltenköpfe (RowIndex -1) wählt nichts.
        If e.RowIndex > -1 Then
            but_Wahl_Click(sender, e)
        End If
    End Sub

    Private Sub but_Wahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Wahl.Click
        ResultID = Class_Fenster.DGV_GewaehlteZeile_ID(DGV)
        If ResultID = Guid.Empty Then Exit Sub

        ResultName = Trim(DGV.SelectedRows(0).Cells("txt_Projekt").Value.ToString)
        Result = "ok"
        ' Close beendet ShowDialog (ohne Dispose, Mono gibt erst dabei die anderen Fenster frei);
        ' der Aufrufer liest danach die Ergebnisse und schließt selbst.
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Close()
    End Sub

End Class
