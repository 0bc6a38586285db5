' Represents one row of the Jahrestage table (name, date, linked address Guid, Art) and moves it
' between the database and its fields. Reading looks the row up by _ID through a parameterised
' SELECT and maps each DBNull column to the field's default. Saving runs an INSERT, UPDATE or
' DELETE picked by a one-letter code, either on its own connection or inside a caller's
' transaction on oDB.Conn. An insert assigns a new Guid to _ID, and later updates and deletes need
' that ID.
Option Strict On
Option Explicit On

Public Class cJahrestage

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

    Private _Name As String = ""
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is the default Date, and a DBNull dat_Datum is read back as this same value.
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

    ''' <summary>
    ''' Nothing here is Guid.Empty, so an address that was never linked and a DBNull ID__Adresse
    ''' look the same.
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

    Private _Art As String = ""
    Public Property Art() As String
        Get
            Return _Art
        End Get
        Set(ByVal Value As String)
            _Art = Value
        End Set
    End Property

#Region " Daten einlesen "
    ''' <summary>
    ''' Uses the _ID already set through the ID property or by a previous insert.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Sets _ID first, so the object keeps the requested ID even if no row is found.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub


    ''' <summary>
    ''' An empty _ID returns before any connection work and leaves every field unchanged.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' Prüfen ob Daten vorhanden sind

        If _ID = Nothing Then : Exit Sub : End If

        ' "@" ist Platzhalter für:
        ' Parameters

        Dim SQL As String = "SELECT * " & _
                            "FROM Jahrestage " & _
                            "WHERE ID = @ID"

        ' OleDb matches parameters by their order in the collection, so the name @ID is only a
        ' label for the one placeholder.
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

            ' Without a matching row no field is touched, so values from an earlier read remain.
            If OleDbDataReader.HasRows = True Then

                OleDbDataReader.Read()

                ' Daten mit dem Namen des Feld-Namen abrufen
                ' Da bei leeren Zeilen "DBNull.value" gespeichert ist,
                ' muss man dies im Code abfangen, ansonsten gibt es eine
                ' Fehlermeldung.

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_Name")) = False Then

                    _Name = CStr(OleDbDataReader("txt_Name"))

                Else

                    _Name = ""

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("dat_Datum")) = False Then

                    _Datum = CDate(OleDbDataReader("dat_Datum"))

                Else

                    _Datum = Nothing

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("ID__Adresse")) = False Then

                    _Adresse = CType(OleDbDataReader("ID__Adresse"), Guid)

                Else

                    _Adresse = Nothing

                End If

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("txt_Art")) = False Then

                    _Art = CStr(OleDbDataReader("txt_Art"))

                Else

                    _Art = ""

                End If

            End If

        Catch EX As Exception

            ' Errors are reported through Fehler and then swallowed, so callers cannot tell a
            ' failed read from a missing row.
            Fehler(EX, "cJahrestage > DatenLesenAusDB")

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
    ''' The caller owns both the open connection and the transaction; this overload neither opens
    ''' nor closes oDB.Conn.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Opens and closes oDB.Conn around the single command, so the connection must be closed on
    ''' entry.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' "n" inserts, "ä" updates and "l" deletes. Updating or deleting without a non-empty _ID is
    ''' rejected before any SQL is built.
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
            SQL = "INSERT INTO Jahrestage (ID, txt_Name, dat_Datum, ID__Adresse, txt_Art)" & _
                " VALUES (@ID, @Name, @Datum, @Adresse, @Art)"
        End If

        If Aenderart = "ä" Then

            ' The key is written into the text as a {Guid {...}} literal, because Guid.ToString
            ' yields the form without braces, so no @ID parameter is bound.
            SQL = "UPDATE Jahrestage" & _
                " SET txt_Name = @Name, dat_Datum = @Datum, ID__Adresse = @Adresse, txt_Art = @Art" & _
                " WHERE ID = {Guid {" & ID.ToString & "}}"

        End If

        If Aenderart = "l" Then

            SQL = "DELETE FROM Jahrestage " & _
                "WHERE ID = {Guid {" & ID.ToString & "}}"

        End If

        Dim befehl As OleDb.OleDbCommand = _
            New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then
            befehl.Transaction = TR
        End If

        ' A DELETE binds no values, so parameters are added only for "n" and "ä".
        If Aenderart <> "l" Then
            With befehl.Parameters
                ' A fresh key replaces _ID before execution, letting the same object be updated or
                ' deleted afterwards.
                If Aenderart = "n" Then
                    ' bei einer LöschAktion LinkID NICHT überschreiben!!!
                    _ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                ' The order of these Add calls must follow the placeholders in the INSERT and the
                ' SET list, since OleDb binds by position.
                .Add("@Name", OleDb.OleDbType.VarChar).Value = VorN(_Name)
                .Add("@Datum", OleDb.OleDbType.Date).Value = VorN(_Datum)
                .Add("@Adresse", OleDb.OleDbType.Guid).Value = VorN(_Adresse)
                .Add("@Art", OleDb.OleDbType.VarChar).Value = VorN(_Art)

            End With
        End If


        If MitTR = False Then
            oDB.Conn.Open()
        End If

        Try
            Dim Ret As Integer = befehl.ExecuteNonQuery

            ' A count other than 1, such as 0 for an ID that no longer exists, only produces a
            ' message box.
            If Ret <> 1 Then
                MsgBox(Ret.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If

        Finally
            ' Closes the connection only when this method opened it. Exceptions from
            ' ExecuteNonQuery propagate to the caller.
            If MitTR = False Then
                oDB.Conn.Close()
            End If
        End Try


    End Sub
#End Region


End Class
