<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Urlaubsliste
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Urlaubsliste))
        Me.rad_KalJahr = New System.Windows.Forms.RadioButton
        Me.rad_UrlJahr = New System.Windows.Forms.RadioButton
        Me.numiJahr = New System.Windows.Forms.NumericUpDown
        Me.LiV_Liste = New System.Windows.Forms.ListView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AendernTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.but_aendern = New System.Windows.Forms.Button
        Me.but_neu = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.lbl_Summe = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_Hilfe = New System.Windows.Forms.Button
        CType(Me.numiJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rad_KalJahr
        '
        Me.rad_KalJahr.AutoSize = True
        Me.rad_KalJahr.BackColor = System.Drawing.Color.Transparent
        Me.rad_KalJahr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_KalJahr.Location = New System.Drawing.Point(135, 17)
        Me.rad_KalJahr.Name = "rad_KalJahr"
        Me.rad_KalJahr.Size = New System.Drawing.Size(97, 17)
        Me.rad_KalJahr.TabIndex = 0
        Me.rad_KalJahr.Text = "im Kalenderjahr"
        Me.rad_KalJahr.UseVisualStyleBackColor = False
        '
        'rad_UrlJahr
        '
        Me.rad_UrlJahr.AutoSize = True
        Me.rad_UrlJahr.BackColor = System.Drawing.Color.Transparent
        Me.rad_UrlJahr.Checked = True
        Me.rad_UrlJahr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_UrlJahr.Location = New System.Drawing.Point(21, 17)
        Me.rad_UrlJahr.Name = "rad_UrlJahr"
        Me.rad_UrlJahr.Size = New System.Drawing.Size(93, 17)
        Me.rad_UrlJahr.TabIndex = 1
        Me.rad_UrlJahr.TabStop = True
        Me.rad_UrlJahr.Text = "für Urlaubsjahr"
        Me.rad_UrlJahr.UseVisualStyleBackColor = False
        '
        'numiJahr
        '
        Me.numiJahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numiJahr.Location = New System.Drawing.Point(255, 16)
        Me.numiJahr.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numiJahr.Minimum = New Decimal(New Integer() {2001, 0, 0, 0})
        Me.numiJahr.Name = "numiJahr"
        Me.numiJahr.Size = New System.Drawing.Size(60, 21)
        Me.numiJahr.TabIndex = 2
        Me.numiJahr.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'LiV_Liste
        '
        Me.LiV_Liste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LiV_Liste.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Liste.Location = New System.Drawing.Point(12, 48)
        Me.LiV_Liste.MultiSelect = False
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(334, 261)
        Me.LiV_Liste.TabIndex = 4
        Me.LiV_Liste.TabStop = False
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AendernTSMI, Me.NeuAnlegenTSMI})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(168, 48)
        '
        'AendernTSMI
        '
        Me.AendernTSMI.Image = CType(resources.GetObject("AendernTSMI.Image"), System.Drawing.Image)
        Me.AendernTSMI.Name = "AendernTSMI"
        Me.AendernTSMI.Size = New System.Drawing.Size(167, 22)
        Me.AendernTSMI.Text = "Anzeigen Ändern"
        '
        'NeuAnlegenTSMI
        '
        Me.NeuAnlegenTSMI.Image = CType(resources.GetObject("NeuAnlegenTSMI.Image"), System.Drawing.Image)
        Me.NeuAnlegenTSMI.Name = "NeuAnlegenTSMI"
        Me.NeuAnlegenTSMI.Size = New System.Drawing.Size(167, 22)
        Me.NeuAnlegenTSMI.Text = "Neu anlegen"
        '
        'but_aendern
        '
        Me.but_aendern.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.but_aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_aendern.Location = New System.Drawing.Point(355, 125)
        Me.but_aendern.Name = "but_aendern"
        Me.but_aendern.Size = New System.Drawing.Size(75, 41)
        Me.but_aendern.TabIndex = 3
        Me.but_aendern.Text = "ändern löschen"
        Me.but_aendern.UseVisualStyleBackColor = True
        '
        'but_neu
        '
        Me.but_neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_neu.Location = New System.Drawing.Point(355, 215)
        Me.but_neu.Name = "but_neu"
        Me.but_neu.Size = New System.Drawing.Size(75, 30)
        Me.but_neu.TabIndex = 4
        Me.but_neu.Text = "neu"
        Me.but_neu.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(353, 315)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_schliessen.TabIndex = 5
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'lbl_Summe
        '
        Me.lbl_Summe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Summe.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Summe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Summe.Location = New System.Drawing.Point(63, 316)
        Me.lbl_Summe.Name = "lbl_Summe"
        Me.lbl_Summe.Size = New System.Drawing.Size(252, 21)
        Me.lbl_Summe.TabIndex = 8
        Me.lbl_Summe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(47, 315)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(299, 23)
        Me.Label1.TabIndex = 9
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "galroto.chm"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 315)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 626
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Form_Urlaubsliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(442, 346)
        Me.Controls.Add(Me.lbl_Summe)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_neu)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.but_aendern)
        Me.Controls.Add(Me.LiV_Liste)
        Me.Controls.Add(Me.numiJahr)
        Me.Controls.Add(Me.rad_UrlJahr)
        Me.Controls.Add(Me.rad_KalJahr)
        Me.Controls.Add(Me.Label1)
        Me.HelpProvider1.SetHelpKeyword(Me, "urlaub.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(450, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 380)
        Me.Name = "Form_Urlaubsliste"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Urlaub"
        CType(Me.numiJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rad_KalJahr As System.Windows.Forms.RadioButton
    Friend WithEvents rad_UrlJahr As System.Windows.Forms.RadioButton
    Friend WithEvents numiJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents but_aendern As System.Windows.Forms.Button
    Friend WithEvents but_neu As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents lbl_Summe As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AendernTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuAnlegenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
End Class
