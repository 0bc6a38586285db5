' Stand-in for OleDbDataReader of System.Data (OleDb provider, Jet 4.0 engine) over a
' Mono.Data.Sqlite reader. Values come typed from the declared column types of the template
' (GUID -> Guid, BIT -> Boolean, DATETIME -> DateTime, INT -> Int32, SMALLINT -> Int16,
' TINYINT -> Byte). A column name that occurs twice in a join is named "Table.column", as Jet does.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataReader
        Inherits Common.DbDataReader

        Private ReadOnly _r As Global.Mono.Data.Sqlite.SqliteDataReader
        Private ReadOnly _c As Global.Mono.Data.Sqlite.SqliteCommand
        Private ReadOnly _Conn As OleDbConnection
        Private ReadOnly _VerbindungSchliessen As Boolean
        Private ReadOnly _Namen() As String

        Friend Sub New(ByVal r As Global.Mono.Data.Sqlite.SqliteDataReader, ByVal c As Global.Mono.Data.Sqlite.SqliteCommand,
                       ByVal conn As OleDbConnection, ByVal verbindungSchliessen As Boolean)
            _r = r
            _c = c
            _Conn = conn
            _VerbindungSchliessen = verbindungSchliessen
            Dim kurz(r.FieldCount - 1) As String
            For i As Integer = 0 To kurz.Length - 1
                kurz(i) = r.GetName(i)
            Next
            _Namen = CType(kurz.Clone, String())
            Dim st As DataTable = Nothing
            For i As Integer = 0 To kurz.Length - 1
                Dim n As String = kurz(i)
                If Array.FindAll(kurz, Function(k) String.Equals(k, n, StringComparison.OrdinalIgnoreCase)).Length > 1 Then
                    If st Is Nothing Then st = r.GetSchemaTable()
                    Dim sTabelle As String = st.Rows(i)("BaseTableName").ToString
                    If sTabelle <> "" Then _Namen(i) = sTabelle & "." & n
                End If
            Next
            conn.LeserAngemeldet(Me)
        End Sub

        Public Overrides Sub Close()
            If _r.IsClosed Then Exit Sub
            _r.Close()
            _c.Dispose()
            _Conn.LeserGeschlossen(Me)
            If _VerbindungSchliessen Then _Conn.Close()
        End Sub

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return _Namen(ordinal)
        End Function

        ''' <summary>
        ''' Looks up the name only case-insensitively and takes the first match. The System.Data
        ''' OleDbDataReader tries a case-sensitive match first and falls back to case-insensitive
        ''' only if that fails. So with columns "Name" and "name", this stub returns the ordinal of
        ''' whichever comes first, even when the other one matches exactly. An unknown name throws
        ''' IndexOutOfRangeException, as in System.Data.
        ''' </summary>
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim i As Integer = Array.FindIndex(_Namen, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim st As DataTable = _r.GetSchemaTable()
            For i As Integer = 0 To st.Rows.Count - 1
                st.Rows(i)("ColumnName") = _Namen(i)
            Next
            Return st
        End Function

        Default Public Overloads Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return _r.GetValue(ordinal)
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _r.GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return _r.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return _r.NextResult()
        End Function

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return _r.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return _r.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return _r.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return _r.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return _r.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return _r.GetString(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return _r.GetGuid(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return _r.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return _r.GetByte(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return _r.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return _r.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return _r.GetInt64(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return _r.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return _r.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return _r.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return _r.GetFloat(ordinal)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return _r.GetChar(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New Common.DbEnumerator(Me)
        End Function

    End Class

End Namespace
