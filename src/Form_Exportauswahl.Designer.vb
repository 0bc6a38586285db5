<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Exportauswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Exportauswahl))
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.but_PDF1 = New System.Windows.Forms.Button()
        Me.but_PDF2 = New System.Windows.Forms.Button()
        Me.but_XLS1 = New System.Windows.Forms.Button()
        Me.but_XLS2 = New System.Windows.Forms.Button()
        Me.rad_heute = New System.Windows.Forms.RadioButton()
        Me.rad_morgen = New System.Windows.Forms.RadioButton()
        Me.rad_Woche = New System.Windows.Forms.RadioButton()
        Me.rad_Monat = New System.Windows.Forms.RadioButton()
        Me.GroupBoxZeitraum = New System.Windows.Forms.GroupBox()
        Me.Rad_Zeitraum = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_Bis = New System.Windows.Forms.DateTimePicker()
        Me.dtp_von = New System.Windows.Forms.DateTimePicker()
        Me.DTP_Jahr = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxZeitraum.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(169, 311)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 6
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_PDF1
        '
        Me.but_PDF1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PDF1.Image = CType(resources.GetObject("but_PDF1.Image"), System.Drawing.Image)
        Me.but_PDF1.Location = New System.Drawing.Point(3, 3)
        Me.but_PDF1.Name = "but_PDF1"
        Me.but_PDF1.Size = New System.Drawing.Size(111, 81)
        Me.but_PDF1.TabIndex = 11
        Me.but_PDF1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_PDF1.UseVisualStyleBackColor = True
        '
        'but_PDF2
        '
        Me.but_PDF2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PDF2.Image = CType(resources.GetObject("but_PDF2.Image"), System.Drawing.Image)
        Me.but_PDF2.Location = New System.Drawing.Point(3, 90)
        Me.but_PDF2.Name = "but_PDF2"
        Me.but_PDF2.Size = New System.Drawing.Size(111, 81)
        Me.but_PDF2.TabIndex = 12
        Me.but_PDF2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_PDF2.UseVisualStyleBackColor = True
        '
        'but_XLS1
        '
        Me.but_XLS1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_XLS1.Image = CType(resources.GetObject("but_XLS1.Image"), System.Drawing.Image)
        Me.but_XLS1.Location = New System.Drawing.Point(120, 3)
        Me.but_XLS1.Name = "but_XLS1"
        Me.but_XLS1.Size = New System.Drawing.Size(111, 81)
        Me.but_XLS1.TabIndex = 13
        Me.but_XLS1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_XLS1.UseVisualStyleBackColor = True
        '
        'but_XLS2
        '
        Me.but_XLS2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_XLS2.Image = CType(resources.GetObject("but_XLS2.Image"), System.Drawing.Image)
        Me.but_XLS2.Location = New System.Drawing.Point(120, 90)
        Me.but_XLS2.Name = "but_XLS2"
        Me.but_XLS2.Size = New System.Drawing.Size(111, 81)
        Me.but_XLS2.TabIndex = 14
        Me.but_XLS2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_XLS2.UseVisualStyleBackColor = True
        '
        'rad_heute
        '
        Me.rad_heute.AutoSize = True
        Me.rad_heute.Checked = True
        Me.rad_heute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_heute.Location = New System.Drawing.Point(8, 19)
        Me.rad_heute.Name = "rad_heute"
        Me.rad_heute.Size = New System.Drawing.Size(52, 17)
        Me.rad_heute.TabIndex = 15
        Me.rad_heute.TabStop = True
        Me.rad_heute.Text = "heute"
        Me.rad_heute.UseVisualStyleBackColor = True
        '
        'rad_morgen
        '
        Me.rad_morgen.AutoSize = True
        Me.rad_morgen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_morgen.Location = New System.Drawing.Point(8, 42)
        Me.rad_morgen.Name = "rad_morgen"
        Me.rad_morgen.Size = New System.Drawing.Size(60, 17)
        Me.rad_morgen.TabIndex = 16
        Me.rad_morgen.Text = "morgen"
        Me.rad_morgen.UseVisualStyleBackColor = True
        '
        'rad_Woche
        '
        Me.rad_Woche.AutoSize = True
        Me.rad_Woche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Woche.Location = New System.Drawing.Point(8, 65)
        Me.rad_Woche.Name = "rad_Woche"
        Me.rad_Woche.Size = New System.Drawing.Size(59, 17)
        Me.rad_Woche.TabIndex = 17
        Me.rad_Woche.Text = "7 Tage"
        Me.rad_Woche.UseVisualStyleBackColor = True
        '
        'rad_Monat
        '
        Me.rad_Monat.AutoSize = True
        Me.rad_Monat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Monat.Location = New System.Drawing.Point(8, 88)
        Me.rad_Monat.Name = "rad_Monat"
        Me.rad_Monat.Size = New System.Drawing.Size(64, 17)
        Me.rad_Monat.TabIndex = 18
        Me.rad_Monat.Text = "1 Monat"
        Me.rad_Monat.UseVisualStyleBackColor = True
        '
        'GroupBoxZeitraum
        '
        Me.GroupBoxZeitraum.Controls.Add(Me.Rad_Zeitraum)
        Me.GroupBoxZeitraum.Controls.Add(Me.Label2)
        Me.GroupBoxZeitraum.Controls.Add(Me.Label1)
        Me.GroupBoxZeitraum.Controls.Add(Me.dtp_Bis)
        Me.GroupBoxZeitraum.Controls.Add(Me.dtp_von)
        Me.GroupBoxZeitraum.Controls.Add(Me.rad_heute)
        Me.GroupBoxZeitraum.Controls.Add(Me.rad_Monat)
        Me.GroupBoxZeitraum.Controls.Add(Me.rad_Woche)
        Me.GroupBoxZeitraum.Controls.Add(Me.rad_morgen)
        Me.GroupBoxZeitraum.Controls.Add(Me.DTP_Jahr)
        Me.GroupBoxZeitraum.Location = New System.Drawing.Point(10, 12)
        Me.GroupBoxZeitraum.Name = "GroupBoxZeitraum"
        Me.GroupBoxZeitraum.Size = New System.Drawing.Size(234, 112)
        Me.GroupBoxZeitraum.TabIndex = 20
        Me.GroupBoxZeitraum.TabStop = False
        Me.GroupBoxZeitraum.Text = "für"
        '
        'Rad_Zeitraum
        '
        Me.Rad_Zeitraum.AutoSize = True
        Me.Rad_Zeitraum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Zeitraum.Location = New System.Drawing.Point(102, 19)
        Me.Rad_Zeitraum.Name = "Rad_Zeitraum"
        Me.Rad_Zeitraum.Size = New System.Drawing.Size(69, 17)
        Me.Rad_Zeitraum.TabIndex = 21
        Me.Rad_Zeitraum.Text = "Zeitraum:"
        Me.Rad_Zeitraum.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(99, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "bis"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(99, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "von"
        '
        'dtp_Bis
        '
        Me.dtp_Bis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Bis.Location = New System.Drawing.Point(135, 66)
        Me.dtp_Bis.Name = "dtp_Bis"
        Me.dtp_Bis.Size = New System.Drawing.Size(85, 20)
        Me.dtp_Bis.TabIndex = 19
        '
        'dtp_von
        '
        Me.dtp_von.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_von.Location = New System.Drawing.Point(135, 40)
        Me.dtp_von.Name = "dtp_von"
        Me.dtp_von.Size = New System.Drawing.Size(85, 20)
        Me.dtp_von.TabIndex = 19
        '
        'DTP_Jahr
        '
        Me.DTP_Jahr.CustomFormat = "yyyy"
        Me.DTP_Jahr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Jahr.Location = New System.Drawing.Point(51, 17)
        Me.DTP_Jahr.MaxDate = New Date(2100, 1, 1, 0, 0, 0, 0)
        Me.DTP_Jahr.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        Me.DTP_Jahr.Name = "DTP_Jahr"
        Me.DTP_Jahr.ShowUpDown = True
        Me.DTP_Jahr.Size = New System.Drawing.Size(56, 20)
        Me.DTP_Jahr.TabIndex = 22
        Me.DTP_Jahr.Value = New Date(2001, 1, 1, 0, 0, 0, 0)
        Me.DTP_Jahr.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.but_PDF1)
        Me.Panel1.Controls.Add(Me.but_XLS1)
        Me.Panel1.Controls.Add(Me.but_XLS2)
        Me.Panel1.Controls.Add(Me.but_PDF2)
        Me.Panel1.Location = New System.Drawing.Point(10, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 175)
        Me.Panel1.TabIndex = 21
        '
        'Form_Exportauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(251, 336)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBoxZeitraum)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Exportauswahl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Export-Auswahl"
        Me.GroupBoxZeitraum.ResumeLayout(False)
        Me.GroupBoxZeitraum.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_PDF1 As System.Windows.Forms.Button
    Friend WithEvents but_PDF2 As System.Windows.Forms.Button
    Friend WithEvents but_XLS1 As System.Windows.Forms.Button
    Friend WithEvents but_XLS2 As System.Windows.Forms.Button
    Friend WithEvents rad_heute As System.Windows.Forms.RadioButton
    Friend WithEvents rad_morgen As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Woche As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Monat As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxZeitraum As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_von As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_Bis As System.Windows.Forms.DateTimePicker
    Friend WithEvents Rad_Zeitraum As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DTP_Jahr As System.Windows.Forms.DateTimePicker
End Class
