Public Class Form_PW2
    ''' <summary>
    ''' Stays "c" unless OK passes both checks, so closing the dialog any other way also reports a
    ''' cancel.
    ''' </summary>
    Public Result As String = "c"

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Me.Result = "c"
        Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If txt_PW1.Text <> txt_PW2.Text Then
            MessageBox.Show("Die Eingaben stimmen nicht überein." & vbNewLine & "Bitte wiederholen Sie die Eingabe.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_PW1.Text = ""
            txt_PW2.Text = ""
            txt_PW1.Focus()
        ElseIf Trim(txt_PW1.Text) = "" Then
            MessageBox.Show("Leere Passwörter oder nur Leerzeichen sind nicht erlaubt." & vbNewLine & "Bitte wiederholen Sie die Eingabe.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txt_PW1.Text = ""
            txt_PW2.Text = ""
            txt_PW1.Focus()
        Else
            Me.Result = "ok"
            Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)
        End If
    End Sub

End Class
