' Holds one row of the Projekte table and loads or saves it the same way cAufTerm does. The read
' fills the fields from the row matching ID and turns NULL columns into the field defaults. The
' save inserts, updates or deletes according to a change code, with or without a caller's
' transaction, and an insert assigns a new key to ID before binding it.
Imports System.Data.OleDb

Public Class cProjekte
#Region "Membervariablen"
    Dim _ID As Guid
    Dim _Projekt As String = ""
    Dim _ProjektL As String = ""
    Dim _Start As Date = Nothing
    Dim _Ende As Date = Nothing
    Dim _Zielsetzung As String = ""
    ''' <summary>
    ''' Stored in column ID__idProjektUeber; Guid.Empty stands for both unset and NULL.
    ''' </summary>
    Dim _idProjektUeber As Guid = Nothing
    Dim _erledigt As Boolean = False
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
    Public Property Projekt() As String
        Get
            Return _Projekt
        End Get
        Set(ByVal Value As String)
            _Projekt = Value
        End Set
    End Property
    Public Property ProjektL() As String
        Get
            Return _ProjektL
        End Get
        Set(ByVal Value As String)
            _ProjektL = Value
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
    Public Property Zielsetzung() As String
        Get
            Return _Zielsetzung
        End Get
        Set(ByVal Value As String)
            _Zielsetzung = Value
        End Set
    End Property
    Public Property idProjektUeber() As Guid
        Get
            Return _idProjektUeber
        End Get
        Set(ByVal Value As Guid)
            _idProjektUeber = Value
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
#End Region

#Region "oeffentliche Methoden"
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Sets the key and loads; calling the parameterless overload afterwards rereads the same row.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
#End Region

#Region "private Methoden"
    Private Sub DatenLesenAusDB1()
        ' A Guid.Empty key skips the database entirely.
        If _ID = Nothing Then Exit Sub

        Dim Stringbuilder As String
        Stringbuilder = "SELECT * FROM Projekte WHERE " & _
                        "ID = @ID"

        Dim oCmd As New OleDb.OleDbCommand(Stringbuilder, oDB.Conn)
        Dim oParam As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR As OleDb.OleDbDataReader = Nothing
        oParam.Direction = ParameterDirection.Input  'kann auch weggelassen werden
        oParam.Value = _ID
        oCmd.Parameters.Add(oParam)

        Try
            oDB.Conn.Open()
            DR = oCmd.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, nothing changes and no error is raised.
            If DR.HasRows Then
                DR.Read()
                'Vergleich zu DBNull wichtig, weil die Property Nullen nicht verarbeitet
                If Not (DR.IsDBNull(DR.GetOrdinal("txt_Projekt"))) Then
                    _Projekt = DR("txt_Projekt")
                Else : _Projekt = ""
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("txt_ProjektL"))) Then
                    _ProjektL = DR("txt_ProjektL")
                Else : _ProjektL = ""
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_Start"))) Then
                    _Start = DR("dat_Start")
                Else : _Start = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("dat_Ende"))) Then
                    _Ende = DR("dat_Ende")
                Else : _Ende = Nothing
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("txt_Zielsetzung"))) Then
                    _Zielsetzung = DR("txt_Zielsetzung")
                Else : _Zielsetzung = ""
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("ID__idProjektUeber"))) Then
                    _idProjektUeber = DR("ID__idProjektUeber")
                Else : _idProjektUeber = System.Guid.Empty
                End If
                If Not (DR.IsDBNull(DR.GetOrdinal("jn__erledigt"))) Then
                    _erledigt = DR("jn__erledigt")
                Else : _erledigt = False
                End If
            End If
        Catch ex As Exception
            ' Errors are reported through class_Fehler.Fehler and swallowed; the connection is
            ' still closed in Finally.
            Call class_Fehler.Fehler(ex, "cProjekte > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The caller supplies an open connection with an active transaction and decides about commit.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As String)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As String, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Only an insert may run without a key.
        If Aenderart <> "n" AndAlso _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim Stringbuilder As String = " "
        If Aenderart = "n" Then
            Stringbuilder = "INSERT INTO Projekte " &
                            "(ID, txt_Projekt, txt_ProjektL, dat_Start, " &
                            "dat_Ende, txt_Zielsetzung, ID__idProjektUeber, jn__erledigt) " &
                            "VALUES (@ID, @Projekt, @ProjektL, @Start, " &
                            "@Ende, @Zielsetzung, @idProjektUeber, @erledigt)"
        End If
        ' Update binds seven parameters in SET order; the key goes into the WHERE text as a Guid
        ' literal.
        If Aenderart = "ä" Then
            Stringbuilder = "UPDATE Projekte SET txt_Projekt = @Projekt, " &
                            "txt_ProjektL = @ProjektL, " &
                            "dat_Start = @Start, " &
                            "dat_Ende = @Ende, " &
                            "txt_Zielsetzung = @Zielsetzung, " &
                            "ID__idProjektUeber = @idProjektUeber, " &
                            "jn__erledigt = @erledigt " &
                            "WHERE ID = {Guid " & "{" & ID.ToString & "}" & "}"
        End If
        ' Delete needs no parameters.
        If Aenderart = "l" Then
            Stringbuilder = "DELETE FROM Projekte WHERE ID = {Guid " & "{" & ID.ToString & "}" & "}"
        End If

        Dim oCmd As New OleDb.OleDbCommand(Stringbuilder, oDB.Conn)
        If MitTR Then oCmd.Transaction = TR

        If Aenderart <> "l" Then
            With oCmd.Parameters
                'ID braucht man nur bei INSERT
                If Aenderart = "n" Then
                    ' A fresh key is created for each insert; it overwrites ID, so the object
                    ' refers to the stored row afterwards.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If
                ' Order matters because OleDb matches parameters by position: for an insert @ID
                ' comes first, for an update the list starts at @Projekt.
                .Add("@Projekt", OleDbType.VarChar).Value = Service.VorN(_Projekt)
                .Add("@ProjektL", OleDbType.VarChar).Value = Service.VorN(_ProjektL)
                .Add("@Start", OleDbType.Date).Value = Service.VorN(_Start)
                .Add("@Ende", OleDbType.Date).Value = Service.VorN(_Ende)
                .Add("@Zielsetzung", OleDbType.VarChar).Value = Service.VorN(_Zielsetzung)
                .Add("@idProjektUeber", OleDbType.Guid).Value = Service.VorN(_idProjektUeber)
                .Add("@erledigt", OleDbType.Boolean).Value = Service.VorN(_erledigt)
            End With
        End If

        ' The method opens and closes the connection itself only when no transaction is used.
        If Not MitTR Then oDB.Conn.Open()
        Try
            Dim Anzahl As Integer = oCmd.ExecuteNonQuery
            ' An unexpected count, such as 0 for a missing key, produces only a message box.
            If Anzahl <> 1 Then
                MsgBox(Anzahl.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

#End Region

End Class
