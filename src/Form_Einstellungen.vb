' Settings window: Aufruf fills every tab page through Daten_Laden and then shows the window, and
' the page handlers write changes back to user settings, to rows of the Daten table, to an INI
' file or to the autostart helper. Most options are saved as soon as a control changes. The
' federal state, the address categories, the backup interval and the backup switch are saved only
' when their tab page is left, by comparing each control with the value remembered at load time.
' BoStart stays True until loading ends, so change handlers do not write back values that are
' merely being displayed. The holiday and vacation tabs host their list forms as child windows,
' created on entering the page and closed on leaving it.
Imports System.Data.OleDb

Public Class Form_Einstellungen

    Private BoStart As Boolean = True 'damit beim erstmaligen füllen der Listbox unerwünschte Ausführungen unterbleiben
    Private oForm As New Class_Fenster(Me)

    ''' <summary>
    ''' Federal state as loaded or as last saved; TP_Allgemein_Leave compares the combo text with it
    ''' to decide whether holidays and vacations must be rebuilt.
    ''' </summary>
    Private BundeslandALT As String
    ''' <summary>
    ''' The five address categories as read from Daten row 23, at indexes 0 to 4; TP_Allgemein_Leave
    ''' writes only when a text box differs from its entry.
    ''' </summary>
    Private AdrKats(4) As String
    Private FormMain As Form_Main
    ''' <summary>
    ''' Embedded vacation list, set only while TabPageFerien is active; Nothing tells
    ''' TabPageFerien_Enter to create a new one.
    ''' </summary>
    Private SF As Form_FerienListe
    Private FF As Form_Feiertage
    Private pfadDatei As String
    ''' <summary>
    ''' Value loaded from the ReorgSaveIntervall row; TP_Datenbank_Leave compares the spin box with
    ''' it and writes only when they differ.
    ''' </summary>
    Private AlleXStartsReorg As Long 'Anzahl der Starts, ehe wieder Datenbank komprimiert werden soll
    ''' <summary>
    ''' Loaded from the DBSichern row, where 0 means off and any other number means on; compared
    ''' with chk_Sichern when the database tab is left.
    ''' </summary>
    Private jnSichern As Boolean 'Datenbank automatisch einmal täglich sichern 

    Private dbdatei As String 'Name der ini Datei
    Private iniPfadDatei As String 'kompletter Pfad zur ini Datei

#Region " Allgemein "

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub

    ''' <summary>
    ''' Daten_Laden must run while BoStart is still True: the check and radio changes it makes would
    ''' otherwise fire handlers that write the same values back to settings, the autostart entry and
    ''' the database. FormMain is kept for the status label and the menu item used later.
    ''' </summary>
    Public Sub Aufruf(ByVal fMain As Form_Main)

        Daten_Laden()
        FormMain = fMain
        BoStart = False
        Me.Show()

    End Sub

    ''' <summary>
    ''' Fills every control from its store: window position, splash screen and start view from user
    ''' settings, autostart from clsAutoStart, most values from the Daten table by row number or
    ''' text key, the database folder from an INI file and the licence text from Lizenz. The state,
    ''' category and INI blocks catch their own errors, so a failure in one of them does not stop
    ''' the rest of the loading.
    ''' </summary>
    Public Sub Daten_Laden()

        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader = Nothing
        Dim Sicherung As Long
        Dim aktBundesland As Object 'aktuelles gewähltes Bundesland in com_Bundesland
        Dim elem As clsAutoStart
        Dim regWert As Object

        'Position Hauptfenster beim Programmstart
        If M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.LetztePos Then rad_HFePos_Letztes.Checked = True
        If M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Normal Then rad_HFePos_normal.Checked = True
        If M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Maximiert Then rad_HFePos_Maximiert.Checked = True

        'Splash-Screen
        If My.MySettings.Default.NoSplaschScreen = True Then
            rad_SplashNein.Checked = True
        Else
            rad_splashJa.Checked = True
        End If

        'AutoStart bei Start von Windows
        elem = New clsAutoStart()
        If elem.AutoStart = False Then
            rad_AutostartNein.Checked = True
        Else
            rad_AutostartJA.Checked = True
        End If

        'Start mit Termin/Tag oder Termin/Woche
        If My.MySettings.Default.StartTagWoche = 1 Then
            rad_Tagesansicht.Checked = True
        Else
            rad_Wochenansicht.Checked = True
        End If

        'Bundesland Liste füllen
        sql = "SELECT txt_Bundesland FROM Bundeslaender ORDER BY int_Land, txt_Bundesland"
        ' The connection is opened and closed by hand around the reader. Rows whose state name is
        ' NULL are skipped, so the combo holds only named entries, in int_Land order.
        cmd = New OleDbCommand(sql, M_Prog.oDB.Conn)
        Try
            M_Prog.oDB.Conn.Open()
            dr = cmd.ExecuteReader
            Do Until Not dr.Read
                If Not dr.IsDBNull(0) Then com_Bundesland.Items.Add(dr("txt_Bundesland"))
            Loop
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Einstellungen > Daten_laden2")
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
        ' The reader is closed here, after the connection, also when reading stopped part way; dr
        ' stays Nothing if ExecuteReader was never reached.
        If dr IsNot Nothing Then dr.Close()

        'aktuell gesetztes Bundesland
        Try
            aktBundesland = Class_DBCmd.DB_Scalar("SELECT txt_Text From Daten Where int_lfdNr = 21", M_Prog.oDB.Conn)
            ' With no stored state the first list entry is shown and BundeslandALT stays Nothing,
            ' so TP_Allgemein_Enter later takes the shown entry as the unchanged value and nothing
            ' is rebuilt until the user picks another state.
            If IsNothing(aktBundesland) OrElse IsDBNull(aktBundesland) Then
                com_Bundesland.SelectedIndex = 0
            Else
                com_Bundesland.Text = aktBundesland.ToString
                BundeslandALT = aktBundesland.ToString
            End If
        Catch ex3 As Exception
            class_Fehler.Fehler(ex3)
        End Try

        'freie Tage
        chk_So.Checked = M_Prog.FreieTage(0)
        chk_Mo.Checked = M_Prog.FreieTage(1)
        chk_Di.Checked = M_Prog.FreieTage(2)
        chk_Mi.Checked = M_Prog.FreieTage(3)
        chk_Do.Checked = M_Prog.FreieTage(4)
        chk_Fr.Checked = M_Prog.FreieTage(5)
        chk_Sa.Checked = M_Prog.FreieTage(6)

        'Adresskategorien
        Try
            Dim o As Object
            o = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=23", M_Prog.oDB.Conn)
            If Not o Is Nothing Then
                sql = o.ToString
                ' Row 23 holds the five address categories joined by "|", for example
                ' "Privat|Firma|||". If fewer than five parts come back, the missing ones are
                ' taken as empty.
                AdrKats = sql.Split(CChar("|"))
                ' ReDim Preserve pads the array to five elements with Nothing. A text box shows
                ' Nothing as empty, and in VB a Nothing string equals "", so untouched empty boxes
                ' still count as unchanged in TP_Allgemein_Leave. With more than five parts, only
                ' the first five are shown and compared.
                If AdrKats.Length < 5 Then ReDim Preserve AdrKats(4)
                txt_AdrKat1.Text = AdrKats(0)
                txt_AdrKat2.Text = AdrKats(1)
                txt_AdrKat3.Text = AdrKats(2)
                txt_AdrKat4.Text = AdrKats(3)
                txt_AdrKat5.Text = AdrKats(4)
            End If
        Catch ex4 As Exception
            'keine weitere Verarbeitung
        End Try

        'Sicherungspfad
        Dim tmp As Object = Class_DBCmd.DB_Scalar("Select txt_text From Daten Where int_lfdNr = 19", M_Prog.oDB.Conn)
        ' A NULL path shows as empty; TP_Datenbank_Leave then refuses to save while automatic
        ' backup is switched on.
        If IsDBNull(tmp) Then lbl_PfadSicherung.Text = "" Else lbl_PfadSicherung.Text = CStr(tmp)

        'alle X Programmstarts wird Datenbank komprimiert und ggf. bei Einrichtung Sicherung gezogen
        Sicherung = CLng(Class_DBCmd.DB_Scalar("Select lon_Zahl From Daten Where txt_text = 'ReorgSaveIntervall'", M_Prog.oDB.Conn))
        nud_AnzStarts.Value = Sicherung
        AlleXStartsReorg = Sicherung

        'Soll die Datenbank automatisch gesichert = wird Sicherungsdatei angelegt?
        Sicherung = CLng(Class_DBCmd.DB_Scalar("Select lon_Zahl From Daten Where txt_Text = 'DBSichern'", M_Prog.oDB.Conn))
        If Sicherung = 0 Then chk_Sichern.Checked = False Else chk_Sichern.Checked = True
        If Sicherung = 0 Then jnSichern = False Else jnSichern = True

        'Pfad aktuell verwendete Datenbank
        If M_Prog.oDBank.DBName <> "" Then
            Lbl_DBPfadAktuell.Text = M_Prog.oDB.Get_DBPfadDatei
        End If

        'Pfad Benutzerdatenbank aus organizer.ini lesen
        Try
            ' The INI file sits one folder above the per-user application data folder.
            ' But_PfadDatenbank_Click and but_PfadLoeschen_Click build the same path, so all three
            ' must agree.
            regWert = New Class_Datei().INIRead(IO.Path.Combine(New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).Parent.FullName, "organizer.ini"), "Pfade", "DBPfad", "")
            lbl_PfadDatenbank.Text = CStr(IIf(regWert Is Nothing, "", CStr(regWert)))
        Catch ex As Exception
            class_Fehler.Fehler(ex)
        End Try

        'Lizenz
        If Lizenz.sevLock_IsRegistered = 0 Then 'Testversion
            lbl_Lizenz1.Text = "Testversion" & vbNewLine & vbNewLine & " > Erster Programmstart: " _
                             & Lizenz.sevLock_InstallDate & vbNewLine _
                             & " > Bisherige Programmaufrufe: " & Lizenz.sevLock_StartedCount.ToString & vbNewLine _
                             & " > Bisher an Tagen genutzt: " & Lizenz.sevLock_DaysUsed.ToString & vbNewLine & vbNewLine
        Else 'Vollversion
            lbl_Lizenz1.Text = "Dieses Programm ist lizenziert für " & vbNewLine & Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
        End If

    End Sub

#End Region

#Region " Registerkarte Allgemein "

    Private Sub TP_Allgemein_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_Allgemein.Enter
        ' Mono löst Enter bei jedem Fokuswechsel innerhalb der Seite erneut aus: der Stand von
        ' Daten_Laden bzw. des letzten Speicherns bleibt, sonst ginge eine Auswahl verloren.
        If BundeslandALT Is Nothing Then BundeslandALT = com_Bundesland.Text
    End Sub

    ''' <summary>
    ''' Each of the three radio handlers fires both for the button losing the check and for the one
    ''' gaining it, so HauptFensterPosition runs twice per switch. Because it reads which button is
    ''' checked, the second run writes the same result.
    ''' </summary>
    Private Sub rad_HFePos_Letztes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_HFePos_Letztes.CheckedChanged
        If BoStart Then Exit Sub
        HauptFensterPosition()
    End Sub

    Private Sub rad_HFePos_normal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_HFePos_normal.CheckedChanged
        If BoStart Then Exit Sub
        HauptFensterPosition()
    End Sub

    Private Sub rad_HFePos_Maximiert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_HFePos_Maximiert.CheckedChanged
        If BoStart Then Exit Sub
        HauptFensterPosition()
    End Sub

    ''' <summary>
    ''' Copies the checked radio button into M_Prog.HauptfensterStartPosition and into the user
    ''' setting as a signed byte. The inner BoStart test also stops direct calls made during
    ''' loading.
    ''' </summary>
    Private Sub HauptFensterPosition()

        If BoStart Then Exit Sub

        If rad_HFePos_Letztes.Checked = True Then
            M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.LetztePos
            My.MySettings.Default.HauptfensterStartPos = CSByte(M_Prog.HauptfensterStartPosition)
        End If

        If rad_HFePos_normal.Checked = True Then
            M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Normal
            My.MySettings.Default.HauptfensterStartPos = CSByte(M_Prog.HauptfensterStartPosition)
        End If

        If rad_HFePos_Maximiert.Checked = True Then
            M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Maximiert
            My.MySettings.Default.HauptfensterStartPos = CSByte(M_Prog.HauptfensterStartPosition)
        End If

    End Sub

    Private Sub but_MenuePosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_MenuePosition.Click
        ' Same as pressing F2, as the label beside the button says (Mono's SendKeys sends no keys,
        ' so the F2 menu item is clicked directly).
        FormMain.AuswahlmenueLinksObenRechtsTSMI.PerformClick()
    End Sub

    ''' <summary>
    ''' Only rad_splashJa is handled, but it changes whenever rad_SplashNein does, so every switch
    ''' stores the No button's state. There is no BoStart test here; during loading it stores the
    ''' value just read.
    ''' </summary>
    Private Sub rad_splashJa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_splashJa.CheckedChanged
        My.MySettings.Default.NoSplaschScreen = rad_SplashNein.Checked
    End Sub

#End Region

#Region " Registerkarte freier Tag/Termin"

    ''' <summary>
    ''' One handler serves all seven day boxes. On each change it rebuilds the whole array and the
    ''' string in Daten row 22, not only the changed day.
    ''' </summary>
    Private Sub chk_Mo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    chk_Mo.CheckedChanged, chk_Sa.CheckedChanged, chk_Mi.CheckedChanged, chk_Fr.CheckedChanged, chk_So.CheckedChanged, _
    chk_Do.CheckedChanged, chk_Di.CheckedChanged

        If BoStart Then Exit Sub

        M_Prog.FreieTage(0) = chk_So.Checked
        M_Prog.FreieTage(1) = chk_Mo.Checked
        M_Prog.FreieTage(2) = chk_Di.Checked
        M_Prog.FreieTage(3) = chk_Mi.Checked
        M_Prog.FreieTage(4) = chk_Do.Checked
        M_Prog.FreieTage(5) = chk_Fr.Checked
        M_Prog.FreieTage(6) = chk_Sa.Checked

        'In DB schreiben
        Dim sFreieTage As String = ""
        ' Each Boolean adds the first letter of its text, True or False, giving seven letters from
        ' Sunday to Saturday; with Saturday and Sunday free the result is TFFFFFT.
        For i As Byte = 0 To 6
            sFreieTage &= M_Prog.FreieTage(i).ToString.Substring(0, 1)
        Next
        Class_DBCmd.db_ExecuteNonQuery("Update Daten SET txt_text='" & sFreieTage.ToString & "' WHERE int_lfdNr=22", M_Prog.oDB.Conn)

    End Sub

#End Region

#Region " Registerkarte allgemein verlassen "

    ''' <summary>
    ''' Runs when focus leaves the general tab. A changed state is stored in row 21 with quotes
    ''' doubled for SQL. Then the holidays are read in again for that state, the vacations are
    ''' written into the calendar list and the main window's status label is updated. BundeslandALT
    ''' takes the new value, so a second leave does nothing.
    ''' </summary>
    Private Sub TP_Allgemein_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_Allgemein.Leave

        'auf geändertes Bundesland prüfen
        If com_Bundesland.Text <> BundeslandALT Then

            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='" & Replace(com_Bundesland.Text, "'", "''") & "' Where int_lfdNr=21", M_Prog.oDB.Conn)

            Dim F As New Cls_Feiertage
            F.DatenVollstNeuEinlesenBeiBundeslandAenderung()
            F = Nothing

            Dim FE As New Class_Ferien
            FE.FerienInKalenderlisteSchreiben()

            FormMain.TSSL_Bundesland.Text = com_Bundesland.Text
            BundeslandALT = com_Bundesland.Text

        End If

        'auf geänderte Adresskategorien prüfen
        If txt_AdrKat1.Text = AdrKats(0) AndAlso txt_AdrKat2.Text = AdrKats(1) AndAlso _
            txt_AdrKat3.Text = AdrKats(2) AndAlso txt_AdrKat4.Text = AdrKats(3) AndAlso txt_AdrKat5.Text = AdrKats(4) Then Exit Sub

        Dim st As String = ""
        st &= Trim(txt_AdrKat1.Text)
        st &= "|"
        st &= Trim(txt_AdrKat2.Text)
        st &= "|"
        st &= Trim(txt_AdrKat3.Text)
        st &= "|"
        st &= Trim(txt_AdrKat4.Text)
        st &= "|"
        st &= Trim(txt_AdrKat5.Text)

        ' A return of 0 means no row was updated, for example when row 23 does not exist, and is
        ' reported as an error.
        If Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='" & Replace(st, "'", "''") & "' WHERE int_lfdNr=23", M_Prog.oDB.Conn) = 0 Then
            class_Fehler.Fehler("Adresskategorien wurden nicht gespeichert")
        End If

    End Sub

#End Region

#Region " Registerkarte Allgemein 2"

    Private Sub but_Starthinweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Starthinweis.Click
        ' Only sets the user setting back to True; nothing is shown at this point.
        My.MySettings.Default.StarthinweisAnzeigen = True
    End Sub

#End Region

#Region " Registerkarte Ferien "

    ''' <summary>
    ''' The list form is embedded as a child control. TopLevel must be False before it is added to
    ''' the page's Controls, because WinForms does not accept a top-level form as a child. Activate
    ''' then gives the focus back to the settings window.
    ''' </summary>
    Private Sub TabPageFerien_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageFerien.Enter
        If SF IsNot Nothing Then Exit Sub 'Mono: Enter erneut ohne Leave, die Liste ist schon da
        SF = New Form_FerienListe
        With SF
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageFerien.Controls.Add(SF)
            .BringToFront()
            .Show()
        End With
        Activate()
    End Sub

    ''' <summary>
    ''' Errors while closing are swallowed. SF is cleared last, so TabPageFerien_Enter builds a new
    ''' list on the next visit.
    ''' </summary>
    Private Sub TabPageFerien_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageFerien.Leave
        Try
            TabPageFeiertage.Controls.Remove(SF)
            SF.Close()
            SF.Dispose()
            SF = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Registerkarte Feiertage "

    ''' <summary>
    ''' Same embedding as on the vacation tab, used here for the holiday list.
    ''' </summary>
    Private Sub TabPageFeiertage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageFeiertage.Enter
        If FF IsNot Nothing Then Exit Sub 'Mono: Enter erneut ohne Leave, die Liste ist schon da
        FF = New Form_Feiertage
        With FF
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageFeiertage.Controls.Add(FF)
            .BringToFront()
            .Show()
        End With
        Activate()
    End Sub

    Private Sub TabPageFeiertage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageFeiertage.Leave
        Try
            TabPageFeiertage.Controls.Remove(FF)
            FF.Close()
            FF.Dispose()
            FF = Nothing
        Catch ex As Exception
        End Try

        ' Cls_Feiertage.DatenUebernahmeInDB runs on every leave after the list is closed, whether
        ' or not closing succeeded.
        Dim feier As New Cls_Feiertage
        feier.DatenUebernahmeInDB()
        feier = Nothing
    End Sub

#End Region

#Region " Registerkarte Datenbank "

    ''' <summary>
    ''' Form_PW2 reports acceptance through its Result string, not through DialogResult, and only
    ''' "ok" continues. The entered password is passed with the value 1 to RepairAndCompactDatabase,
    ''' and a failure is reported with its HatFehler. The dialog is disposed on both paths.
    ''' </summary>
    Private Sub but_PW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_PW.Click
        Dim f As New Form_PW2
        f.ShowDialog()
        If f.Result <> "ok" Then
            f.Dispose()
            Exit Sub
        End If
        If Not M_Prog.oDB.RepairAndCompactDatabase(True, 1, f.txt_PW1.Text) Then class_Fehler.Fehler(M_Prog.oDB.HatFehler)
        f.Dispose()
    End Sub

    Private Sub but_PW_Loe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PW_Loe.Click
        ' Same call with the value 2 and a fixed string as the third argument; no dialog is shown.
        If Not M_Prog.oDB.RepairAndCompactDatabase(True, 2, ">18c") Then class_Fehler.Fehler(M_Prog.oDB.HatFehler)
    End Sub

    ''' <summary>
    ''' Lets a permitted user choose the folder of the user database, which is stored in the INI
    ''' file. The loop asks again until the chosen folder differs from the program folder. Cancel
    ''' jumps straight to wt1, where the unchanged label skips the restart prompt. The folder is
    ''' stored with a trailing backslash, so C:\Daten becomes C:\Daten\.
    ''' </summary>
    Private Sub But_PfadDatenbank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_PfadDatenbank.Click

        If Not Rechte_Pruefen() Then Exit Sub

        Dim alt As String = lbl_PfadDatenbank.Text
        Dim di As New System.IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
        Dim Ord As String = di.Parent.FullName
        Dim Neu As String
        Dim fdb As New FolderBrowserDialog
        fdb.RootFolder = Environment.SpecialFolder.Desktop
        fdb.SelectedPath = lbl_PfadDatenbank.Text
        Do
            If fdb.ShowDialog <> System.Windows.Forms.DialogResult.OK Then GoTo wt1
            Neu = fdb.SelectedPath
            If Neu <> My.Application.Info.DirectoryPath Then Exit Do
            MessageBox.Show("Datenbankpfad darf nicht das Programmverzeichnis sein!",  _
                            "Datenbankpfad festlegen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Loop
        If Not Neu.EndsWith("\") Then Neu += "\"
        Dim cd As New Class_Datei
        Try
            lbl_PfadDatenbank.Text = Neu
            cd.INIWrite(IO.Path.Combine(Ord, "organizer.ini"), "Pfade", "DBPfad", Neu)
        Catch ex As UnauthorizedAccessException
            class_Fehler.Fehler(ex, "Fehler beim Speichern. Möglicherweise besitzen Sie keine Administratorenrechte.")
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler beim Speichern.")
        End Try

' A change is logged to the error file and takes effect only after a restart, which
' Application.Restart performs on Yes.
wt1:    If lbl_PfadDatenbank.Text <> alt Then

            class_Fehler.SchreibeInFehlerdatei("Datenbankpfad geändert: alt: " & alt & " | neu: " & lbl_PfadDatenbank.Text)
            Dim Ant = MessageBox.Show("Die Änderung wird erst nach einem Neustart des Programms wirksam." & vbNewLine & _
                                      "Möchten Sie das Programm neu starten?", _
                                      "Ändern des Datenbank-Pfades", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Ant = DialogResult.Yes Then Application.Restart()

        End If

    End Sub

    ''' <summary>
    ''' Clears the DBPfad key after confirmation, with No as the default button. The label is
    ''' cleared only when the INI write succeeds, so a failed write leaves it equal to alt and the
    ''' restart prompt is skipped.
    ''' </summary>
    Private Sub but_PfadLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PfadLoeschen.Click

        If Not Rechte_Pruefen() Then Exit Sub

        Dim alt As String = lbl_PfadDatenbank.Text
        Dim Ant = MessageBox.Show("Datenbankpfad wirklich löschen?", "Pfad löschen", _
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Ant = DialogResult.No Then Exit Sub

        Try
            Call New Class_Datei().INIWrite(IO.Path.Combine(New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).Parent.FullName, "organizer.ini"), "Pfade", "DBPfad", "")
            lbl_PfadDatenbank.Text = ""
        Catch ex As UnauthorizedAccessException
            class_Fehler.Fehler(ex, "Fehler beim Speichern. Möglicherweise besitzen Sie keine Administratorenrechte.")
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler beim Speichern.")
        End Try

        If lbl_PfadDatenbank.Text <> alt Then
            class_Fehler.SchreibeInFehlerdatei("Datenbankpfad geändert: alt: " & alt & " | neu: " & lbl_PfadDatenbank.Text)
            Dim Ant2 = MessageBox.Show("Die Änderung wird erst nach einem Neustart des Programms wirksam." & vbNewLine & _
                                       "Möchten Sie das Programm neu starten?", _
                                       "Ändern des Datenbank-Pfades", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Ant2 = DialogResult.Yes Then Application.Restart()
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when both checks pass: the role check on older Windows versions and the
    ''' licence check. A trial passes only when the Testversion setting holds the value
    ''' but_Testversion_Click stores; a licensed copy always passes the licence check.
    ''' </summary>
    Private Function Rechte_Pruefen() As Boolean

        Dim wp As System.Security.Principal.WindowsPrincipal
        wp = New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent)

        ' The part of OSVersion before the first dot is read as the major version. Below 6, an
        ' Administrator or PowerUser role is required; from 6 on, the role check is skipped
        ' entirely.
        Dim s As String = My.Computer.Info.OSVersion.Split("."c)(0)
        ' An OSVersion beginning with "5." gives 5, so the roles are checked. An administrator
        ' falls through the empty Then branch to t1, a power user jumps to t1, and anyone else
        ' gets a message and False.
        If CByte(s) < 6 Then
            If wp.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator) Then
            Else
                If wp.IsInRole(Security.Principal.WindowsBuiltInRole.PowerUser) Then GoTo t1
                MessageBox.Show("Für diese Aktion müssen Sie über Administratorrechte verfügen!", _
                                "Fehlende Rechte", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

t1:     If Lizenz.sevLock_IsRegistered = 0 Then 'Testversion

            If My.MySettings.Default.Testversion = "ierfzten" Then
                Return True
            Else
                MessageBox.Show("Diese Aktion ist in Testanwendungen nicht zugelassen.", _
                               "Lizenzierte Version erforderlich", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' The backup folder is saved to row 19 at once, with a trailing backslash and quotes doubled.
    ''' An update count of 0 only shows a message; the label already shows the new folder.
    ''' </summary>
    Private Sub But_PfadSicherung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_PfadSicherung.Click

        Dim fdb As New FolderBrowserDialog
        Dim Neu As String
        fdb.RootFolder = Environment.SpecialFolder.Desktop
        fdb.SelectedPath = lbl_PfadSicherung.Text

        If fdb.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Neu = fdb.SelectedPath
        If Not Neu.EndsWith("\") Then Neu += "\"
        lbl_PfadSicherung.Text = Neu

        Dim lID As Long = Class_DBCmd.db_ExecuteNonQuery("Update Daten Set txt_text='" & Replace(Neu, "'", "''") & "' Where int_lfdNr=19", M_Prog.oDB.Conn)
        If lID = 0 Then MessageBox.Show("Pfad wurde nicht gespeichert", "Fehler")

    End Sub

    ''' <summary>
    ''' Only greys out the box when it is off; the value itself is stored when the database tab is
    ''' left.
    ''' </summary>
    Private Sub chk_Sichern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Sichern.CheckedChanged

        If chk_Sichern.Checked = True Then
            chk_Sichern.ForeColor = Color.Black
        Else
            chk_Sichern.ForeColor = Color.Gray
        End If

    End Sub

    Private Sub but_komprimieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_komprimieren.Click
        ' Passes the value 0 with an empty string; a failure is reported through HatFehler.
        If Not M_Prog.oDB.RepairAndCompactDatabase(True, 0, "") Then class_Fehler.Fehler(M_Prog.oDB.HatFehler)
    End Sub

    ''' <summary>
    ''' Two buttons share this handler. The first call uses the backup folder label; when bakPfad is
    ''' no longer empty after it, a second call passes that path with False.
    ''' </summary>
    Private Sub but_Sicherungskopie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles but_Sicherungskopie.Click, But_Sicherungskopie2.Click
        Dim bakPfad As String = ""
        M_Prog.oDB.Sicherungskopie_anlegen(lbl_PfadSicherung.Text, True, bakPfad)
        If Not String.IsNullOrEmpty(bakPfad) Then M_Prog.oDB.Sicherungskopie_anlegen(bakPfad, False, bakPfad)
    End Sub

    ''' <summary>
    ''' With backup switched on but no backup folder set, only a warning is shown and neither
    ''' setting is saved, so the user must come back to the tab. Otherwise the start interval and
    ''' the backup switch are each written only when they differ from the values read at load time.
    ''' </summary>
    Private Sub TP_Datenbank_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_Datenbank.Leave

        If chk_Sichern.Checked = True And Trim(lbl_PfadSicherung.Text) = "" Then
            Dim Mr As DialogResult = MessageBox.Show("Bitte Sicherungspfad festlegen oder die autom. Datensicherung deaktivieren!", _
                                                     "Fehlende Daten", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else

            'Anzahl der Programmstarts, ab der datenbank komprimiert werden soll
            If Me.AlleXStartsReorg <> CLng(nud_AnzStarts.Value) Then
                Dim li As Long = Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=" & nud_AnzStarts.Value.ToString & _
                                                                " WHERE txt_Text = 'ReorgSaveIntervall'", M_Prog.oDB.Conn)
                If li = 0 Then MessageBox.Show("Kein Datensatz geändert: Form_DBEinstellungen > but_schliessen 2", _
                                               "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            'soll Datenbank bei Start ab X Tagen gesichert werden?
            If Me.jnSichern <> chk_Sichern.Checked Then
                Dim lo As Byte
                ' The switch is stored as 0 or 1, matching the zero or nonzero reading in
                ' Daten_Laden.
                If chk_Sichern.Checked = False Then lo = 0 Else lo = 1
                Dim li As Long = Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=" & lo.ToString & _
                                                                " WHERE txt_Text = 'DBSichern'", M_Prog.oDB.Conn)
                If li = 0 Then MessageBox.Show("Kein Datensatz geändert: Form_DBEinstellungen > but_schliessen 3", _
                                               "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Replaces the current database file with a chosen backup. The current file is first copied
    ''' next to the chosen backup under its own name plus a time stamp, and only then is the backup
    ''' copied over it. A failure at any step is reported and stops the remaining steps.
    ''' </summary>
    Private Sub but_Ruecksicherung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Ruecksicherung.Click
        Try

            'Benutzer wählt Datei aus, die datenbank soll damit überschrieben werden
            Dim ofd As New OpenFileDialog
            ofd.Title = "Sicherungsdatei auswählen"
            ofd.InitialDirectory = pfadDatei
            ofd.Filter = "Datenbank-Dateien (wkorg*.mdb)|wkorg*.mdb|Alle Dateien (*.*)|*.*"
            ofd.FileName = ""

            Dim neueDBPdfDatei As String
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                neueDBPdfDatei = ofd.FileName
            Else
                Exit Sub
            End If
            Dim alteDBPdfDatei As String = Lbl_DBPfadAktuell.Text
            ' The stamp format begins with a dash, so for a current file wkorg.mdb the copy is
            ' named wkorg-year-month-day-hour-minute-second.mdb in the backup's folder. Both
            ' copies may overwrite an existing file.
            Dim copyDBPdfDatei As String = IO.Path.Combine(IO.Path.GetDirectoryName(neueDBPdfDatei), _
                                                           IO.Path.GetFileNameWithoutExtension(alteDBPdfDatei) & String.Format("{0:-yyy-MM-dd-HH-mm-ss}", Now) & _
                                                           IO.Path.GetExtension(alteDBPdfDatei))

            IO.File.Copy(alteDBPdfDatei, copyDBPdfDatei, True) 'aktuelle DB sichern
            IO.File.Copy(neueDBPdfDatei, alteDBPdfDatei, True) 'gesicherte DB überspielen
            MessageBox.Show("Sicherungsdatei wurde wiederhergestellt." & vbNewLine & vbNewLine & _
                            "Die vorherige Datenbankdatei wurde gesichert als:" & vbNewLine & _
                            copyDBPdfDatei, "Rücksicherung", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Einstellungen > but_Ruecksicherung.")
        End Try
    End Sub

#End Region

#Region " Registerkarte Registrerung / Lizenz "

    ''' <summary>
    ''' When the program is already registered, the dialog opens only after the user confirms, with
    ''' No as the default. M_Prog.PRNr is passed to the registration dialog, which is disposed after
    ''' it closes.
    ''' </summary>
    Private Sub but_RegDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_RegDialog.Click

        If Lizenz.sevLock_IsRegistered = 1 Then
            Dim M_R As DialogResult
            M_R = MessageBox.Show("Programm ist bereits registriert." & vbNewLine & vbNewLine & _
                                  "Registrierungsdialog dennoch aufrufen?", _
                                  "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If M_R = DialogResult.No Then Exit Sub
        End If
        Dim Frmx As New Form_Registrierungsdialog(M_Prog.PRNr)
        Frmx.ShowDialog()
        Frmx.Dispose()

    End Sub

    Private Sub but_LizenzBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_LizenzBestellen.Click
        Try
            ' The text passed to Starten is the assembly description from its 14th character on,
            ' trimmed; any error is ignored.
            Starten(Trim(Mid(My.Application.Info.Description, 14)))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One word is compared without regard to case and sets Testversion to the value Rechte_Pruefen
    ''' accepts, which allows database path changes in a trial. The other word must match exactly
    ''' and clears the setting. Any other input does nothing.
    ''' </summary>
    Private Sub but_Testversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Testversion.Click

        Dim ant As String
        ant = InputBox("Erfassen Sie den Begriff:", "Testversion", "")
        If String.IsNullOrEmpty(ant) Then Exit Sub
        If ant.ToLower = "netzfrei" Then
            My.MySettings.Default.Testversion = "ierfzten"
            MessageBox.Show("DB-Pfad ist jetzt frei einstellbar", "Testversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ant = "loeschen" Then
            My.MySettings.Default.Testversion = ""
            MessageBox.Show("gelöscht", "wokal", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region " Sonstiges "

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Sends F1 to the focused control, so the help shown is whatever the window does for that
        ' key.
        SendKeys.Send("{F1}")
    End Sub

#End Region

    ''' <summary>
    ''' Only the No button is handled, but it changes whenever Yes does, so the Yes state is written
    ''' through a new clsAutoStart on every switch.
    ''' </summary>
    Private Sub rad_AutostartNein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_AutostartNein.CheckedChanged
        If BoStart Then Exit Sub
        Dim elem As New clsAutoStart
        elem.AutoStart = rad_AutostartJA.Checked
    End Sub

    Private Sub But_Mail_neu_aend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Mail_neu_aend.Click
        ' A fixed GUID identifies this entry in the Links table, and the query wraps it in a GUID
        ' literal. With no row found, the link form opens with "n" to create the entry; otherwise
        ' it opens with "ä" to change it.
        Dim Gu As New Guid("{43640F06-4BDA-45A0-9C90-7E2EC0F16918}")
        Dim tmp As Object = Class_DBCmd.DB_Scalar("SELECT txt_UrlPfad FROM Links WHERE ID={Guid {" & Gu.ToString & "}}", M_Prog.oDB.Conn)
        If IsNothing(tmp) Then 'Verknüpfung anlegen
            Dim fMain As New Form_Link()
            fMain.Aufruf(Gu, "n"c, Guid.Empty, True)
        Else 'Verknüpfung ändern
            Dim fMain As New Form_Link()
            fMain.Aufruf(Gu, "ä"c, Guid.Empty, True)
        End If
    End Sub

    Private Sub but_TermineAufgabenLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_TermineAufgabenLoeschen.Click
        ' Opens the appointment list as a modal dialog and disposes it afterwards.
        Dim F As New Form_TerminListe
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking, so any switch between the two views stores 1 for the
    ''' day view and 2 for the week view. There is no BoStart test; during loading it stores the
    ''' value just shown.
    ''' </summary>
    Private Sub rad_Tagesansicht_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rad_Tagesansicht.CheckedChanged
        If rad_Tagesansicht.Checked Then
            My.MySettings.Default.StartTagWoche = 1
        Else
            My.MySettings.Default.StartTagWoche = 2
        End If
    End Sub
End Class
