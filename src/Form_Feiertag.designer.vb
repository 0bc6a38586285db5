<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Feiertag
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
        Me.txt_Feiertag = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rad_Tag = New System.Windows.Forms.RadioButton
        Me.rad_Ostern = New System.Windows.Forms.RadioButton
        Me.txttTagImJahr = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.numiTageNachOstern = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.rad_Rechnen = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chk_aktiv = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chk_arbeitsfrei = New System.Windows.Forms.CheckBox
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.comiLand = New System.Windows.Forms.ComboBox
        Me.but_allewaehlen = New System.Windows.Forms.Button
        Me.but_abwaehlen = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.LiV_BL = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Dat_GueltigAb = New System.Windows.Forms.DateTimePicker
        Me.Dat_gueltigBis = New System.Windows.Forms.DateTimePicker
        CType(Me.numiTageNachOstern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_Feiertag
        '
        Me.txt_Feiertag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Feiertag.Location = New System.Drawing.Point(138, 35)
        Me.txt_Feiertag.Name = "txt_Feiertag"
        Me.txt_Feiertag.Size = New System.Drawing.Size(195, 21)
        Me.txt_Feiertag.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Bezeichnung"
        '
        'rad_Tag
        '
        Me.rad_Tag.AutoSize = True
        Me.rad_Tag.Location = New System.Drawing.Point(9, 19)
        Me.rad_Tag.Name = "rad_Tag"
        Me.rad_Tag.Size = New System.Drawing.Size(109, 17)
        Me.rad_Tag.TabIndex = 14
        Me.rad_Tag.TabStop = True
        Me.rad_Tag.Text = "fester Tag im Jahr"
        Me.rad_Tag.UseVisualStyleBackColor = True
        '
        'rad_Ostern
        '
        Me.rad_Ostern.AutoSize = True
        Me.rad_Ostern.Location = New System.Drawing.Point(9, 42)
        Me.rad_Ostern.Name = "rad_Ostern"
        Me.rad_Ostern.Size = New System.Drawing.Size(163, 17)
        Me.rad_Ostern.TabIndex = 15
        Me.rad_Ostern.TabStop = True
        Me.rad_Ostern.Text = "Tage vor/nach Ostersonntag"
        Me.rad_Ostern.UseVisualStyleBackColor = True
        '
        'txttTagImJahr
        '
        Me.txttTagImJahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttTagImJahr.Location = New System.Drawing.Point(178, 17)
        Me.txttTagImJahr.Name = "txttTagImJahr"
        Me.txttTagImJahr.Size = New System.Drawing.Size(81, 21)
        Me.txttTagImJahr.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(265, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "TT.MM (Doppelklick)"
        '
        'numiTageNachOstern
        '
        Me.numiTageNachOstern.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numiTageNachOstern.Location = New System.Drawing.Point(178, 41)
        Me.numiTageNachOstern.Maximum = New Decimal(New Integer() {364, 0, 0, 0})
        Me.numiTageNachOstern.Minimum = New Decimal(New Integer() {364, 0, 0, -2147483648})
        Me.numiTageNachOstern.Name = "numiTageNachOstern"
        Me.numiTageNachOstern.Size = New System.Drawing.Size(81, 21)
        Me.numiTageNachOstern.TabIndex = 18
        Me.numiTageNachOstern.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(265, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "(vor = Minuszahl)"
        '
        'rad_Rechnen
        '
        Me.rad_Rechnen.AutoSize = True
        Me.rad_Rechnen.Location = New System.Drawing.Point(9, 65)
        Me.rad_Rechnen.Name = "rad_Rechnen"
        Me.rad_Rechnen.Size = New System.Drawing.Size(142, 17)
        Me.rad_Rechnen.TabIndex = 15
        Me.rad_Rechnen.TabStop = True
        Me.rad_Rechnen.Text = "sonstige Berechnungsart"
        Me.rad_Rechnen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 15)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "gültig ab"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 15)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "gültig bis"
        '
        'chk_aktiv
        '
        Me.chk_aktiv.AutoSize = True
        Me.chk_aktiv.Checked = True
        Me.chk_aktiv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_aktiv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_aktiv.Location = New System.Drawing.Point(17, 15)
        Me.chk_aktiv.Name = "chk_aktiv"
        Me.chk_aktiv.Size = New System.Drawing.Size(50, 19)
        Me.chk_aktiv.TabIndex = 0
        Me.chk_aktiv.Text = "Aktiv"
        Me.chk_aktiv.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rad_Tag)
        Me.GroupBox1.Controls.Add(Me.rad_Ostern)
        Me.GroupBox1.Controls.Add(Me.rad_Rechnen)
        Me.GroupBox1.Controls.Add(Me.txttTagImJahr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.numiTageNachOstern)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 198)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 100)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Berechnungsart"
        '
        'chk_arbeitsfrei
        '
        Me.chk_arbeitsfrei.AutoSize = True
        Me.chk_arbeitsfrei.Checked = True
        Me.chk_arbeitsfrei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_arbeitsfrei.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_arbeitsfrei.Location = New System.Drawing.Point(138, 62)
        Me.chk_arbeitsfrei.Name = "chk_arbeitsfrei"
        Me.chk_arbeitsfrei.Size = New System.Drawing.Size(140, 19)
        Me.chk_arbeitsfrei.TabIndex = 2
        Me.chk_arbeitsfrei.Text = "arbeitsfreier Feiertag"
        Me.chk_arbeitsfrei.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(10, 326)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(80, 23)
        Me.but_loeschen.TabIndex = 27
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(404, 325)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 23)
        Me.but_OK.TabIndex = 8
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(496, 325)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 23)
        Me.but_Abbrechen.TabIndex = 9
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'comiLand
        '
        Me.comiLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiLand.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiLand.FormattingEnabled = True
        Me.comiLand.Items.AddRange(New Object() {"alle Länder", "Deutschland", "Österreich", "Schweiz"})
        Me.comiLand.Location = New System.Drawing.Point(404, 12)
        Me.comiLand.Name = "comiLand"
        Me.comiLand.Size = New System.Drawing.Size(170, 22)
        Me.comiLand.TabIndex = 6
        '
        'but_allewaehlen
        '
        Me.but_allewaehlen.Location = New System.Drawing.Point(404, 278)
        Me.but_allewaehlen.Name = "but_allewaehlen"
        Me.but_allewaehlen.Size = New System.Drawing.Size(80, 23)
        Me.but_allewaehlen.TabIndex = 33
        Me.but_allewaehlen.TabStop = False
        Me.but_allewaehlen.Text = "alle wählen"
        Me.but_allewaehlen.UseVisualStyleBackColor = False
        '
        'but_abwaehlen
        '
        Me.but_abwaehlen.Location = New System.Drawing.Point(492, 278)
        Me.but_abwaehlen.Name = "but_abwaehlen"
        Me.but_abwaehlen.Size = New System.Drawing.Size(83, 23)
        Me.but_abwaehlen.TabIndex = 34
        Me.but_abwaehlen.TabStop = False
        Me.but_abwaehlen.Text = "alle abwählen"
        Me.but_abwaehlen.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(-2, 311)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(586, 2)
        Me.Label3.TabIndex = 35
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(258, 325)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Loeschfrage.TabIndex = 36
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Loeschfrage.Visible = False
        '
        'LiV_BL
        '
        Me.LiV_BL.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LiV_BL.Location = New System.Drawing.Point(404, 40)
        Me.LiV_BL.Name = "LiV_BL"
        Me.LiV_BL.Size = New System.Drawing.Size(172, 232)
        Me.LiV_BL.TabIndex = 7
        Me.LiV_BL.UseCompatibleStateImageBehavior = False
        Me.LiV_BL.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Bundesland"
        Me.ColumnHeader1.Width = 150
        '
        'Dat_GueltigAb
        '
        Me.Dat_GueltigAb.Checked = False
        Me.Dat_GueltigAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dat_GueltigAb.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dat_GueltigAb.Location = New System.Drawing.Point(138, 89)
        Me.Dat_GueltigAb.Name = "Dat_GueltigAb"
        Me.Dat_GueltigAb.ShowCheckBox = True
        Me.Dat_GueltigAb.Size = New System.Drawing.Size(123, 21)
        Me.Dat_GueltigAb.TabIndex = 37
        '
        'Dat_gueltigBis
        '
        Me.Dat_gueltigBis.Checked = False
        Me.Dat_gueltigBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dat_gueltigBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dat_gueltigBis.Location = New System.Drawing.Point(138, 115)
        Me.Dat_gueltigBis.Name = "Dat_gueltigBis"
        Me.Dat_gueltigBis.ShowCheckBox = True
        Me.Dat_gueltigBis.Size = New System.Drawing.Size(123, 21)
        Me.Dat_gueltigBis.TabIndex = 38
        '
        'Form_Feiertag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(587, 357)
        Me.Controls.Add(Me.Dat_gueltigBis)
        Me.Controls.Add(Me.Dat_GueltigAb)
        Me.Controls.Add(Me.LiV_BL)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.but_abwaehlen)
        Me.Controls.Add(Me.but_allewaehlen)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.chk_arbeitsfrei)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk_aktiv)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.comiLand)
        Me.Controls.Add(Me.txt_Feiertag)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Feiertag"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feiertag"
        CType(Me.numiTageNachOstern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Feiertag As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rad_Tag As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Ostern As System.Windows.Forms.RadioButton
    Friend WithEvents txttTagImJahr As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numiTageNachOstern As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rad_Rechnen As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chk_aktiv As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_arbeitsfrei As System.Windows.Forms.CheckBox
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents comiLand As System.Windows.Forms.ComboBox
    Friend WithEvents but_allewaehlen As System.Windows.Forms.Button
    Friend WithEvents but_abwaehlen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents LiV_BL As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Dat_GueltigAb As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dat_gueltigBis As System.Windows.Forms.DateTimePicker
End Class
