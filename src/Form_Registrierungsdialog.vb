''' <summary>
''' Shows a registration dialog that unlocks the program through the Lizenz wrapper, either from a
''' typed name, postal code and key, from a .key file, or by running an extension program. The
''' dialog reports the outcome through Get_Result: "r" means registered, "v" means the extension
''' program was run, and "c" means failed or cancelled. Result is only assigned in the button
''' handlers, so it stays Nothing if the form closes any other way. On success, M_Prog.Funktion is
''' set to the three-character program variant that was stored with the license.
''' </summary>
Public Class Form_Registrierungsdialog
    Public ReadOnly Property Get_Result() As String
        Get
            Return Result
        End Get
    End Property

    Private Result As String
    ''' <summary>
    ''' Program number passed to the Lizenz calls that create keys and start the key-file check, and
    ''' also passed as an argument to the extension program.
    ''' </summary>
    Private _sProgNr As String

    Sub New(ByVal sProgNr As String)
        ' Dieser Aufruf wird vom Designer benötigt.
        InitializeComponent()
        _sProgNr = sProgNr
    End Sub

    Private Sub but_Registrieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Registrieren.Click
        Dim ret As Boolean

        ' No company field exists on the form, so an empty company is always registered.
        ret = Registrieren(txt_Vorname.Text, txt_Name.Text, txt_PLZ.Text, txt_FC.Text, "")

        ' On failure the key box is cleared and the dialog stays open, so the user can try again.
        If ret = False Then
            MessageBox.Show("Die Registrierung war nicht erfolgreich." + vbCrLf + "Bitte achten Sie auf korrekte Eingabe der Daten." + vbCrLf + "Entnehmen Sie diese Ihrem Registrierungsschreiben.", "Registrierung fehlgeschlagen", MessageBoxButtons.OK)
            txt_FC.Text = ""
            Result = "c"
        Else
            MessageBox.Show("Die Software wurde erfolgreich registriert.", "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Result = "r"
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' The first three characters of the key select the program variant, and the rest is checked as
    ''' the license key. Example: "ABC12345" gives variant "ABC" and key "12345".
    ''' </summary>
    Private Function Registrieren(ByVal vorname As String, ByVal name As String, ByVal plz As String, ByVal lk As String, ByVal company As String) As Boolean
        Dim ProVers3 As String
        Dim Verl As Object
        Dim Client As String
        Dim sString As String
        Dim FlascheZahl As Long

        vorname = Trim(UCase(vorname))
        name = Trim(UCase(name))
        plz = Trim(UCase(plz))
        Verl = Trim(UCase(lk))
        company = Trim(UCase(company))
        ProVers3 = Trim(UCase(Strings.Left(lk, 3)))

        ' A short key such as "7" is right-aligned and zero-filled to "007", so the stored variant
        ' always has three characters.
        If ProVers3.Length < 3 Then
            'notwendige Füllung
            ProVers3 = RSet(ProVers3, 3).Replace(" ", "0")
        End If

        Verl = Mid(CStr(Verl), 4)
        Client = ""
        If vorname <> "" Then Client = vorname + " "
        Client = Client + name

        ' The user data is set before the key check, and it is saved only if one of the two checks
        ' below succeeds.
        Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserName, Client)
        Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserCompany, company)
        Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserAddress, "")
        Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserPostalcode, plz)
        Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserCity, "")
        Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserOtherInfo, ProVers3)

        If Lizenz.sevLock_CheckKey(CStr(Verl)) Then
            Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserExtension, CStr(Verl))
            Lizenz.sevLock_SaveUserData()
            M_Prog.Funktion = ProVers3
            class_Fehler.SchreibeInFehlerdatei("Reg True")
            Return True
        End If

        ' ############################################################
        ' Flaschenregistrierung abfangen
        ' ############################################################
        FlascheZahl = Flasche(lk)
        ' Second path: if the checksum of the whole entered string is 1238, a new key is generated
        ' for this program number. It is stored with UserDate "000" and the standard function.
        If FlascheZahl = 1238 Then
            Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserDate, "000")
            sString = Lizenz.sevLock_CreateNewKey(_sProgNr)
            If Lizenz.sevLock_CheckKey(sString) Then
                Lizenz.sevLock_SetUserData(Lizenz.eUserData.UserKey, sString)
                Lizenz.sevLock_SaveUserData()
                M_Prog.Funktion = M_Prog.PrFunc.std
                class_Fehler.SchreibeInFehlerdatei("Reg True NEW")
                Return True
            End If
        End If 'Flasche
        ' ############################################################
        Lizenz.sevLock_ReadUserData()

        class_Fehler.SchreibeInFehlerdatei("Reg False: " & Client & "|" & plz & "|" & lk & "|" & ProVers3 & "|" & company & "|NeuLK: " & lk)
        Return False

    End Function

    ''' <summary>
    ''' Strips every space from the entered key. Only a 36-character result gets a checksum; any
    ''' other length returns 0, so it can never match 1238.
    ''' </summary>
    Private Function Flasche(ByVal Est As String) As Long
        Dim Erg As Long = 0 'Rückgabe Wert

        'leerzeichen löschen
        Est.Trim()

        Est = Est.Replace("     ", "")
        Est = Est.Replace("    ", "")
        Est = Est.Replace("   ", "")
        Est = Est.Replace("  ", "")
        Est = Est.Replace(" ", "")

        If Est.Length <> 36 Then Erg = 0 Else Erg = Bierflasche(Est)

        Return Erg

    End Function


    ''' <summary>
    ''' Walks positions 2 to Length-2 and returns the absolute value of the sum. A digit at position
    ''' i adds i minus the digit, so '5' at position 2 adds -3. Any other character adds its code
    ''' plus i, so 'A' at position 3 adds 68.
    ''' </summary>
    Private Function Bierflasche(ByVal s As String) As Integer
        Dim Erg As Integer = 0
        For i As Byte = 2 To s.Length - 2
            If IsNumeric(Mid$(s, i, 1)) Then
                Erg = Erg - (CInt(Mid(s, i, 1)) - i)
            Else
                Erg = Erg + (Asc(Mid(s, i, 1)) + i)
            End If
        Next i

        If Erg < 0 Then Erg = Erg * -1

        Return Erg
    End Function

    Private Sub but_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Paste.Click
        Try
            txt_FC.Text = My.Computer.Clipboard.GetText()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub but_RegDatEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_RegDatEinlesen.Click
        Dim ret As Long
        Dim dialog As System.Windows.Forms.OpenFileDialog
        Dim ShortName As String = ""
        ret = 0
        Dim Pfad As String = ""

        ' Preset to "c", so closing the file dialog without choosing a file reports cancel.
        Result = "c"

        ' Pfad is always empty here, so the file dialog opens in the application's startup
        ' directory.
        If Len(Pfad) = 0 Then
            Pfad = Application.StartupPath
        End If

        dialog = New System.Windows.Forms.OpenFileDialog
        With dialog
            .Filter = "KeyDatei (*.key)|*.key|Verlängerungsdatei (wkshv.exe)|wkshv.exe"
            .Title = "Key-Datei einlesen"
            .InitialDirectory = Pfad
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ShortName = .FileName
            End If
        End With


        If Len(ShortName) > 0 Then
            Pfad = System.IO.Path.GetFullPath(ShortName)

            If LCase(Pfad).EndsWith("key") Then
                'Key-Datei soll eingelesen werden
                Lizenz.sevLock_StartUp(_sProgNr)
                ret = Lizenz.sevLock_ReadKeyFile(ShortName, 0)

                If ret Then
                    If Lizenz.sevLock_IsRegistered() Then
                        ' Takes back the three-character variant that Registrieren stores in
                        ' UserOtherInfo.
                        M_Prog.Funktion = Strings.Left(Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserOtherInfo), 3)
                        MessageBox.Show("Die Software wurde erfolgreich freigeschaltet.", "Registrierung")
                        Result = "r"
                        class_Fehler.SchreibeInFehlerdatei("RegFile True")
                        Me.Close()
                        Exit Sub
                    Else
                        class_Fehler.Fehler("Die Software konnte anhand Key-Datei nicht registriert werden." & vbCrLf & "Fehlercode: " & ret.ToString)
                        Result = "c"
                        Exit Sub
                    End If
                Else
                    class_Fehler.Fehler("Fehler beim Einlesen der Key-Datei!" & vbCrLf & "Fehler: " & Lizenz.sevLock_LastErrorCode.ToString)
                    Result = "c"
                    Exit Sub
                End If
            ElseIf Pfad.EndsWith("exe") Then
                'Verlängerungsdatei starten
                Shell("""" & Pfad & """" & " hercules " & _sProgNr, AppWinStyle.NormalFocus, True)
                Result = "v"
                Me.Close()
            Else
                Result = "c"
                Exit Sub
            End If
        End If
    End Sub

    Private Sub but_Schließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schließen.Click
        Result = "c"
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub

End Class
