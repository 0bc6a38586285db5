' Stand-in for the OleDb provider of System.Data with the Microsoft Jet 4.0 engine (Access .mdb).
' The program's database is an SQLite file, reached through Mono.Data.Sqlite. This file holds the
' connection, the transaction, the exception and OleDbType; the SQL dialect is translated in
' OleDbCommand.vb. Being compiled into the program, these types win over those of System.Data.dll.
'
' The Jet database password is kept inside the file, in the stand-in's own table Jet_Kennwort
' (one row, column txt_Kennwort, plain text). A file without that table opens with any password.

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        SmallInt = 2
        [Date] = 7
        [Boolean] = 11
        UnsignedTinyInt = 17
        Guid = 72
        VarChar = 200
    End Enum

    Public NotInheritable Class OleDbException
        Inherits Common.DbException

        ' HResults as Jet gives them: a wrong password is DB_SEC_E_AUTH_FAILED, the rest E_FAIL.
        Friend Const KennwortFalsch As Integer = &H80040E4D
        Friend Const Fehlschlag As Integer = &H80004005

        Friend Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing, Optional ByVal code As Integer = Fehlschlag)
            MyBase.New(message, inner)
            HResult = code
        End Sub
    End Class

    Public NotInheritable Class OleDbConnection
        Inherits Common.DbConnection

        Friend Const KennwortTabelle As String = "Jet_Kennwort"

        Private _ConnectionString As String = ""
        Private _sq As Global.Mono.Data.Sqlite.SqliteConnection
        Private _Leser As New List(Of OleDbDataReader)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            _ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return _ConnectionString
            End Get
            Set(ByVal value As String)
                If State = ConnectionState.Open Then Throw New InvalidOperationException("Die Verbindung ist geöffnet.")
                _ConnectionString = If(value, "")
            End Set
        End Property

        ''' <summary>
        ''' Opens the file named by Data Source. Throws OleDbException when the file is missing or
        ''' when it carries a password other than "Jet OLEDB:Database Password".
        ''' </summary>
        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("Die Verbindung ist bereits geöffnet.")
            Dim sDatei As String = Datei(_ConnectionString)
            If sDatei = "" OrElse Not IO.File.Exists(sDatei) Then
                Throw New OleDbException("Die Datei '" & sDatei & "' wurde nicht gefunden.")
            End If
            Dim sq As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & sDatei)
            Try
                sq.Open()
                ' oDB and oDBTimer open the same file; a writer waits instead of failing at once.
                Using cmd As New Global.Mono.Data.Sqlite.SqliteCommand("PRAGMA busy_timeout = 10000", sq)
                    cmd.ExecuteNonQuery()
                End Using
                Dim sKennwort As String = KennwortLesen(sq)
                If sKennwort IsNot Nothing AndAlso sKennwort <> Teil(_ConnectionString, "Jet OLEDB:Database Password") Then
                    Throw New OleDbException("Kein gültiges Kennwort.", Nothing, OleDbException.KennwortFalsch)
                End If
            Catch ex As Exception
                sq.Close()
                If TypeOf ex Is OleDbException Then Throw
                Throw New OleDbException(ex.Message, ex)
            End Try
            _sq = sq
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        ''' <summary>Closes open readers first. On a closed connection it does nothing.</summary>
        Public Overrides Sub Close()
            If _sq Is Nothing Then Exit Sub
            Do While _Leser.Count > 0
                Dim r As OleDbDataReader = _Leser(0)
                _Leser.RemoveAt(0)
                r.Close()
            Loop
            If _sq Is Nothing Then Exit Sub
            _sq.Close()
            _sq = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return If(_sq Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return CType(BeginDbTransaction(IsolationLevel.Unspecified), OleDbTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As Common.DbTransaction
            If _sq Is Nothing Then Throw New InvalidOperationException("Die Verbindung ist nicht geöffnet.")
            Return New OleDbTransaction(Me, _sq.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As Common.DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return Datei(_ConnectionString)
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return Global.Mono.Data.Sqlite.SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ' --- for the other parts of the stand-in ---

        Friend ReadOnly Property Sqlite() As Global.Mono.Data.Sqlite.SqliteConnection
            Get
                If _sq Is Nothing Then Throw New InvalidOperationException("Die Verbindung ist nicht geöffnet.")
                Return _sq
            End Get
        End Property

        Friend Sub LeserAngemeldet(ByVal r As OleDbDataReader)
            _Leser.Add(r)
        End Sub

        Friend Sub LeserGeschlossen(ByVal r As OleDbDataReader)
            _Leser.Remove(r)
        End Sub

        ''' <summary>Value of one key of a connection string, "" when absent.</summary>
        Friend Shared Function Teil(ByVal cs As String, ByVal key As String) As String
            Dim b As New Common.DbConnectionStringBuilder()
            b.ConnectionString = cs
            Dim o As Object = Nothing
            If b.TryGetValue(key, o) Then Return CStr(o)
            Return ""
        End Function

        ''' <summary>The file of a connection string. Windows separators become the host's.</summary>
        Friend Shared Function Datei(ByVal cs As String) As String
            Return Teil(cs, "Data Source").Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        ''' <summary>The stored password, Nothing for a file without one.</summary>
        Friend Shared Function KennwortLesen(ByVal sq As Global.Mono.Data.Sqlite.SqliteConnection) As String
            Using cmd As New Global.Mono.Data.Sqlite.SqliteCommand("SELECT count(*) FROM sqlite_master WHERE type='table' AND name='" & KennwortTabelle & "'", sq)
                If CLng(cmd.ExecuteScalar()) = 0 Then Return Nothing
                cmd.CommandText = "SELECT txt_Kennwort FROM " & KennwortTabelle
                Dim o As Object = cmd.ExecuteScalar()
                If o Is Nothing OrElse IsDBNull(o) Then Return Nothing
                Return CStr(o)
            End Using
        End Function

        ''' <summary>Stores the password; an empty one leaves the file without a password.</summary>
        Friend Shared Sub KennwortSchreiben(ByVal sq As Global.Mono.Data.Sqlite.SqliteConnection, ByVal pw As String)
            Using cmd As New Global.Mono.Data.Sqlite.SqliteCommand("DROP TABLE IF EXISTS " & KennwortTabelle, sq)
                cmd.ExecuteNonQuery()
                If String.IsNullOrEmpty(pw) Then Exit Sub
                cmd.CommandText = "CREATE TABLE " & KennwortTabelle & " (txt_Kennwort TEXT)"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "INSERT INTO " & KennwortTabelle & " (txt_Kennwort) VALUES (@pw)"
                cmd.Parameters.AddWithValue("@pw", pw)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits Common.DbTransaction

        Private _Conn As OleDbConnection
        Private _tr As Global.Mono.Data.Sqlite.SqliteTransaction

        Friend Sub New(ByVal conn As OleDbConnection, ByVal tr As Global.Mono.Data.Sqlite.SqliteTransaction)
            _Conn = conn
            _tr = tr
        End Sub

        Public Overrides Sub Commit()
            _tr.Commit()
        End Sub

        Public Overrides Sub Rollback()
            _tr.Rollback()
        End Sub

        Protected Overrides ReadOnly Property DbConnection() As Common.DbConnection
            Get
                Return _Conn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
            Get
                Return _tr.IsolationLevel
            End Get
        End Property

    End Class

End Namespace
