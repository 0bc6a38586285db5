' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security): the catalog objects with which the
' program's database upgrade steps (Class_DB_aktualisieren) add and drop columns and drop tables.
' The changes are made for real on the SQLite file behind the ADODB.Connection stand-in.

Namespace Global.ADOX

    Public Enum DataTypeEnum
        adBoolean = 11
        adGUID = 72
        adVarWChar = 202
    End Enum

    Public Enum ColumnAttributesEnum
        adColNullable = 2
    End Enum

    Public Class Catalog

        ''' <summary>An open ADODB.Connection.</summary>
        Public Property ActiveConnection() As Object

        Public ReadOnly Property Tables() As Tables
            Get
                Return New Tables(Me)
            End Get
        End Property

        Friend Function Befehl(ByVal sql As String) As Global.System.Data.OleDb.OleDbCommand
            Return New Global.System.Data.OleDb.OleDbCommand(sql, CType(ActiveConnection, Global.ADODB.Connection).Verbindung)
        End Function

        ''' <summary>The first column of every row of a query.</summary>
        Friend Function Liste(ByVal sql As String) As List(Of String)
            Dim l As New List(Of String)
            Using r As Global.System.Data.OleDb.OleDbDataReader = Befehl(sql).ExecuteReader()
                Do While r.Read
                    l.Add(r.GetValue(0).ToString)
                Loop
            End Using
            Return l
        End Function

        ''' <summary>The name at a position, or the given name in its stored case.</summary>
        Friend Shared Function Eintrag(ByVal Namen As List(Of String), ByVal Index As Object) As String
            If Not TypeOf Index Is String Then Return Namen(CInt(Index))
            Dim i As Integer = Namen.FindIndex(Function(n) String.Equals(n, CStr(Index), StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New ArgumentException("'" & CStr(Index) & "' ist nicht vorhanden.")
            Return Namen(i)
        End Function

    End Class

    Public Class Tables

        Private ReadOnly _Cat As Catalog

        Friend Sub New(ByVal cat As Catalog)
            _Cat = cat
        End Sub

        Private Function Namen() As List(Of String)
            Return _Cat.Liste("SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%' AND name <> '" &
                              Global.System.Data.OleDb.OleDbConnection.KennwortTabelle & "' ORDER BY name")
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return Namen.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Table
            Get
                Return New Table(_Cat, Catalog.Eintrag(Namen, Index))
            End Get
        End Property

        ''' <summary>Drops the table.</summary>
        Public Sub Delete(ByVal Item As Object)
            _Cat.Befehl("DROP TABLE [" & Me.Item(Item).Name & "]").ExecuteNonQuery()
        End Sub

    End Class

    Public Class Table

        Private ReadOnly _Cat As Catalog
        Private ReadOnly _Name As String = ""

        Public Sub New()
        End Sub

        Friend Sub New(ByVal cat As Catalog, ByVal name As String)
            _Cat = cat
            _Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property Columns() As Columns
            Get
                Return New Columns(_Cat, _Name)
            End Get
        End Property

    End Class

    Public Class Columns

        Private ReadOnly _Cat As Catalog
        Private ReadOnly _Tabelle As String

        Friend Sub New(ByVal cat As Catalog, ByVal tabelle As String)
            _Cat = cat
            _Tabelle = tabelle
        End Sub

        Private Function Namen() As List(Of String)
            Return _Cat.Liste("SELECT name FROM pragma_table_info('" & _Tabelle.Replace("'", "''") & "')")
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return Namen.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Column
            Get
                Return New Column With {.Name = Catalog.Eintrag(Namen, Index)}
            End Get
        End Property

        ''' <summary>
        ''' Adds the column with the name, type and size of the Column object; Type and DefinedSize
        ''' are then not used, as in ADOX. Yes/No columns are NOT NULL DEFAULT 0, as Jet's never are Null.
        ''' </summary>
        Public Sub Append(ByVal Item As Object, Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional ByVal DefinedSize As Integer = 0)
            Dim col As Column = CType(Item, Column)
            Dim sTyp As String = ""
            Select Case col.Type
                Case DataTypeEnum.adVarWChar : sTyp = "VARCHAR(" & col.DefinedSize.ToString & ") COLLATE NOCASE"
                Case DataTypeEnum.adGUID : sTyp = "GUID"
                Case DataTypeEnum.adBoolean : sTyp = "BIT NOT NULL DEFAULT 0"
            End Select
            _Cat.Befehl("ALTER TABLE [" & _Tabelle & "] ADD COLUMN [" & col.Name & "] " & sTyp).ExecuteNonQuery()
        End Sub

        ''' <summary>Drops the column.</summary>
        Public Sub Delete(ByVal Item As Object)
            _Cat.Befehl("ALTER TABLE [" & _Tabelle & "] DROP COLUMN [" & Me.Item(Item).Name & "]").ExecuteNonQuery()
        End Sub

    End Class

    Public Class Column

        Public Property Name() As String = ""
        Public Property Type() As DataTypeEnum = DataTypeEnum.adVarWChar
        Public Property DefinedSize() As Integer
        Public Property Attributes() As ColumnAttributesEnum
        Public Property ParentCatalog() As Catalog
        Public ReadOnly Property Properties() As New Properties

    End Class

    ''' <summary>
    ''' Provider properties of a column. "Jet OLEDB:Allow Zero Length" is accepted; SQLite takes
    ''' empty text in every text column anyway.
    ''' </summary>
    Public Class Properties

        Private ReadOnly _Liste As New Dictionary(Of String, [Property])(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal Index As String) As [Property]
            Get
                If Not _Liste.ContainsKey(Index) Then _Liste(Index) = New [Property] With {.Name = Index}
                Return _Liste(Index)
            End Get
        End Property

    End Class

    Public Class [Property]
        Public Property Name() As String = ""
        Public Property Value() As Object
    End Class

End Namespace
