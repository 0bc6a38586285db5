' Holds one row of the AufTerm table in private fields exposed through plain properties, and moves
' that row between the object and the database over the shared connection oDB.Conn.
' DatenLesenAusDB loads the row whose key is in ID, either the key already set or one passed in,
' and maps NULL columns to the same defaults the fields start with. DatenSpeichernInDB inserts,
' updates or deletes the row according to a one-letter change code. It runs either inside a
' caller's OleDbTransaction on an already open connection, or opens and closes the connection
' itself. Insert generates a fresh key and writes it back into ID, so the same object can be
' updated or deleted afterwards.
Imports System.Data.OleDb

Public Class cAufTerm
#Region "Membervariablen"
    ''' <summary>
    ''' Primary key of the row. Its default is Guid.Empty, which the read and save methods treat as
    ''' "no key", because comparing a Guid to Nothing compares it to Guid.Empty.
    ''' </summary>
    Dim _ID As Guid
    Dim _Prio As String = ""
    ''' <summary>
    ''' 255 is also what the read path assigns when the column is NULL, so it serves as the unset
    ''' marker for the three Byte fields.
    ''' </summary>
    Dim _SortArt As Byte = 255
    ''' <summary>
    ''' Nothing gives the default Date value; the read path assigns the same value for NULL date
    ''' columns, so unset and NULL look alike.
    ''' </summary>
    Dim _Datum As Date = Nothing
    Dim _ab As Date = Nothing
    Dim _bis As Date = Nothing
    Dim _Start As Date = Nothing
    Dim _Ende As Date = Nothing
    Dim _Text As String = ""
    Dim _Memo As String = ""
    Dim _erledigt As Boolean = False
    ''' <summary>
    ''' Guid fields start as Guid.Empty and are reset to Guid.Empty when their column is NULL.
    ''' </summary>
    Dim _Projekt As Guid = Nothing
    Dim _Adresse As Guid = Nothing
    Dim _Termin As Boolean = False
    Dim _Aufgabe As Boolean = False
    Dim _WH As Guid = Nothing
    Dim _Art As Byte = 255
    Dim _Farbe As Byte = 255
    Dim _Link As Guid = Nothing
#End Region

#Region "Eigenschaften"
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property
    Public Property Prio() As String
        Get
            Return _Prio
        End Get
        Set(ByVal Value As String)
            _Prio = Value
        End Set
    End Property
    Public Property SortArt() As Byte
        Get
            Return _SortArt
        End Get
        Set(ByVal Value As Byte)
            _SortArt = Value
        End Set
    End Property
    Public Property Datum() As Date
        Get
            Return _Datum
        End Get
        Set(ByVal Value As Date)
            _Datum = Value
        End Set
    End Property
    Public Property ab() As Date
        Get
            Return _ab
        End Get
        Set(ByVal Value As Date)
            _ab = Value
        End Set
    End Property
    Public Property bis() As Date
        Get
            Return _bis
        End Get
        Set(ByVal Value As Date)
            _bis = Value
        End Set
    End Property
    Public Property Start() As Date
        Get
            Return _Start
        End Get
        Set(ByVal Value As Date)
            _Start = Value
        End Set
    End Property
    Public Property Ende() As Date
        Get
            Return _Ende
        End Get
        Set(ByVal Value As Date)
            _Ende = Value
        End Set
    End Property
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
        End Set
    End Property
    Public Property Memo() As String
        Get
            Return _Memo
        End Get
        Set(ByVal Value As String)
            _Memo = Value
        End Set
    End Property
    Public Property erledigt() As Boolean
        Get
            Return _erledigt
        End Get
        Set(ByVal Value As Boolean)
            _erledigt = Value
        End Set
    End Property
    Public Property Projekt() As Guid
        Get
            Return _Projekt
        End Get
        Set(ByVal Value As Guid)
            _Projekt = Value
        End Set
    End Property
    Public Property Adresse() As Guid
        Get
            Return _Adresse
        End Get
        Set(ByVal Value As Guid)
            _Adresse = Value
        End Set
    End Property
    Public Property Termin() As Boolean
        Get
            Return _Termin
        End Get
        Set(ByVal Value As Boolean)
            _Termin = Value
        End Set
    End Property
    Public Property Aufgabe() As Boolean
        Get
            Return _Aufgabe
        End Get
        Set(ByVal Value As Boolean)
            _Aufgabe = Value
        End Set
    End Property
    Public Property WH() As Guid
        Get
            Return _WH
        End Get
        Set(ByVal Value As Guid)
            _WH = Value
        End Set
    End Property
    Public Property Art() As Byte
        Get
            Return _Art
        End Get
        Set(ByVal Value As Byte)
            _Art = Value
        End Set
    End Property
    Public Property Farbe() As Byte
        Get
            Return _Farbe
        End Get
        Set(ByVal Value As Byte)
            _Farbe = Value
        End Set
    End Property
    Public Property Link() As Guid
        Get
            Return _Link
        End Get
        Set(ByVal Value As Guid)
            _Link = Value
        End Set
    End Property
#End Region

#Region "oeffentliche Methoden"
    ''' <summary>
    ''' Loads using whatever key ID currently holds, so ID must be set first.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the key before loading; the key stays set even if no row is found.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
#End Region

#Region "private Methoden"
    Private Sub DatenLesenAusDB1()
        ' Guid.Empty means no key, so nothing is read and all fields keep their current values.
        If _ID = Nothing Then Exit Sub

        Dim Stringbuilder As String
        Stringbuilder = "SELECT * FROM AufTerm WHERE " & _
                        "ID = @ID"

        ' The query is parameterised; the reader and the connection are released in the Finally
        ' block whatever happens.
        Dim oCmd As New OleDb.OleDbCommand(Stringbuilder, oDB.Conn)
        Dim oParam As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR As OleDb.OleDbDataReader = Nothing
        oParam.Direction = ParameterDirection.Input  'kann auch weggelassen werden
        oParam.Value = _ID
        oCmd.Parameters.Add(oParam)

        Try
            oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row, which fits a lookup by primary key.
            DR = oCmd.ExecuteReader(CommandBehavior.SingleRow)
            ' With no matching row the fields are left untouched rather than reset, so a
            ' previously loaded object keeps its old data.
            If DR.HasRows Then
                DR.Read()
                'Vergleich zu DBNull wichtig, weil die Property Nullen nicht verarbeitet
                If Not (DR.IsDBNull(DR.GetOrdinal("txt_Prio"))) Then
                    _Prio = DR("txt_Prio")
                Else : _Prio = ""
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("byt_SortArt"))) Then
                    _SortArt = DR("byt_SortArt")
                Else : _SortArt = 255
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_Datum"))) Then
                    _Datum = DR("dat_Datum")
                Else : _Datum = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_ab"))) Then
                    _ab = DR("dat_ab")
                Else : _ab = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_bis"))) Then
                    _bis = DR("dat_bis")
                Else : _bis = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_Start"))) Then
                    _Start = DR("dat_Start")
                Else : _Start = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_Ende"))) Then
                    _Ende = DR("dat_Ende")
                Else : _Ende = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("txt_Text"))) Then
                    _Text = DR("txt_Text")
                Else : _Text = ""
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("txt_Memo"))) Then
                    _Memo = DR("txt_Memo")
                Else : _Memo = ""
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("jn__erledigt"))) Then
                    _erledigt = DR("jn__erledigt")
                Else : _erledigt = False
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("ID__Projekt"))) Then
                    _Projekt = DR("ID__Projekt")
                Else : _Projekt = System.Guid.Empty
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("ID__Adresse"))) Then
                    _Adresse = DR("ID__Adresse")
                Else : _Adresse = System.Guid.Empty
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("jn__Termin"))) Then
                    _Termin = DR("jn__Termin")
                Else : _Termin = False
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("jn__Aufgabe"))) Then
                    _Aufgabe = DR("jn__Aufgabe")
                Else : _Aufgabe = False
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("ID__WH"))) Then
                    _WH = DR("ID__WH")
                Else : _WH = System.Guid.Empty
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("byt_Art"))) Then
                    _Art = DR("byt_Art")
                Else : _Art = 255
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("byt_Farbe"))) Then
                    _Farbe = DR("byt_Farbe")
                Else : _Farbe = 255
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("ID__Link"))) Then
                    _Link = DR("ID__Link")
                Else : _Link = System.Guid.Empty
                End If
            End If
        Catch ex As Exception
            ' Any error, including an unknown column name in GetOrdinal, is passed to
            ' class_Fehler.Fehler with the location text and not rethrown, so the caller sees no
            ' exception and the fields may be only partly filled.
            Call class_Fehler.Fehler(ex, "cAufTerm > DatenLesenAusDB1")
        Finally
            ' Runs after success and after failure, so the shared connection is closed when the
            ' method returns.
            oDB.Conn.Close()
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Joins the caller's transaction; the caller must have opened oDB.Conn and handles commit,
    ''' rollback and closing.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction the save opens and closes the connection on its own.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Aenderart selects the statement: "n" inserts, "ä" updates, "l" deletes. Any other value
    ''' leaves the command text as a single blank while the parameters are still added.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As String, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Update and delete locate the row by its key, so they need ID to be set; insert creates
        ' its own key.
        If Aenderart <> "n" AndAlso _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim Stringbuilder As String = " "
        If Aenderart = "n" Then
            Stringbuilder = "INSERT INTO AufTerm " &
                            "(ID, txt_Prio, byt_SortArt, dat_Datum, " &
                            "dat_ab, dat_bis, dat_Start, dat_Ende, " &
                            "txt_Text, txt_Memo, jn__erledigt, ID__Projekt, " &
                            "ID__Adresse, jn__Termin, jn__Aufgabe, ID__WH, " &
                            "byt_Art, byt_Farbe, ID__Link) " &
                            "VALUES (@ID, @Prio, @SortArt, @Datum, " &
                            "@ab, @bis, @Start, @Ende, " &
                            "@Text, @Memo, @erledigt, @Projekt, " &
                            "@Adresse, @Termin, @Aufgabe, @WH, " &
                            "@Art, @Farbe, @Link)"
        End If
        ' The key is written into the WHERE clause as a {Guid {...}} literal instead of a
        ' parameter, so no @ID parameter is bound for updates.
        If Aenderart = "ä" Then
            Stringbuilder = "UPDATE AufTerm SET txt_Prio = @Prio, " &
                            "byt_SortArt = @SortArt, " &
                            "dat_Datum = @Datum, " &
                            "dat_ab = @ab, " &
                            "dat_bis = @bis, " &
                            "dat_Start = @Start, " &
                            "dat_Ende = @Ende, " &
                            "txt_Text = @Text, " &
                            "txt_Memo = @Memo, " &
                            "jn__erledigt = @erledigt, " &
                            "ID__Projekt = @Projekt, " &
                            "ID__Adresse = @Adresse, " &
                            "jn__Termin = @Termin, " &
                            "jn__Aufgabe = @Aufgabe, " &
                            "ID__WH = @WH, " &
                            "byt_Art = @Art, " &
                            "byt_Farbe = @Farbe, " &
                            "ID__Link = @Link " &
                            "WHERE ID = {Guid " & "{" & ID.ToString & "}" & "}"
        End If
        ' Delete uses the same key literal and binds no parameters.
        If Aenderart = "l" Then
            Stringbuilder = "DELETE FROM AufTerm WHERE ID = {Guid " & "{" & ID.ToString & "}" & "}"
        End If

        Dim oCmd As New OleDb.OleDbCommand(Stringbuilder, oDB.Conn)
        If MitTR Then oCmd.Transaction = TR

        ' OleDb binds parameters by position, not by name, so the Add calls must follow the order
        ' of the placeholders in the SQL text. For an update the sequence from @Prio to @Link
        ' matches the SET list.
        If Aenderart <> "l" Then
            With oCmd.Parameters
                'ID braucht man nur bei INSERT
                If Aenderart = "n" Then
                    ' A new key is generated for every insert, replacing any ID set before, so
                    ' afterwards the object holds the key of the stored row. Example: after an
                    ' insert, calling DatenSpeichernInDB("ä") on the same object updates that new
                    ' row.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If
                ' Each field value passes through Service.VorN before it is bound.
                .Add("@Prio", OleDbType.VarChar).Value = Service.VorN(_Prio)
                .Add("@SortArt", OleDbType.UnsignedTinyInt).Value = Service.VorN(_SortArt)
                .Add("@Datum", OleDbType.Date).Value = Service.VorN(_Datum)
                .Add("@ab", OleDbType.Date).Value = Service.VorN(_ab)
                .Add("@bis", OleDbType.Date).Value = Service.VorN(_bis)
                .Add("@Start", OleDbType.Date).Value = Service.VorN(_Start)
                .Add("@Ende", OleDbType.Date).Value = Service.VorN(_Ende)
                .Add("@Text", OleDbType.VarChar).Value = Service.VorN(_Text)
                .Add("@Memo", OleDbType.VarChar).Value = Service.VorN(_Memo)
                .Add("@erledigt", OleDbType.Boolean).Value = Service.VorN(_erledigt)
                .Add("@Projekt", OleDbType.Guid).Value = Service.VorN(_Projekt)
                .Add("@Adresse", OleDbType.Guid).Value = Service.VorN(_Adresse)
                .Add("@Termin", OleDbType.Boolean).Value = Service.VorN(_Termin)
                .Add("@Aufgabe", OleDbType.Boolean).Value = Service.VorN(_Aufgabe)
                .Add("@WH", OleDbType.Guid).Value = Service.VorN(_WH)
                .Add("@Art", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Art)
                .Add("@Farbe", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Farbe)
                .Add("@Link", OleDbType.Guid).Value = Service.VorN(_Link)
            End With
        End If

        ' With a transaction the connection is expected to be open already, and it is left open.
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' Exceptions from the statement are not caught here; they reach the caller after the
            ' Finally block has closed a self-opened connection.
            Dim Anzahl As Integer = oCmd.ExecuteNonQuery
            ' A count other than one is only reported in a message box, for example 0 when the
            ' update or delete key matches no row; the method still returns normally.
            If Anzahl <> 1 Then
                MsgBox(Anzahl.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

#End Region

End Class
