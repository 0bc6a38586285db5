Public Class Class_DBTabelleZumAnzeigen
    ' ist einer konkrete Tabelle zugeordnet
    ' wird zum anzeigen der DB-Tabelle hergenommen

    Dim DT As New DataTable
    Dim DA As OleDb.OleDbDataAdapter
    Dim DR As DataRow = Nothing
    Dim DV As DataView = Nothing
    Dim _sTabelle As String = ""
    Dim _Conn As OleDb.OleDbConnection

    Public Sub New(ByVal sTabelle As String, _
                   ByVal Conn As OleDb.OleDbConnection)
        ' Auswahl bzw. Name der Tabelle die hierfür zuständig sein soll
        ' darf nur EINEN Datensatz erhalten
        _sTabelle = sTabelle
        _Conn = Conn
    End Sub

    Sub DT_aus_DB_fuellen(ByVal SQL1 As String)
        ' füllt DT mit dem als Parameter mitgegebenen Sql-Select

        ' DT auf Inhalt der Tabelle
        Dim SQL As String = SQL1

        If _sTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        ' Clear drops the rows but keeps the columns, so a later select with other columns adds
        ' them to the existing schema.
        DT.Clear()

        If Trim(SQL) = "" Then
            ' wenn leer dann alles anzeigen!!!
            SQL = "Select * From " & _sTabelle
        End If

        Dim DBCMD1 As New OleDb.OleDbCommand(SQL, _Conn)
        DA = New OleDb.OleDbDataAdapter(DBCMD1)

        ' Fill opens a closed connection and closes it again, but leaves an already open one open;
        ' the check below closes it in either case.
        DA.Fill(DT)

        If _Conn.State = ConnectionState.Open Then
            _Conn.Close()
        End If

    End Sub

    Sub DT_aus_DB_fuellen(ByVal SQL1 As String, _
                          ByVal TR As System.Data.OleDb.OleDbTransaction)
        ' füllt DT mit dem als Parameter mitgegebenen Sql-Select
        ' innerhalb TR

        ' DT auf Inhalt der Tabelle
        Dim SQL As String = SQL1

        If _sTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        DT.Clear()

        If Trim(SQL) = "" Then
            ' wenn leer dann alles anzeigen!!!
            SQL = "Select * From " & _sTabelle
        End If

        Dim DBCMD1 As New OleDb.OleDbCommand(SQL, _Conn)
        ' The command has to carry the transaction of an already open connection, so this overload
        ' leaves the connection open for the caller.
        DBCMD1.Transaction = TR
        DA = New OleDb.OleDbDataAdapter(DBCMD1)
        DA.Fill(DT)

    End Sub

    ''' <summary>
    ''' Requires an earlier DT_aus_DB_fuellen, which sets DA; this reruns that same select.
    ''' </summary>
    Sub DT_aus_DB_Aktualisieren()
        ' um RowFilter()-Reset möglich zu machen
        ' Adapter schließt Connection bei FILL selbst!

        DT.Clear()
        DA.Fill(DT)

        If _Conn.State = ConnectionState.Open Then
            _Conn.Close()
        End If
    End Sub
    ReadOnly Property Get_DT() As DataTable
        ' gesamtes Untertabellen-DataTable
        ' enthält die importierten Daten noch nicht aufgelöst
        Get
            Return DT
        End Get
    End Property

    Function Get_DataRowByID(ByVal ID As Guid) As DataRow
        ' sucht nach eine DataRow mit übergebener DataRowID
        ' ohne eine solche wird nichts gefunden
        ' gibt die gefundene ColID als DataRow-Objekt zurück
        ' oder Nothing

        Dim trouve As Boolean = False

        For Each DR In DT.Rows
            ' Compares as text and returns the first matching row.
            If DR.Item("ID").ToString = ID.ToString Then
                trouve = True
                Exit For
            End If
        Next

        If trouve Then
            Return DR
        End If

        Return Nothing
    End Function

    ReadOnly Property Get_DataView() As DataView
        ' Gibt das DataView zum DataTable der Tabelle zurück
        Get
            ' Every call builds a new view, so a RowFilter or Sort set on an earlier view does not
            ' carry over.
            DV = New DataView(DT)
            Return DV
        End Get
    End Property

End Class
