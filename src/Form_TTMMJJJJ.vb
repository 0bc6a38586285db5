Option Strict Off
Option Explicit On

Partial Public Class Form_TTMMJJJJ
    Public datum As Date
    Dim tb As TextBox
    Dim sDsave As String
    Dim farbe As Color
    Dim Art As Char

    Public Sub New()
        InitializeComponent()
        AddHandler but_OK.Click, AddressOf but_OK_Click
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' tb, sDsave and farbe must be set before Cancel is clicked, or this throws.
        tb.Text = sDsave
        tb.BackColor = farbe
        tb.Focus()
        Me.Close()
    End Sub

End Class
