''' <summary>
''' Startbild mit Lizenznehmer und Statuszeile; Schliessen blendet es aus, ohne den Start aufzuhalten.
''' </summary>
Public Class Form_Splash

    Private Schritte As Integer = 1
    Private Rest As Integer = 0

    Public Sub New()
        InitializeComponent()
        lbl_Version.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Public Sub ZeigeText(ByVal Text As String)
        lbl_Status.Text = Text
        Me.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Blendet das Fenster in Anzahl Schritten zu je 50 ms aus und schließt es dann.
    ''' </summary>
    Public Sub Schliessen(ByVal Anzahl As Integer)
        Schritte = Math.Max(Anzahl, 1)
        Rest = Schritte
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Rest -= 1
        If Rest > 0 Then
            Me.Opacity = Rest / Schritte
        Else
            Timer1.Stop()
            Me.Hide()
            Me.Close()
        End If
    End Sub

End Class
