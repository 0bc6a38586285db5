Public Class Form_Rollenwahl


    ''' <summary>
    ''' Closing ends a modal ShowDialog while the form and ComboBox1 stay usable.
    ''' </summary>
    Private Sub but_schliessen_Click(sender As System.Object, e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub
End Class
