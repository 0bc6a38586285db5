''' <summary>
''' Zeichnet die obere Symbolleiste des Hauptfensters mit dem Farbverlauf des Auswahlmenüs.
''' </summary>
Public Class MyRenderer
    Inherits ToolStripProfessionalRenderer

    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
        If e.AffectedBounds.Width > 0 AndAlso e.AffectedBounds.Height > 0 Then
            Using br As New Drawing2D.LinearGradientBrush(e.AffectedBounds, Color.FromArgb(223, 236, 254), Color.FromArgb(147, 188, 230), 90)
                e.Graphics.FillRectangle(br, e.AffectedBounds)
            End Using
        End If
    End Sub

End Class
