<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Urlaub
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.numiJahr = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Dat_Erster = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Dat_Letzter = New System.Windows.Forms.DateTimePicker
        Me.lbl_Tage = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        CType(Me.numiJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "für Urlaubsjahr"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numiJahr
        '
        Me.numiJahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numiJahr.Location = New System.Drawing.Point(108, 11)
        Me.numiJahr.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numiJahr.Minimum = New Decimal(New Integer() {2001, 0, 0, 0})
        Me.numiJahr.Name = "numiJahr"
        Me.numiJahr.Size = New System.Drawing.Size(60, 21)
        Me.numiJahr.TabIndex = 0
        Me.numiJahr.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "erster Tag"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dat_Erster
        '
        Me.Dat_Erster.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dat_Erster.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dat_Erster.Location = New System.Drawing.Point(108, 40)
        Me.Dat_Erster.Name = "Dat_Erster"
        Me.Dat_Erster.Size = New System.Drawing.Size(105, 21)
        Me.Dat_Erster.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 23)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "letzter Tag"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dat_Letzter
        '
        Me.Dat_Letzter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dat_Letzter.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dat_Letzter.Location = New System.Drawing.Point(108, 69)
        Me.Dat_Letzter.Name = "Dat_Letzter"
        Me.Dat_Letzter.Size = New System.Drawing.Size(105, 21)
        Me.Dat_Letzter.TabIndex = 2
        '
        'lbl_Tage
        '
        Me.lbl_Tage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage.Location = New System.Drawing.Point(108, 97)
        Me.lbl_Tage.Name = "lbl_Tage"
        Me.lbl_Tage.Size = New System.Drawing.Size(150, 23)
        Me.lbl_Tage.TabIndex = 13
        Me.lbl_Tage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(280, 30)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Freie Wochentage und arbeitsfreie Feiertage zählen nicht als Urlaubstag."
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(0, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(320, 2)
        Me.Label5.TabIndex = 15
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(12, 171)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(56, 24)
        Me.but_Loeschen.TabIndex = 5
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(12, 171)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(140, 24)
        Me.lbl_Loeschfrage.TabIndex = 16
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Loeschfrage.Visible = False
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(158, 171)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(72, 24)
        Me.but_OK.TabIndex = 3
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(236, 171)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(72, 24)
        Me.but_Abbrechen.TabIndex = 4
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'Form_Urlaub
        '
        Me.AcceptButton = Me.but_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.but_Abbrechen
        Me.ClientSize = New System.Drawing.Size(320, 203)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_Tage)
        Me.Controls.Add(Me.Dat_Letzter)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Dat_Erster)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numiJahr)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Urlaub"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Urlaub"
        CType(Me.numiJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numiJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Dat_Erster As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Dat_Letzter As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Tage As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
End Class
