''' <summary>
''' Checks for a newer program version and offers it for download and install. The check downloads
''' an update INI into the temp folder, reads the section named by the product key given to the
''' constructor, and compares its version with the running assembly's version. The check fills the
''' shared fields (download URL, info URL, info date), and the other buttons only appear after it
''' and rely on those values. Download streams the file over HTTP to a path the user picks, then
''' install launches that file and ends the application.
''' </summary>
Public Class Form_Update
    ''' <summary>
    ''' Set once by the constructor: the product page URL opened by but_ProduktSeiteAufrufen, and
    ''' the INI section name every INIRead call uses.
    ''' </summary>
    Private sProduktSeitenURL, sProduktbezInIni As String

    ''' <summary>
    ''' Filled by the check handler from the INI keys "downloadfile", "infourl" and "infodate"; they
    ''' stay empty or default until a check has read them.
    ''' </summary>
    Private DownloadFileURL As String
    Private InfoURL As String
    Private InfoDate As Date
    ''' <summary>
    ''' Target path chosen in the save dialog; DownloadItem writes to it and but_Installieren runs
    ''' it.
    ''' </summary>
    Private sDownloadFile As String

    Public Sub New(ByVal sProduktSeitenURL1 As String, ByVal sProduktbezInIni1 As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Label_Hinweis1.Visible = True
        Button_PruefungStarten.Visible = True
        sProduktSeitenURL = sProduktSeitenURL1
        sProduktbezInIni = sProduktbezInIni1
    End Sub

    ''' <summary>
    ''' Hides every result control and button first, so a repeated check never shows buttons left
    ''' over from the previous run.
    ''' </summary>
    Private Sub Button_PruefungStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PruefungStarten.Click
        Dim BildMajor As Integer, BildMinor As Integer, BildBuild As Integer, BildRevision As Integer
        Dim BildVersion As String = ""
        Dim BildTyp, BildVersionsString As String
        Dim BildVersionsZahl As Long
        Dim RemoteVersion As Long
        Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
        lbl_Hinweis1.Visible = True
        lbl_Hinweis1.Text = ("Prüfung wurde gestartet. Bitte warten.......")
        lbl_Ergebnis1.Text = ""
        But_InformationenAnzeigen.Visible = False
        but_Installieren.Visible = False
        but_ProduktSeiteAufrufen.Visible = False
        but_UpdateDownloaden.Visible = False
        lbl_Ergebnis2.Visible = False
        lbl_Ergebnis3.Visible = False
        lbl_Ergebnis4.Visible = False
        lbl_HinweisUpdate.Visible = False

        Cursor = Cursors.WaitCursor
        ' Lets the form repaint the wait text and cursor before the blocking network calls below.
        Application.DoEvents()
        If Not My.Computer.Network.IsAvailable Then
            lbl_Hinweis1.Text = " Es konnte keine Verbindung zum Internet hergestellt werden."
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' das File downloaden
        If System.IO.File.Exists(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini")) Then
            System.IO.File.Delete(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"))
        End If
        Try
            ' Empty user name and password, no progress UI, 3000 ms timeout, overwrite allowed;
            ' DownloadPfad is joined by plain concatenation, so it must end with a separator.
            My.Computer.Network.DownloadFile(My.Settings.DownloadPfad & "update.ini", System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"), "", "", False, 3000, True)
        Catch ex As Exception

        End Try

        If Not System.IO.File.Exists(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini")) Then
            lbl_Hinweis1.Text = ("Prüfung konnte nicht fehlerfrei beendet werden. Wiederholen Sie ggf. diesen Vorgang.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        BildMajor = My.Application.Info.Version.Major
        BildMinor = My.Application.Info.Version.Minor
        BildBuild = My.Application.Info.Version.Build
        BildRevision = My.Application.Info.Version.Revision
        BildVersion = ""
        If BildMajor < 10 Then
            BildVersion &= "0" & BildMajor.ToString
        Else
            BildVersion &= BildMajor.ToString
        End If
        If BildMinor < 10 Then
            BildVersion &= "0" & BildMinor.ToString
        Else
            BildVersion &= BildMinor.ToString
        End If
        If BildBuild < 10 Then
            BildVersion &= "0" & BildBuild.ToString
        Else
            BildVersion &= BildBuild.ToString
        End If
        If BildRevision < 10 Then
            BildVersion &= "0" & BildRevision.ToString
        Else
            BildVersion &= BildRevision.ToString
        End If
        BildVersionsZahl = CLng(BildVersion)
        Dim objDatei As New Class_Datei
        BildVersionsString = objDatei.INIRead(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"), sProduktbezInIni, "version", "")
        ' An empty result means the section or the "version" key is missing, so the check stops
        ' without showing any result.
        If BildVersionsString = "" Then
            lbl_Hinweis1.Text = ("Prüfung konnte nicht fehlerfrei beendet werden.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' A non-numeric remote version becomes 0, which is never greater than the local number.
        If IsNumeric(BildVersionsString) Then
            RemoteVersion = CLng(BildVersionsString)
        Else
            RemoteVersion = 0
        End If

        DownloadFileURL = objDatei.INIRead(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"), sProduktbezInIni, "downloadfile", "")
        InfoURL = objDatei.INIRead(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"), sProduktbezInIni, "infourl", "")
        ' BildVersion is reused here to hold the "infodate" text.
        BildVersion = objDatei.INIRead(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"), sProduktbezInIni, "infodate", "")
        If IsDate(BildVersion) Then
            InfoDate = CDate(BildVersion)
        Else
            ' Converting Nothing yields the earliest possible Date, so the stored read date cannot
            ' be earlier than it.
            InfoDate = CDate(Nothing)
        End If
        objDatei = Nothing
        ' die temp Datei löschen
        If System.IO.File.Exists(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini")) Then
            System.IO.File.Delete(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"))
        End If
        lbl_Hinweis1.Text = "Prüfung abgeschlossen."
        lbl_Ergebnis1.Visible = True
        lbl_Ergebnis1.Text = ""
        lbl_Ergebnis4.Text = ""
        Try
            ' News is flagged only when the last date the user opened the news is earlier than the
            ' published info date; But_InformationenAnzeigen later stores InfoDate there.
            If My.Settings.Infosgelesen < InfoDate Then
                lbl_Ergebnis1.Text = "Es liegen neue Informationen vor (" & InfoDate.ToShortDateString & ")."
                But_InformationenAnzeigen.Visible = True
            End If
        Catch ex As Exception

        End Try

        ' Recovers the remote major version from the padded number, whose leading zero CLng drops:
        ' "11020304" (8 chars) gives 11 and "1020304" (7 chars) gives 1. Any other length keeps
        ' "0", so the major branch cannot be taken.
        BildTyp = "0"
        Select Case BildVersionsString.Length
            Case 7 + 1
                BildTyp = Strings.Left(BildVersionsString, 2)
            Case 7 + 0
                BildTyp = Strings.Left(BildVersionsString, 1)
        End Select


        ' A higher major version leads only to the product page; a higher full number within the
        ' same major offers the direct download; anything equal or lower counts as current.
        If CInt(BildTyp) > BildMajor Then
            If lbl_Ergebnis1.Text <> "" Then
                ' Adds a line break only when the news text already sits in the label.
                lbl_Ergebnis1.Text &= Chr(13) & Chr(10)
            End If
            lbl_Ergebnis1.Text &= "Es steht eine neue Programmversion mit neuen Funktionen zur Verfügung." & Chr(13) & Chr(10) & "Besuchen Sie uns im Internet und erfahren Sie mehr über die neue Version des Programms."
            but_ProduktSeiteAufrufen.Visible = True
        ElseIf RemoteVersion <= BildVersionsZahl Then
            Me.Cursor = Cursors.Default
            lbl_Ergebnis1.Text &= Chr(13) & Chr(10) & "Es steht keine neue Version zur Verfügung. Sie arbeiten mit der aktuellen Version."
        Else
            lbl_Ergebnis1.Text &= Chr(13) & Chr(10) & "Ein neues kostenloses Update ist verfügbar."
            but_UpdateDownloaden.Visible = True
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' On Unix the info URL is passed to Starten; elsewhere it loads in the embedded WebBrowser1
    ''' and the tab after the current one is selected.
    ''' </summary>
    Private Sub But_InformationenAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_InformationenAnzeigen.Click
        Try
            lbl_Ergebnis2.Visible = True
            lbl_Ergebnis2.Text = "Siehe Register 'Neue Informationen'"
            Application.DoEvents()
            If Environment.OSVersion.Platform = PlatformID.Unix Then Starten(InfoURL) Else WebBrowser1.Navigate(InfoURL)
            TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
            ' Records this info date as read, so the next check stops flagging the same news.
            My.Settings.Infosgelesen = InfoDate

        Catch ex As Exception

        End Try
    End Sub

    Private Sub but_ProduktSeiteAufrufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ProduktSeiteAufrufen.Click
        Try
            lbl_Ergebnis3.Visible = True
            lbl_Ergebnis3.Text = "Produktseite wird in Ihrem Internetbrowser angezeigt."
            Application.DoEvents()
            Starten(sProduktSeitenURL)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Proposes the last segment of DownloadFileURL as the file name; cancelling leaves
    ''' sDownloadFile as before and stops.
    ''' </summary>
    Private Sub but_UpdateDownloaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_UpdateDownloaden.Click
        Dim Dlg As System.Windows.Forms.SaveFileDialog
        lbl_Ergebnis4.Visible = True
        Dlg = New SaveFileDialog()
        Dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Temp
        Dlg.Filter = "Exe-Dateien (*.exe)|*.exe"
        Dlg.FileName = System.IO.Path.GetFileName(System.IO.Path.GetFileName(DownloadFileURL))
        If Dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            sDownloadFile = Dlg.FileName
        Else
            lbl_Ergebnis4.Text = "Download abgebrochen"
            Exit Sub
        End If
        lbl_Ergebnis4.Text = "Download in Datei > " & sDownloadFile & " < gestartet. Bitte warten..."
        Application.DoEvents()

        ' DownloadItem has already written either the success text or the error text to
        ' lbl_Ergebnis4.
        Dim erfolgreich As Boolean = DownloadItem()
        If erfolgreich = False Then Exit Sub

        ' Before Vista (OS major version below 6) the user must be an Administrator or Power User;
        ' otherwise the downloaded file stays on disk but the install button stays hidden.
        If Not IsVista() AndAlso Not AdminRechte_Pruefen_In_XP() Then
            lbl_Ergebnis4.Text = "Sie sind an Ihrem PC nicht mit Administratorrechten angemeldet." & Chr(13) & Chr(10) & "Das Update kann daher jetzt nicht durchgeführt werden." & Chr(13) & Chr(10) & "Melden Sie sich mit Administratorenrechten an und starten Sie das Programm:" & Chr(13) & Chr(10) & DownloadFileURL
            Exit Sub
        End If

        but_Installieren.Visible = True
        lbl_HinweisUpdate.Visible = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns True only after the whole response body has been copied to sDownloadFile.
    ''' </summary>
    Private Function DownloadItem() As Boolean
        ' The array holds 1025 bytes, but each read asks for at most 1024.
        Dim buffer(1024) As Byte
        Dim iLen As Integer
        Dim oFrom As IO.FileStream = Nothing
        Dim oRead As IO.BinaryReader = Nothing
        Dim oWrite As IO.BinaryWriter = Nothing
        Dim myHTTPRequest As Net.HttpWebRequest
        Dim myHTTPResponse As Net.HttpWebResponse = Nothing

        ProgressBar1.Style = ProgressBarStyle.Blocks
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        Try
            myHTTPRequest = DirectCast(Net.HttpWebRequest.Create(DownloadFileURL), Net.HttpWebRequest)
            myHTTPResponse = DirectCast(myHTTPRequest.GetResponse(), Net.HttpWebResponse)
            ' ContentLength is -1 when the server sends no length; the bar then runs as a marquee
            ' and no values are added to it.
            If myHTTPResponse.ContentLength >= 0 Then
                ProgressBar1.Maximum = CInt(myHTTPResponse.ContentLength)
            Else
                ProgressBar1.Style = ProgressBarStyle.Marquee
            End If

            oFrom = New IO.FileStream(sDownloadFile, IO.FileMode.Create)
            oRead = New IO.BinaryReader(myHTTPResponse.GetResponseStream)
            oWrite = New IO.BinaryWriter(oFrom)
            ' Read returns 0 only at the end of the stream, which ends the loop; that last
            ' zero-length write adds nothing.
            Do
                iLen = oRead.Read(buffer, 0, 1024)
                oWrite.Write(buffer, 0, iLen)
                If ProgressBar1.Style = ProgressBarStyle.Blocks Then ProgressBar1.Value += iLen
                ProgressBar1.Update()
                ' Keeps the form responsive during the synchronous copy.
                Application.DoEvents()
            Loop While iLen <> 0

            lbl_Ergebnis4.Text = "Update-Programm wurde erfolgreich downgeloadet in:  " & sDownloadFile
            lbl_Ergebnis4.Text &= Chr(13) & Chr(10) & "Sie können das Update jetzt installieren. "
            lbl_Ergebnis4.Text &= "Bitte beachten Sie, dass hierzu das laufende Programm beendet wird."

            ProgressBar1.Visible = False
            DownloadItem = True
        Catch ex As Exception
            ' Appends to the "started" text, so the user sees both the target path and the
            ' exception message.
            lbl_Ergebnis4.Text &= Chr(13) & Chr(10) & "Fehler beim Download aufgetreten: " & ex.Message
            ProgressBar1.Visible = False
            DownloadItem = False
        Finally
            ' Runs on success and failure, closing writer, reader, file stream and response in
            ' that order; on failure the partly written file remains on disk.
            If oWrite IsNot Nothing Then oWrite.Close()
            If oRead IsNot Nothing Then oRead.Close()
            If oFrom IsNot Nothing Then oFrom.Close()
            If myHTTPResponse IsNot Nothing Then myHTTPResponse.Close()
        End Try
    End Function

    Private Sub but_Installieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Installieren.Click
        Try
            ' Quotes the path so spaces in it survive; with Wait False, Shell returns right after
            ' starting the installer.
            Shell("""" & sDownloadFile & """", AppWinStyle.NormalFocus, False)
        Catch ex As Exception
            MessageBox.Show("Installation fehlgeschlagen")
            Exit Sub
        End Try

        If System.IO.File.Exists(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini")) Then
            System.IO.File.Delete(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "update.ini"))
        End If
        ' End stops the whole application at once, so the started installer runs without this
        ' program still open.
        Me.Visible = False
        End
    End Sub

    ''' <summary>
    ''' Takes the major number before the first dot of the OS version string; 6 and above counts as
    ''' Vista or later.
    ''' </summary>
    Private Function IsVista() As Boolean
        Return CByte(My.Computer.Info.OSVersion.Split("."c)(0)) >= 6
    End Function

    ''' <summary>
    ''' True when the current Windows identity is in the Administrator or the PowerUser built-in
    ''' role.
    ''' </summary>
    Private Function AdminRechte_Pruefen_In_XP() As Boolean
        Dim principal As New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent())
        Dim WinBetreibssystem As String
        WinBetreibssystem = My.Computer.Info.OSVersion.Substring(0, 1)
        If principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator) Then
            Return True
        ElseIf principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.PowerUser) Then
            Return True
        End If
        Return False
    End Function

    Private Sub But_Schließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Schließen.Click
        Me.Close()
    End Sub
End Class
