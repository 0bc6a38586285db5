Public Class Form_PW
    ''' <summary>
    ''' Stays "c" unless OK is pressed. Closing a dialog keeps the form, so Result stays readable.
    ''' </summary>
    Public Result As String = "c"
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Me.Result = "ok"
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Me.Result = "c"
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub
End Class
