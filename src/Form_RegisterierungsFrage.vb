Partial Public Class Form_RegisterierungsFrage
    '   Registrierungsaufruf für Sharewareversion und Testversion (Fullversion ohne Verfallsdatum)
    '           Art = 0 ==> Sharwareversion
    '           Art = 1 ==> Testzeitraum zu Ende
    '   sText:  Kontrolltext bei Aufruf aus einer der Testversion heraus (z.B. Hauptprogramm)

    Private flag As Byte    'Testzeitraum für Ausprobieren abgelaufen

    ''' <summary>
    ''' With Art 0 the form shows the trial notice with sText and a start button and hides the
    ''' extension button. With Art 1 it shows the expiry label and the extension button. Other
    ''' values keep the designed layout. The link text is the assembly description from its 14th
    ''' character on. ShowDialog blocks, so the caller's checks after Aufruf see any registration
    ''' made here.
    ''' </summary>
    Public Sub Aufruf(ByVal Art As Byte, ByVal sText As String)
        flag = Art
        Me.Text = My.Application.Info.Title
        Me.LinkLabel1.Text = Trim(Mid(My.Application.Info.Description, 14))
        If Art = 0 Then
            Label1.Visible = False
            Label2.Visible = True
            Label2.Text = "Shareware - Version" & vbNewLine & vbNewLine & "Vielen Dank für das Testen der Software." & vbNewLine & vbNewLine & sText
            but_beenden.Text = "Software starten"
            But_Verlaengerung.Visible = False
        End If
        If Art = 1 Then
            Label1.Visible = True
            Label2.Visible = False
            But_Verlaengerung.Visible = True
        End If
        Me.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Starten(Me.LinkLabel1.Text)
    End Sub
    Private Sub but_Registrieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Registrieren.Click
        ' After the registration dialog closes, this form closes only if the library now reports
        ' the copy as registered; otherwise the user stays on the prompt.
        Dim Funk As New Form_Registrierungsdialog(PRNr)
        Funk.ShowDialog()
        Funk.Dispose()
        If sevLock_IsRegistered() <> 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub but_Homepage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Homepage.Click
        Starten(Me.LinkLabel1.Text)
    End Sub

    Private Sub but_beenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_beenden.Click
        Me.Close()

    End Sub

    '   Verlängerung des Testzeitraums bei Ablauf der Testphase - nur nach Anforderung beim Hersteller der Software
    '   durch Email - dort telefonische Abfrage einer Begriffes und Übermittlung der Verlängerungssoftware.
    '   Diese überprüft den Begriff und verlängert die Software.

    Private Sub But_Verlaengerung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Verlaengerung.Click
        Dim SStr As String


        ' An empty entry, which InputBox also returns on cancel, leaves without any check.
        SStr = InputBox("Bitte erfassen Sie den Begriff")
        If SStr = "" Then
            Exit Sub
        End If
        Verlaengerung(SStr)
    End Sub

    Private Sub Verlaengerung(ByVal S As String)
        Dim MM As Char
        S = LCase(S)
        ' The character code is the number of years since 2000 plus 40, so the accepted term
        ' changes with each calendar year. The input is lowercased first, so case is ignored.
        MM = Chr((Today.Year - 2000) + 40)

        If S = "<EXTENSION_CODE_START>" & LCase(MM) & "<EXTENSION_CODE_END>" Then

            Verlaengern()
            Exit Sub
        End If
    End Sub

    Private Sub Verlaengern()
        Dim ErrCode As Integer
        Dim Lizenz As New Class_Lizenz

        ' This repeats the start-up sequence of Class_Lizenz so that the library is initialised
        ' with the same key and verified before any reset. A DLL mismatch or a changed system date
        ' ends the process.
        sevLock_Init("Caldaro Vellavo", "", Lizenz.GetLicKey)
        If sevLock_VerifyDLL() <> Lizenz.GetVerifyKey Then
            'Konstante ist Verify_Key aus Registrierungstool, bitte nicht verändern!
            MessageBox.Show("Ungültige Sicherungs-DLL !!!", "Sharewareprüfung", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Lizenz = Nothing
            End
        End If
        Lizenz = Nothing

        If sevLock_StartUp(PRNr) = 0 Then
            ErrCode = sevLock_LastErrorCode()
            If ErrCode = eErrorCode.ErrorCode_SystemDateChanged Then
                MessageBox.Show("Systemdatum wurde verändert. Verlängerung fehlgeschlagen.", "Fehlerhinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End If
        End If
        ' The extension goes on only for an unregistered copy whose trial has expired. In every
        ' other case the user gets a notice and nothing is changed.
        If sevLock_IsRegistered() = 1 Then
            MessageBox.Show("Programm ist bereits registriert", "ELRADOR-Software")
            ' Registrierter Kunde darf nicht zu günstig die Programmversion verlängern ;-)
            Exit Sub
        End If
        If sevLock_HasExpired() = 0 Then
            MessageBox.Show("Testzeitraum ist noch nicht abgelaufen." & vbNewLine & "Die Verlängerung ist nur möglich, wenn die Testphase abgelaufen ist.", "ELRADOR-Software")
            Exit Sub
        End If
        ' If ResetData fails, the expired flag stays set. Only the RestartExceeded code gets its
        ' own message; any other failure returns silently.
        If sevLock_ResetData(256, 2) = 0 Then
            ' Falls ErrorCode_RestartExceeded, wird weitere Verlängerung verhindert
            If sevLock_LastErrorCode() = eErrorCode.ErrorCode_RestartExceeded Then
                MessageBox.Show("Der Testzeitraum kann nicht weiter verlängert werden!", "Organizer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End If
        ' Clearing the expired flag completes the extension. The form then relabels its close
        ' button and hides the extension button, so the step cannot be repeated in this dialog.
        sevLock_SetExpired(0)
        MessageBox.Show("Der Testzeitraum wurde erfolgreich verlängert.", "Organizer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        but_beenden.Text = "weiter testen"
        Label1.Text = vbCrLf & "Testzeitraum verlängert" & vbCrLf & vbCrLf
        But_Verlaengerung.Visible = False
    End Sub

End Class
