' Prepares the program's Access database at start-up. ProgrammStart resolves the folder through
' StdDBpfad and copies the template wkorg.mdb from the application folder if it is missing. It
' then opens the file through oDB with a password loop, runs the version update and, in an
' unregistered test version, checks the Windows user stored in the database. A failing step clears
' DBPfad and DBName, which callers can test, and DBaktiv is True only after a successful load.
' Separate helpers write default db.ini settings and ask before deleting all data.
Imports System.IO

Friend Class DBank

    'Variablen in der Klasse
    Public DBPfad As String
    Public DBName As String = ""
    Public DBaktiv As Boolean = False
    Private splashform As Windows.Forms.Form
    Private Const DBK As String = ">18c"
    Private DBPfadDatei As String
    Private _StdDBPfad As String = ""

#Region "Start Statements"

    ''' <summary>
    ''' Returns 2 when copying throws and 3 when the test-version user check fails; every other
    ''' outcome returns 0, including a failed load or update, which leaves DBName empty.
    ''' </summary>
    Public Function ProgrammStart(ByVal f As Windows.Forms.Form) As Byte
        splashform = f
        Dim wo As String = ""
        '
        '---------------------------------------------------------------------------
        ' Ablauf beim Starten des Programms:
        '-----------------------------------
        ' Ermitteln des richtigen Ordners für die Datenbank ;ABGESCHLOSSEN
        '   dazu gibt es die Prüfung, ob eine Vorlage ab der aktuellen Version schon im Pfad stehen
        '   dessen Vorhandensein heißt, dass diese Datenbank auch bereit gestellt wurde, zumindest durch
        '   den Vorgängerlauf des Programms
        ' Dann: kopieren der neuesten Vorlage ins Datenbankverzeichnis ;ABGESCHLOSSEN
        '       Ausnahme der Datenbank muss geladen werden ;IN ARBEIT
        ' Örtliche Adaption durchführen ;IN ARBEIT
        '   Wenn Datenbank für Einzelplatznutzung ohne Schutz und ohne Passwort verwendet werden soll
        '   wenn Netzwerk, dann Abfotrage des DBPfads, bzw user_Ini bzw. den GetDBPfad aufrufen und anzeigen
        '   wenn neuerliches neues DB-Anlegen > Oberfläche ist klar, sonst Anlegen im vorhandenen Pfad,
        '   wenn evtl. bestehende Datenbank aufgegeben werden soll. ;
        '   Aktualisierung der DB zu aktueller Version ;IN ARBEIT 
        '---------------------------------------------------------------------------
        '
        '--- Vorlage kopieren, wenn nicht in DB_Pfad vorhanden
        '
        DBPfad = StdDBpfad
        DBName = "wkorg.mdb"
        DBPfadDatei = Path.Combine(DBPfad, DBName)
        Try
            '--- Anfügen des Standard-Datenbanknamens
            If Not (File.Exists(DBPfadDatei)) Then
                ' Overwrite is False, so an existing database is never replaced by the template.
                File.Copy(Path.Combine(My.Application.Info.DirectoryPath, DBName), DBPfadDatei, False)
            End If
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Class_dBank > ProgrammStart, Datenbank kopieren")
            Return 2
        End Try
        '
        '--- derzeit bleibt der Standard-Name des DB-Files 'WKOrg.mdb'
        '--- Anfügen des Standard-Datenbanknamens
        If Not (File.Exists(DBPfadDatei)) Then
            DBPfadDatei = ""
            DBPfad = ""
            DBName = ""
            Return 0
        End If
        '
        '--- laden, Programm steigt aus, falls keine DB geladen wird
        '
        If Not Datenbank_laden_JET() Then
            DBPfadDatei = ""
            DBPfad = ""
            DBName = ""
        End If
        '
        If DBName = "" Then
            ProgrammStart = 0
            Exit Function
        End If
        '
        '--- zur vollen Aktualität aktualisieren
        If Not (Datenbank_aktualisieren_auf_aktuelle_Version()) Then
            DBPfadDatei = ""
            DBPfad = ""
            DBName = ""
            ProgrammStart = 0
            Exit Function
        End If
        '
        '--- Nur in der Testversion: Prüfung des Benutzers
        '
        If Not UserInDBbeiTestversionPruefen() Then
            ' Also empties oDB's connection string, so no later code can reach the database.
            DBName = "" : DBPfad = "" : oDB.Conn.ConnectionString = ""
            ProgrammStart = 3 : Exit Function
        End If
        '
        ProgrammStart = 0
    End Function

    Public Property StdDBpfad() As String
        Get
            ' Computed lazily on first read; if the lookup fails the value stays empty and is
            ' attempted again on the next read.
            If _StdDBPfad = "" Then
                Ermittle_StdDBPfad(_StdDBPfad)
            End If
            Return _StdDBPfad
        End Get
        Set(ByVal value As String)
            _StdDBPfad = value
        End Set
    End Property

    ''' <summary>
    ''' Delivers the folder through Pfad and returns False only when no folder can be determined.
    ''' Order: the DBPfad value from organizer.ini if that folder exists; otherwise the parent of
    ''' CurrentUserApplicationData, one level above it.
    ''' </summary>
    Public Shared Function Ermittle_StdDBPfad(ByRef Pfad As String) As Boolean
        Dim swp As String
        Try
            Dim iFO As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
            Dim p As String = iFO.Parent.FullName
            Dim CfD As New Class_Datei
            ' The ini file sits in that same parent folder, section Pfade, key DBPfad, with empty
            ' as the default.
            swp = CfD.INIRead(Path.Combine(p, "organizer.ini"), "Pfade", "DBPfad", "")
        Catch ex As Exception
            class_Fehler.Fehler(ex)
            Pfad = "" : Return False
        End Try
        If swp Is Nothing OrElse swp = "" Then
            ' Standard 
            Try
                Dim iFO As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
                Pfad = iFO.Parent.FullName
                Return True
            Catch ex As Exception
                Pfad = ""
                class_Fehler.Fehler(ex, "Standard-Pfad zu Datenbanken nicht ermittelbar")
                Return False
            End Try
        Else
            ' vorgegebener Pfad
            Dim DI As New DirectoryInfo(swp)
            If DI.Exists Then
                Pfad = swp
                Return True
            Else
                ' For example, a saved folder that no longer exists shows this message, then the
                ' default folder is used and True is returned, so start-up continues.
                class_Fehler.Fehler("Gespeicherter Pfad zu den Datenbanken ist nicht verfügbar." & vbNewLine &
                       "Bitte in den Einstellungen neu speichern oder zur Verfügung stellen.")
                ' Standard 
                Try
                    Dim iFO As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
                    Pfad = iFO.Parent.FullName
                    Return True
                Catch ex As Exception
                    Pfad = ""
                    Return False
                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Retries until oDB.Get_Fehler gives 0 (success, DBaktiv True), 1 (missing file, fields
    ''' cleared) or an unlisted code. An unlisted code jumps to ende and returns False without
    ''' clearing the fields. Code 2 prompts for a password and tries again.
    ''' </summary>
    Public Function Datenbank_laden_JET() As Boolean
        Dim PW As String = ""
        '
        If DBName = "" Then
            Windows.Forms.MessageBox.Show("Fehler, kein DBPfad ermittelt. Datenbank_laden.",
                                          "Fehler aufgetreten", Windows.Forms.MessageBoxButtons.OK)
            Return False
        End If
        Do
            oDB.Init(DBName, DBPfad, PW)
            '
            Select Case oDB.Get_Fehler
                ' 0 = ok
                ' 1 = keine Datei im Pfad
                ' 2 = falsches Kennwort
                Case 0 : GoTo DB_ok
                Case 1 : GoTo KeineAngegebeneDatei
                Case 2 ' falsches Kennwort
                Case Else : GoTo ende
            End Select
            ' PW is empty on the first pass, so the wrong-password message appears only after the
            ' user has entered one.
            If PW <> "" Then
                Windows.Forms.MessageBox.Show("falsches Kennwort", "Login",
                                          Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End If
            ' Only "c" ends the loop, clearing path and name and returning False; any other result
            ' retries with the password now in PW.
            Select Case DBPasswortAbfrageDialog(PW)
                Case "c"
                    DBPfad = ""
                    DBName = ""
                    Exit Function
            End Select
            oDB.Init(DBName, DBPfad, PW)
        Loop
KeineAngegebeneDatei:
        Windows.Forms.MessageBox.Show("Datei " & vbNewLine & " " & _
                        Path.Combine(DBPfad, DBName) & vbNewLine & "wurde nicht gefunden.", _
                       "Datenbankzugriff fehlgeschlagen", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        DBPfad = ""
        DBName = ""
        DBaktiv = False
        Return False
DB_ok:
        DBaktiv = True
        Return True
ende:
    End Function

    ''' <summary>
    ''' The untyped ByRef swp receives the entered password, or empty if Result is not "ok". The
    ''' Result string is converted to a Char, so only its first character is returned.
    ''' </summary>
    Private Function DBPasswortAbfrageDialog(ByRef swp) As Char
        ' Abfrage bei ungültigem DB-Name
        Dim _Form_PW As New Form_PW
        _Form_PW.ShowDialog()

        If _Form_PW.Result = "ok" Then
            swp = _Form_PW.txt_Password.Text
        Else
            swp = ""
        End If

        DBPasswortAbfrageDialog = _Form_PW.Result
        _Form_PW.Dispose()
    End Function

    Private Function UserInDBbeiTestversionPruefen() As Boolean
        '--- Testversion?
        If Not Lizenz.sevLock_IsRegistered() = 0 Then Return True
        If My.Settings.Testversion = "tsetforp" Then Return True

        Dim Me_obj As New Class_User
        Dim MyName As String = Trim(Me_obj.Get_UserName)
        Me_obj = Nothing

        ' The hash of the trimmed user name is stored and compared as its decimal text.
        Dim MypwHash As String = MyName.GetHashCode.ToString

        ' Row 27 of Daten holds the test-user record. A lon_Zahl of 0 means first run, and
        ' DB_Scalar's Nothing after an error also converts to 0.
        Dim erg As Double = Class_DBCmd.DB_Scalar("SELECT lon_Zahl From Daten WHERE int_lfdNr=27", oDB.Conn)
        If erg = 0 Then
            ' 1st Run, init values
            Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=1 WHERE int_lfdNr=27", oDB.Conn)
            ' Stored as "name|hash"; apostrophes are doubled for the SQL literal, so ab'c is
            ' written as ab''c.
            Class_DBCmd.db_ExecuteNonQuery("Update Daten SET txt_Text='" & MyName.Replace("'", "''") & "|" & MypwHash & "' WHERE int_lfdNr=27", oDB.Conn)
        Else
            ' Testmodus-Check
            Dim s As Object = Class_DBCmd.DB_Scalar("SELECT txt_Text From Daten WHERE int_lfdNr=27", oDB.Conn)
            Dim DBUser_pw As String = AusDB(s, 5)
            Dim Args() As String = DBUser_pw.Split("|"c)
            ' Exactly two parts are required, so a stored name containing "|" also fails here.
            If Not Args.Length = 2 Then
                Windows.Forms.MessageBox.Show("Fehler bei Berechtigungsprüfung. " & vbNewLine & "Programm wird beendet.") : Return False
            Else
                DBUser_pw = Args(0) : Dim DBpwHash As String = Args(1)
                ' Only the hash is compared; the stored name is used just for the message.
                If Not MypwHash = DBpwHash Then
                    Windows.Forms.MessageBox.Show("Diese Testversion kann nur durch einen Benutzer getestet werden." & vbNewLine &
                                    "Gespeicherter Benutzer zum Test der Anwendung ist: " & DBUser_pw & vbNewLine &
                                    "Bitte melden Sie sich als '" & DBUser_pw & "' an Ihrem Rechner an." & vbNewLine &
                                    "Das Programm wird jetzt beendet.", "Testversion",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    Private Function Datenbank_aktualisieren_auf_aktuelle_Version() As Boolean
        Dim cl As New Class_DB_aktualisieren
        ' A failed check also clears DBaktiv before returning False.
        If Not cl.StartePruefung(oDB) Then DBaktiv = False : Return False
        cl = Nothing
        Return True
    End Function

    Public Sub Daten_aktualisieren_ProPerson(ByVal immer0_monatlich1 As Byte)
        ' Nichts, da in Datenbank keine Daten gespeichert werden, alles vom Internet
    End Sub

#End Region

#Region "Verwaltung der DB-Ini, sowie der DB, Admin-teil"

    ''' <summary>
    ''' Writes default backup settings to db.ini in the database folder; with no folder it shows an
    ''' error and writes nothing.
    ''' </summary>
    Private Sub DB_INI_schreiben()
        If StdDBpfad = "" Then
            Windows.Forms.MessageBox.Show("Leerer DB-Pfad bei Schreiben einer db.ini", "Fehler", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error) : Exit Sub
        End If
        Dim INIname As String = Path.Combine(StdDBpfad, "db.ini")
        Dim CD As New Class_Datei
        CD.INIWrite(INIname, "datensicherung", "saveallstarts", "0")
        CD.INIWrite(INIname, "datensicherung", "savedaily", "0")
        CD.INIWrite(INIname, "datensicherung", "dspath", "")
        CD.INIWrite(INIname, "datensicherung", "progstarts", "1")
        ' Yesterday's date in the current culture's short date format.
        CD.INIWrite(INIname, "datensicherung", "datelastds", Today.Date.AddDays(-1).ToShortDateString)
    End Sub

    Public Sub AlleDatenInDerDatenbank_LOESCHEN()
        ' The default button is the third, Cancel, so pressing Enter does not confirm the
        ' deletion.
        Dim ret As DialogResult = MessageBox.Show("Wirklich alle Daten in der Datenbank löschen?", "ACHTUNG", _
          MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
        If ret <> System.Windows.Forms.DialogResult.Yes Then
        Else
            Dim SQL As String = ""
        End If
    End Sub

#End Region

End Class
