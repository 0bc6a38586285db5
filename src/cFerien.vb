' Maps one row of the Ferien table onto an object, with a private field, default value and
' property for each column. DatenLesenAusDB fills the fields from the row whose ID equals _ID.
' DatenSpeichernInDB writes them back as an INSERT, UPDATE or DELETE, chosen by a one-letter code.
' Both paths use the shared oDB.Conn. Reading opens and closes it for every non-empty ID; saving
' leaves it alone when a transaction is passed in. An insert gives _ID a fresh Guid, which later
' updates and deletes then target.
Option Strict On
Option Explicit On

Public Class cFerien

    Public Sub New()

    End Sub

    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Private _BuLa As String = ""
    Public Property BuLa() As String
        Get
            Return _BuLa
        End Get
        Set(ByVal Value As String)
            _BuLa = Value
        End Set
    End Property

    ''' <summary>
    ''' Int32.MinValue stands for a missing year, and a DBNull int_Jahr is read back as this same
    ''' value, so a null year and a never-set year look the same.
    ''' </summary>
    Private _Jahr As Int32 = Int32.MinValue
    Public Property Jahr() As Int32
        Get
            Return _Jahr
        End Get
        Set(ByVal Value As Int32)
            _Jahr = Value
        End Set
    End Property

    Private _Bezeichnung As String = ""
    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal Value As String)
            _Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing gives the default Date value, which a DBNull dat_Erster or dat_Letzter also reads
    ''' back as.
    ''' </summary>
    Private _Erster As Date = Nothing
    Public Property Erster() As Date
        Get
            Return _Erster
        End Get
        Set(ByVal Value As Date)
            _Erster = Value
        End Set
    End Property

    Private _Letzter As Date = Nothing
    Public Property Letzter() As Date
        Get
            Return _Letzter
        End Get
        Set(ByVal Value As Date)
            _Letzter = Value
        End Set
    End Property

    Private _Bemerkung As String = ""
    Public Property Bemerkung() As String
        Get
            Return _Bemerkung
        End Get
        Set(ByVal Value As String)
            _Bemerkung = Value
        End Set
    End Property

#Region " Daten einlesen "
    ''' <summary>
    ''' Reads with whatever _ID already holds, set through ID or by an earlier insert.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the ID before reading, so the object keeps it even when no row matches.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub


    ''' <summary>
    ''' An empty Guid compares equal to Nothing, so an unset ID returns at once without opening the
    ''' connection or changing any field.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' Prüfen ob Daten vorhanden sind

        If _ID = Nothing Then : Exit Sub : End If

        ' "@" ist Platzhalter für:
        ' Parameters

        Dim SQL As String = _
            "SELECT * " & _
            "FROM Ferien " & _
            "WHERE ID = @ID"

        ' OleDb binds parameters by their position in the collection, not by name, so the single
        ' @ID parameter fills the single placeholder.
        Dim OleDbKommand As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Dim OleDbParameter As New OleDb.OleDbParameter( _
                                                        "@ID", _
                                                        OleDb.OleDbType.Guid _
                                                        )
        Dim OleDbDataReader As OleDb.OleDbDataReader = Nothing

        OleDbParameter.Direction = ParameterDirection.Input
        OleDbParameter.Value = _ID
        OleDbKommand.Parameters.Add(OleDbParameter)

        Try
            oDB.Conn.Open()

            ' SingleRow ist deswegen besser, als eine Collection
            ' für eine feste Adresse (Guid) weil der Befehl schneller ausgeführt wird
            ' OleDbDataReader.Close() nicht vergessen!!
            OleDbDataReader = OleDbKommand.ExecuteReader(CommandBehavior.SingleRow)

            ' When no row has this ID, nothing is assigned and every field keeps its earlier
            ' value.
            If OleDbDataReader.HasRows = True Then

                OleDbDataReader.Read()


                ' Each column is tested for DBNull before conversion because CStr or CDate on
                ' DBNull throws, and a null maps to the field's starting default.
                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_BuLa")) = False Then

                    _BuLa = CStr(OleDbDataReader("txt_BuLa"))

                Else

                    _BuLa = ""

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("int_Jahr")) = False Then

                    _Jahr = CType(OleDbDataReader("int_Jahr"), Int32)

                Else

                    _Jahr = Int32.MinValue

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_Bezeichnung")) = False Then

                    _Bezeichnung = CStr(OleDbDataReader("txt_Bezeichnung"))

                Else

                    _Bezeichnung = ""

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("dat_Erster")) = False Then

                    _Erster = CDate(OleDbDataReader("dat_Erster"))

                Else

                    _Erster = Nothing

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("dat_Letzter")) = False Then

                    _Letzter = CDate(OleDbDataReader("dat_Letzter"))

                Else

                    _Letzter = Nothing

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_Bemerkung")) = False Then

                    _Bemerkung = CStr(OleDbDataReader("txt_Bemerkung"))

                Else

                    _Bemerkung = ""

                End If

            End If

        Catch EX As Exception

            ' Errors are handed to Fehler and not rethrown, so the caller sees a normal return,
            ' and any field assigned before the error stays set.
            Fehler(EX, "cFerien > DatenLesenAusDB")

        Finally

            oDB.Conn.Close()

            If OleDbDataReader IsNot Nothing Then
                OleDbDataReader.Close()
            End If

        End Try

    End Sub
#End Region

#Region " Daten speichern"

    ''' <summary>
    ''' Enlists the command in TR and never opens or closes the connection, so the caller must have
    ''' oDB.Conn open and owns commit or rollback.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Opens and closes oDB.Conn itself, and OleDbConnection.Open throws if the connection is
    ''' already open.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Aenderart "n" builds an INSERT, "ä" an UPDATE and "l" a DELETE. Every code except "n" needs
    ''' a non-empty _ID, because that ID selects the row.
    ''' </summary>
    Private Overloads Sub _DatenSpeichernInDB1(ByVal _
            Aenderart As String, _
            ByVal TR As OleDb.OleDbTransaction, _
            ByVal MitTR As Boolean)

        ' Daten in DB speichern

        If Aenderart <> "n" AndAlso _ID = Nothing Then
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "
        If Aenderart = "n" Then
            SQL = "INSERT INTO Ferien (ID, txt_BuLa, int_Jahr, txt_Bezeichnung, dat_Erster, dat_Letzter, txt_Bemerkung)" & _
                " VALUES (@ID, @BuLa, @Jahr, @Bezeichnung, @Erster, @Letzter, @Bemerkung)"
        End If

        If Aenderart = "ä" Then

            ' The ID goes into the statement text instead of a parameter. Guid.ToString gives the
            ' hyphenated form without braces, so the outer braces complete the {Guid {...}}
            ' literal.
            SQL = "UPDATE Ferien" & _
                " SET txt_BuLa = @BuLa, int_Jahr = @Jahr, txt_Bezeichnung = @Bezeichnung, dat_Erster = @Erster, dat_Letzter = @Letzter, txt_Bemerkung = @Bemerkung" & _
                " WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        If Aenderart = "l" Then

            ' A DELETE has no placeholders, which is why the parameter block below is skipped for
            ' "l".
            SQL = "DELETE FROM Ferien " & _
                "WHERE ID = {Guid {" & ID.ToString & "}}"

        End If

        Dim befehl As OleDb.OleDbCommand = _
            New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then
            befehl.Transaction = TR
        End If

        If Aenderart <> "l" Then
            With befehl.Parameters
                ' Only an insert creates a key, replacing any earlier _ID before the command runs,
                ' so afterwards the same object can be saved with "ä" or "l".
                If Aenderart = "n" Then
                    ' bei einer LöschAktion LinkID NICHT überschreiben!!!
                    _ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                ' The Add order must match the placeholder order in the SQL because OleDb binds by
                ' position. For an update the list starts at @BuLa, matching the SET clause.
                .Add("@BuLa", OleDb.OleDbType.VarChar).Value = VorN(_BuLa)
                .Add("@Jahr", OleDb.OleDbType.SmallInt).Value = VorN(_Jahr)
                .Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = VorN(_Bezeichnung)
                .Add("@Erster", OleDb.OleDbType.Date).Value = VorN(_Erster)
                .Add("@Letzter", OleDb.OleDbType.Date).Value = VorN(_Letzter)
                .Add("@Bemerkung", OleDb.OleDbType.VarChar).Value = VorN(_Bemerkung)

            End With
        End If


        If MitTR = False Then
            oDB.Conn.Open()
        End If

        Try
            Dim Ret As Integer = befehl.ExecuteNonQuery

            ' Ret is the affected row count. An UPDATE or DELETE whose ID matches nothing returns
            ' 0 and only shows this message, without raising an error.
            If Ret <> 1 Then
                MsgBox(Ret.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If

        Finally
            ' Closes only a connection opened here. Unlike the read path, errors from
            ' ExecuteNonQuery are not caught and reach the caller.
            If MitTR = False Then
                oDB.Conn.Close()
            End If
        End Try


    End Sub
#End Region


End Class
