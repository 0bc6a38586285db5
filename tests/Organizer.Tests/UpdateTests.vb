''' <summary>
''' Auf neue Version prüfen (Form_Update) gegen einen eigenen Webserver (python3 -m http.server) mit update.ini
''' und setup.exe, auf den die Einstellung DownloadPfad zeigt.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Web root under the test user folder; the local HTTP server serves setup.exe and update.ini
    ''' from here.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Benutzerordner, "www")
    Private ReadOnly Adresse As String
    Private ReadOnly Server As Process
    ''' <summary>
    ''' The upper bound 2999 gives 3000 bytes, which are later compared byte for byte with the
    ''' downloaded file.
    ''' </summary>
    Private ReadOnly Setup(2999) As Byte

    Public Sub New()
        Directory.CreateDirectory(Ordner)
        ' Seed 1 makes the file content the same on every run.
        Dim Zufall As New Random(1)
        Zufall.NextBytes(Setup)
        File.WriteAllBytes(Path.Combine(Ordner, "setup.exe"), Setup)
        Dim Port As Integer = FreierPort()
        Adresse = "http://127.0.0.1:" & Port & "/"
        ' The server binds only to loopback on the port found just before, and serves this folder.
        Server = Process.Start(New ProcessStartInfo("python3", "-m http.server --bind 127.0.0.1 " & Port & " --directory " & Ordner) With {.UseShellExecute = False, .RedirectStandardError = True})
        ' Waits up to 100 tries of 100 ms (about 10 s) until a TCP connection succeeds. If none
        ' succeeds, the loop just ends and the tests run anyway.
        For i As Integer = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' Points the update check at the local server instead of the configured download location.
        Global.Organizer.My.MySettings.Default("DownloadPfad") = Adresse
    End Sub

    Private Shared Function FreierPort() As Integer
        ' Port 0 lets the operating system pick a free loopback port. The listener is stopped
        ' again so the caller can use the port, or rely on nothing listening there.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreierPort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit creates a new instance for each test, so each test starts and ends its own server
        ' process.
        Server.Kill()
        Server.Dispose()
    End Sub

    ''' <summary>Legt update.ini auf den Server und startet die Prüfung wie im Menü (Version des Programms: 2.0.1.0).</summary>
    Private Function Pruefen(ByVal Version As String, Optional ByVal InfoDatum As String = "01.01.2000") As Form_Update
        ' update.ini is rewritten before each check, so each test controls version, download file,
        ' info page and info date.
        File.WriteAllText(Path.Combine(Ordner, "update.ini"), "[organizer]" & vbLf & "version=" & Version & vbLf &
                          "downloadfile=" & Adresse & "setup.exe" & vbLf & "infourl=" & Adresse & "info.htm" & vbLf & "infodate=" & InfoDatum & vbLf)
        Dim f As New Form_Update("http://www.elrador.example/organizer.html", "organizer")
        f.Show()
        f.Button_PruefungStarten.PerformClick()
        ' Callers only get the form once the check has completed.
        Assert.Equal("Prüfung abgeschlossen.", f.lbl_Hinweis1.Text)
        Return f
    End Function

    <Fact>
    Public Sub GleicheVersionIstKeineNeue()
        ' Same version as the program, so no action button may show.
        Using f As Form_Update = Pruefen("2000100")
            Assert.Contains("Es steht keine neue Version zur Verfügung.", f.lbl_Ergebnis1.Text)
            Assert.False(f.but_UpdateDownloaden.Visible Or f.but_ProduktSeiteAufrufen.Visible Or f.But_InformationenAnzeigen.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub KostenlosesUpdateWirdInDieGewaehlteDateiGeladen()
        Dim Ziel As String = Path.Combine(Benutzerordner, "update-geladen.exe")
        File.Delete(Ziel)
        ' A higher number within the same main version is offered as a free update.
        Using f As Form_Update = Pruefen("2000200")
            Assert.Contains("Ein neues kostenloses Update ist verfügbar.", f.lbl_Ergebnis1.Text)
            Using d As New Dialoge
                ' Answers the save dialog with the target path; Offen = 0 proves the dialog
                ' appeared and was handled.
                d.Bei("DialogForm", Sub(fd) DateiEintragen(fd, Ziel))
                f.but_UpdateDownloaden.PerformClick()
                Assert.Equal(0, d.Offen)
            End Using
            Assert.StartsWith("Update-Programm wurde erfolgreich downgeloadet in:  " & Ziel, f.lbl_Ergebnis4.Text)
        End Using
        Assert.Equal(Setup, File.ReadAllBytes(Ziel))
    End Sub

    <Fact>
    Public Sub NeueHauptversionFuehrtZurProduktseite()
        ' A new main version leads to the product page and offers no download.
        Using f As Form_Update = Pruefen("3000000")
            Assert.Contains("Es steht eine neue Programmversion mit neuen Funktionen zur Verfügung.", f.lbl_Ergebnis1.Text)
            Assert.False(f.but_UpdateDownloaden.Visible)
            ' AnDenDesktop records the argument handed to xdg-open, here the product page address
            ' given to the constructor.
            Assert.Equal("http://www.elrador.example/organizer.html", AnDenDesktop(AddressOf f.but_ProduktSeiteAufrufen.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub NeueInformationenWerdenGezeigtUndGemerkt()
        ' Sets the last read info date earlier than the served one, so the info counts as new.
        Global.Organizer.My.MySettings.Default.Infosgelesen = #1/1/2000#
        Using f As Form_Update = Pruefen("2000100", "01.12.2025")
            Assert.StartsWith("Es liegen neue Informationen vor (01.12.2025).", f.lbl_Ergebnis1.Text)
            Assert.Equal(Adresse & "info.htm", AnDenDesktop(AddressOf f.But_InformationenAnzeigen.PerformClick))
            Assert.Equal(1, f.TabControl1.SelectedIndex)
        End Using
        ' Showing the info stores its date as read, so the second check hides the button.
        Assert.Equal(#12/1/2025#, Global.Organizer.My.MySettings.Default.Infosgelesen)
        Using f As Form_Update = Pruefen("2000100", "01.12.2025")
            Assert.False(f.But_InformationenAnzeigen.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub NichtErreichbarerServerWirdGemeldet()
        ' A freed port where nothing listens makes the connection fail. Pruefen is not used
        ' because it asserts a successful check.
        Global.Organizer.My.MySettings.Default("DownloadPfad") = "http://127.0.0.1:" & FreierPort() & "/"
        Using f As New Form_Update("http://www.elrador.example/organizer.html", "organizer")
            f.Show()
            f.Button_PruefungStarten.PerformClick()
            Assert.Equal("Prüfung konnte nicht fehlerfrei beendet werden. Wiederholen Sie ggf. diesen Vorgang.", f.lbl_Hinweis1.Text)
        End Using
    End Sub

End Class
