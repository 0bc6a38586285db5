<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Notiz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Notiz))
        Me.txt_Stichwort = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Datum = New System.Windows.Forms.Label
        Me.But_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_PDF = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.labelAZ = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.LabelKlickFormat = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Form_rtf1 = New Organizer.Form_rtf
        Me.SuspendLayout()
        '
        'txt_Stichwort
        '
        Me.txt_Stichwort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Stichwort.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Stichwort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Stichwort.Location = New System.Drawing.Point(12, 30)
        Me.txt_Stichwort.MaxLength = 100
        Me.txt_Stichwort.Name = "txt_Stichwort"
        Me.txt_Stichwort.Size = New System.Drawing.Size(640, 21)
        Me.txt_Stichwort.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Suchbegriffe, Stichwörter:"
        '
        'lbl_Datum
        '
        Me.lbl_Datum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Datum.Location = New System.Drawing.Point(481, 14)
        Me.lbl_Datum.Name = "lbl_Datum"
        Me.lbl_Datum.Size = New System.Drawing.Size(171, 13)
        Me.lbl_Datum.TabIndex = 3
        Me.lbl_Datum.Text = "letzte Änderung: 00.00.0000"
        Me.lbl_Datum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_Abbrechen
        '
        Me.But_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Abbrechen.Location = New System.Drawing.Point(577, 504)
        Me.But_Abbrechen.Name = "But_Abbrechen"
        Me.But_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.But_Abbrechen.TabIndex = 3
        Me.But_Abbrechen.Text = "Abbrechen"
        Me.But_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(496, 504)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 2
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_PDF
        '
        Me.but_PDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_PDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PDF.Location = New System.Drawing.Point(289, 504)
        Me.but_PDF.Name = "but_PDF"
        Me.but_PDF.Size = New System.Drawing.Size(104, 23)
        Me.but_PDF.TabIndex = 8
        Me.but_PDF.TabStop = False
        Me.but_PDF.Text = "PDF  |  drucken"
        Me.but_PDF.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_Loeschen.Location = New System.Drawing.Point(47, 504)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(76, 23)
        Me.but_Loeschen.TabIndex = 9
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(496, 479)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(156, 19)
        Me.lbl_Loeschfrage.TabIndex = 37
        Me.lbl_Loeschfrage.Text = "wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Loeschfrage.Visible = False
        '
        'labelAZ
        '
        Me.labelAZ.AutoSize = True
        Me.labelAZ.Location = New System.Drawing.Point(200, 14)
        Me.labelAZ.Name = "labelAZ"
        Me.labelAZ.Size = New System.Drawing.Size(97, 13)
        Me.labelAZ.TabIndex = 38
        Me.labelAZ.Text = "noch Zeichen: 100"
        Me.labelAZ.Visible = False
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
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 504)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 624
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'LabelKlickFormat
        '
        Me.LabelKlickFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelKlickFormat.Location = New System.Drawing.Point(12, 51)
        Me.LabelKlickFormat.Name = "LabelKlickFormat"
        Me.LabelKlickFormat.Size = New System.Drawing.Size(640, 18)
        Me.LabelKlickFormat.TabIndex = 625
        Me.ToolTip1.SetToolTip(Me.LabelKlickFormat, "Hier klicken um Format-Symbolleiste einzublenden")
        '
        'Form_rtf1
        '
        Me.Form_rtf1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form_rtf1.BackColor = System.Drawing.SystemColors.Control
        Me.Form_rtf1.Location = New System.Drawing.Point(12, 69)
        '
        'Form_rtf1.MyToolBar
        '
        Me.Form_rtf1.MyToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Form_rtf1.MyToolBar.Location = New System.Drawing.Point(0, 0)
        Me.Form_rtf1.MyToolBar.Name = "ToolStrip1"
        Me.Form_rtf1.MyToolBar.Size = New System.Drawing.Size(640, 25)
        Me.Form_rtf1.MyToolBar.TabIndex = 0
        Me.Form_rtf1.MyToolBar.Text = "ToolStrip1"
        Me.Form_rtf1.Name = "Form_rtf1"
        Me.Form_rtf1.Size = New System.Drawing.Size(640, 429)
        Me.Form_rtf1.TabIndex = 1
        '
        'Form_Notiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 532)
        Me.Controls.Add(Me.LabelKlickFormat)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.labelAZ)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_PDF)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.But_Abbrechen)
        Me.Controls.Add(Me.lbl_Datum)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Stichwort)
        Me.Controls.Add(Me.Form_rtf1)
        Me.HelpProvider1.SetHelpKeyword(Me, "notizen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(593, 200)
        Me.Name = "Form_Notiz"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Notiz"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Stichwort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Datum As System.Windows.Forms.Label
    Friend WithEvents But_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_PDF As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents labelAZ As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Form_rtf1 As Organizer.Form_rtf
    Friend WithEvents LabelKlickFormat As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
