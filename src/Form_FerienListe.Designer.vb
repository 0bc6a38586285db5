<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_FerienListe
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
        Me.lbl_Hinweis = New System.Windows.Forms.Label
        Me.LiV_Liste = New System.Windows.Forms.ListView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comsBuLa = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.numiJahr = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dat_Erster = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dat_Letzter = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_Bemerkung = New System.Windows.Forms.TextBox
        Me.but_neu = New System.Windows.Forms.Button
        Me.but_speichern = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_Internet = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.numiJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Hinweis
        '
        Me.lbl_Hinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hinweis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hinweis.Location = New System.Drawing.Point(12, 8)
        Me.lbl_Hinweis.Name = "lbl_Hinweis"
        Me.lbl_Hinweis.Size = New System.Drawing.Size(772, 20)
        Me.lbl_Hinweis.TabIndex = 10
        Me.lbl_Hinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LiV_Liste
        '
        Me.LiV_Liste.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Liste.Location = New System.Drawing.Point(12, 32)
        Me.LiV_Liste.MultiSelect = False
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(772, 330)
        Me.LiV_Liste.TabIndex = 0
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.comsBuLa)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.numiJahr)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dat_Erster)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dat_Letzter)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txt_Bemerkung)
        Me.GroupBox1.Controls.Add(Me.but_neu)
        Me.GroupBox1.Controls.Add(Me.but_speichern)
        Me.GroupBox1.Controls.Add(Me.but_loeschen)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 370)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(772, 142)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ferien bearbeiten"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 23)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Bundesland"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comsBuLa
        '
        Me.comsBuLa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comsBuLa.FormattingEnabled = True
        Me.comsBuLa.Location = New System.Drawing.Point(100, 20)
        Me.comsBuLa.MaxDropDownItems = 20
        Me.comsBuLa.Name = "comsBuLa"
        Me.comsBuLa.Size = New System.Drawing.Size(180, 23)
        Me.comsBuLa.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(300, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 23)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Jahr"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numiJahr
        '
        Me.numiJahr.Location = New System.Drawing.Point(350, 21)
        Me.numiJahr.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numiJahr.Minimum = New Decimal(New Integer() {2001, 0, 0, 0})
        Me.numiJahr.Name = "numiJahr"
        Me.numiJahr.Size = New System.Drawing.Size(60, 21)
        Me.numiJahr.TabIndex = 1
        Me.numiJahr.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 23)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Bezeichnung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(100, 49)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(180, 21)
        Me.txt_Bezeichnung.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(300, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 23)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "von"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dat_Erster
        '
        Me.dat_Erster.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_Erster.Location = New System.Drawing.Point(350, 49)
        Me.dat_Erster.Name = "dat_Erster"
        Me.dat_Erster.Size = New System.Drawing.Size(105, 21)
        Me.dat_Erster.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(470, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 23)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "bis"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dat_Letzter
        '
        Me.dat_Letzter.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_Letzter.Location = New System.Drawing.Point(505, 49)
        Me.dat_Letzter.Name = "dat_Letzter"
        Me.dat_Letzter.Size = New System.Drawing.Size(105, 21)
        Me.dat_Letzter.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 23)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Bemerkung"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Bemerkung
        '
        Me.txt_Bemerkung.Location = New System.Drawing.Point(100, 77)
        Me.txt_Bemerkung.Name = "txt_Bemerkung"
        Me.txt_Bemerkung.Size = New System.Drawing.Size(510, 21)
        Me.txt_Bemerkung.TabIndex = 5
        '
        'but_neu
        '
        Me.but_neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_neu.Location = New System.Drawing.Point(100, 108)
        Me.but_neu.Name = "but_neu"
        Me.but_neu.Size = New System.Drawing.Size(84, 24)
        Me.but_neu.TabIndex = 6
        Me.but_neu.Text = "Neu"
        Me.but_neu.UseVisualStyleBackColor = True
        '
        'but_speichern
        '
        Me.but_speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_speichern.Location = New System.Drawing.Point(190, 108)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Size = New System.Drawing.Size(84, 24)
        Me.but_speichern.TabIndex = 7
        Me.but_speichern.Text = "Speichern"
        Me.but_speichern.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(280, 108)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(84, 24)
        Me.but_loeschen.TabIndex = 8
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_Internet
        '
        Me.but_Internet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Internet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Internet.Location = New System.Drawing.Point(12, 520)
        Me.but_Internet.Name = "but_Internet"
        Me.but_Internet.Size = New System.Drawing.Size(260, 26)
        Me.but_Internet.TabIndex = 2
        Me.but_Internet.Text = "Schulferien aus dem Internet aktualisieren"
        Me.but_Internet.UseVisualStyleBackColor = True
        '
        'Form_FerienListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(796, 555)
        Me.Controls.Add(Me.but_Internet)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LiV_Liste)
        Me.Controls.Add(Me.lbl_Hinweis)
        Me.Name = "Form_FerienListe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Ferien"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numiJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Hinweis As System.Windows.Forms.Label
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comsBuLa As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numiJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dat_Erster As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dat_Letzter As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents but_neu As System.Windows.Forms.Button
    Friend WithEvents but_speichern As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Internet As System.Windows.Forms.Button
End Class
