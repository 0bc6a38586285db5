''' <summary>
''' Access to the program's database file through one OleDbConnection (Conn), which stays the same
''' object for the whole run and is left closed: every caller opens and closes it itself. oDB and
''' oDBTimer (M_Prog) are two instances on the same file.
''' </summary>
Public Class Class_DB_Access

    ' Eingebautes Kennwort: eine Datenbank "ohne Kennwort" hat dieses (DBank.DBK)
    Private Const DBK As String = ">18c"
    ' HResult der OleDbException bei falschem Kennwort (DB_SEC_E_AUTH_FAILED)
    Private Const FalschesKennwort As Integer = &H80040E4D

    Private ReadOnly _Conn As New OleDb.OleDbConnection
    Private _DBName As String = ""
    Private _DBPfad As String = ""
    Private _DBPfadDatei As String = ""
    Private _wp As String = ""
    Private _Fehler As Integer = 0
    Private _HatFehler As String = ""

#Region "Verbindung"

    ''' <summary>
    ''' Points Conn at DBPfad\DBName with the password PW (empty: the built-in one) and tries to
    ''' open it. Get_Fehler then holds 0 = ok, 1 = no file, 2 = wrong password, 3 = other error
    ''' (already reported). Conn is closed afterwards.
    ''' </summary>
    Public Sub Init(ByVal DBName As String, ByVal DBPfad As String, ByVal PW As String)
        _DBName = DBName
        _DBPfad = DBPfad
        _DBPfadDatei = IO.Path.Combine(DBPfad, DBName)
        If PW = "" Then PW = DBK
        _wp = PW
        _Conn.Close()
        _Conn.ConnectionString = Verbindungstext(_DBPfadDatei, _wp)

        If Not IO.File.Exists(_DBPfadDatei) Then _Fehler = 1 : Exit Sub
        Try
            _Conn.Open()
            _Fehler = 0
        Catch ex As OleDb.OleDbException When ex.ErrorCode = FalschesKennwort
            _Fehler = 2
        Catch ex As Exception
            _Fehler = 3
            class_Fehler.Fehler(ex, "Class_DB_Access > Init, Datenbank " & _DBPfadDatei & " kann nicht geöffnet werden")
        Finally
            _Conn.Close()
        End Try
    End Sub

    Private Shared Function Verbindungstext(ByVal Datei As String, ByVal PW As String) As String
        ' Werte mit ; oder Anführungszeichen werden dabei in Anführungszeichen gesetzt
        Dim sb As New Text.StringBuilder("Provider=Microsoft.Jet.OLEDB.4.0")
        Data.Common.DbConnectionStringBuilder.AppendKeyValuePair(sb, "Data Source", Datei)
        Data.Common.DbConnectionStringBuilder.AppendKeyValuePair(sb, "Jet OLEDB:Database Password", PW)
        Return sb.ToString
    End Function

    Public ReadOnly Property Conn() As OleDb.OleDbConnection
        Get
            Return _Conn
        End Get
    End Property

    Public ReadOnly Property Get_Fehler() As Integer
        Get
            Return _Fehler
        End Get
    End Property

    Public ReadOnly Property Get_DBDatei() As String
        Get
            Return _DBName
        End Get
    End Property

    Public ReadOnly Property Get_DBPfad() As String
        Get
            Return _DBPfad
        End Get
    End Property

    Public ReadOnly Property Get_DBPfadDatei() As String
        Get
            Return _DBPfadDatei
        End Get
    End Property

    ''' <summary>The password Conn opens with (the built-in one when none was given).</summary>
    Public ReadOnly Property Get_wp() As String
        Get
            Return _wp
        End Get
    End Property

    ''' <summary>Schema version from Daten row 17; 0 when it cannot be read.</summary>
    Public ReadOnly Property Get_Version() As Integer
        Get
            Dim o As Object = Nothing
            Try
                _Conn.Open()
                o = New OleDb.OleDbCommand("SELECT lon_Zahl FROM Daten WHERE int_lfdNr=17", _Conn).ExecuteScalar
            Catch ex As Exception
                class_Fehler.Fehler(ex, "Class_DB_Access > Get_Version")
            Finally
                _Conn.Close()
            End Try
            If o Is Nothing OrElse IsDBNull(o) Then Return 0
            Return CInt(o)
        End Get
    End Property

    ''' <summary>Text of the error of the last failed RepairAndCompactDatabase.</summary>
    Public ReadOnly Property HatFehler() As String
        Get
            Return _HatFehler
        End Get
    End Property

#End Region

#Region "Komprimieren, Kennwort"

    ''' <summary>
    ''' Compacts the database through JRO into a temporary file that then replaces it. Modus 0 keeps
    ''' the password, 1 sets PW, 2 sets the built-in one (no password for the user). After a change
    ''' oDB and oDBTimer open with the new password. Conn must be closed. On failure it returns
    ''' False and HatFehler holds the text; mitMeldung shows a message on success.
    ''' </summary>
    Public Function RepairAndCompactDatabase(ByVal mitMeldung As Boolean, ByVal Modus As Integer, ByVal PW As String) As Boolean
        Dim NeuesPW As String = _wp
        If Modus = 1 Then NeuesPW = PW
        If Modus = 2 Then NeuesPW = DBK
        Dim TempDatei As String = IO.Path.ChangeExtension(_DBPfadDatei, ".tmp")
        _HatFehler = ""

        Try
            If IO.File.Exists(TempDatei) Then IO.File.Delete(TempDatei)
            Dim oJRO As Object = CreateObject("JRO.JetEngine")
            oJRO.CompactDatabase(Verbindungstext(_DBPfadDatei, _wp), Verbindungstext(TempDatei, NeuesPW))
            IO.File.Delete(_DBPfadDatei)
            IO.File.Move(TempDatei, _DBPfadDatei)
        Catch ex As Exception
            _HatFehler = "Die Datenbank " & _DBPfadDatei & " konnte nicht komprimiert werden:" & vbNewLine & ex.Message
            Return False
        End Try

        ' beide Verbindungen auf die Datei mit dem neuen Kennwort
        For Each oAcc As Class_DB_Access In New Class_DB_Access() {Me, M_Prog.oDB, M_Prog.oDBTimer}
            If oAcc._DBPfadDatei = _DBPfadDatei Then
                oAcc._wp = NeuesPW
                oAcc._Conn.ConnectionString = Verbindungstext(oAcc._DBPfadDatei, NeuesPW)
            End If
        Next

        If mitMeldung Then
            Dim sText As String = "Die Datenbank wurde komprimiert."
            If Modus = 1 Then sText = "Das Zugangskennwort wurde gesetzt."
            If Modus = 2 Then sText = "Das Zugangskennwort wurde gelöscht."
            MessageBox.Show(sText, "Datenbank", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return True
    End Function

#End Region

#Region "Sicherungskopien"

    ''' <summary>
    ''' Copies the database file into the folder Zielpfad as wkorg-yyyy-MM-dd-HH-mm-ss.mdb.
    ''' ZweiterPfad comes back empty: no second folder is kept, so callers make no second copy.
    ''' </summary>
    Public Sub Sicherungskopie_anlegen(ByVal Zielpfad As String, ByVal mitMeldung As Boolean, ByRef ZweiterPfad As String)
        ZweiterPfad = ""
        If Trim(Zielpfad) = "" Then
            If mitMeldung Then MessageBox.Show("Es ist kein Ordner für die Sicherungskopie angegeben.", "Sicherungskopie", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Dim Ziel As String = IO.Path.Combine(Zielpfad, IO.Path.GetFileNameWithoutExtension(_DBName) &
                                                 String.Format("{0:-yyyy-MM-dd-HH-mm-ss}", Now) & IO.Path.GetExtension(_DBName))
            IO.File.Copy(_DBPfadDatei, Ziel, True)
            If mitMeldung Then MessageBox.Show("Die Sicherungskopie wurde angelegt:" & vbNewLine & Ziel, "Sicherungskopie", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Class_DB_Access > Sicherungskopie_anlegen nach " & Zielpfad)
        End Try
    End Sub

    ''' <summary>
    ''' Before a schema upgrade: copies the database file into its own folder as
    ''' wkorg_Version&lt;AlteVersion&gt;-yyyy-MM-dd-HH-mm-ss.mdb.
    ''' </summary>
    Public Sub Sicherungskopie_inDBPfad_Versionswechsel(ByVal AlteVersion As Integer)
        Try
            Dim Ziel As String = IO.Path.Combine(_DBPfad, IO.Path.GetFileNameWithoutExtension(_DBName) & "_Version" & AlteVersion.ToString &
                                                 String.Format("{0:-yyyy-MM-dd-HH-mm-ss}", Now) & IO.Path.GetExtension(_DBName))
            IO.File.Copy(_DBPfadDatei, Ziel, False)
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Class_DB_Access > Sicherungskopie vor dem Datenbank-Update")
        End Try
    End Sub

#End Region

End Class
