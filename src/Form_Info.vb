''' <summary>
''' Info-Fenster an einer Bildschirmposition; schließt mit einem Klick oder Escape.
''' </summary>
Public Class Form_Info

    ''' <summary>
    ''' x and y are desktop coordinates for the window's top-left corner; the size defaults to 300
    ''' by 150. ShowDialog makes Aufruf return only after the window closes.
    ''' </summary>
    Public Sub Aufruf(ByVal x As Integer, ByVal y As Integer, ByVal Ueberschrift As String, ByVal sText As String, Optional ByVal Breite As Integer = 300, Optional ByVal Hoehe As Integer = 150)
        Me.SetDesktopLocation(x, y)
        Me.Size = New Size(Breite, Hoehe)
        lbl_Ueberschrift.Text = Ueberschrift
        RichTextBox1.Text = sText
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' A click on the heading or on the text closes the window.
    ''' </summary>
    Private Sub Schliessen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click, lbl_Ueberschrift.Click
        Me.Close()
    End Sub

    Private Sub Form_Info_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, RichTextBox1.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
