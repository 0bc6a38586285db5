Public Class Form_JahrInfo
    ''' <summary>
    ''' The today label keeps its designer yellow; only these three use shared day colours.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LabelcolorFeiertag.BackColor = colorFeiertag
        LabelcolorUrlaub.BackColor = colorUrlaub
        LabelcolorSaSo.BackColor = colorSaSo
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
