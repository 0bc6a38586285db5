' Represents one Urlaub row (year, first and last date, and the int_TagefuerJahrA count) and moves
' it to and from the database. Reading fetches the row whose ID equals _ID and sets each DBNull
' column to the field's default, which is Int32.MinValue for the integers. Saving turns a
' one-letter code into an INSERT, UPDATE or DELETE on oDB.Conn, with or without a caller's
' transaction. An insert creates the Guid stored in _ID, which later updates and deletes rely on.
Option Strict On
Option Explicit On

Public Class cUrlaub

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
    ''' Int32.MinValue marks a missing year, and a DBNull int_Jahr reads back as this value.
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

    ''' <summary>
    ''' Nothing gives the default Date, also used when dat_Erster or dat_Letzter is DBNull.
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

    ''' <summary>
    ''' Starts at Int32.MinValue, the same value a DBNull int_TagefuerJahrA is read back as.
    ''' </summary>
    Private _TagefuerJahrA As Int32 = Int32.MinValue
    Public Property TagefuerJahrA() As Int32
        Get
            Return _TagefuerJahrA
        End Get
        Set(ByVal Value As Int32)
            _TagefuerJahrA = Value
        End Set
    End Property

#Region " Daten einlesen "
    ''' <summary>
    ''' Uses the ID already held in _ID.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the ID first, so it remains set even when the lookup finds nothing.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub


    ''' <summary>
    ''' With an empty _ID nothing is read and the connection is never opened.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' Prüfen ob Daten vorhanden sind

        If _ID = Nothing Then : Exit Sub : End If

        ' "@" ist Platzhalter für:
        ' Parameters

        Dim SQL As String = _
            "SELECT * " & _
            "FROM Urlaub " & _
            "WHERE ID = @ID"

        ' OleDb fills placeholders by parameter position, so this single parameter serves the
        ' single @ID.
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

            ' No matching row means no assignments, so fields keep what they held before.
            If OleDbDataReader.HasRows = True Then

                OleDbDataReader.Read()


                ' DBNull is tested before each conversion because CType or CDate on DBNull throws.
                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("int_Jahr")) = False Then

                    _Jahr = CType(OleDbDataReader("int_Jahr"), Int32)

                Else

                    _Jahr = Int32.MinValue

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

                If OleDbDataReader.IsDBNull(OleDbDataReader.GetOrdinal("int_TagefuerJahrA")) = False Then

                    _TagefuerJahrA = CType(OleDbDataReader("int_TagefuerJahrA"), Int32)

                Else

                    _TagefuerJahrA = Int32.MinValue

                End If

            End If

        Catch EX As Exception

            ' Exceptions go to Fehler and are not rethrown, so a partial read can look like a
            ' success to the caller.
            Fehler(EX, "cUrlaub > DatenLesenAusDB")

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
    ''' Uses the caller's transaction and open connection, and does not open, close or commit.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Opens and closes oDB.Conn around the command.
    ''' </summary>
    Public Overloads Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' "n" inserts, "ä" updates and "l" deletes. Update and delete need a non-empty _ID.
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
            SQL = "INSERT INTO Urlaub (ID, int_Jahr, dat_Erster, dat_Letzter, int_TagefuerJahrA)" & _
                " VALUES (@ID, @Jahr, @Erster, @Letzter, @TagefuerJahrA)"
        End If

        If Aenderart = "ä" Then

            ' Guid.ToString gives no braces, so the outer ones form the {Guid {...}} literal and
            ' no ID parameter is bound.
            SQL = "UPDATE Urlaub" & _
                " SET int_Jahr = @Jahr, dat_Erster = @Erster, dat_Letzter = @Letzter, int_TagefuerJahrA = @TagefuerJahrA" & _
                " WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        If Aenderart = "l" Then

            SQL = "DELETE FROM Urlaub " & _
                "WHERE ID = {Guid {" & ID.ToString & "}}"

        End If

        Dim befehl As OleDb.OleDbCommand = _
            New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then
            befehl.Transaction = TR
        End If

        ' A DELETE has no placeholders, so no values are bound for "l".
        If Aenderart <> "l" Then
            With befehl.Parameters
                ' The insert replaces _ID with a new Guid before running, so the object can later
                ' be saved with "ä" or "l".
                If Aenderart = "n" Then
                    ' bei einer LöschAktion LinkID NICHT überschreiben!!!
                    _ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                ' Both integer fields are bound as SmallInt, and the Add order must match the
                ' placeholder order because OleDb binds by position.
                .Add("@Jahr", OleDb.OleDbType.SmallInt).Value = VorN(_Jahr)
                .Add("@Erster", OleDb.OleDbType.Date).Value = VorN(_Erster)
                .Add("@Letzter", OleDb.OleDbType.Date).Value = VorN(_Letzter)
                .Add("@TagefuerJahrA", OleDb.OleDbType.SmallInt).Value = VorN(_TagefuerJahrA)

            End With
        End If


        If MitTR = False Then
            oDB.Conn.Open()
        End If

        Try
            Dim Ret As Integer = befehl.ExecuteNonQuery

            ' A count other than 1, such as 0 for an unknown ID, only shows this message.
            If Ret <> 1 Then
                MsgBox(Ret.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If

        Finally
            ' Closes only a connection opened here. Errors from ExecuteNonQuery reach the caller.
            If MitTR = False Then
                oDB.Conn.Close()
            End If
        End Try


    End Sub
#End Region


End Class
