<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Jahrestag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahrestag))
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.comsArt = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.but_Adressen = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.dat_Datum = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'txt_Name
        '
        Me.txt_Name.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Name.Location = New System.Drawing.Point(83, 10)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(163, 21)
        Me.txt_Name.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 23)
        Me.Label30.TabIndex = 292
        Me.Label30.Text = "Name"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 23)
        Me.Label1.TabIndex = 294
        Me.Label1.Text = "Art"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comsArt
        '
        Me.comsArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comsArt.FormattingEnabled = True
        Me.comsArt.Items.AddRange(New Object() {"Geburtstag", "Namenstag", "Hochzeitstag", "(selbst erfassen)"})
        Me.comsArt.Location = New System.Drawing.Point(83, 37)
        Me.comsArt.Name = "comsArt"
        Me.comsArt.Size = New System.Drawing.Size(163, 23)
        Me.comsArt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(0, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(399, 2)
        Me.Label2.TabIndex = 567
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(47, 189)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(56, 24)
        Me.but_Loeschen.TabIndex = 565
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(240, 189)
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
        Me.but_Abbrechen.Location = New System.Drawing.Point(318, 189)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(64, 24)
        Me.but_Abbrechen.TabIndex = 4
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(109, 189)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(125, 24)
        Me.lbl_Loeschfrage.TabIndex = 566
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Loeschfrage.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 23)
        Me.Label3.TabIndex = 569
        Me.Label3.Text = "Jahrestag"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(316, 45)
        Me.Label4.TabIndex = 570
        Me.Label4.Text = "Geburtstag, Hochzeitstag etc. mit den richtigen Jahr erfassen, dann wird z.B. bei" & _
            " Geburtstagen das Alter richtig angezeigt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei Namenstagen ist das" & _
            " Jahr unbedeutend."
        '
        'but_Adressen
        '
        Me.but_Adressen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Adressen.Location = New System.Drawing.Point(252, 10)
        Me.but_Adressen.Name = "but_Adressen"
        Me.but_Adressen.Size = New System.Drawing.Size(80, 23)
        Me.but_Adressen.TabIndex = 571
        Me.but_Adressen.TabStop = False
        Me.but_Adressen.Text = "Adressen"
        Me.but_Adressen.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkorganizer.chm"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 189)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 24)
        Me.but_Hilfe.TabIndex = 624
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'dat_Datum
        '
        Me.dat_Datum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat_Datum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_Datum.Location = New System.Drawing.Point(83, 66)
        Me.dat_Datum.Name = "dat_Datum"
        Me.dat_Datum.Size = New System.Drawing.Size(105, 21)
        Me.dat_Datum.TabIndex = 625
        '
        'Form_Jahrestag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 221)
        Me.Controls.Add(Me.dat_Datum)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_Adressen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.comsArt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.Label30)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "jahrestage.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Jahrestag"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Jahrestag"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comsArt As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents but_Adressen As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents dat_Datum As System.Windows.Forms.DateTimePicker
End Class
