' Main window of the organizer: it checks the environment, licence and database at startup, hosts
' one embedded view at a time, raises appointment reminders once a minute and saves state on exit.
' The constructor does the startup checks. Any failure sets boEnde, and Load, Shown and
' FormClosing then skip their work, close the window and end the program. The view methods put a
' borderless child form into PanelF, record it in ActiveWindow1 and then dispose the form it
' replaced. The appointment timer fills TAL, which the reminder loop and the closing handler both
' read.
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Startup, view switching, reminders and shutdown all share the fields below, so their order of
''' calls matters: the constructor runs first, then Load, then Shown, with FormClosing last.
''' </summary>
Public Class Form_Main

    ''' <summary>
    ''' True until Form_Main_Load has finished its startup steps.
    ''' </summary>
    Dim boStart As Boolean = True
    ''' <summary>
    ''' Set when a startup step fails or the trial check refuses the user. Load then returns at
    ''' once, Shown closes the window, and FormClosing exits without asking questions or saving
    ''' anything.
    ''' </summary>
    Dim boEnde As Boolean = False
    Dim f_Splash As Form_Splash
    Dim fwarten As Form_warten
    ''' <summary>
    ''' Tracks whether the side menu panel is expanded (180 px) or collapsed to a 10 px strip;
    ''' MenueAnAus flips it.
    ''' </summary>
    Dim Panel1offen As Boolean = True
    Dim NoSplashScreen As Boolean

    ''' <summary>
    ''' Window helper bound to this form; FormEinblenden and FormAusblenden use it for the fade
    ''' animation.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)

    ''' <summary>
    ''' The one child form currently embedded in PanelF. The view methods compare its Name to avoid
    ''' opening the same view twice.
    ''' </summary>
    Public ActiveWindow1 As Form    ' Formular, welches gerade geöffnet ist
    ''' <summary>
    ''' The previously embedded form, handed to FensterSchliessen after the new view is shown.
    ''' </summary>
    Private ActiveWindowAlt As Form

    ''' <summary>
    ''' Pending reminders found by TimerTermine_Tick. Entries marked geloescht are removed at the
    ''' end of each tick, and anything left is listed as a warning when the program closes.
    ''' </summary>
    Private TAL As New List(Of HTermin)
    ' Latest minute already matched by TimerTermine_Tick.
    Private LetzteKomp As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Alarm forms opened from TSB_Timer that are still running; FormClosing warns about them and
    ''' stops their timers.
    ''' </summary>
    Public TimerFormListe As ArrayList = New ArrayList

    Private fMyTimer As Form_Erinnern

#Region "Konstruktor"
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        Dim pr As Panel
        pr = Panel_Uebs1
        ' Paints the header panel with a vertical gradient from light to darker blue (angle 90).
        SetGradientToPanel(pr, Color.FromArgb(223, 236, 254), Color.FromArgb(147, 188, 230), 90)
        Panel_Uebs1 = pr

        ' Abfrage der DPI-Einstellung:
        Dim gr As Graphics
        gr = Me.CreateGraphics
        ' Or evaluates both sides, so a scaling above 96 on either axis brings up the prompt.
        ' Choosing Yes opens the dpi topic of the help file.
        If gr.DpiX > 96 Or gr.DpiY > 96 Then
            Dim Antw As DialogResult
            Antw = MessageBox.Show("An Ihrem Computer wurde eine Darstellung grösser als 96 dpi eingestellt. (" & gr.DpiX.ToString & " - " & gr.DpiY.ToString & ")." & vbCrLf &
                                   "Das Programm kann einige Inhalte nur mit einer Auflösung von 96 dpi korrekt darstellen." & vbCrLf &
                                   "Wir empfehlen, die Auflösung auf 96 dpi abzuändern." & vbCrLf & vbCrLf &
                                   "Soll die Hilfedatei zur Änderung der Einstellungen angezeigt werden?", "DPI-Einstellung zu hoch", MessageBoxButtons.YesNo)
            If Antw = Windows.Forms.DialogResult.Yes Then
                Help.ShowHelp(Me, HilfePfad, HelpNavigator.Topic, "dpi.htm")
            End If
        End If
        ' The Graphics object was only needed to read the DPI values, so it is released here.
        gr.Dispose()

        ' Formulargröße und -position einstellen:
        HauptfensterStartPosition = My.Settings.HauptfensterStartPos     ' 1=letzte Einstellung; 2=maximiert; 3=normal
        ' The stored start mode picks the initial window state. Only LetztePos also restores the
        ' saved size and position, and StartPosition must be Manual for Top and Left to take
        ' effect.
        If HauptfensterStartPosition = Organizer.HauptfensterStartPosition1.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If

        If HauptfensterStartPosition = Organizer.HauptfensterStartPosition1.Maximiert Then
            Me.WindowState = FormWindowState.Maximized
        End If

        If HauptfensterStartPosition = Organizer.HauptfensterStartPosition1.LetztePos Then
            Dim Max As Boolean = My.Settings.HauptfensterPosMax
            If Max = True Then
                Me.WindowState = FormWindowState.Maximized
            Else
                ' letze Form-Position wieder herstellen:
                Me.WindowState = FormWindowState.Normal
                Me.StartPosition = FormStartPosition.Manual
                Me.Top = My.Settings.HauptfensterPosY
                Me.Left = My.Settings.HauptfensterPosX
                Me.Width = My.Settings.HauptfensterW
                Me.Height = My.Settings.HauptfensterH
            End If
        End If

        ' Publishes this instance globally so other forms can reach the main window.
        fMain = Me  ' Damit kann von beliebigen Formularen dieses Formular angesprochen werden.

        ' Licens-Check: Berechtigung prüfen:
        ' ----------------------------------
        Dim lic As New Class_Lizenz
        ' Checks the licence for the program number before anything else runs; the status bar and
        ' splash then show either the trial label or the licensed user name.
        lic.BerechtigungPruefenBeiProgStart(PRNr, 10)

        If Lizenz.sevLock_IsRegistered() = 0 Then
            TSSL_Lizenznehmer.Text = "Testversion"
        Else
            TSSL_Lizenznehmer.Text = "Lizenziert für " & Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
        End If

        NoSplashScreen = My.Settings.NoSplaschScreen

        ' The splash screen is optional; every later use of f_Splash is guarded by the same
        ' NoSplashScreen test because the field stays Nothing when it is off.
        If NoSplashScreen = False Then
            f_Splash = New Form_Splash
            If Lizenz.sevLock_IsRegistered() = 0 Then
                f_Splash.lbl_Lizenznehmer.Text = "Testversion"
            Else
                f_Splash.lbl_Lizenznehmer.Text = "Lizenziert für " & Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
            End If
            f_Splash.Show()
        End If

        ' prüfen, ob Bildschirmauflösung kleiner als 1024 x 768 Pixel:
        Dim screenH As Integer
        Dim screenW As Integer
        screenH = My.Computer.Screen.Bounds.Height
        screenW = My.Computer.Screen.Bounds.Width

        ' Both limits must hold: a 1024 x 768 screen or smaller is always maximized, whatever
        ' start mode was stored.
        If screenH <= 768 And screenW <= 1024 Then
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Lets the splash and main window paint before the blocking database load.
        Application.DoEvents()

        If NoSplashScreen = False Then
            f_Splash.ZeigeText("Datenbank laden ...")
        End If

        If NoSplashScreen = False Then
            ' The splash is not kept on top while the database is loaded and is made top-most
            ' again afterwards.
            f_Splash.TopMost = False
        End If

        ' Datenbank einlesen ------------------------------------
        Dim Erg As Byte = 0
        ' Any non-zero result aborts startup. The value 2 means the database could not be opened
        ' at its standard path. In that case a helper program is started, if it exists next to the
        ' executable, and startup still ends.
        Erg = oDBank.ProgrammStart(f_Splash)

        If Erg > 0 Then ' Fehler beim Start des Programmes bei der DB-Anbindung
            If Erg = 2 Then                     ' Datenbank kann nicht mit Standardpfad geöffnet werden
                If File.Exists(Path.Combine(My.Application.Info.DirectoryPath, "PBDBPfad.exe")) Then
                    Dim raus As Integer
                    raus = Shell(Path.Combine(My.Application.Info.DirectoryPath, "PBDBPfad.exe"), AppWinStyle.NormalFocus)
                End If
            End If
            boEnde = True
            If NoSplashScreen = False Then
                f_Splash.Close()
            End If
            Exit Sub
        End If

        If oDBank.DBName = "" Then
            boEnde = True
            If NoSplashScreen = False Then
                f_Splash.Close()
            End If
            Exit Sub                '      -> weil User eine Fehlermeldung entweder stutting down oder close ausgewählt hat.
        End If

        ' if TimerDB ------------------------------------
        If NoSplashScreen = False Then
            f_Splash.TopMost = True
        End If
        ' Opens a second database connection with the same file, path and credentials as oDB.
        ' TimerTermine_Tick queries through it, separately from the connection the views use.
        oDBTimer.Init(oDB.Get_DBDatei, oDB.Get_DBPfad, oDB.Get_wp)
        If oDBTimer.Get_Fehler <> 0 Then
            MessageBox.Show("Fehler beim Initialisieren der Datenbank.", "Fehler")
            boEnde = True
            Exit Sub
        End If


        ' Trial-only check. Record 27 in Daten holds a flag (0 until first start) and the text
        ' user name|hash. On first start the current Windows user and its hash code are stored. On
        ' later starts the stored hash must match the current user's, or the program ends.
        If Lizenz.sevLock_IsRegistered() = 0 Then
            If My.Settings.Testversion <> "ierfzten" Then
                ' Prüfung: Windows-Betriebssystem-Angemeldeter Benutzer ist der in der Testversion erstellte Benutzer:
                Dim oU As New Class_User
                Dim wb As String
                wb = Trim(oU.Get_UserName)
                oU = Nothing
                Dim wc As String
                wc = wb.GetHashCode.ToString
                Dim lonQuer As Double
                lonQuer = CDbl(Class_DBCmd.DB_Scalar("SELECT lon_Zahl From Daten WHERE int_lfdNr=27", oDB.Conn))       ' 0=Test; 1=begonnen
                If lonQuer = 0 Then
                    Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=1 WHERE int_lfdNr=27", oDB.Conn)
                    ' Single quotes in the user name are doubled so the SQL string literal stays
                    ' well-formed.
                    Class_DBCmd.db_ExecuteNonQuery("Update Daten SET txt_Text='" & wb.Replace("'", "''") & "|" & wc & "' WHERE int_lfdNr=27", oDB.Conn)
                Else
                    Dim lueb() As String
                    Dim lp As String
                    lp = CStr(Class_DBCmd.DB_Scalar("SELECT txt_Text From Daten WHERE int_lfdNr=27", oDB.Conn))
                    ' The stored text must split into exactly two parts: the name shown in the
                    ' message and the hash that is compared.
                    lueb = lp.Split("|"c)
                    If lueb.Length <> 2 Then
                        MessageBox.Show("Fehler bei Berechtiungsprüfung. " & vbCrLf & "Programm wird beendet.")
                        boEnde = True
                    End If
                    lp = lueb(0)
                    Dim warSoll As String
                    warSoll = lueb(1)
                    If wc <> warSoll Then    ' anderer Benutzer als der der Testung
                        MessageBox.Show("Diese Testversion kann nur durch einen Benutzer getestet werden." &
                                        vbCrLf & "Gespeicherter Benutzer zum Test der Anwendung ist: " & lp & vbCrLf &
                                        "Bitte melden Sie sich als '" & lp & "' an Ihrem Rechner an." & vbCrLf &
                                        "Das Programm wird jetzt beendet.", "Testversion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        boEnde = True
                    End If
                End If
                If boEnde = True Then
                    Exit Sub
                End If
            End If
        End If


        ' DB-Update-Klasse instanzieieren und nach DB-Updates prüfen: ----
        ' ----------------------------------------------------------------
        Dim DbUpdate As New Class_DB_aktualisieren
        ' The update check can refuse to continue; its result only sets boEnde, and the exit
        ' happens just below.
        If DbUpdate.StartePruefung(oDB) = False Then
            boEnde = True
        End If
        DbUpdate = Nothing

        If boEnde = True Then
            Exit Sub
        End If

        ' Bereinigung DB:
        Class_DBCmd.db_ExecuteNonQuery("DELETE FROM Feiertage WHERE jn__geloescht=true", oDB.Conn)

        ' freien Tage einlesen:
        Dim strFreietage As String = ""
        Dim obj As Object
        ' Record 22 holds seven characters, one per weekday slot. "T" marks that slot as a free
        ' day, and any other character marks it as a working day. For example, FFFFFTT sets
        ' FreieTage(5) and FreieTage(6) to True. Any other length is reported as an error and
        ' leaves FreieTage unchanged.
        obj = Class_DBCmd.DB_Scalar("SELECT txt_text FROM Daten WHERE int_lfdNr=22", oDB.Conn)
        If obj.ToString.Length = 7 Then
            strFreietage = obj.ToString
            For i As Byte = 0 To 6
                If strFreietage.Chars(i) = "T" Then
                    FreieTage(i) = True
                Else
                    FreieTage(i) = False
                End If

            Next
        Else  ' kein Bundesland ausgewählt
            class_Fehler.Fehler("Fehler bein Einlesen der 'Freien Tage' aus der DB")
        End If

        ' Menü anordnen:
        MenueSetzen(My.Settings.MenueOLR)
    End Sub

#End Region

#Region "Form Ereignisse"
    Private Sub Form_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Startup already failed in the constructor; Shown will close the window.
        If boEnde = True Then
            Exit Sub
        End If

        ' Timer Terminmeldung --------------------------------------------------------
        TimerTermine.Interval = 60000   ' 1 Minuten
        TimerTermine.Start()

        ' Timer Zeitanzeige Fenster-Footer-------------------------------------------
        TimerZeit.Interval = 10000   '10 Sekunden
        TimerZeit.Start()

        Application.DoEvents()
        ' From here on startup counts as finished.
        boStart = False

        ' The start view setting 1 opens the day view and 2 the week view. PerformClick checks the
        ' radio button, whose CheckedChanged handler already embeds the view. The direct call that
        ' follows returns early because ActiveWindow1 already has that name. Other values leave
        ' PanelF empty.
        If My.Settings.StartTagWoche = 1 Then
            Rad_Kalender_Tag.PerformClick()  ' start durch Klick
            Form_Tag_Aufruf()
        End If


        If My.Settings.StartTagWoche = 2 Then
            rad_Kalender_Woche.PerformClick()  ' start durch Klick
            Form_Woche_Aufruf()
        End If

        ToolStrip2.Renderer = New MyRenderer
        FormEinblenden()
        If NoSplashScreen = False Then
            ' The splash is told to close only after the main window has faded in.
            f_Splash.Schliessen(10)
        End If
        Application.DoEvents()
        Application.DoEvents()
    End Sub
    Private Sub Form_Main_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If boEnde = True Then
            Me.Close()
            Exit Sub
        End If

        ' Formularüberschrift anpassen
        Me.Text = Now.ToString("dddd") & "  " & Now.ToShortDateString & "  " & Now.ToShortTimeString

        If My.Settings.StarthinweisAnzeigen = True Then
            Form_Information.ShowDialog()
        End If

        ' Bundesland abrufen:
        Dim WB As Object
        ' Record 21 holds the selected federal state. If it is missing or null, the status bar
        ' label is left untouched.
        WB = Class_DBCmd.DB_Scalar("SELECT txt_Text From Daten Where int_lfdNr = 21", oDB.Conn)
        If WB Is Nothing OrElse (IsDBNull(WB)) Then
            Exit Sub
        Else
            TSSL_Bundesland.Text = "|   " & WB.ToString
        End If
    End Sub
#End Region

#Region "Form Aufrufe und Schliessen"

    Private Sub FormEinblenden()
        ' The major version is read from OSVersion up to the first dot. A value below 6
        ' enables the 500 ms fade.
        If Convert.ToInt16(My.Computer.Info.OSVersion.Split("."c)(0)) < 6 Then ' 6=Vista
            oForm.FensAnim(Class_Fenster.FensAnimArt.EINBLENDEN, Class_Fenster.FensAnimEffekt.DIMMEN, Class_Fenster.FensAnimRichtung.N, 500)
        End If
    End Sub
    ''' <summary>
    ''' Counterpart of FormEinblenden: the same OS major version test, fading the window out over
    ''' 500 ms.
    ''' </summary>
    Public Sub FormAusblenden()
        If Convert.ToInt16(My.Computer.Info.OSVersion.Split("."c)(0)) < 6 Then ' 6=Vista
            oForm.FensAnim(Class_Fenster.FensAnimArt.AUSBLENDEN, Class_Fenster.FensAnimEffekt.DIMMEN, Class_Fenster.FensAnimRichtung.N, 500)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenueAnAus()
    End Sub
    Private Sub Label_uebs1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_uebs1.MouseClick
        MenueAnAus()
    End Sub
    Private Sub Panel_Uebs1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_Uebs1.MouseClick
        MenueAnAus()
    End Sub
    Private Sub PanelKlickLeisteO_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelKlickLeisteO.MouseClick
        MenueAnAus()
    End Sub
    Private Sub PanelKlickLeisteU_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MenueAnAus()
    End Sub
    Private Sub AuswahlmenüAusblendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenueAusblendenTSMI.Click
        MenueAnAus()
    End Sub

    ''' <summary>
    ''' Toggles the side menu between a 10 px strip with hidden buttons and the full 180 px panel.
    ''' The menu item's check mark shows the collapsed state.
    ''' </summary>
    Private Sub MenueAnAus()
        If Panel1offen = True Then
            Panel1.Width = 10
            Panel1offen = False
            PanelButtons.Visible = False
            MenueAusblendenTSMI.Checked = True
        Else
            Panel1.Width = 180
            Panel1offen = True
            PanelButtons.Visible = True
            MenueAusblendenTSMI.Checked = False
        End If

    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RegistrierenTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrierenTSMI.Click
        ' A registered program still gets the dialog if the user insists; No is the default
        ' button.
        If Lizenz.sevLock_IsRegistered() = 1 Then
            Dim Antw As DialogResult = MessageBox.Show("Programm ist bereits registriert." & vbCrLf & vbCrLf & "Registrierungsdialog dennoch aufrufen?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If Antw = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim Reg As New Form_Registrierungsdialog(Organizer.PRNr)
        Reg.ShowDialog()
        Reg.Dispose()
    End Sub

    Private Sub AuswahlmenüLinksObenRechtsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuswahlmenueLinksObenRechtsTSMI.Click
        ' Each click cycles the layout top, left, right, back to top, and stores it in the
        ' settings. A stored value outside 1 to 3 matches no case and changes nothing.
        Select Case My.Settings.MenueOLR
            Case 1
                My.Settings.MenueOLR = 2
                MenueSetzen(2)
            Case 2
                My.Settings.MenueOLR = 3
                MenueSetzen(3)
            Case 3
                My.Settings.MenueOLR = 1
                MenueSetzen(1)
        End Select

    End Sub

    ''' <summary>
    ''' Switches between the top toolstrip and the side panel. Collapsing is disabled for the top
    ''' layout. The blue edge panel and the click strip are placed on the side facing the content
    ''' area.
    ''' </summary>
    Private Sub MenueSetzen(ByVal Nr As SByte)
        Select Case Nr
            Case 1 ' Oben
                ToolStrip2.Visible = True
                Panel1.Visible = False
                MenueAusblendenTSMI.Enabled = False

            Case 2 ' von links
                ToolStrip2.Visible = False
                Panel1.Visible = True
                MenueAusblendenTSMI.Enabled = True
                Panel1.Dock = DockStyle.Left
                Panel_blau1.Visible = True
                Panel_blau2.Visible = False
                PanelKlickLeisteO.Dock = DockStyle.Right

            Case 3 ' von rechts
                ToolStrip2.Visible = False
                Panel1.Visible = True
                MenueAusblendenTSMI.Enabled = True
                Panel1.Dock = DockStyle.Right
                Panel_blau1.Visible = False
                Panel_blau2.Visible = True
                PanelKlickLeisteO.Dock = DockStyle.Left

        End Select
    End Sub

    Private Sub TSMI_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Einstellungen.Click
        ' RadioButton.PerformClick only raises the click while the control can be selected, so the
        ' hidden button is shown briefly. Its CheckedChanged handler opens the settings view. The
        ' following call then returns early if that view is already embedded.
        Rad_Einstellungen.Visible = True
        Rad_Einstellungen.PerformClick()
        Rad_Einstellungen.Visible = False
        Form_so_Einstellungen_Aufruf()
    End Sub

    Private Sub ZugangspasswortSetzenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZugangspasswortSetzenToolStripMenuItem.Click
        Dim fPW As New Form_PW2
        fPW.ShowDialog()
        ' Anything other than "ok" from the password dialog cancels without touching the database.
        If fPW.Result <> "ok" Then
            fPW.Dispose()
            Exit Sub
        End If
        ' Sets the password by repairing and compacting the database in mode 1 with the entered
        ' password; failures are reported through the error helper.
        If oDB.RepairAndCompactDatabase(True, 1, fPW.txt_PW1.Text) = False Then
            class_Fehler.Fehler(oDB.HatFehler)
        End If
        fPW.Dispose()
    End Sub

    Private Sub ZugangspasswortLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZugangspasswortLöschenToolStripMenuItem.Click
        If oDB.RepairAndCompactDatabase(True, 2, ">18c") = False Then   ' Zugangspasswort auf 'Kein Passwort' setzen
            class_Fehler.Fehler(oDB.HatFehler)
        End If
    End Sub

    Private Sub SchulferienAktualisierenwwwToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchulferienAktualisierenwwwToolStripMenuItem.Click
        Dim oFeri As New Class_Ferien
        ' Success is confirmed with a message; on failure nothing is shown here.
        Dim Erg As Boolean = oFeri.FerienAusInternetAktualisieren()
        If Erg = True Then
            MessageBox.Show("Die Ferientermine wurden aktualisiert.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        oFeri = Nothing

    End Sub

    Private Sub RechnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start("calc.exe")
        Catch ex As Exception
            MessageBox.Show("Rechner konnte nicht gestartet werden.", "Fehler", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub ToolStripButton_Rechner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Rechner.Click
        Try
            System.Diagnostics.Process.Start("calc.exe")
        Catch ex As Exception
            MessageBox.Show("Rechner konnte nicht gestartet werden.", "Fehler", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub HilfeAufrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeAufrufenToolStripMenuItem.Click
        Try
            Help.ShowHelp(Me, HilfePfad)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AktuelleInformationenTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktuelleInformationenTSMI.Click
        Try
            ' Errors from opening the page are swallowed, so a missing browser leaves the click
            ' without effect.
            Starten("http://www.kalender-software.example/software/organizer/mi_organizer_aktuell.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HomepageAufrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageAufrufenToolStripMenuItem.Click
        Try
            Starten("http://www.kalender-software.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem_Erfassungshilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Erfassungshilfe.Click
        ' Opens the data-entry topic from the help file in the program folder rather than the path
        ' in HilfePfad.
        Help.ShowHelp(Me, Path.Combine(My.Application.Info.DirectoryPath, "wkorganizer.chm"), HelpNavigator.Topic, "bedienung.htm")
    End Sub

    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoTSMI.Click
        Dim Uber As New Form_ueber1
        Uber.ShowDialog()
        Uber.Dispose()
    End Sub

    Private Sub Computer_TSMI1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Computer_TSMI1.Click
        Dim Info As New Form_Computer
        Info.ShowDialog()
        Info.Dispose()
    End Sub

    Private Sub TSB_Tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Tag.Click
        Form_Tag_Aufruf()
    End Sub
    Private Sub TSB_Woche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Woche.Click
        Form_Woche_Aufruf()
    End Sub
    Private Sub TSB_Jahr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Jahr.Click
        Form_Jahr_Aufruf(False)
    End Sub
    Private Sub TSB_Adressen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Adressen.Click
        Form_Adressen_Aufruf()
    End Sub
    Private Sub TSB_Projekte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Projekte.Click
        Form_Projekte_Aufruf()
    End Sub
    Private Sub TSB_Urlaub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Urlaub.Click
        Dim hfu As New Form_Urlaubsliste
        hfu.ShowDialog()
        hfu.Dispose()

    End Sub
    Private Sub TSB_Jahrestage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Jahrestage.Click
        Dim hfj As New Form_Jahrestage
        hfj.ShowDialog()
        hfj.Dispose()
    End Sub
    Private Sub TSB_Notizen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Notizen.Click
        Dim hfn As New Form_Notizen
        hfn.ShowDialog()
        hfn.Dispose()
    End Sub
    Private Sub TSB_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Ende.Click
        ' Application.Exit still raises FormClosing, so the reminder and timer questions and the
        ' saving of settings run as for any other close.
        Application.Exit()
    End Sub
    Private Sub HilfeTSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeTSB.Click
        Try
            Help.ShowHelp(Me, HilfePfad)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' CheckedChanged also fires for the button that becomes unchecked; only the newly checked one
    ''' opens its view.
    ''' </summary>
    Private Sub Rad_Kalender_Tag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Kalender_Tag.CheckedChanged
        If Rad_Kalender_Tag.Checked = False Then
            Exit Sub
        End If
        Form_Tag_Aufruf()
    End Sub
    Private Sub rad_Kalender_Woche_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Kalender_Woche.CheckedChanged
        If rad_Kalender_Woche.Checked = False Then
            Exit Sub
        End If
        Form_Woche_Aufruf()
    End Sub
    Private Sub rad_Kalender_Jahr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Kalender_Jahr.CheckedChanged
        If rad_Kalender_Jahr.Checked = False Then
            Exit Sub
        End If
        Form_Jahr_Aufruf(False)
    End Sub
    Private Sub Rad_Adressen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Adressen.CheckedChanged
        If Rad_Adressen.Checked = False Then
            Exit Sub
        End If
        Form_Adressen_Aufruf()
    End Sub
    Private Sub Rad_Projekte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Projekte.CheckedChanged
        If rad_Projekte.Checked = False Then
            Exit Sub
        End If
        Form_Projekte_Aufruf()
    End Sub
    Private Sub Rad_Einstellungen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Einstellungen.CheckedChanged
        If Rad_Einstellungen.Checked = False Then
            Exit Sub
        End If
        Form_so_Einstellungen_Aufruf()
    End Sub
    Private Sub but_Jahrestage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Jahrestage.Click
        Dim hfj As New Form_Jahrestage
        hfj.ShowDialog()
        hfj.Dispose()
    End Sub
    Private Sub but_Notizen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Notizen.Click
        Dim hfn As New Form_Notizen
        hfn.ShowDialog()
        hfn.Dispose()
    End Sub
    Private Sub but_Urlaub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Urlaub.Click
        Dim hfu As New Form_Urlaubsliste
        hfu.ShowDialog()
        hfu.Dispose()
    End Sub

    ''' <summary>
    ''' Every view method follows the same steps. It returns if the view is already embedded,
    ''' remembers the old form and makes the new one a borderless, docked child of PanelF. It shows
    ''' the new form, then disposes the old one, so the panel never goes empty in between.
    ''' </summary>
    Private Sub Form_Adressen_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Adressen" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim F As New Form_Adressen
        ActiveWindow1 = F

        With F
            ' A Form can only be added to another control's Controls collection once TopLevel is
            ' False.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            PanelF.Controls.Add(F)
            F.Show()
            F.BringToFront()
        End With
        Me.Activate()

        FensterSchliessen(ActiveWindowAlt)
    End Sub
    Public Sub Form_Tag_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Tag" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim F As New Form_Tag(Me)
        ActiveWindow1 = F

        With F
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            PanelF.Controls.Add(F)
            F.Show()
            F.BringToFront()

        End With
        Me.Activate()

        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Public Sub Form_Woche_Aufruf()

        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Woche" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim F As New Form_Woche(Me)

        ActiveWindow1 = F

        With F
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            PanelF.Controls.Add(F)
            F.Show()
            F.BringToFront()
        End With

        Me.Activate()

        FensterSchliessen(ActiveWindowAlt)
    End Sub
    ''' <summary>
    ''' Druck shows the Excel export button. If the year view is already open, the button is only
    ''' switched on, never hidden, and no new form is created.
    ''' </summary>
    Private Sub Form_Jahr_Aufruf(ByVal Druck As Boolean)
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Jahr" Then
                If Druck = True Then
                    CType(ActiveWindow1, Form_Jahr).but_ExpXLS.Visible = True
                End If
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim F As New Form_Jahr(Me)
        If Druck = True Then
            F.but_ExpXLS.Visible = True
        Else
            F.but_ExpXLS.Visible = False
        End If

        ActiveWindow1 = F
        With F
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            PanelF.Controls.Add(F)
            F.Show()
            F.BringToFront()
        End With

        Me.Activate()

        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_Projekte_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Projekte" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim F As New Form_Projekte
        ActiveWindow1 = F
        With F
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(F)
            F.Show()
            F.BringToFront()

        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_so_Einstellungen_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Einstellungen" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim F As New Form_Einstellungen
        ActiveWindow1 = F
        With F
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            PanelF.Controls.Add(F)
            ' The settings form is displayed through its own Aufruf method, which receives the
            ' main window, instead of Show.
            F.Aufruf(Me)
            F.BringToFront()
        End With

        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' Removes, closes and disposes the given form. On the first view switch the old form is
    ''' Nothing; On Error Resume Next skips those failing calls, so no message appears.
    ''' </summary>
    Private Sub FensterSchliessen(ByVal FormAlt As Form)
        On Error Resume Next

        If ActiveWindow1 Is Nothing Then
            Exit Sub
        End If

        PanelF.Controls.Remove(FormAlt)
        FormAlt.Close()
        FormAlt.Dispose()
        FormAlt = Nothing

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Disposes the currently embedded form without showing a replacement.
    ''' </summary>
    Private Sub Form_keine_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        FensterSchliessen(ActiveWindowAlt)
    End Sub
    Private Sub Form_Dummy_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Dummy" Then
                Exit Sub
            End If
        End If

        ActiveWindowAlt = ActiveWindow1

        Dim F As New Form_Dummy

        ActiveWindow1 = F
        With F
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            PanelF.Controls.Add(F)
            F.Show()
            F.BringToFront()
        End With

        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)

    End Sub

#End Region

#Region "Zeit-Timer"
    Private Sub TimerTermine_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTermine.Tick

        ' prüfen, ob Termine vorhanden sind, die in den nächsten 60 Minuten stattfinden sollen:
        Dim fa As String = ""
        Dim elementDat As DateTime
        Dim elementDa As DateTime
        Dim komp As DateTime
        Dim elementid As Guid

        Dim t1 As String = ""

        ' Selects today's appointments that are not done and are real appointments (jn__Termin).
        ' The join of date and start time happens below.
        t1 = "SELECT dat_datum, dat_ab, dat_bis, txt_text, jn__erledigt, ID, jn__Termin "
        t1 &= " FROM AufTerm "
        t1 &= " WHERE " &
                "dat_Datum=" & Service.DatumInSQL(Today)
        ' um Termine die evtl. in der Serien-Tabelle stehen auszublenden:
        t1 &= "  AND jn__erledigt=false"
        t1 &= "  AND jn__Termin = true"

        With oDBTimer
            Dim dc As New OleDb.OleDbCommand(t1, oDBTimer.Conn)
            Dim Connst As ConnectionState
            ' The connection is opened only if needed, and the Finally block closes it only if it
            ' was closed before, so a connection that was already open stays open.
            Connst = .Conn.State
            Dim dr As OleDb.OleDbDataReader
            Try
                If .Conn.State = ConnectionState.Closed Then
                    .Conn.Open()
                End If
                dr = dc.ExecuteReader()
                ' komp is the current minute with seconds cut off, plus one minute. At 14:29:37 it
                ' is 14:30:00. Every minute after the last matched one up to komp is matched, so a
                ' delayed tick still finds the appointments of the minutes it skipped.
                komp = New DateTime(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, 0)
                komp = komp.AddMinutes(1)
                ' On the first tick, or if the clock moved back so LetzteKomp is later than komp,
                ' the window is reset to one minute: only appointments at komp itself match.
                If LetzteKomp = DateTime.MinValue OrElse LetzteKomp > komp Then
                    LetzteKomp = komp.AddMinutes(-1)
                End If

                Using dr
                    Do While dr.Read
                        ' Rows without a start time cannot be scheduled and are skipped.
                        If IsDBNull(dr.Item("dat_ab")) = True Then Continue Do
                        elementDat = dr.Item("dat_datum")
                        ' The date comes from dat_datum and the hour and minute from dat_ab, with
                        ' seconds set to zero so the comparison with komp works on whole minutes.
                        elementDa = New DateTime(elementDat.Year, elementDat.Month, elementDat.Day, CDate(dr.Item("dat_ab")).Hour, CDate(dr.Item("dat_ab")).Minute, 0)

                        ' For example, LetzteKomp 14:28 and a tick at 14:29:37 give komp 14:30, so
                        ' appointments at 14:29 and 14:30 are added. The next tick at 14:30:37
                        ' adds only 14:31. Each minute is matched once, one minute ahead.
                        If elementDa > LetzteKomp AndAlso elementDa <= komp Then  '20.2. < Meldung in oDBTimer not set to an instance of an object
                            TAL.Add(New HTermin(elementDa, dr.Item("txt_text"), dr.Item("id")))
                        End If
                    Loop
                End Using
                LetzteKomp = komp

            Finally
                If Connst = ConnectionState.Closed Then
                    .Conn.Close()
                End If
            End Try
        End With

        ' prüfen, ob Terminerinnerung abgelaufen:
        ' ---------------------------------------
        Dim VB As Object
        Dim fTr As Form_Erinnerung
        Dim i As Integer
        Try
            ' Loops over a copy of the list because the modal dialog below keeps the message loop
            ' running, so further ticks can add to TAL during the loop.
            For Each VB In TAL.ToArray()
                If CType(VB, HTermin).GetRemindme = True Then
                    ' Terminerinnerung
                    WeckSound()   ' Erinnerungssound

                    ' An item whose dialog is still open has EForm set. A tick raised meanwhile
                    ' plays the sound but opens no second dialog for it.
                    If CType(VB, HTermin).EForm Is Nothing Then ' Voraussetzung für die Anzeige der Erinnerung
                        fTr = New Form_Erinnerung
                        CType(VB, HTermin).EForm = fTr
                        fTr.Label1.Text = CType(VB, HTermin).ToString

                        fTr.ShowDialog()

                        ' Zero minutes dismisses the reminder; it is marked and removed below. Any
                        ' other value snoozes it for that many minutes from now.
                        If fTr.GetMinuten = 0 Then
                            VB.geloescht = True
                        Else
                            CType(VB, HTermin).ErinnereMichWieder = Now.AddMinutes(fTr.GetMinuten)
                        End If

                        CType(VB, HTermin).EForm = Nothing
                    End If
                End If
            Next
            ' Removing from the end keeps the remaining indices valid while items drop out.
            For i = TAL.Count - 1 To 0 Step -1  ' Löschen der markierten Terminerinnerungen
                If TAL.Item(i).geloescht = True Then
                    TAL.Remove(TAL.Item(i))
                End If
            Next i
        Catch ex As Exception
        End Try

        ' Heute-Hervorhebung (nur wenn letztes Fenster Form_Tag)
        ' ------------------------------------------------------
        If ActiveWindow1 IsNot Nothing AndAlso ActiveWindow1.Name = "Form_Tag" Then
            ' Only the day view highlights today; the tick refreshes it once a minute.
            CType(ActiveWindow1, Form_Tag).Heute_setzen()
        End If
    End Sub

    Private Sub TimerZeit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerZeit.Tick
        ' Formularüberschrift anpassen
        Me.Text = Now.ToString("dddd") & "  " & Now.ToShortDateString & "  " & Now.ToShortTimeString
    End Sub
#End Region

#Region "ToolStripMenüs"
    Private Sub TSB_Timer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Timer.Click
        fMyTimer = New Form_Erinnern
        ' The alarm form is listed before it is shown. If it returns "c" it is taken off the list
        ' again; otherwise it stays and FormClosing treats it as still running.
        TimerFormListe.Add(fMyTimer)
        fMyTimer.ShowDialog(Me)
        If fMyTimer.get_result = "c" Then
            TimerFormListe.Remove(fMyTimer)
        End If
    End Sub
    Private Sub AdressenTSMI_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdressenTSMI.Click
        Dim repo As New Class_Reports
        ' Each report item passes a short key to the report class, which picks the report.
        repo.Aufruf("adr")
        repo = Nothing
    End Sub
    Private Sub AufgabenTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenTSMI.Click
        Dim repo As New Class_Reports
        repo.Aufruf("auf")
        repo = Nothing
    End Sub
    Private Sub TermineTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TermineTSMI.Click
        Dim repo As New Class_Reports
        repo.Aufruf("ter")
        repo = Nothing
    End Sub
    Private Sub ProjekteTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjekteTSMI.Click
        Dim repo As New Class_Reports
        repo.Aufruf("pro")
        repo = Nothing
    End Sub
    Private Sub UrlaubTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UrlaubTSMI.Click
        Dim repo As New Class_Reports
        repo.Aufruf("url")
        repo = Nothing
    End Sub
    Private Sub JahreskalenderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JahreskalenderToolStripMenuItem.Click
        Dim Antw As DialogResult
        ' The Excel export starts from the year view. Cancel does nothing, and OK opens or reuses
        ' the year view with the export button visible.
        Antw = MessageBox.Show("Bitte stellen Sie in der Jahresansicht Ihre Optionen ein," & vbCrLf & "und klicken Sie anschließend auf den Button [Excel-Export]", "Excel-Export", MessageBoxButtons.OKCancel)
        If Antw = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Form_Jahr_Aufruf(True)
        End If
    End Sub
    Public Sub test()
    End Sub
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub TSB_Standby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Standby.Click
        Standby()
    End Sub
    Private Sub StandbyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandbyToolStripMenuItem.Click
        Standby()
    End Sub
    Dim fws As FormWindowState = FormWindowState.Normal
    ''' <summary>
    ''' Hides the window and shows a tray icon with a balloon tip. The window state is saved so the
    ''' tray click can restore it.
    ''' </summary>
    Private Sub Standby()
        NotifyIcon1.Visible = True
        fws = Me.WindowState
        Me.Visible = False
        NotifyIcon1.ShowBalloonTip(10)

    End Sub
    ''' <summary>
    ''' The window is made visible before the saved state is restored, then the tray icon is removed
    ''' again.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        Me.Visible = True
        Me.Activate()

        Me.WindowState = fws
        NotifyIcon1.Visible = False
        ToolStrip2.Focus()
    End Sub

#End Region

    Private Sub Form_Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Frage As String = ""
        Dim i As Integer

        ' Errors from here until On Error GoTo 0 are ignored, so closing the alarm and reminder
        ' forms cannot stop the shutdown.
        On Error Resume Next

        ' After a failed startup the handler is removed first, because Application.Exit raises
        ' FormClosing again.
        If boEnde = True Then
            RemoveHandler Me.FormClosing, AddressOf Form_Main_FormClosing
            Application.Exit()
            Exit Sub
        End If

        ' Running alarm forms block closing until the user confirms. They are then stopped, closed
        ' and disposed, from last to first.
        If TimerFormListe.Count > 0 Then
            Frage = "Es ist noch der Timer (Wecker) aktiv."
            Frage &= vbCrLf & vbCrLf & "Programm trotzdem beenden?"
            Dim Res As DialogResult
            Res = MessageBox.Show(Frage, "Programm beenden", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If Res = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
            For i = TimerFormListe.Count - 1 To 0 Step -1
                CType(TimerFormListe.Item(i), Form_Erinnern).TimerErinnern.Stop()
                CType(TimerFormListe.Item(i), Form_Erinnern).TimerErinnern.Dispose()
                CType(TimerFormListe.Item(i), Form_Erinnern).Close()
                CType(TimerFormListe.Item(i), Form_Erinnern).Dispose()
            Next
            TimerFormListe.Clear()
        End If

        Dim VB As Object
        Frage = ""
        ' Lists every pending reminder. If there are any, the user must confirm that they will no
        ' longer be notified, and No cancels the close.
        For Each VB In TAL
            Frage &= VB.ToString & vbCrLf
        Next
        Dim Result As DialogResult
        If Frage <> "" Then
            Frage = "Sie werden auf folgende Termine nicht mehr hingewiesen," & vbCrLf & "wenn Sie das Programm beenden: " & vbCrLf & vbCrLf & Frage
            Frage &= vbCrLf & vbCrLf & "Programm trotzdem beenden?"
            Result = MessageBox.Show(Frage, "Programm beenden", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If Result = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Reminder dialogs still open are closed and disposed before the list is cleared.
        For i = TAL.Count - 1 To 0 Step -1
            If TAL.Item(i).EForm IsNot Nothing Then
                TAL.Item(i).EForm.Close()
                TAL.Item(i).EForm.Dispose()  ' Laufzeitfehler in Form_Erinnerung wird ausgelöstl(siehe Code) 20.2.
            End If
        Next

        TAL.Clear()

        ' Both timers are stopped and disposed so no tick runs while the program ends.
        TimerTermine.Stop()
        TimerTermine.Dispose()

        TimerZeit.Stop()
        TimerZeit.Dispose()

        Application.DoEvents()

        On Error GoTo 0

        ' Fensterposition merken
        If HauptfensterStartPosition = Organizer.HauptfensterStartPosition1.LetztePos Then
            If Me.WindowState = FormWindowState.Maximized Then
                My.Settings.HauptfensterPosMax = True
                My.Settings.HauptfensterPosX = 0
                My.Settings.HauptfensterPosY = 0
            Else
                My.Settings.HauptfensterPosMax = False
                My.Settings.HauptfensterPosX = Me.Left
                My.Settings.HauptfensterPosY = Me.Top
                My.Settings.HauptfensterW = Me.Width
                My.Settings.HauptfensterH = Me.Height
            End If
        End If

        Dim beenden As Class_DB_ProgEnde
        beenden = New Class_DB_ProgEnde
        ' Compacts and backs up the database as the last step before exiting.
        beenden.ProgEnde_DB_Komprimieren_Sichern()
        beenden = Nothing

        ' Application.Exit löst FormClosing erneut aus, unter Mono ohne Ende: dann nicht mehr hierher
        RemoveHandler Me.FormClosing, AddressOf Form_Main_FormClosing
        Application.Exit()
    End Sub

    Private Sub HALTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HALTToolStripMenuItem.Click
        End
    End Sub

    Private Sub PruefungAufProgrammupdateTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PruefungAufProgrammupdateTSMI.Click
        ' Passes the application description from its 14th character on, plus the fixed product
        ' key, to the update dialog.
        Dim frm As New Form_Update(Mid(My.Application.Info.Description, 14), "organizer")
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub Buttons_EMails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_EMails.Click, but_EMails.Click
        EMAILS()
    End Sub
    Private Sub EMAILS()
        Dim LnkGuid As Guid
        ' The fixed Guid is the ID of the Links row that holds the path to the e-mail program.
        LnkGuid = New Guid("{43640F06-4BDA-45A0-9C90-7E2EC0F16918}")

        Dim obj As Object
        obj = Class_DBCmd.DB_Scalar("SELECT txt_UrlPfad FROM Links WHERE ID={Guid {" & LnkGuid.ToString & "}}", oDB.Conn)
        ' No stored link: the user may create one now, and Form_Link is opened in new mode with
        ' that Guid. Otherwise the stored path is started, and a failure shows the exception
        ' message.
        If IsNothing(obj) Then
            If MessageBox.Show("Link zum E-Mail-Programm wurde noch nicht gesetzt." & vbCrLf & vbCrLf & "Jetzt Verknüpfung erfassen?", "Link zum E-Mail.Programm", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim vk As New Form_Link
                vk.Aufruf(LnkGuid, "n"c, Guid.Empty, True)
            Else
                Exit Sub
            End If
        Else
            Try
                Starten(obj.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Refresh (F5) only reaches the day and week views; the form name is compared in lower case.
    ''' </summary>
    Friend Sub AktualisierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktualisierenToolStripMenuItem.Click
        If ActiveWindow1 Is Nothing Then Exit Sub
        If ActiveWindow1.Name.ToString.ToLower = "form_tag" Then
            CType(ActiveWindow1, Form_Tag).AktualisierenPerF5()
        End If
        If ActiveWindow1.Name.ToString.ToLower = "form_woche" Then
            CType(ActiveWindow1, Form_Woche).AktualisierenPerF5()
        End If
    End Sub


    Private Sub WiederholungstermineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WiederholungstermineToolStripMenuItem.Click
        ' The series appointments window is opened non-modal and is not tracked by the main form.
        Dim f As New Form_Serientermine
        f.Show()
    End Sub
End Class
