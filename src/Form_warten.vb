''' <summary>
''' Shows a wait message; the constructor and Ende pump pending messages so the window appears and
''' vanishes before work continues.
''' </summary>
Public Class Form_warten

    Public Sub New(ByVal s As String)
        MyBase.New()
        InitializeComponent()
        Me.Label1.Text = s
        Application.DoEvents()
    End Sub

    Public Sub neuerText(ByVal s As String)
        Me.Label1.Text = s
    End Sub

    Public Sub Ende()
        Application.DoEvents()
        Me.Close()
        Me.Dispose()
        Application.DoEvents()
    End Sub

End Class
