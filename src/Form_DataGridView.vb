''' <summary>
''' Displays a given DataView or DataTable in a grid; controls are built before binding, and the
''' close button closes the form.
''' </summary>
Public Class Form_DataGridView
    Public Sub New(ByVal dv As DataView)
        InitializeComponent()
        DataGridView1.DataSource = dv
    End Sub
    Public Sub New(ByVal DT As DataTable)
        InitializeComponent()
        DataGridView1.DataSource = DT
    End Sub
    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub
End Class
