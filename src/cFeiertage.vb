' Holds one row of the Feiertage table in memory and moves it between the object and the database
' through OleDb. Reading loads the row whose key is in _ID into the private fields, and a null
' column gets the same default the field starts with. Saving picks an INSERT, UPDATE or DELETE
' from a one-letter change code and binds the fields as parameters. Both paths use the shared
' connection M_Prog.oDB.Conn. Reading always opens and closes it, while saving does so only when
' no transaction is passed in.
Imports System.Data.OleDb

Public Class cFeiertage
    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    ''' <summary>
    ''' 255 is both the starting value and what a null byt_BerechnungsArt is read back as, so a new
    ''' object and a null column look the same. byt_Land follows the same rule.
    ''' </summary>
    Private _BerechnungsArt As Byte = 255 'Default
    Public Property BerechnungsArt() As Byte
        Get
            Return _BerechnungsArt
        End Get
        Set(ByVal Value As Byte)
            _BerechnungsArt = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing for a Date is Date.MinValue (1 January 0001). A null dat_TagImJahr, dat_gueltigAb or
    ''' dat_gueltigBis is read back as that same value.
    ''' </summary>
    Private _TagImJahr As Date = Nothing 'Default
    Public Property TagImJahr() As Date
        Get
            Return _TagImJahr
        End Get
        Set(ByVal Value As Date)
            _TagImJahr = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer.MinValue is what the field holds when no offset has been loaded, and a null
    ''' int_TageNachOstern is read back as the same value.
    ''' </summary>
    Private _TageNachOstern As Integer = Integer.MinValue 'Default
    Public Property TageNachOstern() As Integer
        Get
            Return _TageNachOstern
        End Get
        Set(ByVal Value As Integer)
            _TageNachOstern = Value
        End Set
    End Property

    Private _Feiertag As String = "" 'Default
    Public Property Feiertag() As String
        Get
            Return _Feiertag
        End Get
        Set(ByVal Value As String)
            _Feiertag = Value
        End Set
    End Property

    Private _aktiv As Boolean = False 'Default
    Public Property aktiv() As Boolean
        Get
            Return _aktiv
        End Get
        Set(ByVal Value As Boolean)
            _aktiv = Value
        End Set
    End Property

    Private _arbeitsfrei As Boolean = False 'Default
    Public Property arbeitsfrei() As Boolean
        Get
            Return _arbeitsfrei
        End Get
        Set(ByVal Value As Boolean)
            _arbeitsfrei = Value
        End Set
    End Property

    Private _Land As Byte = 255 'Default
    Public Property Land() As Byte
        Get
            Return _Land
        End Get
        Set(ByVal Value As Byte)
            _Land = Value
        End Set
    End Property

    Private _unloeschbar As Boolean = False 'Default
    Public Property unloeschbar() As Boolean
        Get
            Return _unloeschbar
        End Get
        Set(ByVal Value As Boolean)
            _unloeschbar = Value
        End Set
    End Property

    Private _gueltigAb As Date = Nothing 'Default
    Public Property gueltigAb() As Date
        Get
            Return _gueltigAb
        End Get
        Set(ByVal Value As Date)
            _gueltigAb = Value
        End Set
    End Property

    Private _gueltigBis As Date = Nothing 'Default
    Public Property gueltigBis() As Date
        Get
            Return _gueltigBis
        End Get
        Set(ByVal Value As Date)
            _gueltigBis = Value
        End Set
    End Property

    Private _geaendert As Boolean = False 'Default
    Public Property geaendert() As Boolean
        Get
            Return _geaendert
        End Get
        Set(ByVal Value As Boolean)
            _geaendert = Value
        End Set
    End Property

    Private _geloescht As Boolean = False 'Default
    Public Property geloescht() As Boolean
        Get
            Return _geloescht
        End Get
        Set(ByVal Value As Boolean)
            _geloescht = Value
        End Set
    End Property


    ''' <summary>
    ''' Reads using whatever ID is already on the object. With an unset ID, nothing is read.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the key first because the private reader takes it only from _ID. The key stays on the
    ''' object even if no row matches.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Overloads Sub DatenLesenAusDB1()
        ' Guid.Empty means no key. The method returns before any connection is opened and leaves
        ' every field untouched.
        If _ID = Nothing Then Exit Sub
        'Erstellt ein ADO.NET-Befehlsobjekt
        Dim cmd As New OleDbCommand("SELECT * FROM Feiertage WHERE ID = @ID", M_Prog.oDB.Conn)
        'Parameter für den Befehl anlegen
        Dim param As New OleDbParameter("@ID", OleDbType.Guid)
        Dim reader As OleDbDataReader = Nothing
        param.Direction = ParameterDirection.Input
        param.Value = _ID
        ' The OleDb provider binds parameters by position, not by name, so this single parameter
        ' fills the single placeholder.
        cmd.Parameters.Add(param)
        ' Errors from opening, executing or looking up a column go to class_Fehler.Fehler and are
        ' not rethrown. A caller cannot tell a failed read from a successful one, and fields
        ' assigned before the failure keep their new values.
        Try
            'Öffnen der Verbindung zur DB
            M_Prog.oDB.Conn.Open()
            'Datensatz lesen
            reader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            'Wenn Daten vorhanden, diese in die Felder abfüllen
            If reader.HasRows Then
                ' Reached only when a row exists. With no match, all fields keep their earlier
                ' values and are not reset to the defaults.
                reader.Read()
                ' Each column is checked for DBNull before assignment, because putting DBNull into
                ' a Byte, Date or Boolean field would throw. GetOrdinal throws if the column name
                ' is absent, and that lands in the Catch.
                If Not reader.IsDBNull(reader.GetOrdinal("byt_BerechnungsArt")) Then : _BerechnungsArt = reader("byt_BerechnungsArt") : Else : _BerechnungsArt = 255 : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_TagImJahr")) Then : _TagImJahr = reader("dat_TagImJahr") : Else : _TagImJahr = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("int_TageNachOstern")) Then : _TageNachOstern = reader("int_TageNachOstern") : Else : _TageNachOstern = Integer.MinValue : End If
                If Not reader.IsDBNull(reader.GetOrdinal("txt_Feiertag")) Then : _Feiertag = reader("txt_Feiertag") : Else : _Feiertag = "" : End If
                If Not reader.IsDBNull(reader.GetOrdinal("jn__aktiv")) Then : _aktiv = reader("jn__aktiv") : Else : _aktiv = False : End If
                If Not reader.IsDBNull(reader.GetOrdinal("jn__arbeitsfrei")) Then : _arbeitsfrei = reader("jn__arbeitsfrei") : Else : _arbeitsfrei = False : End If
                If Not reader.IsDBNull(reader.GetOrdinal("byt_Land")) Then : _Land = reader("byt_Land") : Else : _Land = 255 : End If
                If Not reader.IsDBNull(reader.GetOrdinal("jn__unloeschbar")) Then : _unloeschbar = reader("jn__unloeschbar") : Else : _unloeschbar = False : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_gueltigAb")) Then : _gueltigAb = reader("dat_gueltigAb") : Else : _gueltigAb = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_gueltigBis")) Then : _gueltigBis = reader("dat_gueltigBis") : Else : _gueltigBis = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("jn__geaendert")) Then : _geaendert = reader("jn__geaendert") : Else : _geaendert = False : End If
                If Not reader.IsDBNull(reader.GetOrdinal("jn__geloescht")) Then : _geloescht = reader("jn__geloescht") : Else : _geloescht = False : End If
            End If
        Catch ex As Exception
            Call class_Fehler.Fehler(ex, "cFeiertage > DatenLesenAusDB")
        Finally
            'Verbindung zur DB schliessen.
            M_Prog.oDB.Conn.Close()
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs inside the caller's transaction. The caller must have opened the connection and is
    ''' responsible for committing or rolling back.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Runs on its own and opens and closes the shared connection around the single command.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Private Overloads Sub _DatenSpeichernInDB1(ByVal Aenderart As String, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Update and delete both address the row by key. Insert creates its key further down, so
        ' the check is skipped for "n".
        If Aenderart <> "n" Then If _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")
        ''Erstellt ein ADO.Net-Befehlsobjekt
        Dim sql As String = " "
        ' Change codes are "n" for insert, "ä" for update and "l" for delete. Any other code
        ' leaves the text as a single space, and that text is still executed.
        If Aenderart = "n" Then : sql = "INSERT INTO Feiertage (ID, byt_BerechnungsArt, dat_TagImJahr, int_TageNachOstern, txt_Feiertag, jn__aktiv, jn__arbeitsfrei, byt_Land, jn__unloeschbar, dat_gueltigAb, dat_gueltigBis, jn__geaendert, jn__geloescht) VALUES (@ID, @BerechnungsArt, @TagImJahr, @TageNachOstern, @Feiertag, @aktiv, @arbeitsfrei, @Land, @unloeschbar, @gueltigAb, @gueltigBis, @geaendert, @geloescht)" : End If
        ' The key is written into the WHERE clause as a Jet GUID literal built from the Guid's
        ' text. Because @ID is added only for inserts, the update binds exactly its twelve SET
        ' placeholders.
        If Aenderart = "ä" Then : sql = "UPDATE Feiertage SET byt_BerechnungsArt = @BerechnungsArt, dat_TagImJahr = @TagImJahr, int_TageNachOstern = @TageNachOstern, txt_Feiertag = @Feiertag, jn__aktiv = @aktiv, jn__arbeitsfrei = @arbeitsfrei, byt_Land = @Land, jn__unloeschbar = @unloeschbar, dat_gueltigAb = @gueltigAb, dat_gueltigBis = @gueltigBis, jn__geaendert = @geaendert, jn__geloescht=@geloescht WHERE ID = {Guid {" & _ID.ToString & "}}" : End If
        If Aenderart = "l" Then : sql = "DELETE FROM Feiertage WHERE ID = {Guid {" & _ID.ToString & "}}" : End If
        Dim cmd As New OleDbCommand(sql, M_Prog.oDB.Conn)
        With cmd
            ' Which branch runs is decided by MitTR, not by whether TR is Nothing.
            If MitTR Then .Transaction = TR
            ' DELETE has no placeholders, so no parameters are added for it.
            If Aenderart <> "l" Then
                Dim params As OleDbParameterCollection = .Parameters
                ''Einige Variable bearbeiten
                If Aenderart = "n" Then : _ID = System.Guid.NewGuid : params.Add("@ID", OleDbType.Guid).Value = _ID : End If
                params.Add("@BerechnungsArt", OleDbType.UnsignedTinyInt).Value = VorN(_BerechnungsArt)
                params.Add("@TagImJahr", OleDbType.Date).Value = VorN(_TagImJahr)
                params.Add("@TageNachOstern", OleDbType.SmallInt).Value = VorN(_TageNachOstern)
                params.Add("@Feiertag", OleDbType.VarChar).Value = VorN(_Feiertag)
                params.Add("@aktiv", OleDbType.Boolean).Value = VorN(_aktiv)
                params.Add("@arbeitsfrei", OleDbType.Boolean).Value = VorN(_arbeitsfrei)
                params.Add("@Land", OleDbType.UnsignedTinyInt).Value = VorN(_Land)
                params.Add("@unloeschbar", OleDbType.Boolean).Value = VorN(_unloeschbar)
                params.Add("@gueltigAb", OleDbType.Date).Value = VorN(_gueltigAb)
                params.Add("@gueltigBis", OleDbType.Date).Value = VorN(_gueltigBis)
                params.Add("@geaendert", OleDbType.Boolean).Value = VorN(_geaendert)
                params.Add("@geloescht", OleDbType.Boolean).Value = VorN(_geloescht)
            End If
            'Öffnen der Verbindung zur DB
            If Not MitTR Then M_Prog.oDB.Conn.Open()
            Try
                'Befehl ausführen
                Dim I As Integer = .ExecuteNonQuery()
                ' A count other than 1 only shows a message box with the count and does not throw.
                ' For example, updating an ID that is no longer in the table reports 0.
                If I <> 1 Then _
                MsgBox(I.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            Finally
                ' Closes only a connection this method opened itself. A connection carrying the
                ' caller's transaction stays open.
                If Not MitTR Then M_Prog.oDB.Conn.Close()
            End Try
        End With
    End Sub

End Class
