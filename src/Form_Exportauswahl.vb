''' <summary>
''' A modal dialog that records which export button the user pressed as a short code ("pdf1",
''' "pdf2", "xls1", "xls2", or "c" for cancel), which the caller reads through Get_Result after
''' ShowDialog returns. Each button stores its code and then closes the dialog by setting
''' DialogResult. On load, the form shrinks when the period group box is hidden or both second-row
''' buttons are disabled, so the caller must set those states before showing it. Every period radio
''' button routes to Zeitwahl, which fills the from and to date pickers.
''' </summary>
Public Class Form_Exportauswahl
    ''' <summary>
    ''' Starts empty, so Get_Result returns "" if the dialog is closed without pressing any button,
    ''' for example from the title bar.
    ''' </summary>
    Dim Result As String = ""
    Private Sub Form_Exportauswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With the period box hidden, the panel moves to the top-left corner and the form loses a
        ' fixed 120 pixels to close the gap.
        If GroupBoxZeitraum.Visible = False Then
            With Panel1
                .SetBounds(10, 10, .Width, .Height)
            End With
            Me.Height = Me.Height - 120
        End If

        ' The second button row is dropped only when both of its buttons are disabled, removing
        ' exactly one button height from both the form and the panel.
        If but_PDF2.Enabled = False And but_XLS2.Enabled = False Then
            Me.Height = Me.Height - but_PDF2.Height
            Panel1.Height = Panel1.Height - but_PDF2.Height
            but_PDF2.Visible = False
            but_XLS2.Visible = False
        End If
    End Sub

    Private Sub but_PDF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PDF1.Click
        Result = "pdf1"
        ' Setting DialogResult ends ShowDialog as Hide did and keeps the form and its values
        ' readable; Mono re-enables the other windows only for a dialog closed this way.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub but_PDF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PDF2.Click
        Result = "pdf2"
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub but_XLS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_XLS1.Click
        Result = "xls1"
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub but_XLS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_XLS2.Click
        Result = "xls2"
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.DialogResult = DialogResult.Cancel
    End Sub
    Public ReadOnly Property Get_Result() As String
        Get
            Return Result
        End Get
    End Property

    Private Sub rad_morgen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_morgen.CheckedChanged
        Zeitwahl()
    End Sub
    Private Sub rad_Woche_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Woche.CheckedChanged
        Zeitwahl()
    End Sub
    Private Sub rad_Monat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Monat.CheckedChanged
        Zeitwahl()
    End Sub
    Private Sub rad_heute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_heute.CheckedChanged
        Zeitwahl()
    End Sub
    Private Sub Rad_Zeitraum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Zeitraum.CheckedChanged
        Zeitwahl()
    End Sub
    ''' <summary>
    ''' Switching radios raises CheckedChanged on both the old and the new button. Because the
    ''' method reads the Checked states rather than the sender, both calls give the same result. For
    ''' the week preset, a start on day 10 gives an end on day 17. The month preset uses AddMonths,
    ''' so a start on the 31st ends on the last day of a shorter month.
    ''' </summary>
    Private Sub Zeitwahl()
        If rad_heute.Checked = True Then
            dtp_von.Value = Today
            dtp_Bis.Value = Today
            dtp_von.Enabled = False
            dtp_Bis.Enabled = False
        End If
        If rad_morgen.Checked = True Then
            dtp_von.Value = Today.AddDays(1)
            dtp_Bis.Value = Today.AddDays(1)
            dtp_von.Enabled = False
            dtp_Bis.Enabled = False
        End If
        If rad_Woche.Checked = True Then
            dtp_von.Value = Today
            dtp_Bis.Value = Today.AddDays(7)
            dtp_von.Enabled = False
            dtp_Bis.Enabled = False
        End If
        If rad_Monat.Checked = True Then
            dtp_von.Value = Today
            dtp_Bis.Value = Today.AddMonths(1)
            dtp_von.Enabled = False
            dtp_Bis.Enabled = False
        End If

        ' A custom range only unlocks the pickers and keeps whatever dates the last preset left in
        ' them.
        If Rad_Zeitraum.Checked = True Then
            dtp_von.Enabled = True
            dtp_Bis.Enabled = True
        End If
    End Sub

End Class
