''' <summary>
''' Holds one row of the Links table and moves it between its fields and the database through the
''' shared connection oDB.Conn. Reading looks the row up by _ID and fills each field, falling back
''' to the field defaults when a column is null. Saving takes a one-letter change code: "n" inserts,
''' "ä" updates and "l" deletes. The overloads with a transaction never open or close the
''' connection, while the others open and close it around the single command.
''' </summary>
Public Class cLinks
    Private _ID As System.Guid
    ''' <summary>
    ''' 255 is both the start value and the value read back when byt_Art is null.
    ''' </summary>
    Private _Art As Byte = 255
    Private _Text As String = ""
    Private _Projekt As System.Guid = System.Guid.Empty
    Private _UrlPfad As String = ""
    Private _Anlage As DateTime = Nothing
    Public Property ID() As System.Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As System.Guid)
            _ID = Value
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
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
        End Set
    End Property
    Public Property Projekt() As System.Guid
        Get
            Return _Projekt
        End Get
        Set(ByVal Value As System.Guid)
            _Projekt = Value
        End Set
    End Property
    Public Property UrlPfad() As String
        Get
            Return _UrlPfad
        End Get
        Set(ByVal Value As String)
            _UrlPfad = Value
        End Set
    End Property
    Public Property Anlage() As DateTime
        Get
            Return _Anlage
        End Get
        Set(ByVal Value As DateTime)
            _Anlage = Value
        End Set
    End Property
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Sets _ID first so the shared reader loads that row.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        Dim SQLStr As String
        Dim CMD As OleDb.OleDbCommand
        Dim RS As OleDb.OleDbDataReader
        Dim PA As OleDb.OleDbParameter
        Dim ex As Exception
        ' Without an ID nothing is read and all fields keep their current values; the same happens
        ' when no row matches, since the assignments only run when HasRows is true.
        If _ID = Guid.Empty Then Exit Sub
        SQLStr = "SELECT * FROM Links WHERE ID = @ID"
        CMD = New OleDb.OleDbCommand(SQLStr, oDB.Conn)
        PA = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        RS = Nothing
        PA.Direction = ParameterDirection.Input
        PA.Value = _ID
        CMD.Parameters.Add(PA)
        Try
            oDB.Conn.Open()
            RS = CMD.ExecuteReader(CommandBehavior.SingleRow)
            If RS.HasRows Then
                RS.Read()
                If Not RS.IsDBNull(RS.GetOrdinal("byt_Art")) Then _Art = CByte(RS("byt_Art")) Else _Art = 255
                If Not RS.IsDBNull(RS.GetOrdinal("txt_Text")) Then _Text = CStr(RS("txt_Text")) Else _Text = ""
                If Not RS.IsDBNull(RS.GetOrdinal("ID__Projekt")) Then _Projekt = CType(RS("ID__Projekt"), Guid) Else _Projekt = Guid.Empty
                If Not RS.IsDBNull(RS.GetOrdinal("txt_UrlPfad")) Then _UrlPfad = CStr(RS("txt_UrlPfad")) Else _UrlPfad = ""
                If Not RS.IsDBNull(RS.GetOrdinal("dat_Anlage")) Then _Anlage = CDate(RS("dat_Anlage")) Else _Anlage = Nothing
            End If
        Catch ex
            ' Errors are reported through class_Fehler and not rethrown, so a failed read returns
            ' normally with the fields partly or not updated.
            class_Fehler.Fehler(ex, "cLinks > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If RS IsNot Nothing Then RS.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the caller's transaction, so the connection must already be open; this path never opens
    ''' or closes it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        Dim RecordsAffected As Integer
        Dim SQLStr As String = " "
        Dim CMD As OleDb.OleDbCommand
        Dim params As OleDb.OleDbParameterCollection
        ' Only an insert may start with an empty ID; update and delete need the row's key and
        ' throw ArgumentException.
        If _ID = Guid.Empty Then
            If Aenderart <> "n" Then
                Throw New ArgumentException("_ID ist nicht initialisiert")
            End If
        End If
        If Aenderart = "n" Then
            SQLStr = "INSERT INTO Links (ID, byt_Art, txt_Text, ID__Projekt, txt_UrlPfad, dat_Anlage) " & _
                     "VALUES (@ID, @Art, @Text, @Projekt, @UrlPfad, @Anlage)"
        End If
        If Aenderart = "ä" Then
            ' The key is written into the statement text as a literal, so only the SET values are
            ' passed as parameters.
            SQLStr = "UPDATE Links " & _
                     "SET byt_Art = @Art, txt_Text = @Text, ID__Projekt = @Projekt, txt_UrlPfad = @UrlPfad, " & _
                         "dat_Anlage = @Anlage " & _
                     "WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        If Aenderart = "l" Then
            SQLStr = "DELETE FROM Links " & _
                     "WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        CMD = New OleDb.OleDbCommand(SQLStr, oDB.Conn)
        If MitTR Then
            CMD.Transaction = TR
        End If
        ' OleDb binds parameters by position, not by name, so they must be added in placeholder
        ' order: @ID first for the insert, then the five values in the same order as the column
        ' list and SET clause.
        If Aenderart <> "l" Then
            params = CMD.Parameters
            If Aenderart = "n" Then
                If ID = Guid.Empty Then
                    ' The generated key is stored back in ID, so the caller can read the assigned
                    ' key after an insert.
                    ID = Guid.NewGuid()
                Else
                End If
                params.Add("@ID", OleDb.OleDbType.Guid).Value = ID
            End If
            params.Add("@Art", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Art)
            params.Add("@Text", OleDb.OleDbType.VarChar).Value = VorN(_Text)
            params.Add("@Projekt", OleDb.OleDbType.Guid).Value = VorN(_Projekt)
            params.Add("@UrlPfad", OleDb.OleDbType.VarChar).Value = VorN(_UrlPfad)
            params.Add("@Anlage", OleDb.OleDbType.Date).Value = VorN(_Anlage)
            params = Nothing
        End If
        If Not MitTR Then
            oDB.Conn.Open()
        End If
        Try
            RecordsAffected = CMD.ExecuteNonQuery
            ' Any other count, for example 0 when an update or delete finds no row with this ID,
            ' is shown in a message box but is not treated as an error.
            If Not (RecordsAffected = 1) Then
                MsgBox(RecordsAffected.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            If Not MitTR Then
                oDB.Conn.Close()
            End If
        End Try
    End Sub
End Class
