''' <summary>
''' Asks the user to pick one of two buttons and stores the answer in the public Serie flag, which
''' only but_Serie sets True. A one-second timer counts down, and if nothing is clicked it closes
''' the form with Serie False.
''' </summary>
Public Class Form_WHAbfrage
    Inherits System.Windows.Forms.Form
    Public Serie As Boolean = False
    Private Sekunden As Integer = 0
    Private Sub Form_WHAbfrage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Interval = 1000 'ms
        ' Starts at 10, as the label shows, and drops by one per 1000 ms tick, so the dialog
        ' closes after about ten seconds.
        Me.Sekunden = 10
        ' The label stays blank until the first tick, which shows 9.
        Me.lbl_sekunden.Text = ""
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Sekunden -= 1
        Me.lbl_sekunden.Text = Me.Sekunden.ToString
        If Me.Sekunden <= 0 Then
            Timer1.Stop()
            Timer1.Dispose()
            ' A timeout gives the same result as clicking but_Termin.
            Serie = False
            Me.Close()
        End If

    End Sub

    Private Sub but_Termin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Termin.Click
        Serie = False
        Timer1.Stop()
        Timer1.Dispose()
        Me.Close()
    End Sub

    Private Sub but_Serie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Serie.Click
        ' Every close path stops and disposes the timer first, so no tick fires after closing.
        Serie = True
        Timer1.Stop()
        Timer1.Dispose()
        Me.Close()
    End Sub
End Class
