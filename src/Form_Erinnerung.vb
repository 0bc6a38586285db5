Public Class Form_Erinnerung

    Private resultMinuten As Integer

    ''' <summary>
    ''' Gibt die Anzahl der Minuten, die wieder erinnert werden soll, zurück.
    ''' </summary>
    ''' <returns>Integer - Anzahl der Minuten</returns>
    Public ReadOnly Property GetMinuten() As Integer
        Get
            Return resultMinuten
        End Get
    End Property

    ''' <summary>
    ''' Die Erinnerung wird sofort abgebrochen und kommt nicht wieder
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Zero means no further reminder.
        resultMinuten = 0
        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub

    ''' <summary>
    ''' Verzögert die Erinnerung
    ''' </summary>
    Private Sub but_wieder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_wieder.Click

        ' Items must keep the pattern of a two-character number, a space, then the unit letter at
        ' index 3. For example, " 2 Stunden" gives 2 * 60 = 120.
        If com_Zeitraum.Text.Substring(3, 1).ToLower = "m" Then
            resultMinuten = CInt(com_Zeitraum.Text.Substring(0, 2))
        End If

        If com_Zeitraum.Text.Substring(3, 1).ToLower = "s" Then
            resultMinuten = CInt(com_Zeitraum.Text.Substring(0, 2)) * 60
        End If

        Me.Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei
    End Sub

    Private Sub Form_Erinnerung_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Preselects the first item so Text is never empty when snoozing.
        com_Zeitraum.SelectedIndex = 0
    End Sub

End Class
