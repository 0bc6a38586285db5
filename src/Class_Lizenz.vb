''' <summary>
''' Runs the shareware licence check at program start through the sevLock_ routines and supplies the
''' two key strings those routines need. It first initialises the library with GetLicKey, then
''' compares sevLock_VerifyDLL with GetVerifyKey, and ends the process on a mismatch before any
''' other call. For an unregistered copy it turns the count of used days into an expired flag. It
''' then shows Form_RegisterierungsFrage as a trial notice or as an expiry prompt, and ends the
''' process if the copy is still unregistered after the expiry prompt.
''' </summary>
Public Class Class_Lizenz


    Public Function BerechtigungPruefenBeiProgStart(ByVal sProgNr As String, ByVal TryTage As Integer) As Boolean

        '   Schutzaufruf und Sharewareprüfung
        '           sProgNr: Registriernummer des Programms

        Dim ret As Boolean = False
        Dim ErrCode As Integer
        Dim Eingabe As Form_RegisterierungsFrage
        Dim FrmError As Form_RegisterierungsFrage

        sevLock_Init("Caldaro Vellavo", "", GetLicKey)
        If sevLock_VerifyDLL() <> GetVerifyKey Then
            'Konstante ist Verify_Key aus Registrierungstool, bitte nicht verändern!
            MessageBox.Show("Ungültige Sicherungs-DLL !!!", "Sharewareprüfung", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        ' A failed StartUp does not stop the program. The no-error and changed-system-date codes
        ' are passed over, any other code is only written to the error file, and the checks below
        ' still run.
        If sevLock_StartUp(sProgNr) = 0 Then
            ErrCode = sevLock_LastErrorCode()
            Select Case ErrCode
                Case eErrorCode.ErrorCode_Noerror
                Case eErrorCode.ErrorCode_SystemDateChanged
                Case Else
                    class_Fehler.SchreibeInFehlerdatei("sevLock_StartUp-Fehler: " & ErrCode.ToString & " " & ErrCode.ToString)
            End Select
        End If
        '   Wenn noch nicht registriert, Sharewareprüfung ausführen 
        If sevLock_IsRegistered() = 0 Then
            If sevLock_HasExpired() = 0 Then
                '   In den ersten TryTage Programmtagen kann die Software uneingeschränkt getestet werden.
                If sevLock_DaysUsed() > TryTage Then
                    sevLock_SetExpired(1)
                End If
                If sevLock_HasExpired() = 0 Then
                    Eingabe = New Form_RegisterierungsFrage
                    Eingabe.Aufruf(0, "Sie können die Software an insgesamt " & TryTage.ToString & " Tagen testen." & vbCrLf & "Bisher getestet an " & sevLock_DaysUsed().ToString & " Tag(en)." & vbCrLf & vbCrLf & "Wenn Ihnen die Software gefällt, und nach dem Testzeitraum nutzen möchten, müssen Sie eine Lizenz erwerben." & vbCrLf & "Preise, Bedingungen und Bestellmöglichkeiten finden Sie auf unserer Homepage im Internet.")
                    Eingabe.Dispose()
                End If
            End If
            If sevLock_HasExpired() = 1 Then
                FrmError = New Form_RegisterierungsFrage
                FrmError.Aufruf(1, "")
                FrmError.Dispose()
                ' The expiry prompt can register the copy through its own dialog, so registration
                ' is checked again after it closes. Only a copy that is still unregistered ends
                ' the process.
                If sevLock_IsRegistered() = 0 Then
                    'Programm ist abgelaufen, Abbruch nötig
                    End
                End If
            End If
        End If
        Return ret
    End Function

    Public Function GetLicKey() As String
        '   KEINE Eingaben in das mit *** gekennzeichnetem Datengerüst vornehmen.
        '***************************************************************************************
        GetLicKey = "<LICENSE_KEY>"
    End Function


    '#################### Begin Shareware Code Block (3) ####################
    Public Function GetVerifyKey() As String
        GetVerifyKey = "<VERIFY_KEY>" 'EIGENE SICHERUNGSKOMPONENTE
    End Function
    '#################### End Shareware Code Block (3) ####################

End Class
