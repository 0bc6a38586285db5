' Wraps a single database table in a DataTable for one instance. The constructor records the table
' name and connection, and one of the fill methods loads rows or only the schema through a fresh
' OleDbDataAdapter kept in DA. Callers then read or edit DT through the row and view accessors,
' and a save method writes the changes back with DA.Update. Every fill uses
' MissingSchemaAction.AddWithKey so key columns reach DT. Key columns are what the command builder
' needs to generate UPDATE and DELETE statements. The transaction save needs a prior
' command-builder fill, because it sets Transaction on all three adapter commands.
Imports System.Data.OleDb

Public Class Class_DBTabelle

    '' Klasse für die Verwendung nur einer Tabelle interessant
    '
    Private DT As New DataTable
    ''' <summary>
    ''' Replaced by every fill and Nothing until the first one, so DT_aus_DB_Aktualisieren and both
    ''' saves need a fill before them.
    ''' </summary>
    Private DA As OleDbDataAdapter
    ''' <summary>
    ''' Also serves as the loop variable in Get_DataRowByID, so after a search it holds the last row
    ''' visited.
    ''' </summary>
    Private DR As DataRow = Nothing
    Private DV As DataView = Nothing
    Private cb As OleDbCommandBuilder
    Private MysTabelle As String = ""
    Private MyConn As OleDbConnection

    ''' <summary>
    ''' Nothing is opened here; DataAdapter.Fill opens a closed connection itself and returns it to
    ''' its prior state.
    ''' </summary>
    Public Sub New(ByVal sTabelle As String, ByVal Conn As OleDbConnection)
        MysTabelle = sTabelle
        MyConn = Conn
    End Sub
    '
    Public Sub DT_aus_DB_fuellen(ByVal SQL1 As String, Optional ByVal DTnichtLoeschen As Boolean = False)
        '
        '--- Erzeugen eines DataTable de autoTab
        '--- SQL leeren?
        Dim sSQL As String = SQL1

        ' With no table name, a message appears and DT is left exactly as it was.
        If MysTabelle = "" Then MsgBox("Tabellenname noch nicht übergeben") : Exit Sub
        ' With DTnichtLoeschen True, rows are appended; because AddWithKey sets a primary key, a
        ' fetched row whose key already exists updates that row instead of adding a duplicate.
        If Not DTnichtLoeschen Then DT.Clear()
        ' Blank or whitespace-only SQL loads the whole table.
        If Trim(sSQL) = "" Then
            sSQL = "Select * From " & MysTabelle
        End If

        Dim cmd As New OleDbCommand(sSQL, MyConn)
        DA = New OleDbDataAdapter(cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)
        ' Fill already restores the connection state, so this only closes a connection the caller
        ' had opened beforehand.
        If MyConn.State = ConnectionState.Open Then MyConn.Close()
    End Sub
    ''' <summary>
    ''' The select command must carry TR, since commands on a connection with a pending transaction
    ''' have to be enlisted in it; the connection is left open for the transaction.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen(ByVal SQL1 As String, ByVal TR As OleDbTransaction)
        '
        '--- Erzeugen eines DataTable de autoTab
        '--- SQL leeren?
        Dim sSQL As String = SQL1
        Dim cmd As OleDbCommand
        If MysTabelle = "" Then MsgBox("Tabellenname noch nicht übergeben") : Exit Sub
        DT.Clear()
        If Trim(sSQL) = "" Then
            sSQL = "Select * From " & MysTabelle
        End If

        cmd = New OleDbCommand(sSQL, MyConn)

        DA = New OleDbDataAdapter(cmd)
        DA.SelectCommand.Transaction = TR
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

    End Sub
    Public Sub DT_aus_DB_fuellen_mit_Commandbuilder(ByVal SQL1 As String, ByVal TR As OleDbTransaction)
        '
        '--- Erzeugen eines DataTable de autoTab
        '--- SQL leeren?
        Dim sSQL As String = SQL1
        Dim cmd As OleDbCommand
        If MysTabelle = "" Then MsgBox("Tabellenname noch nicht übergeben") : Exit Sub
        DT.Clear()
        If Trim(sSQL) = "" Then
            sSQL = "Select * From " & MysTabelle
        End If

        cmd = New OleDbCommand(sSQL, MyConn)

        DA = New OleDbDataAdapter(cmd)
        DA.SelectCommand.Transaction = TR
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)
        ' OverwriteChanges makes the generated UPDATE and DELETE match rows on the key only, so
        ' changes made by others in the meantime are overwritten rather than raising a concurrency
        ' error.
        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges
        With DA
            ' DA was just created, so all three commands are Nothing and are generated here;
            ' without key columns in the select these calls throw.
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand
        End With

    End Sub
    Public Sub DT_aus_DB_fuellen_mit_Commandbuilder(ByVal SQL1 As String)
        '
        '--- Erzeugen eines DataTable de autoTab
        '--- SQL leeren?
        Dim sSQL As String = SQL1
        Dim cmd As OleDbCommand
        If MysTabelle = "" Then MsgBox("Tabellenname noch nicht übergeben") : Exit Sub
        DT.Clear()
        If Trim(sSQL) = "" Then
            sSQL = "Select * From " & MysTabelle
        End If

        cmd = New OleDbCommand(sSQL, MyConn)
        DA = New OleDbDataAdapter(cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)
        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges
        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand
        End With

    End Sub
    '
    Public Sub DT_aus_DB_fuellen_Ein_Datensatz(ByVal id_ As Guid)

        ' Reset also drops the columns and constraints, so a table filled earlier from another
        ' query gets a fresh schema.
        DT.Reset() : DT.Clear()
        ' Builds a Jet GUID literal from the default hyphenated Guid text; with ID as key this
        ' yields zero or one row.
        Dim sSQL As String = "SELECT * FROM " & MysTabelle & " WHERE ID = {Guid {" & id_.ToString & "}}"
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        DA = New OleDbDataAdapter(cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand
        End With
        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub

    ''' <summary>
    ''' The caller supplies the full SQL; unlike the other fills, blank SQL is not replaced by a
    ''' whole-table select.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Ein_Datensatz(ByVal sql1 As String)
        Dim sSQL As String = sql1
        DT.Reset() : DT.Clear()
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        DA = New OleDbDataAdapter(cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand
        End With
        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    '
    Public Sub DT_aus_DB_fuellen_NurSchema()
        '
        '--- Erzeugen eines DataTable de autoTab
        '--- SQL leeren?
        Dim sSQL As String = "SELECT * FROM " & MysTabelle
        DT.Reset()
        DT.Clear()
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        DA = New OleDbDataAdapter(cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' SchemaType.Source loads the columns and the key but no rows, giving an empty table for
        ' new records made with Get_NeueDataRow.
        DA.FillSchema(DT, SchemaType.Source)
        '
        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand
        End With
        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    ''' <summary>
    ''' Repeats the last select held in DA, so the newest fill decides which rows come back.
    ''' </summary>
    Public Sub DT_aus_DB_Aktualisieren()
        DT.Clear()
        DA.Fill(DT)
        If MyConn.State = ConnectionState.Open Then MyConn.Close()
    End Sub

    '
    ''--- Daten holen
    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

    ''' <summary>
    ''' Compares the string forms, so the match does not depend on the type the ID column holds;
    ''' returns Nothing when no row matches.
    ''' </summary>
    Public Function Get_DataRowByID(ByVal ID As Guid) As DataRow
        Dim Bearbeitet As Boolean = False
        For Each DR In DT.Rows
            If DR("ID").ToString = ID.ToString Then Bearbeitet = True : Exit For
        Next
        If Bearbeitet = True Then Return DR Else Return Nothing
    End Function

    Public Function Get_DataRow() As DataRow
        '
        '--- Datenzeile bereitstellen, wenn vorhanden
        If DT.Rows.Count > 0 Then
            ' The first row suits the single-record fills, which return at most one row per key.
            Return DT.Rows(0)
        Else
            Return Nothing
        End If

    End Function

    Public ReadOnly Property Get_NeueDataRow() As DataRow
        Get
            ' NewRow is detached; it is saved only after NeueZeile_zu_DT_Hinzufuegen adds it to
            ' DT.
            Dim NeueDR As DataRow = DT.NewRow
            '--- Neue DATAROW erstellen
            Return NeueDR
        End Get
    End Property

    '
    Public ReadOnly Property Get_DataView() As DataView
        '
        '--- DataView bereitstellen
        Get
            ' A new view is built on each read, so sort or filter settings from an earlier view do
            ' not carry over.
            DV = New DataView(DT)
            Return DV
        End Get

    End Property
    '
    Public Sub NeueZeile_zu_DT_Hinzufuegen(ByVal dr As DataRow)
        ' The row must come from this DT's NewRow; adding a row that belongs to another table
        ' throws.
        DT.Rows.Add(dr)
    End Sub
    '
    ''--- Datenausgabe, die Daten, welche per datenroutinen
    ''--- bei Neuanlegen nicht automatisch verfügbar sind, auch nicht speichern
    Public Sub Daten_Speichern_in_DB()
        ' The builder hooks into DA and supplies any missing insert, update or delete commands
        ' while Update runs.
        Dim CB As New OleDbCommandBuilder(DA)
        CB.ConflictOption = ConflictOption.OverwriteChanges

        Try
            ' Expects the connection closed on entry, since Open on an open connection throws and
            ' only OleDbException is caught here.
            MyConn.Open()
            DA.Update(DT)
        Catch ex As OleDbException
            ' The error is reported and not rethrown, so the caller gets no exception.
            class_Fehler.Fehler(ex, "Class_DBTabelle > Daten speichern in DB |" & MysTabelle.ToString)
        Finally
            If MyConn.State = ConnectionState.Open Then MyConn.Close()
        End Try
        Exit Sub
    End Sub
    Public Sub Daten_Speichern_in_DB(ByVal tr As OleDbTransaction)
        Dim CB As New OleDbCommandBuilder(DA)
        CB.ConflictOption = ConflictOption.OverwriteChanges
        Try
            With DA
                ' These commands exist only after a command-builder fill; assigning tr enlists
                ' each of them in the caller's transaction.
                .DeleteCommand.Transaction = tr
                .InsertCommand.Transaction = tr
                .UpdateCommand.Transaction = tr
            End With
            DA.Update(DT)
        Catch ex As OleDbException
            ' The error is reported and then rethrown, so a caller holding tr learns that the update
            ' failed.
            class_Fehler.Fehler(ex, "VermVerb speichern in DB")
            Throw
        End Try

    End Sub

End Class
