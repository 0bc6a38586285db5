' Stand-in for the native licence library sevLock.dll (its Declare functions of Lizenz.vb, in managed code,
' because Mono cannot marshal Visual Basic's "Declare ... ByRef String").
' It answers as an unregistered copy and keeps the trial in force: IsRegistered is always 0, CheckKey
' always 0, CreateNewKey gives "", ReadKeyFile and ResetData refuse. StartUp records the install date,
' the start count and the distinct days of use in a small file in the user's application data.
Option Strict Off
Option Explicit On

Partial Module Lizenz

    Private sevAppID As String = ""
    Private sevInstallDatum As String = ""
    Private sevStarts As Integer = 0
    Private sevAbgelaufen As Integer = 0
    Private sevTage As New List(Of String)
    Private sevLetzterFehler As eErrorCode = eErrorCode.ErrorCode_None

    Private Function sevDatei() As String
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "sevLock", sevAppID & ".dat")
    End Function

    ' Datei: Installationsdatum, Anzahl Starts, abgelaufen (0/1), danach je Zeile ein Nutzungstag (yyyy-MM-dd)
    Private Sub sevLesen()
        sevTage.Clear() : sevInstallDatum = "" : sevStarts = 0 : sevAbgelaufen = 0
        If Not IO.File.Exists(sevDatei) Then Exit Sub
        Dim z() As String = IO.File.ReadAllLines(sevDatei)
        sevInstallDatum = z(0) : sevStarts = CInt(z(1)) : sevAbgelaufen = CInt(z(2))
        For i As Integer = 3 To z.Length - 1
            If z(i) <> "" Then sevTage.Add(z(i))
        Next
    End Sub

    Private Sub sevSchreiben()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sevDatei))
        Dim z As New List(Of String) From {sevInstallDatum, sevStarts.ToString, sevAbgelaufen.ToString}
        z.AddRange(sevTage)
        IO.File.WriteAllLines(sevDatei, z)
    End Sub

    Public Function sevLock_Init(ByVal sUserName As String, ByVal sOrganization As String, ByVal sLicenseKey As String) As Integer
        Return 1
    End Function

    Public Function sevLock_VerifyDLL() As String
        Return "<VERIFY_KEY>"
    End Function

    Public Function sevLock_StartUp(ByVal sAppID As String) As Integer
        sevAppID = sAppID
        sevLesen()
        If sevInstallDatum = "" Then sevInstallDatum = Today.ToShortDateString
        sevStarts += 1
        If Not sevTage.Contains(Today.ToString("yyyy-MM-dd")) Then sevTage.Add(Today.ToString("yyyy-MM-dd"))
        sevSchreiben()
        sevLetzterFehler = eErrorCode.ErrorCode_None
        Return 1
    End Function

    Public Function sevLock_InstallDate() As String
        Return sevInstallDatum
    End Function

    Public Function sevLock_StartedCount() As Integer
        Return sevStarts
    End Function

    Public Function sevLock_DaysUsed() As Integer
        Return sevTage.Count
    End Function

    Public Function sevLock_IsRegistered() As Integer
        Return 0
    End Function

    Public Function sevLock_HasExpired() As Integer
        Return sevAbgelaufen
    End Function

    Public Function sevLock_SetExpired(ByVal nExpired As Integer) As Integer
        sevAbgelaufen = nExpired
        sevSchreiben()
        Return 1
    End Function

    Public Function sevLock_GetUserData(ByVal nData As eUserData) As String
        Return ""
    End Function

    Public Function sevLock_SetUserData(ByVal nData As eUserData, ByVal sData As String) As Integer
        Return 1
    End Function

    Public Function sevLock_LastErrorCode() As eErrorCode
        Return sevLetzterFehler
    End Function

    Public Function sevLock_CheckKey(ByVal sKey As String) As Integer
        Return 0
    End Function

    Public Function sevLock_SaveUserData() As Integer
        Return 0
    End Function

    Public Sub sevLock_ReadUserData()
    End Sub

    Public Function sevLock_ReadKeyFile(ByVal sFile As String, ByVal bDeleteFile As Integer) As Integer
        sevLetzterFehler = eErrorCode.ErrorCode_InvalidFile
        Return 0
    End Function

    Public Function sevLock_ResetData(ByVal nData As Integer, ByVal nMaxRestart As Integer) As Integer
        sevLetzterFehler = eErrorCode.ErrorCode_RestartExceeded
        Return 0
    End Function

    Public Function sevLock_CreateNewKey(ByVal sAppID As String) As String
        Return ""
    End Function

    Public Function sevLock_VolumeID(ByVal sDriveLetter As String) As String
        Return ""
    End Function

End Module
