' Holds one Notiz row (date, keyword, text and a Guid stored in id__atp) and synchronises it with
' the database. DatenLesenAusDB looks the row up by _ID and copies each column into its field,
' turning DBNull into the field's default. DatenSpeichernInDB builds an INSERT, UPDATE or DELETE
' from a one-letter code and runs it on oDB.Conn, opening the connection itself unless a
' transaction is supplied. Inserting generates the key stored in _ID, which later saves use.
Option Strict On
Option Explicit On

Public Class cNotiz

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

    ''' <summary>
    ''' Nothing is the default Date, which a DBNull dat_Datum also reads back as.
    ''' </summary>
    Private _Datum As Date = Nothing
    Public Property Datum() As Date
        Get
            Return _Datum
        End Get
        Set(ByVal Value As Date)
            _Datum = Value
        End Set
    End Property

    Private _Stichwort As String = ""
    Public Property Stichwort() As String
        Get
            Return _Stichwort
        End Get
        Set(ByVal Value As String)
            _Stichwort = Value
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

    ''' <summary>
    ''' Nothing-initialised Guid, so an unset _atp is Guid.Empty, the same value a DBNull id__atp
    ''' reads back as.
    ''' </summary>
    Private _atp As Guid
    Public Property ATP() As Guid
        Get
            Return _atp
        End Get
        Set(ByVal Value As Guid)
            _atp = Value
        End Set
    End Property


#Region " Daten einlesen "
    ''' <summary>
    ''' Reads with the current _ID, which may come from the ID property or an earlier insert.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Keeps the given ID in the object even when no matching row exists.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub


    ''' <summary>
    ''' An empty _ID ends the method before the connection is opened, leaving all fields as they
    ''' were.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' Prüfen ob Daten vorhanden sind

        If _ID = Nothing Then : Exit Sub : End If

        ' "@" ist Platzhalter für:
        ' Parameters

        Dim SQL As String = _
            "SELECT * " & _
            "FROM Notiz " & _
            "WHERE ID = @ID"

        ' OleDb binds by position, so the single parameter added below fills the single
        ' placeholder regardless of its name.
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

            ' If the ID matches no row, fields are not reset and keep their previous contents.
            If OleDbDataReader.HasRows = True Then

                OleDbDataReader.Read()


                ' Each column is checked for DBNull first, because converting DBNull throws, and a
                ' null falls back to the field's initial default.
                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("dat_Datum")) = False Then

                    _Datum = CDate(OleDbDataReader("dat_Datum"))

                Else

                    _Datum = Nothing

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_Stichwort")) = False Then

                    _Stichwort = CStr(OleDbDataReader("txt_Stichwort"))

                Else

                    _Stichwort = ""

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_Text")) = False Then

                    _Text = CStr(OleDbDataReader("txt_Text"))

                Else

                    _Text = ""

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("id__atp")) = False Then

                    _atp = CType(OleDbDataReader("id__atp"), Guid)

                Else

                    _atp = Nothing

                End If

            End If

        Catch EX As Exception

            ' Failures are passed to Fehler and not rethrown, so fields assigned before the error
            ' remain.
            Fehler(EX, "cNotiz > DatenLesenAusDB")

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
    ''' Runs inside the caller's transaction on an already open oDB.Conn, and leaves opening,
    ''' closing and commit to the caller.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction this method opens and closes oDB.Conn itself.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Aenderart "n" inserts, "ä" updates and "l" deletes. Update and delete require a non-empty
    ''' _ID to identify the row.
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
            SQL = "INSERT INTO Notiz (ID, dat_Datum, txt_Stichwort, txt_Text, id__atp)" & _
                " VALUES (@ID, @Datum, @Stichwort, @Text, @atp)"
        End If

        If Aenderart = "ä" Then

            ' Guid.ToString returns the bare hyphenated form, so the surrounding braces produce
            ' the {Guid {...}} literal that selects the row, and no ID parameter is bound.
            SQL = "UPDATE Notiz" & _
                " SET dat_Datum = @Datum, txt_Stichwort = @Stichwort, txt_Text = @Text, id__atp = @atp" & _
                " WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        If Aenderart = "l" Then

            SQL = "DELETE FROM Notiz " & _
                "WHERE ID = {Guid {" & ID.ToString & "}}"

        End If

        Dim befehl As OleDb.OleDbCommand = _
            New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then
            befehl.Transaction = TR
        End If

        ' A DELETE has no placeholders, so binding is skipped for "l".
        If Aenderart <> "l" Then
            With befehl.Parameters
                ' The new Guid is stored before execution, replacing any earlier _ID, so after a
                ' successful insert the object already carries its key.
                If Aenderart = "n" Then
                    ' bei einer LöschAktion LinkID NICHT überschreiben!!!
                    _ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                ' These Add calls must stay in the placeholder order of the INSERT and the SET
                ' list, because OleDb binds positionally.
                .Add("@Datum", OleDb.OleDbType.Date).Value = VorN(_Datum)
                .Add("@Stichwort", OleDb.OleDbType.VarChar).Value = VorN(_Stichwort)
                .Add("@Text", OleDb.OleDbType.VarChar).Value = VorN(_Text)
                .Add("@atp", OleDb.OleDbType.Guid).Value = VorN(_atp)

            End With
        End If


        If MitTR = False Then
            oDB.Conn.Open()
        End If

        Try
            Dim Ret As Integer = befehl.ExecuteNonQuery

            ' Any count other than 1 only triggers a message. For example, an update of a deleted
            ' note returns 0 and no error.
            If Ret <> 1 Then
                MsgBox(Ret.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If

        Finally
            ' Only the connection opened here is closed. Exceptions from ExecuteNonQuery are not
            ' caught and reach the caller.
            If MitTR = False Then
                oDB.Conn.Close()
            End If
        End Try


    End Sub
#End Region


End Class
