''' <summary>
''' Holds one row of the Adressen table as private fields behind plain properties and moves it to
''' and from the database over the shared connection M_Prog.oDB.Conn. _ID ties the parts together:
''' DatenLesenAusDB loads the row with that key, while DatenSpeichernInDB updates or deletes that
''' row, or on insert generates a fresh Guid and writes it back into ID. Reading maps NULL columns
''' to the field defaults: empty strings, Nothing for the date, Guid.Empty, 255 and False. Without a
''' transaction both paths open and close the connection themselves, so it must be closed when they
''' are called.
''' </summary>
Public Class cAdressen
    ' Adresse aus der Tabelle Adressen

    Private _ID As Guid

    Private _Anrede As String = ""
    Private _Titel As String = ""
    Private _Name As String = ""
    Private _Vorname As String = ""
    Private _Beruf As String = ""
    Private _Zusatz As String = ""
    Private _Strasse As String = ""
    Private _PLZ As String = ""
    Private _Ort As String = ""
    Private _Land As String = ""
    Private _Telefon As String = ""
    Private _Telefon2 As String = ""
    Private _Handy As String = ""
    Private _Telefax As String = ""
    Private _eMail As String = ""
    Private _URL As String = ""
    Private _Memo As String = ""
    ''' <summary>
    ''' Nothing for a Date is its default value; a NULL dat_GebDat is read back as this same value.
    ''' </summary>
    Private _GebDat As Date = Nothing
    ''' <summary>
    ''' Guid.Empty, the default, stands for a NULL ID__Partner.
    ''' </summary>
    Private _Partner As Guid
    ''' <summary>
    ''' 255 is the value the reader also assigns when byt_Gruppe is NULL.
    ''' </summary>
    Private _Gruppe As Byte = 255
    Private _Erinnerung As Boolean = False

    ''' <summary>
    ''' The key that selects the row for reading, updating and deleting; an insert overwrites it
    ''' with a newly generated Guid.
    ''' </summary>
    Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Property Anrede() As String
        Get
            Return _Anrede
        End Get
        Set(ByVal Value As String)
            _Anrede = Value
        End Set
    End Property

    Property Titel() As String
        Get
            Return _Titel
        End Get
        Set(ByVal Value As String)
            _Titel = Value
        End Set
    End Property

    Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Property Vorname() As String
        Get
            Return _Vorname
        End Get
        Set(ByVal Value As String)
            _Vorname = Value
        End Set
    End Property

    Property Beruf() As String
        Get
            Return _Beruf
        End Get
        Set(ByVal Value As String)
            _Beruf = Value
        End Set
    End Property

    Property Zusatz() As String
        Get
            Return _Zusatz
        End Get
        Set(ByVal Value As String)
            _Zusatz = Value
        End Set
    End Property

    Property Strasse() As String
        Get
            Return _Strasse
        End Get
        Set(ByVal Value As String)
            _Strasse = Value
        End Set
    End Property

    Property PLZ() As String
        Get
            Return _PLZ
        End Get
        Set(ByVal Value As String)
            _PLZ = Value
        End Set
    End Property

    Property Ort() As String
        Get
            Return _Ort
        End Get
        Set(ByVal Value As String)
            _Ort = Value
        End Set
    End Property

    Property Land() As String
        Get
            Return _Land
        End Get
        Set(ByVal Value As String)
            _Land = Value
        End Set
    End Property

    Property Telefon() As String
        Get
            Return _Telefon
        End Get
        Set(ByVal Value As String)
            _Telefon = Value
        End Set
    End Property

    Property Telefon2() As String
        Get
            Return _Telefon2
        End Get
        Set(ByVal Value As String)
            _Telefon2 = Value
        End Set
    End Property

    Property Handy() As String
        Get
            Return _Handy
        End Get
        Set(ByVal Value As String)
            _Handy = Value
        End Set
    End Property

    Property Telefax() As String
        Get
            Return _Telefax
        End Get
        Set(ByVal Value As String)
            _Telefax = Value
        End Set
    End Property

    Property eMail() As String
        Get
            Return _eMail
        End Get
        Set(ByVal Value As String)
            _eMail = Value
        End Set
    End Property

    Property URL() As String
        Get
            Return _URL
        End Get
        Set(ByVal Value As String)
            _URL = Value
        End Set
    End Property

    Property Memo() As String
        Get
            Return _Memo
        End Get
        Set(ByVal Value As String)
            _Memo = Value
        End Set
    End Property

    Property GebDat() As Date
        Get
            Return _GebDat
        End Get
        Set(ByVal Value As Date)
            _GebDat = Value
        End Set
    End Property

    Property Partner() As Guid
        Get
            Return _Partner
        End Get
        Set(ByVal Value As Guid)
            _Partner = Value
        End Set
    End Property

    Property Gruppe() As Byte
        Get
            Return _Gruppe
        End Get
        Set(ByVal Value As Byte)
            _Gruppe = Value
        End Set
    End Property

    Property Erinnerung() As Boolean
        Get
            Return _Erinnerung
        End Get
        Set(ByVal Value As Boolean)
            _Erinnerung = Value
        End Set
    End Property

    ''' <summary>
    ''' Reloads using whatever _ID currently holds.
    ''' </summary>
    Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Sets the key first, so the object keeps this ID even if no row matches it.
    ''' </summary>
    Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Loads the row whose ID equals _ID into the fields. With Guid.Empty nothing is queried and
    ''' every field stays as it is.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' liest die nach _ID benenannte Adresse aus der DB

        If _ID = Guid.Empty Then Exit Sub

        Dim sSQL As String = "SELECT * FROM Adressen " & _
                             "WHERE ID = @ID"
        Dim olecmd As New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)

        ' OleDb binds parameters by their position, so the name @ID only documents the single
        ' placeholder in the WHERE clause.
        Dim oleparam1 As OleDb.OleDbParameter = New _
        OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)

        Dim sdr As OleDb.OleDbDataReader = Nothing

        With oleparam1
            .Direction = ParameterDirection.Input
            .Value = _ID
        End With
        olecmd.Parameters.Add(oleparam1)

        Try
            ' The shared connection must be closed here; opening one that is already open throws,
            ' and that exception goes to the Catch below before any field is read.
            M_Prog.oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row.
            sdr = olecmd.ExecuteReader(System.Data.CommandBehavior.SingleRow)

            ' When no row matches, the method ends without an error and all fields keep their
            ' earlier values, including those from a previous load.
            If sdr.HasRows Then

                sdr.Read()

                ' Every column follows the same pattern: GetOrdinal finds the column by name,
                ' throwing if it is absent, and a NULL maps to the field's default instead of
                ' failing the string conversion.
                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Anrede")) Then
                    _Anrede = sdr("txt_Anrede")
                Else
                    _Anrede = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Titel")) Then
                    _Titel = sdr("txt_Titel")
                Else
                    _Titel = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Name")) Then
                    _Name = sdr("txt_Name")
                Else
                    _Name = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Vorname")) Then
                    _Vorname = sdr("txt_Vorname")
                Else
                    _Vorname = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Beruf")) Then
                    _Beruf = sdr("txt_Beruf")
                Else
                    _Beruf = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Zusatz")) Then
                    _Zusatz = sdr("txt_Zusatz")
                Else
                    _Zusatz = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Strasse")) Then
                    _Strasse = sdr("txt_Strasse")
                Else
                    _Strasse = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_PLZ")) Then
                    _PLZ = sdr("txt_PLZ")
                Else
                    _PLZ = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Ort")) Then
                    _Ort = sdr("txt_Ort")
                Else
                    _Ort = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Land")) Then
                    _Land = sdr("txt_Land")
                Else
                    _Land = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Telefon")) Then
                    _Telefon = sdr("txt_Telefon")
                Else
                    _Telefon = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Telefon2")) Then
                    _Telefon2 = sdr("txt_Telefon2")
                Else
                    _Telefon2 = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Handy")) Then
                    _Handy = sdr("txt_Handy")
                Else
                    _Handy = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_Telefax")) Then
                    _Telefax = sdr("txt_Telefax")
                Else
                    _Telefax = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_eMail")) Then
                    _eMail = sdr("txt_eMail")
                Else
                    _eMail = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("txt_URL")) Then
                    _URL = sdr("txt_URL")
                Else
                    _URL = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("mem_Memo")) Then
                    _Memo = sdr("mem_Memo")
                Else
                    _Memo = ""
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("dat_GebDat")) Then
                    _GebDat = sdr("dat_GebDat")
                Else
                    _GebDat = Nothing
                End If

                ' A NULL partner key becomes Guid.Empty.
                If Not sdr.IsDBNull(sdr.GetOrdinal("ID__Partner")) Then
                    _Partner = sdr("ID__Partner")
                Else
                    _Partner = Guid.Empty
                End If

                ' A NULL group becomes 255, matching the field initializer.
                If Not sdr.IsDBNull(sdr.GetOrdinal("byt_Gruppe")) Then
                    _Gruppe = sdr("byt_Gruppe")
                Else
                    _Gruppe = 255
                End If

                If Not sdr.IsDBNull(sdr.GetOrdinal("jn__Erinnerung")) Then
                    _Erinnerung = sdr("jn__Erinnerung")
                Else
                    _Erinnerung = False
                End If
            End If

        Catch ex As Exception
            ' Errors are reported through class_Fehler.Fehler and not rethrown; fields assigned
            ' before the failing column keep their new values while the rest keep their old ones.
            class_Fehler.Fehler(ex, "cAdressen > DatenLesenAusDB")
        Finally
            ' Finally runs in every case, so the connection is closed whether or not the read
            ' succeeded.
            M_Prog.oDB.Conn.Close()
            If sdr IsNot Nothing Then sdr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Transaction overload: the caller owns TR and the connection state, so this path neither
    ''' opens nor closes the connection.
    ''' </summary>
    Sub DatenSpeichernInDB(ByVal Aenderart As String, _
                    ByVal TR As OleDb.OleDbTransaction)
        ' übergibt das vollständige Objekt in die DB
        ' die Objekt-Werte müssen stimmen
        ' Transaction-Version
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Overload without a transaction: the save opens and closes the shared connection itself.
    ''' </summary>
    Sub DatenSpeichernInDB(ByVal Aenderart As String)
        ' übergibt das vollständige Objekt in die DB
        ' die Objekt-Werte müssen stimmen
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Private Sub _DatenSpeichernInDB1(ByVal Aenderart As String, _
                    ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' übergibt das vollständige Objekt in die DB
        ' die Objekt-Werte müssen stimmen
        ' Aenderart: "n" = neuer Satz; "ä" = geänderter Satz; "l" = Satz löschen
        ' MitTR gibt an ob mit Transaction gearbeitet wird.
        '       In diesem Fall wird DB_open/close des DBX-Objektes nicht ausgeführt

        'Satz nur speichern nur wenn der Key nicht leer ist
        If (Aenderart = "n" OrElse (Not _ID = Nothing)) = False Then
            ' The guard lets n pass with any ID but rejects every other Aenderart when ID is
            ' Guid.Empty, which is what Nothing means for a Guid; for example ä with an unset ID
            ' throws ArgumentException before any SQL is built.
            Throw New System.ArgumentException("_ID ist nicht initialisiert")
        End If

        ' Stays a single space when Aenderart is none of n, ä or l.
        Dim sUpDateString As String = " "
        If Aenderart = "n" Then
            ' The column list and the VALUES list must stay in the same order as the parameters
            ' added below, because OleDb binds them by position.
            sUpDateString = "INSERT INTO Adressen " & _
                    "(ID, txt_Anrede, txt_Titel, txt_Name, txt_Vorname, txt_Beruf, txt_Zusatz, txt_Strasse, " & _
                    "txt_PLZ, txt_Ort, txt_Land, txt_Telefon, txt_Telefon2, txt_Handy, txt_Telefax, " & _
                    "txt_eMail, txt_URL, mem_Memo, dat_GebDat, ID__Partner, byt_Gruppe, jn__Erinnerung) " & _
                    "VALUES (@ID, @Anrede, @Titel, @Name, " & _
                    "@Vorname, @Beruf, @Zusatz, @Strasse, " & _
                    "@PLZ, @Ort, @Land, @Telefon, @Telefon2, " & _
                    "@Handy, @Telefax, @eMail, @URL, @Memo, @GebDat, @Partner, @Gruppe, @Erinnerung)"
        End If

        If Aenderart = "ä" Then
            ' The key is written into the text as a GUID literal instead of a parameter, so no @ID
            ' is added for updates; for example ID 0f8fad5b-d9cb-469f-a165-70867728950e gives
            ' WHERE ID = {Guid {0f8fad5b-d9cb-469f-a165-70867728950e}}. The SET list order must
            ' match the parameter order below.
            sUpDateString = "UPDATE Adressen SET " & _
                    "txt_Anrede = @Anrede, txt_Titel = @Titel, " & _
                    "txt_Name = @Name, txt_Vorname = @Vorname, txt_Beruf = @Beruf, " & _
                    "txt_Zusatz = @Zusatz, txt_Strasse = @Strasse, txt_PLZ = @PLZ, txt_Ort = @Ort, " & _
                    "txt_Land = @Land, txt_Telefon = @Telefon, txt_Telefon2 = @Telefon2, txt_Handy = @Handy, " & _
                    "txt_Telefax = @Telefax, txt_eMail = @eMail, txt_URL = @URL, mem_Memo = @Memo, " & _
                    "dat_GebDat = @GebDat, ID__Partner = @Partner, byt_Gruppe = @Gruppe, " & _
                    "jn__Erinnerung = @Erinnerung " & _
                    "WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        If Aenderart = "l" Then
            ' Deletes use the same literal and therefore need no parameters.
            sUpDateString = "DELETE FROM Adressen WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        Dim ole_Cmd As New OleDb.OleDbCommand(sUpDateString, M_Prog.oDB.Conn)
        If MitTR Then
            ' The transaction must belong to M_Prog.oDB.Conn, since a command whose Transaction
            ' does not match its connection fails on execution.
            ole_Cmd.Transaction = TR
        End If

        If Not (Aenderart = "l") Then

            With ole_Cmd.Parameters

                If Aenderart = "n" Then
                    ' A new key is generated for every insert and written to ID before the
                    ' statement runs, so the object holds it afterwards even if the insert fails;
                    ' any ID set earlier is replaced.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If

                ' Each value passes through Service.VorN before binding; the Add order here is the
                ' positional order that the INSERT and UPDATE texts expect, with @ID first only
                ' for inserts.
                .Add("@Anrede", OleDb.OleDbType.VarChar).Value = Service.VorN(_Anrede)
                .Add("@Titel", OleDb.OleDbType.VarChar).Value = Service.VorN(_Titel)
                .Add("@Name", OleDb.OleDbType.VarChar).Value = Service.VorN(_Name)
                .Add("@Vorname", OleDb.OleDbType.VarChar).Value = Service.VorN(_Vorname)
                .Add("@Beruf", OleDb.OleDbType.VarChar).Value = Service.VorN(_Beruf)
                .Add("@Zusatz", OleDb.OleDbType.VarChar).Value = Service.VorN(_Zusatz)
                .Add("@Strasse", OleDb.OleDbType.VarChar).Value = Service.VorN(_Strasse)
                .Add("@PLZ", OleDb.OleDbType.VarChar).Value = Service.VorN(_PLZ)
                .Add("@Ort", OleDb.OleDbType.VarChar).Value = Service.VorN(_Ort)
                .Add("@Land", OleDb.OleDbType.VarChar).Value = Service.VorN(_Land)
                .Add("@Telefon", OleDb.OleDbType.VarChar).Value = Service.VorN(_Telefon)
                .Add("@Telefon2", OleDb.OleDbType.VarChar).Value = Service.VorN(_Telefon2)
                .Add("@Handy", OleDb.OleDbType.VarChar).Value = Service.VorN(_Handy)
                .Add("@Telefax", OleDb.OleDbType.VarChar).Value = Service.VorN(_Telefax)
                .Add("@eMail", OleDb.OleDbType.VarChar).Value = Service.VorN(_eMail)
                .Add("@URL", OleDb.OleDbType.VarChar).Value = Service.VorN(_URL)
                .Add("@Memo", OleDb.OleDbType.VarChar).Value = Service.VorN(_Memo)
                .Add("@GebDat", OleDb.OleDbType.Date).Value = Service.VorN(_GebDat)
                .Add("@Partner", OleDb.OleDbType.Guid).Value = Service.VorN(_Partner)
                .Add("@Gruppe", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Gruppe)
                .Add("@Erinnerung", OleDb.OleDbType.Boolean).Value = Service.VorN(_Erinnerung)
            End With
        End If

        If MitTR = False Then
            ' Without a transaction the connection is opened here and closed in the Finally, so it
            ' must be closed on entry.
            M_Prog.oDB.Conn.Open()
        End If

        Try
            ' Exceptions from the statement are not caught here; they reach the caller after the
            ' Finally has run.
            Dim iAntwort As Integer = ole_Cmd.ExecuteNonQuery()

            ' Any count other than one only shows a message and does not fail; an update or delete
            ' whose ID matches no row reports 0 and returns normally.
            If iAntwort <> 1 Then
                MsgBox(iAntwort.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If

        Finally
            If MitTR = False Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try

    End Sub

End Class
