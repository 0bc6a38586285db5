''' <summary>
''' Kurzer Hinweis, der sich nach der angegebenen Zeit selbst schließt. Aufruf wartet bis dahin.
''' </summary>
Public Class Form_Kurzhinweis

    Public Sub Aufruf(ByVal Text As String, ByVal Sekunden As Integer)
        Label1.Text = Text
        Timer1.Interval = Math.Max(Sekunden, 1) * 1000
        Timer1.Start()
        Me.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Close()
    End Sub

End Class
