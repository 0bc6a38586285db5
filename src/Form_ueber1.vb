Imports System.Windows.Forms

Public Class Form_ueber1

    Private Sub Form_InfoUeber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Programm und Dateiversion ausgeben
        lbl_PB.Text = My.Application.Info.Title
        Me.lbl_Programm.Text = My.Application.Info.Title
        ' Version.ToString gives all four parts, e.g. 1.2.0.5.
        Me.lbl_FullVersion.Text = My.Application.Info.Version.ToString
        'Copyright-Infos eintragen
        Me.Label_Copyright.Text = My.Application.Info.Copyright

        'Firmenname aus der Registrierung auslesen und eintragen
        If Lizenz.sevLock_IsRegistered() = 0 Then
            ' A result of 0 from the license check means unregistered, so the trial text is shown.
            lbl_Name.Text = "Testversion"
        Else
            ' Any nonzero result counts as registered, and the user name from the license data
            ' follows the fixed prefix.
            lbl_Name.Text = "Lizenziert für " & Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
        End If

    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click
        Me.Close()
    End Sub

    '============== URL anklicken und Browser aufrufen ============
    Private Sub LinkLabel_url_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_url.LinkClicked
        Try
            Starten("http://www.elrador.de")
            ' Only set once Starten returns without throwing, so a failed launch leaves the link
            ' unvisited.
            LinkLabel_url.LinkVisited = True
        Catch ex As Exception
            class_Fehler.Fehler(ex)
        End Try
    End Sub

    '============== EMail anklicken und Outlook / Outlook Express aufrufen ===========
    Private Sub LinkLabel_mail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_mail.LinkClicked
        Try
            Starten("mailto:info@elrador.de")
            LinkLabel_mail.LinkVisited = True
        Catch ex As Exception
            class_Fehler.Fehler(ex)
        End Try
    End Sub

End Class
