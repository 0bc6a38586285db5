' Holds one row of the TerminWH table and copies it to and from the database with OleDb. A read
' fetches the row keyed by _ID and fills the fields, turning null columns into each field's
' declared default. A save issues an insert, update or delete chosen by a one-letter code and
' binds the fields as positional parameters. All work goes through M_Prog.oDB.Conn, which a save
' leaves alone when it joins a caller's transaction.
Imports System.Data.OleDb

Public Class cTerminWH

    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Private _Text As String = ""
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
        End Set
    End Property

    Private _Memo As String = ""
    Public Property Memo() As String
        Get
            Return _Memo
        End Get
        Set(ByVal Value As String)
            _Memo = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, and a null dat_StartWH, dat_EndeWH, dat_ab or dat_bis
    ''' is read back as that value.
    ''' </summary>
    Private _StartWH As Date = Nothing
    Public Property StartWH() As Date
        Get
            Return _StartWH
        End Get
        Set(ByVal Value As Date)
            _StartWH = Value
        End Set
    End Property

    Private _EndeWH As Date = Nothing
    Public Property EndeWH() As Date
        Get
            Return _EndeWH
        End Get
        Set(ByVal Value As Date)
            _EndeWH = Value
        End Set
    End Property

    Private _ab As Date = Nothing
    Public Property ab() As Date
        Get
            Return _ab
        End Get
        Set(ByVal Value As Date)
            _ab = Value
        End Set
    End Property

    Private _bis As Date = Nothing
    Public Property bis() As Date
        Get
            Return _bis
        End Get
        Set(ByVal Value As Date)
            _bis = Value
        End Set
    End Property


    ''' <summary>
    ''' Nothing for a Guid is Guid.Empty. A null ID__Adresse, id__projekt or ID__Link is read back
    ''' as Guid.Empty.
    ''' </summary>
    Private _Adresse As Guid = Nothing
    Public Property Adresse() As Guid
        Get
            Return _Adresse
        End Get
        Set(ByVal Value As Guid)
            _Adresse = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing for a Boolean is False, which matches how a null jn__verschiebenAT is read.
    ''' </summary>
    Private _verschiebenAT As Boolean = Nothing
    Public Property verschiebenAT() As Boolean
        Get
            Return _verschiebenAT
        End Get
        Set(ByVal Value As Boolean)
            _verschiebenAT = Value
        End Set
    End Property

    Private _intervall As String = ""
    Public Property intervall() As String
        Get
            Return _intervall
        End Get
        Set(ByVal Value As String)
            _intervall = Value
        End Set
    End Property

    Private _projekt As Guid = Nothing
    Public Property projekt() As Guid
        Get
            Return _projekt
        End Get
        Set(ByVal Value As Guid)
            _projekt = Value
        End Set
    End Property

    ''' <summary>
    ''' 255 is both the starting value and the value for a null byt_Farbe.
    ''' </summary>
    Private _Farbe As Byte = 255
    Public Property Farbe() As Byte
        Get
            Return _Farbe
        End Get
        Set(ByVal Value As Byte)
            _Farbe = Value
        End Set
    End Property

    Private _Link As Guid = Nothing
    Public Property Link() As Guid
        Get
            Return _Link
        End Get
        Set(ByVal Value As Guid)
            _Link = Value
        End Set
    End Property

    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' The passed key replaces _ID before reading and is kept even when no row is found.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Overloads Sub DatenLesenAusDB1()
        ' An empty key makes the read a no-op that opens no connection.
        If _ID = Nothing Then Exit Sub
        'Erstellt ein ADO.NET-Befehlsobjekt
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM TerminWH WHERE ID = @ID", M_Prog.oDB.Conn)
        'Parameter für den Befehl anlegen
        Dim param As New OleDbParameter("@ID", OleDbType.Guid)
        Dim reader As OleDbDataReader = Nothing
        param.Direction = ParameterDirection.Input
        param.Value = _ID
        cmd.Parameters.Add(param)
        ' Failures go to class_Fehler.Fehler and are swallowed, so the fields may be left partly
        ' updated with no sign to the caller.
        Try
            'Öffnen der Verbindung zur DB
            M_Prog.oDB.Conn.Open()
            'Datensatz lesen
            reader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            'Wenn Daten vorhanden, diese in die Felder abfüllen
            If reader.HasRows Then
                ' This runs only when the row exists. Otherwise the fields keep whatever they held
                ' before.
                reader.Read()
                ' Every column is tested for DBNull first, since casting DBNull into a String,
                ' Date, Guid, Boolean or Byte field would throw.
                If Not reader.IsDBNull(reader.GetOrdinal("txt_Text")) Then : _Text = reader("txt_Text") : Else : _Text = "" : End If
                If Not reader.IsDBNull(reader.GetOrdinal("txt_Memo")) Then : _Memo = reader("txt_Memo") : Else : _Memo = "" : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_StartWH")) Then : _StartWH = reader("dat_StartWH") : Else : _StartWH = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_EndeWH")) Then : _EndeWH = reader("dat_EndeWH") : Else : _EndeWH = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_ab")) Then : _ab = reader("dat_ab") : Else : _ab = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("dat_bis")) Then : _bis = reader("dat_bis") : Else : _bis = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("ID__Adresse")) Then : _Adresse = reader("ID__Adresse") : Else : _Adresse = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("jn__verschiebenAT")) Then : _verschiebenAT = reader("jn__verschiebenAT") : Else : _verschiebenAT = False : End If
                If Not reader.IsDBNull(reader.GetOrdinal("txt_intervall")) Then : _intervall = reader("txt_intervall") : Else : _intervall = "" : End If
                If Not reader.IsDBNull(reader.GetOrdinal("id__projekt")) Then : _projekt = reader("id__projekt") : Else : _projekt = Nothing : End If
                If Not reader.IsDBNull(reader.GetOrdinal("byt_Farbe")) Then : _Farbe = reader("byt_Farbe") : Else : _Farbe = 255 : End If
                If Not reader.IsDBNull(reader.GetOrdinal("ID__Link")) Then : _Link = reader("ID__Link") : Else : _Link = Nothing : End If
            End If
        Catch ex As Exception
            Call class_Fehler.Fehler(ex, "cTerminWH > DatenLesenAusDB1")
        Finally
            'Verbindung zur DB schliessen.
            M_Prog.oDB.Conn.Close()
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Friend limits saving to code in the same assembly. The transaction's connection must already
    ''' be open.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    ''' <summary>
    ''' Callable directly within the assembly. Passing MitTR True with TR Nothing sets no
    ''' transaction and also skips opening the connection.
    ''' </summary>
    Friend Overloads Sub _DatenSpeichernInDB1(ByVal Aenderart As String, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Only an insert may start without a key, because it generates one below.
        If Aenderart <> "n" Then If _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")
        ''Erstellt ein ADO.Net-Befehlsobjekt
        Dim sql As String = " "
        ' "n" inserts, "ä" updates and "l" deletes. Any other code leaves the SQL as a single
        ' space and still executes it.
        If Aenderart = "n" Then sql = "INSERT INTO TerminWH (ID, txt_Text, txt_Memo, dat_StartWH, dat_EndeWH, dat_ab, dat_bis, ID__Adresse, jn__verschiebenAT, txt_intervall, id__projekt, byt_Farbe, ID__Link) VALUES (@ID, @Text, @Memo, @StartWH, @EndeWH, @ab, @bis, @Adresse, @verschiebenAT, @intervall, @projekt, @Farbe, @Link)"
        ' The key is placed into the WHERE clause as a Jet GUID literal. The twelve SET
        ' placeholders match the twelve field parameters added below.
        If Aenderart = "ä" Then sql = "UPDATE TerminWH SET txt_Text = @Text, txt_Memo = @Memo, dat_StartWH = @StartWH, dat_EndeWH = @EndeWH, dat_ab = @ab, dat_bis = @bis, ID__Adresse = @Adresse, jn__verschiebenAT = @verschiebenAT, txt_intervall = @intervall, id__projekt = @projekt, byt_Farbe = @Farbe, ID__Link = @Link WHERE ID = {Guid {" & _ID.ToString & "}}"
        If Aenderart = "l" Then sql = "DELETE FROM TerminWH WHERE ID = {Guid {" & _ID.ToString & "}}"
        Dim cmd As New OleDbCommand(sql, M_Prog.oDB.Conn)
        With cmd
            If MitTR Then .Transaction = TR
            If Aenderart <> "l" Then
                Dim params As OleDbParameterCollection = .Parameters
                ''Einige Variable bearbeiten
                If Aenderart = "n" Then : _ID = System.Guid.NewGuid : params.Add("@ID", OleDbType.Guid).Value = _ID : End If
                params.Add("@Text", OleDbType.VarChar).Value = VorN(_Text)
                params.Add("@Memo", OleDbType.VarChar).Value = VorN(_Memo)
                params.Add("@StartWH", OleDbType.Date).Value = VorN(_StartWH)
                params.Add("@EndeWH", OleDbType.Date).Value = VorN(_EndeWH)
                params.Add("@ab", OleDbType.Date).Value = VorN(_ab)
                params.Add("@bis", OleDbType.Date).Value = VorN(_bis)
                params.Add("@Adresse", OleDbType.Guid).Value = VorN(_Adresse)
                params.Add("@verschiebenAT", OleDbType.Boolean).Value = VorN(_verschiebenAT)
                params.Add("@intervall", OleDbType.VarChar).Value = VorN(_intervall)
                params.Add("@projekt", OleDbType.Guid).Value = VorN(_projekt)
                params.Add("@Farbe", OleDbType.UnsignedTinyInt).Value = VorN(_Farbe)
                params.Add("@Link", OleDbType.Guid).Value = VorN(_Link)
            End If
            'Öffnen der Verbindung zur DB
            If Not MitTR Then M_Prog.oDB.Conn.Open()
            Try
                'Befehl ausführen
                Dim I As Integer = .ExecuteNonQuery()
                ' Anything but exactly one affected row only triggers a message box with the
                ' count. For example, deleting a missing ID shows 0.
                If I <> 1 Then _
                MsgBox(I.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            Finally
                ' Closes the connection only when this call opened it. Inside a transaction, the
                ' caller keeps it open.
                If Not MitTR Then M_Prog.oDB.Conn.Close()
            End Try
        End With
    End Sub

End Class
