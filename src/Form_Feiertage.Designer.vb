<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Feiertage
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LiV_Liste = New System.Windows.Forms.ListView
        Me.but_neu = New System.Windows.Forms.Button
        Me.but_aendern = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_anzeigen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LiV_Liste
        '
        Me.LiV_Liste.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Liste.Location = New System.Drawing.Point(12, 12)
        Me.LiV_Liste.MultiSelect = False
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(660, 480)
        Me.LiV_Liste.TabIndex = 0
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'but_neu
        '
        Me.but_neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_neu.Location = New System.Drawing.Point(684, 12)
        Me.but_neu.Name = "but_neu"
        Me.but_neu.Size = New System.Drawing.Size(100, 24)
        Me.but_neu.TabIndex = 1
        Me.but_neu.Text = "Neu anlegen"
        Me.but_neu.UseVisualStyleBackColor = True
        '
        'but_aendern
        '
        Me.but_aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_aendern.Location = New System.Drawing.Point(684, 42)
        Me.but_aendern.Name = "but_aendern"
        Me.but_aendern.Size = New System.Drawing.Size(100, 24)
        Me.but_aendern.TabIndex = 2
        Me.but_aendern.Text = "Ändern"
        Me.but_aendern.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(684, 72)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(100, 24)
        Me.but_loeschen.TabIndex = 3
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_anzeigen
        '
        Me.but_anzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_anzeigen.Location = New System.Drawing.Point(684, 102)
        Me.but_anzeigen.Name = "but_anzeigen"
        Me.but_anzeigen.Size = New System.Drawing.Size(100, 24)
        Me.but_anzeigen.TabIndex = 4
        Me.but_anzeigen.Text = "Anzeigen"
        Me.but_anzeigen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(12, 500)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(660, 40)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Geänderte Feiertage werden beim Verlassen dieser Registerkarte in den Kalender übernommen."
        '
        'Form_Feiertage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(796, 550)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.but_anzeigen)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_aendern)
        Me.Controls.Add(Me.but_neu)
        Me.Controls.Add(Me.LiV_Liste)
        Me.Name = "Form_Feiertage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Feiertage"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents but_neu As System.Windows.Forms.Button
    Friend WithEvents but_aendern As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_anzeigen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
