<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Adresse
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Adresse))
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label()
        Me.But_Aenderungsmodus = New System.Windows.Forms.Button()
        Me.but_Loeschen = New System.Windows.Forms.Button()
        Me.but_OK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_Jahrestag = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comxGruppe = New System.Windows.Forms.ComboBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.com_Titel = New System.Windows.Forms.ComboBox()
        Me.txt_Partner = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txt_Beruf = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.but_Briefadresse = New System.Windows.Forms.Button()
        Me.but_Url = New System.Windows.Forms.Button()
        Me.but_eMail = New System.Windows.Forms.Button()
        Me.txt_Url = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_eMail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Telefax = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_Handy = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_Telefon2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_Telefon = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_Land = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_Strasse = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_Zusatz = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_Vorname = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.com_Anrede = New System.Windows.Forms.ComboBox()
        Me.txt_Memo = New System.Windows.Forms.TextBox()
        Me.txt_PLZ = New System.Windows.Forms.TextBox()
        Me.txt_Ort = New System.Windows.Forms.TextBox()
        Me.txt_Name = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.dat_GebDat = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(617, 400)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 24
        Me.but_Abbrechen.Text = "&Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(379, 400)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Loeschfrage.TabIndex = 31
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Loeschfrage.Visible = False
        '
        'But_Aenderungsmodus
        '
        Me.But_Aenderungsmodus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Aenderungsmodus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Aenderungsmodus.Location = New System.Drawing.Point(133, 402)
        Me.But_Aenderungsmodus.Name = "But_Aenderungsmodus"
        Me.But_Aenderungsmodus.Size = New System.Drawing.Size(104, 24)
        Me.But_Aenderungsmodus.TabIndex = 29
        Me.But_Aenderungsmodus.TabStop = False
        Me.But_Aenderungsmodus.Text = "Änderungsmodus"
        Me.But_Aenderungsmodus.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(47, 402)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(80, 24)
        Me.but_Loeschen.TabIndex = 30
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(529, 401)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 23)
        Me.but_OK.TabIndex = 23
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'chk_Jahrestag
        '
        Me.chk_Jahrestag.AutoSize = True
        Me.chk_Jahrestag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Jahrestag.Location = New System.Drawing.Point(239, 288)
        Me.chk_Jahrestag.Name = "chk_Jahrestag"
        Me.chk_Jahrestag.Size = New System.Drawing.Size(123, 17)
        Me.chk_Jahrestag.TabIndex = 12
        Me.chk_Jahrestag.TabStop = False
        Me.chk_Jahrestag.Text = "GebTag im Kalender"
        Me.ToolTip1.SetToolTip(Me.chk_Jahrestag, "Jahrestag für Geburtstag generieren bzw. austragen")
        Me.chk_Jahrestag.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 206
        Me.Label1.Text = "Gruppe"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comxGruppe
        '
        Me.comxGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comxGruppe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comxGruppe.Location = New System.Drawing.Point(132, 10)
        Me.comxGruppe.Name = "comxGruppe"
        Me.comxGruppe.Size = New System.Drawing.Size(216, 23)
        Me.comxGruppe.TabIndex = 0
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(238, 339)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(54, 23)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "löschen"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(132, 339)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(99, 23)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "wählen | anlegen"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'com_Titel
        '
        Me.com_Titel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Titel.Items.AddRange(New Object() {"", "Dr. ", "Prof. ", "Prof. Dr."})
        Me.com_Titel.Location = New System.Drawing.Point(238, 55)
        Me.com_Titel.Name = "com_Titel"
        Me.com_Titel.Size = New System.Drawing.Size(110, 23)
        Me.com_Titel.TabIndex = 2
        '
        'txt_Partner
        '
        Me.txt_Partner.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Partner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Partner.Location = New System.Drawing.Point(132, 312)
        Me.txt_Partner.Name = "txt_Partner"
        Me.txt_Partner.Size = New System.Drawing.Size(216, 21)
        Me.txt_Partner.TabIndex = 13
        Me.txt_Partner.Visible = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 311)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 23)
        Me.Label34.TabIndex = 205
        Me.Label34.Text = "Partner/in"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label34.Visible = False
        '
        'txt_Beruf
        '
        Me.txt_Beruf.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Beruf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Beruf.Location = New System.Drawing.Point(132, 258)
        Me.txt_Beruf.Name = "txt_Beruf"
        Me.txt_Beruf.Size = New System.Drawing.Size(216, 21)
        Me.txt_Beruf.TabIndex = 10
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(12, 257)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(82, 23)
        Me.Label32.TabIndex = 204
        Me.Label32.Text = "Sparte / Beruf"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 284)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(99, 23)
        Me.Label31.TabIndex = 202
        Me.Label31.Text = "Geburtsdatum"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Briefadresse
        '
        Me.but_Briefadresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Briefadresse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Briefadresse.Location = New System.Drawing.Point(243, 402)
        Me.but_Briefadresse.Name = "but_Briefadresse"
        Me.but_Briefadresse.Size = New System.Drawing.Size(216, 23)
        Me.but_Briefadresse.TabIndex = 201
        Me.but_Briefadresse.TabStop = False
        Me.but_Briefadresse.Text = "Briefadresse in Zwischenablage kopieren"
        Me.but_Briefadresse.UseVisualStyleBackColor = True
        '
        'but_Url
        '
        Me.but_Url.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Url.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Url.Image = CType(resources.GetObject("but_Url.Image"), System.Drawing.Image)
        Me.but_Url.Location = New System.Drawing.Point(668, 204)
        Me.but_Url.Name = "but_Url"
        Me.but_Url.Size = New System.Drawing.Size(24, 21)
        Me.but_Url.TabIndex = 200
        Me.but_Url.TabStop = False
        '
        'but_eMail
        '
        Me.but_eMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_eMail.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.but_eMail.Image = CType(resources.GetObject("but_eMail.Image"), System.Drawing.Image)
        Me.but_eMail.Location = New System.Drawing.Point(668, 177)
        Me.but_eMail.Name = "but_eMail"
        Me.but_eMail.Size = New System.Drawing.Size(24, 21)
        Me.but_eMail.TabIndex = 199
        Me.but_eMail.TabStop = False
        '
        'txt_Url
        '
        Me.txt_Url.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Url.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Url.Location = New System.Drawing.Point(476, 204)
        Me.txt_Url.Name = "txt_Url"
        Me.txt_Url.Size = New System.Drawing.Size(192, 21)
        Me.txt_Url.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(392, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 23)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "Internet"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_eMail
        '
        Me.txt_eMail.BackColor = System.Drawing.SystemColors.Window
        Me.txt_eMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_eMail.Location = New System.Drawing.Point(476, 177)
        Me.txt_eMail.Name = "txt_eMail"
        Me.txt_eMail.Size = New System.Drawing.Size(192, 21)
        Me.txt_eMail.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(392, 177)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 23)
        Me.Label4.TabIndex = 197
        Me.Label4.Text = "eMail"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Telefax
        '
        Me.txt_Telefax.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefax.Location = New System.Drawing.Point(476, 140)
        Me.txt_Telefax.Name = "txt_Telefax"
        Me.txt_Telefax.Size = New System.Drawing.Size(216, 21)
        Me.txt_Telefax.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(392, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 23)
        Me.Label6.TabIndex = 196
        Me.Label6.Text = "Handy"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Handy
        '
        Me.txt_Handy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Handy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Handy.Location = New System.Drawing.Point(476, 113)
        Me.txt_Handy.Name = "txt_Handy"
        Me.txt_Handy.Size = New System.Drawing.Size(216, 21)
        Me.txt_Handy.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(392, 140)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 23)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "Telefax"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Telefon2
        '
        Me.txt_Telefon2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefon2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefon2.Location = New System.Drawing.Point(476, 84)
        Me.txt_Telefon2.Name = "txt_Telefon2"
        Me.txt_Telefon2.Size = New System.Drawing.Size(216, 21)
        Me.txt_Telefon2.TabIndex = 17
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(392, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 23)
        Me.Label21.TabIndex = 194
        Me.Label21.Text = "Telefon 1"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Telefon
        '
        Me.txt_Telefon.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefon.Location = New System.Drawing.Point(476, 55)
        Me.txt_Telefon.Name = "txt_Telefon"
        Me.txt_Telefon.Size = New System.Drawing.Size(216, 21)
        Me.txt_Telefon.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(392, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 23)
        Me.Label22.TabIndex = 193
        Me.Label22.Text = "Telefon 2"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Land
        '
        Me.txt_Land.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Land.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Land.Location = New System.Drawing.Point(132, 219)
        Me.txt_Land.Name = "txt_Land"
        Me.txt_Land.Size = New System.Drawing.Size(216, 21)
        Me.txt_Land.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 219)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 23)
        Me.Label23.TabIndex = 192
        Me.Label23.Text = "Land"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Strasse
        '
        Me.txt_Strasse.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Strasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Strasse.Location = New System.Drawing.Point(132, 165)
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.Size = New System.Drawing.Size(216, 21)
        Me.txt_Strasse.TabIndex = 6
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 165)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 23)
        Me.Label24.TabIndex = 191
        Me.Label24.Text = "Strasse | Postfach"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Zusatz
        '
        Me.txt_Zusatz.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Zusatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Zusatz.Location = New System.Drawing.Point(132, 138)
        Me.txt_Zusatz.Name = "txt_Zusatz"
        Me.txt_Zusatz.Size = New System.Drawing.Size(216, 21)
        Me.txt_Zusatz.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 138)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 23)
        Me.Label25.TabIndex = 190
        Me.Label25.Text = "Zusatz"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vorname
        '
        Me.txt_Vorname.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Vorname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vorname.Location = New System.Drawing.Point(132, 111)
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.Size = New System.Drawing.Size(216, 21)
        Me.txt_Vorname.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 111)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 23)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "Vorname"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 23)
        Me.Label27.TabIndex = 188
        Me.Label27.Text = "Anrede / Titel"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_Anrede
        '
        Me.com_Anrede.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Anrede.Location = New System.Drawing.Point(132, 55)
        Me.com_Anrede.Name = "com_Anrede"
        Me.com_Anrede.Size = New System.Drawing.Size(100, 23)
        Me.com_Anrede.TabIndex = 1
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(395, 258)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.Size = New System.Drawing.Size(297, 117)
        Me.txt_Memo.TabIndex = 22
        '
        'txt_PLZ
        '
        Me.txt_PLZ.BackColor = System.Drawing.Color.White
        Me.txt_PLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PLZ.Location = New System.Drawing.Point(132, 192)
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(66, 21)
        Me.txt_PLZ.TabIndex = 7
        '
        'txt_Ort
        '
        Me.txt_Ort.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Ort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ort.Location = New System.Drawing.Point(204, 192)
        Me.txt_Ort.MaxLength = 50
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(144, 21)
        Me.txt_Ort.TabIndex = 8
        '
        'txt_Name
        '
        Me.txt_Name.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Name.Location = New System.Drawing.Point(132, 84)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(216, 21)
        Me.txt_Name.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(392, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 23)
        Me.Label28.TabIndex = 187
        Me.Label28.Text = "Bemerkung"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 23)
        Me.Label29.TabIndex = 186
        Me.Label29.Text = "PLZ    Ort"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 84)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(112, 23)
        Me.Label30.TabIndex = 185
        Me.Label30.Text = "Name / Firma"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(0, 392)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(710, 2)
        Me.Label2.TabIndex = 208
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(0, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(710, 2)
        Me.Label5.TabIndex = 209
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
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 402)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 24)
        Me.but_Hilfe.TabIndex = 623
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'dat_GebDat
        '
        Me.dat_GebDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_GebDat.Location = New System.Drawing.Point(132, 285)
        Me.dat_GebDat.Name = "dat_GebDat"
        Me.dat_GebDat.Checked = False
        Me.dat_GebDat.ShowCheckBox = True
        Me.dat_GebDat.Size = New System.Drawing.Size(101, 20)
        Me.dat_GebDat.TabIndex = 624
        '
        'Form_Adresse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 432)
        Me.Controls.Add(Me.dat_GebDat)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.comxGruppe)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.com_Titel)
        Me.Controls.Add(Me.txt_Partner)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txt_Beruf)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.chk_Jahrestag)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.but_Briefadresse)
        Me.Controls.Add(Me.but_Url)
        Me.Controls.Add(Me.but_eMail)
        Me.Controls.Add(Me.txt_Url)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_eMail)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Telefax)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_Handy)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txt_Telefon2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txt_Telefon)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txt_Land)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txt_Strasse)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txt_Zusatz)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txt_Vorname)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.com_Anrede)
        Me.Controls.Add(Me.txt_Memo)
        Me.Controls.Add(Me.txt_PLZ)
        Me.Controls.Add(Me.txt_Ort)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.But_Aenderungsmodus)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "adressen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form_Adresse"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adresse"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents But_Aenderungsmodus As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comxGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents com_Titel As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Partner As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txt_Beruf As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chk_Jahrestag As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents but_Briefadresse As System.Windows.Forms.Button
    Friend WithEvents but_Url As System.Windows.Forms.Button
    Friend WithEvents but_eMail As System.Windows.Forms.Button
    Friend WithEvents txt_Url As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_eMail As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefax As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Handy As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_Land As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_Zusatz As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents com_Anrede As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents dat_GebDat As System.Windows.Forms.DateTimePicker
End Class
