<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Einstellungen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Einstellungen))
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TP_Allgemein = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.rad_Tagesansicht = New System.Windows.Forms.RadioButton
        Me.rad_Wochenansicht = New System.Windows.Forms.RadioButton
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.But_Sicherungskopie2 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.but_TermineAufgabenLoeschen = New System.Windows.Forms.Button
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.But_Mail_neu_aend = New System.Windows.Forms.Button
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rad_AutostartJA = New System.Windows.Forms.RadioButton
        Me.rad_AutostartNein = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.but_Starthinweis = New System.Windows.Forms.Button
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txt_AdrKat1 = New System.Windows.Forms.TextBox
        Me.txt_AdrKat5 = New System.Windows.Forms.TextBox
        Me.txt_AdrKat2 = New System.Windows.Forms.TextBox
        Me.txt_AdrKat4 = New System.Windows.Forms.TextBox
        Me.txt_AdrKat3 = New System.Windows.Forms.TextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.chk_So = New System.Windows.Forms.CheckBox
        Me.chk_Sa = New System.Windows.Forms.CheckBox
        Me.chk_Fr = New System.Windows.Forms.CheckBox
        Me.chk_Do = New System.Windows.Forms.CheckBox
        Me.chk_Mi = New System.Windows.Forms.CheckBox
        Me.chk_Di = New System.Windows.Forms.CheckBox
        Me.chk_Mo = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.com_Bundesland = New System.Windows.Forms.ComboBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.rad_splashJa = New System.Windows.Forms.RadioButton
        Me.rad_SplashNein = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.but_MenuePosition = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rad_HFePos_normal = New System.Windows.Forms.RadioButton
        Me.rad_HFePos_Maximiert = New System.Windows.Forms.RadioButton
        Me.rad_HFePos_Letztes = New System.Windows.Forms.RadioButton
        Me.TabPageFerien = New System.Windows.Forms.TabPage
        Me.TabPageFeiertage = New System.Windows.Forms.TabPage
        Me.TP_Datenbank = New System.Windows.Forms.TabPage
        Me.but_Ruecksicherung = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_PW_Loe = New System.Windows.Forms.Button
        Me.but_PW = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.but_PfadLoeschen = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_PfadDatenbank = New System.Windows.Forms.Label
        Me.But_PfadDatenbank = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Lbl_DBPfadAktuell = New System.Windows.Forms.Label
        Me.but_Sicherungskopie = New System.Windows.Forms.Button
        Me.lbl_PfadSicherung = New System.Windows.Forms.Label
        Me.but_komprimieren = New System.Windows.Forms.Button
        Me.but_PfadSicherung = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.nud_AnzStarts = New System.Windows.Forms.NumericUpDown
        Me.chk_Sichern = New System.Windows.Forms.CheckBox
        Me.TabPageRegLiz = New System.Windows.Forms.TabPage
        Me.but_Testversion = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.lbl_Lizenz1 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.but_RegDialog = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.but_LizenzBestellen = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PanelUEBS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_Allgemein.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TP_Datenbank.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nud_AnzStarts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageRegLiz.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.but_Hilfe)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(830, 40)
        Me.PanelUEBS.TabIndex = 5
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(791, 10)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 624
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(672, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Programmeinstellungen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(830, 611)
        Me.Panel1.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(830, 611)
        Me.Panel3.TabIndex = 37
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_Allgemein)
        Me.TabControl1.Controls.Add(Me.TabPageFerien)
        Me.TabControl1.Controls.Add(Me.TabPageFeiertage)
        Me.TabControl1.Controls.Add(Me.TP_Datenbank)
        Me.TabControl1.Controls.Add(Me.TabPageRegLiz)
        Me.TabControl1.ItemSize = New System.Drawing.Size(120, 20)
        Me.TabControl1.Location = New System.Drawing.Point(9, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(811, 593)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 35
        '
        'TP_Allgemein
        '
        Me.TP_Allgemein.AutoScroll = True
        Me.TP_Allgemein.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Allgemein.Controls.Add(Me.GroupBox20)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox19)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox18)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox17)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox16)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox15)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox14)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox13)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox9)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox8)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox7)
        Me.TP_Allgemein.Controls.Add(Me.GroupBox6)
        Me.TP_Allgemein.Location = New System.Drawing.Point(4, 24)
        Me.TP_Allgemein.Name = "TP_Allgemein"
        Me.TP_Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Allgemein.Size = New System.Drawing.Size(803, 565)
        Me.TP_Allgemein.TabIndex = 1
        Me.TP_Allgemein.Text = " Allgemein "
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.rad_Tagesansicht)
        Me.GroupBox20.Controls.Add(Me.rad_Wochenansicht)
        Me.GroupBox20.Location = New System.Drawing.Point(249, 216)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(123, 78)
        Me.GroupBox20.TabIndex = 53
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Programmstart"
        '
        'rad_Tagesansicht
        '
        Me.rad_Tagesansicht.AutoSize = True
        Me.rad_Tagesansicht.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Tagesansicht.Location = New System.Drawing.Point(11, 23)
        Me.rad_Tagesansicht.Name = "rad_Tagesansicht"
        Me.rad_Tagesansicht.Size = New System.Drawing.Size(89, 17)
        Me.rad_Tagesansicht.TabIndex = 0
        Me.rad_Tagesansicht.TabStop = True
        Me.rad_Tagesansicht.Text = "Tagesansicht"
        Me.rad_Tagesansicht.UseVisualStyleBackColor = True
        '
        'rad_Wochenansicht
        '
        Me.rad_Wochenansicht.AutoSize = True
        Me.rad_Wochenansicht.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Wochenansicht.Location = New System.Drawing.Point(11, 49)
        Me.rad_Wochenansicht.Name = "rad_Wochenansicht"
        Me.rad_Wochenansicht.Size = New System.Drawing.Size(100, 17)
        Me.rad_Wochenansicht.TabIndex = 1
        Me.rad_Wochenansicht.TabStop = True
        Me.rad_Wochenansicht.Text = "Wochenansicht"
        Me.rad_Wochenansicht.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.But_Sicherungskopie2)
        Me.GroupBox19.Controls.Add(Me.Label14)
        Me.GroupBox19.Controls.Add(Me.but_TermineAufgabenLoeschen)
        Me.GroupBox19.Location = New System.Drawing.Point(22, 377)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(221, 122)
        Me.GroupBox19.TabIndex = 52
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Alte Daten löschen"
        '
        'But_Sicherungskopie2
        '
        Me.But_Sicherungskopie2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sicherungskopie2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.But_Sicherungskopie2.Location = New System.Drawing.Point(11, 47)
        Me.But_Sicherungskopie2.Name = "But_Sicherungskopie2"
        Me.But_Sicherungskopie2.Size = New System.Drawing.Size(198, 23)
        Me.But_Sicherungskopie2.TabIndex = 50
        Me.But_Sicherungskopie2.Text = "Sicherungskopie anlegen ..."
        Me.But_Sicherungskopie2.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(201, 31)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Erstellen Sie möglichst vorher eine Datensicherung:"
        '
        'but_TermineAufgabenLoeschen
        '
        Me.but_TermineAufgabenLoeschen.Location = New System.Drawing.Point(11, 73)
        Me.but_TermineAufgabenLoeschen.Name = "but_TermineAufgabenLoeschen"
        Me.but_TermineAufgabenLoeschen.Size = New System.Drawing.Size(198, 41)
        Me.but_TermineAufgabenLoeschen.TabIndex = 48
        Me.but_TermineAufgabenLoeschen.Text = "Termine/Aufgaben löschen ..."
        Me.but_TermineAufgabenLoeschen.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.But_Mail_neu_aend)
        Me.GroupBox18.Location = New System.Drawing.Point(22, 300)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(221, 71)
        Me.GroupBox18.TabIndex = 51
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "E-Mail-Programm"
        '
        'But_Mail_neu_aend
        '
        Me.But_Mail_neu_aend.Location = New System.Drawing.Point(11, 19)
        Me.But_Mail_neu_aend.Name = "But_Mail_neu_aend"
        Me.But_Mail_neu_aend.Size = New System.Drawing.Size(198, 43)
        Me.But_Mail_neu_aend.TabIndex = 48
        Me.But_Mail_neu_aend.Text = "Verknüpfung zum E-Mail-Programm anlegen, ändern oder löschen..."
        Me.But_Mail_neu_aend.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label1)
        Me.GroupBox17.Controls.Add(Me.rad_AutostartJA)
        Me.GroupBox17.Controls.Add(Me.rad_AutostartNein)
        Me.GroupBox17.Location = New System.Drawing.Point(22, 216)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(221, 78)
        Me.GroupBox17.TabIndex = 50
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Autostart"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 30)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Software automatisch bei Start von Windows starten."
        '
        'rad_AutostartJA
        '
        Me.rad_AutostartJA.AutoSize = True
        Me.rad_AutostartJA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_AutostartJA.Location = New System.Drawing.Point(66, 49)
        Me.rad_AutostartJA.Name = "rad_AutostartJA"
        Me.rad_AutostartJA.Size = New System.Drawing.Size(33, 17)
        Me.rad_AutostartJA.TabIndex = 0
        Me.rad_AutostartJA.TabStop = True
        Me.rad_AutostartJA.Text = "ja"
        Me.rad_AutostartJA.UseVisualStyleBackColor = True
        '
        'rad_AutostartNein
        '
        Me.rad_AutostartNein.AutoSize = True
        Me.rad_AutostartNein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_AutostartNein.Location = New System.Drawing.Point(11, 49)
        Me.rad_AutostartNein.Name = "rad_AutostartNein"
        Me.rad_AutostartNein.Size = New System.Drawing.Size(45, 17)
        Me.rad_AutostartNein.TabIndex = 1
        Me.rad_AutostartNein.TabStop = True
        Me.rad_AutostartNein.Text = "nein"
        Me.rad_AutostartNein.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.but_Starthinweis)
        Me.GroupBox16.Location = New System.Drawing.Point(249, 164)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(123, 46)
        Me.GroupBox16.TabIndex = 49
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Starthinweis"
        '
        'but_Starthinweis
        '
        Me.but_Starthinweis.Location = New System.Drawing.Point(9, 17)
        Me.but_Starthinweis.Name = "but_Starthinweis"
        Me.but_Starthinweis.Size = New System.Drawing.Size(104, 23)
        Me.but_Starthinweis.TabIndex = 48
        Me.but_Starthinweis.Text = "wieder anzeigen"
        Me.but_Starthinweis.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txt_AdrKat1)
        Me.GroupBox15.Controls.Add(Me.txt_AdrKat5)
        Me.GroupBox15.Controls.Add(Me.txt_AdrKat2)
        Me.GroupBox15.Controls.Add(Me.txt_AdrKat4)
        Me.GroupBox15.Controls.Add(Me.txt_AdrKat3)
        Me.GroupBox15.Location = New System.Drawing.Point(402, 271)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(350, 150)
        Me.GroupBox15.TabIndex = 47
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Kategorien für Adressen"
        '
        'txt_AdrKat1
        '
        Me.txt_AdrKat1.Location = New System.Drawing.Point(6, 19)
        Me.txt_AdrKat1.MaxLength = 10
        Me.txt_AdrKat1.Name = "txt_AdrKat1"
        Me.txt_AdrKat1.Size = New System.Drawing.Size(121, 20)
        Me.txt_AdrKat1.TabIndex = 41
        '
        'txt_AdrKat5
        '
        Me.txt_AdrKat5.Location = New System.Drawing.Point(6, 123)
        Me.txt_AdrKat5.MaxLength = 10
        Me.txt_AdrKat5.Name = "txt_AdrKat5"
        Me.txt_AdrKat5.Size = New System.Drawing.Size(121, 20)
        Me.txt_AdrKat5.TabIndex = 46
        '
        'txt_AdrKat2
        '
        Me.txt_AdrKat2.Location = New System.Drawing.Point(6, 45)
        Me.txt_AdrKat2.MaxLength = 10
        Me.txt_AdrKat2.Name = "txt_AdrKat2"
        Me.txt_AdrKat2.Size = New System.Drawing.Size(121, 20)
        Me.txt_AdrKat2.TabIndex = 43
        '
        'txt_AdrKat4
        '
        Me.txt_AdrKat4.Location = New System.Drawing.Point(6, 97)
        Me.txt_AdrKat4.MaxLength = 10
        Me.txt_AdrKat4.Name = "txt_AdrKat4"
        Me.txt_AdrKat4.Size = New System.Drawing.Size(121, 20)
        Me.txt_AdrKat4.TabIndex = 45
        '
        'txt_AdrKat3
        '
        Me.txt_AdrKat3.Location = New System.Drawing.Point(6, 71)
        Me.txt_AdrKat3.MaxLength = 10
        Me.txt_AdrKat3.Name = "txt_AdrKat3"
        Me.txt_AdrKat3.Size = New System.Drawing.Size(121, 20)
        Me.txt_AdrKat3.TabIndex = 44
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label13)
        Me.GroupBox14.Controls.Add(Me.chk_So)
        Me.GroupBox14.Controls.Add(Me.chk_Sa)
        Me.GroupBox14.Controls.Add(Me.chk_Fr)
        Me.GroupBox14.Controls.Add(Me.chk_Do)
        Me.GroupBox14.Controls.Add(Me.chk_Mi)
        Me.GroupBox14.Controls.Add(Me.chk_Di)
        Me.GroupBox14.Controls.Add(Me.chk_Mo)
        Me.GroupBox14.Location = New System.Drawing.Point(402, 20)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(350, 190)
        Me.GroupBox14.TabIndex = 40
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Freier Tag"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(156, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 30)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Freie Tage zählen bei der Ermittlung des Urlaubs nicht als Urlaubstag."
        '
        'chk_So
        '
        Me.chk_So.AutoSize = True
        Me.chk_So.Location = New System.Drawing.Point(11, 167)
        Me.chk_So.Name = "chk_So"
        Me.chk_So.Size = New System.Drawing.Size(66, 17)
        Me.chk_So.TabIndex = 6
        Me.chk_So.Text = "Sonntag"
        Me.chk_So.UseVisualStyleBackColor = True
        '
        'chk_Sa
        '
        Me.chk_Sa.AutoSize = True
        Me.chk_Sa.Location = New System.Drawing.Point(11, 144)
        Me.chk_Sa.Name = "chk_Sa"
        Me.chk_Sa.Size = New System.Drawing.Size(67, 17)
        Me.chk_Sa.TabIndex = 5
        Me.chk_Sa.Text = "Samstag"
        Me.chk_Sa.UseVisualStyleBackColor = True
        '
        'chk_Fr
        '
        Me.chk_Fr.AutoSize = True
        Me.chk_Fr.Location = New System.Drawing.Point(11, 121)
        Me.chk_Fr.Name = "chk_Fr"
        Me.chk_Fr.Size = New System.Drawing.Size(58, 17)
        Me.chk_Fr.TabIndex = 4
        Me.chk_Fr.Text = "Freitag"
        Me.chk_Fr.UseVisualStyleBackColor = True
        '
        'chk_Do
        '
        Me.chk_Do.AutoSize = True
        Me.chk_Do.Location = New System.Drawing.Point(11, 98)
        Me.chk_Do.Name = "chk_Do"
        Me.chk_Do.Size = New System.Drawing.Size(81, 17)
        Me.chk_Do.TabIndex = 3
        Me.chk_Do.Text = "Donnerstag"
        Me.chk_Do.UseVisualStyleBackColor = True
        '
        'chk_Mi
        '
        Me.chk_Mi.AutoSize = True
        Me.chk_Mi.Location = New System.Drawing.Point(11, 75)
        Me.chk_Mi.Name = "chk_Mi"
        Me.chk_Mi.Size = New System.Drawing.Size(69, 17)
        Me.chk_Mi.TabIndex = 2
        Me.chk_Mi.Text = "Mittwoch"
        Me.chk_Mi.UseVisualStyleBackColor = True
        '
        'chk_Di
        '
        Me.chk_Di.AutoSize = True
        Me.chk_Di.Location = New System.Drawing.Point(11, 52)
        Me.chk_Di.Name = "chk_Di"
        Me.chk_Di.Size = New System.Drawing.Size(68, 17)
        Me.chk_Di.TabIndex = 1
        Me.chk_Di.Text = "Dienstag"
        Me.chk_Di.UseVisualStyleBackColor = True
        '
        'chk_Mo
        '
        Me.chk_Mo.AutoSize = True
        Me.chk_Mo.Location = New System.Drawing.Point(11, 29)
        Me.chk_Mo.Name = "chk_Mo"
        Me.chk_Mo.Size = New System.Drawing.Size(62, 17)
        Me.chk_Mo.TabIndex = 0
        Me.chk_Mo.Text = "Montag"
        Me.chk_Mo.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label12)
        Me.GroupBox13.Controls.Add(Me.com_Bundesland)
        Me.GroupBox13.Location = New System.Drawing.Point(402, 216)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(350, 49)
        Me.GroupBox13.TabIndex = 39
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "aktives Bundesland"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(233, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 27)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "wichtig für Feiertage und Schulferien"
        '
        'com_Bundesland
        '
        Me.com_Bundesland.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Bundesland.FormattingEnabled = True
        Me.com_Bundesland.Location = New System.Drawing.Point(8, 19)
        Me.com_Bundesland.MaxDropDownItems = 20
        Me.com_Bundesland.Name = "com_Bundesland"
        Me.com_Bundesland.Size = New System.Drawing.Size(201, 21)
        Me.com_Bundesland.TabIndex = 38
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rad_splashJa)
        Me.GroupBox9.Controls.Add(Me.rad_SplashNein)
        Me.GroupBox9.Location = New System.Drawing.Point(22, 164)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(221, 46)
        Me.GroupBox9.TabIndex = 37
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Startfenster anzeigen / Splash-Screen"
        '
        'rad_splashJa
        '
        Me.rad_splashJa.AutoSize = True
        Me.rad_splashJa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_splashJa.Location = New System.Drawing.Point(11, 19)
        Me.rad_splashJa.Name = "rad_splashJa"
        Me.rad_splashJa.Size = New System.Drawing.Size(33, 17)
        Me.rad_splashJa.TabIndex = 0
        Me.rad_splashJa.TabStop = True
        Me.rad_splashJa.Text = "ja"
        Me.rad_splashJa.UseVisualStyleBackColor = True
        '
        'rad_SplashNein
        '
        Me.rad_SplashNein.AutoSize = True
        Me.rad_SplashNein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_SplashNein.Location = New System.Drawing.Point(66, 19)
        Me.rad_SplashNein.Name = "rad_SplashNein"
        Me.rad_SplashNein.Size = New System.Drawing.Size(45, 17)
        Me.rad_SplashNein.TabIndex = 1
        Me.rad_SplashNein.TabStop = True
        Me.rad_SplashNein.Text = "nein"
        Me.rad_SplashNein.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Location = New System.Drawing.Point(249, 77)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(123, 76)
        Me.GroupBox8.TabIndex = 36
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Info"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 54)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Menü ein-/ausblenden mit Taste [F3] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nur wenn " & _
            "Menü links oder rechts)"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.but_MenuePosition)
        Me.GroupBox7.Location = New System.Drawing.Point(22, 77)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(221, 76)
        Me.GroupBox7.TabIndex = 35
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Position Auswahlmenü "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "oder Taste [F2]"
        '
        'but_MenuePosition
        '
        Me.but_MenuePosition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_MenuePosition.Location = New System.Drawing.Point(11, 19)
        Me.but_MenuePosition.Name = "but_MenuePosition"
        Me.but_MenuePosition.Size = New System.Drawing.Size(198, 23)
        Me.but_MenuePosition.TabIndex = 0
        Me.but_MenuePosition.Text = "oben -> links -> rechts"
        Me.but_MenuePosition.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rad_HFePos_normal)
        Me.GroupBox6.Controls.Add(Me.rad_HFePos_Maximiert)
        Me.GroupBox6.Controls.Add(Me.rad_HFePos_Letztes)
        Me.GroupBox6.Location = New System.Drawing.Point(22, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(350, 46)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Position und Größe des Hauptfensters bei Programmstart"
        '
        'rad_HFePos_normal
        '
        Me.rad_HFePos_normal.AutoSize = True
        Me.rad_HFePos_normal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_HFePos_normal.Location = New System.Drawing.Point(183, 19)
        Me.rad_HFePos_normal.Name = "rad_HFePos_normal"
        Me.rad_HFePos_normal.Size = New System.Drawing.Size(83, 17)
        Me.rad_HFePos_normal.TabIndex = 3
        Me.rad_HFePos_normal.TabStop = True
        Me.rad_HFePos_normal.Text = "normal mittig"
        Me.rad_HFePos_normal.UseVisualStyleBackColor = True
        '
        'rad_HFePos_Maximiert
        '
        Me.rad_HFePos_Maximiert.AutoSize = True
        Me.rad_HFePos_Maximiert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_HFePos_Maximiert.Location = New System.Drawing.Point(272, 19)
        Me.rad_HFePos_Maximiert.Name = "rad_HFePos_Maximiert"
        Me.rad_HFePos_Maximiert.Size = New System.Drawing.Size(68, 17)
        Me.rad_HFePos_Maximiert.TabIndex = 3
        Me.rad_HFePos_Maximiert.TabStop = True
        Me.rad_HFePos_Maximiert.Text = "maximiert"
        Me.rad_HFePos_Maximiert.UseVisualStyleBackColor = True
        '
        'rad_HFePos_Letztes
        '
        Me.rad_HFePos_Letztes.AutoSize = True
        Me.rad_HFePos_Letztes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_HFePos_Letztes.Location = New System.Drawing.Point(11, 19)
        Me.rad_HFePos_Letztes.Name = "rad_HFePos_Letztes"
        Me.rad_HFePos_Letztes.Size = New System.Drawing.Size(168, 17)
        Me.rad_HFePos_Letztes.TabIndex = 3
        Me.rad_HFePos_Letztes.TabStop = True
        Me.rad_HFePos_Letztes.Text = "wie bei letztem Programmende"
        Me.rad_HFePos_Letztes.UseVisualStyleBackColor = True
        '
        'TabPageFerien
        '
        Me.TabPageFerien.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageFerien.Location = New System.Drawing.Point(4, 24)
        Me.TabPageFerien.Name = "TabPageFerien"
        Me.TabPageFerien.Size = New System.Drawing.Size(803, 565)
        Me.TabPageFerien.TabIndex = 4
        Me.TabPageFerien.Text = "  Ferien  "
        '
        'TabPageFeiertage
        '
        Me.TabPageFeiertage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageFeiertage.Location = New System.Drawing.Point(4, 24)
        Me.TabPageFeiertage.Name = "TabPageFeiertage"
        Me.TabPageFeiertage.Size = New System.Drawing.Size(803, 565)
        Me.TabPageFeiertage.TabIndex = 3
        Me.TabPageFeiertage.Text = "Feiertage"
        '
        'TP_Datenbank
        '
        Me.TP_Datenbank.AutoScroll = True
        Me.TP_Datenbank.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Datenbank.Controls.Add(Me.but_Ruecksicherung)
        Me.TP_Datenbank.Controls.Add(Me.GroupBox4)
        Me.TP_Datenbank.Controls.Add(Me.GroupBox2)
        Me.TP_Datenbank.Controls.Add(Me.GroupBox3)
        Me.TP_Datenbank.Controls.Add(Me.but_Sicherungskopie)
        Me.TP_Datenbank.Controls.Add(Me.lbl_PfadSicherung)
        Me.TP_Datenbank.Controls.Add(Me.but_komprimieren)
        Me.TP_Datenbank.Controls.Add(Me.but_PfadSicherung)
        Me.TP_Datenbank.Controls.Add(Me.GroupBox1)
        Me.TP_Datenbank.Location = New System.Drawing.Point(4, 24)
        Me.TP_Datenbank.Name = "TP_Datenbank"
        Me.TP_Datenbank.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Datenbank.Size = New System.Drawing.Size(803, 565)
        Me.TP_Datenbank.TabIndex = 0
        Me.TP_Datenbank.Text = " Datenbank "
        '
        'but_Ruecksicherung
        '
        Me.but_Ruecksicherung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Ruecksicherung.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_Ruecksicherung.Location = New System.Drawing.Point(365, 498)
        Me.but_Ruecksicherung.Name = "but_Ruecksicherung"
        Me.but_Ruecksicherung.Size = New System.Drawing.Size(169, 46)
        Me.but_Ruecksicherung.TabIndex = 29
        Me.but_Ruecksicherung.Text = "Gesicherte Datenbank wiederherstellen"
        Me.but_Ruecksicherung.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.but_PW_Loe)
        Me.GroupBox4.Controls.Add(Me.but_PW)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 78)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(788, 53)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Passwort-Sicherung  (entspricht dem Zugangspassort)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(356, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(426, 28)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Bitte vergessen Sie nie das Kennwort. Auch der Programmhersteller kann das Kennwo" & _
            "rt nicht ermitteln. Verwenden Sie sichere Kennwörter (mit Zahlen und Sonderzeich" & _
            "en)."
        '
        'but_PW_Loe
        '
        Me.but_PW_Loe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PW_Loe.Image = CType(resources.GetObject("but_PW_Loe.Image"), System.Drawing.Image)
        Me.but_PW_Loe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_PW_Loe.Location = New System.Drawing.Point(181, 19)
        Me.but_PW_Loe.Name = "but_PW_Loe"
        Me.but_PW_Loe.Size = New System.Drawing.Size(169, 25)
        Me.but_PW_Loe.TabIndex = 27
        Me.but_PW_Loe.Text = "   Passwort löschen"
        Me.but_PW_Loe.UseVisualStyleBackColor = True
        '
        'but_PW
        '
        Me.but_PW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PW.Image = CType(resources.GetObject("but_PW.Image"), System.Drawing.Image)
        Me.but_PW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_PW.Location = New System.Drawing.Point(6, 19)
        Me.but_PW.Name = "but_PW"
        Me.but_PW.Size = New System.Drawing.Size(169, 25)
        Me.but_PW.TabIndex = 27
        Me.but_PW.Text = "   Passwort setzen"
        Me.but_PW.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.but_PfadLoeschen)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lbl_PfadDatenbank)
        Me.GroupBox2.Controls.Add(Me.But_PfadDatenbank)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(788, 195)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pfad zur Datenbank aller Benutzerkonten"
        '
        'but_PfadLoeschen
        '
        Me.but_PfadLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PfadLoeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PfadLoeschen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_PfadLoeschen.Location = New System.Drawing.Point(181, 164)
        Me.but_PfadLoeschen.Name = "but_PfadLoeschen"
        Me.but_PfadLoeschen.Size = New System.Drawing.Size(169, 25)
        Me.but_PfadLoeschen.TabIndex = 19
        Me.but_PfadLoeschen.Text = "Pfad löschen"
        Me.but_PfadLoeschen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(463, 109)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'lbl_PfadDatenbank
        '
        Me.lbl_PfadDatenbank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_PfadDatenbank.BackColor = System.Drawing.Color.White
        Me.lbl_PfadDatenbank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PfadDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PfadDatenbank.Location = New System.Drawing.Point(6, 131)
        Me.lbl_PfadDatenbank.Name = "lbl_PfadDatenbank"
        Me.lbl_PfadDatenbank.Size = New System.Drawing.Size(776, 30)
        Me.lbl_PfadDatenbank.TabIndex = 14
        Me.lbl_PfadDatenbank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_PfadDatenbank
        '
        Me.But_PfadDatenbank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_PfadDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_PfadDatenbank.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.But_PfadDatenbank.Location = New System.Drawing.Point(6, 164)
        Me.But_PfadDatenbank.Name = "But_PfadDatenbank"
        Me.But_PfadDatenbank.Size = New System.Drawing.Size(169, 25)
        Me.But_PfadDatenbank.TabIndex = 12
        Me.But_PfadDatenbank.Text = "Pfad zur Datenbank festlegen"
        Me.But_PfadDatenbank.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Lbl_DBPfadAktuell)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(788, 45)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pfad zur Datenbank des aktuellen Benutzers"
        '
        'Lbl_DBPfadAktuell
        '
        Me.Lbl_DBPfadAktuell.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DBPfadAktuell.BackColor = System.Drawing.Color.White
        Me.Lbl_DBPfadAktuell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_DBPfadAktuell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DBPfadAktuell.Location = New System.Drawing.Point(8, 17)
        Me.Lbl_DBPfadAktuell.Name = "Lbl_DBPfadAktuell"
        Me.Lbl_DBPfadAktuell.Size = New System.Drawing.Size(774, 20)
        Me.Lbl_DBPfadAktuell.TabIndex = 14
        Me.Lbl_DBPfadAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Sicherungskopie
        '
        Me.but_Sicherungskopie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Sicherungskopie.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_Sicherungskopie.Location = New System.Drawing.Point(190, 498)
        Me.but_Sicherungskopie.Name = "but_Sicherungskopie"
        Me.but_Sicherungskopie.Size = New System.Drawing.Size(169, 46)
        Me.but_Sicherungskopie.TabIndex = 26
        Me.but_Sicherungskopie.Text = "Sicherungskopie manuell anlegen"
        Me.but_Sicherungskopie.UseVisualStyleBackColor = True
        '
        'lbl_PfadSicherung
        '
        Me.lbl_PfadSicherung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_PfadSicherung.BackColor = System.Drawing.Color.White
        Me.lbl_PfadSicherung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PfadSicherung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PfadSicherung.Location = New System.Drawing.Point(17, 215)
        Me.lbl_PfadSicherung.Name = "lbl_PfadSicherung"
        Me.lbl_PfadSicherung.Size = New System.Drawing.Size(774, 20)
        Me.lbl_PfadSicherung.TabIndex = 16
        Me.lbl_PfadSicherung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_komprimieren
        '
        Me.but_komprimieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_komprimieren.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_komprimieren.Location = New System.Drawing.Point(15, 498)
        Me.but_komprimieren.Name = "but_komprimieren"
        Me.but_komprimieren.Size = New System.Drawing.Size(169, 46)
        Me.but_komprimieren.TabIndex = 25
        Me.but_komprimieren.Text = "Datenbank komprimieren und reparieren"
        Me.but_komprimieren.UseVisualStyleBackColor = True
        '
        'but_PfadSicherung
        '
        Me.but_PfadSicherung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PfadSicherung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PfadSicherung.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_PfadSicherung.Location = New System.Drawing.Point(17, 238)
        Me.but_PfadSicherung.Name = "but_PfadSicherung"
        Me.but_PfadSicherung.Size = New System.Drawing.Size(169, 25)
        Me.but_PfadSicherung.TabIndex = 13
        Me.but_PfadSicherung.Text = "Sicherungspfad festlegen"
        Me.but_PfadSicherung.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.nud_AnzStarts)
        Me.GroupBox1.Controls.Add(Me.chk_Sichern)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(788, 122)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datenbank komprimieren und sichern"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(222, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Pfad für Sicherungskopien der Datenbank"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 23)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Datenbank automatisch alle "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(198, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 23)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Programmstarts komprimieren"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nud_AnzStarts
        '
        Me.nud_AnzStarts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud_AnzStarts.Location = New System.Drawing.Point(150, 20)
        Me.nud_AnzStarts.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_AnzStarts.Name = "nud_AnzStarts"
        Me.nud_AnzStarts.Size = New System.Drawing.Size(40, 22)
        Me.nud_AnzStarts.TabIndex = 0
        Me.nud_AnzStarts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_AnzStarts.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'chk_Sichern
        '
        Me.chk_Sichern.AutoSize = True
        Me.chk_Sichern.ForeColor = System.Drawing.Color.Gray
        Me.chk_Sichern.Location = New System.Drawing.Point(351, 24)
        Me.chk_Sichern.Name = "chk_Sichern"
        Me.chk_Sichern.Size = New System.Drawing.Size(84, 17)
        Me.chk_Sichern.TabIndex = 11
        Me.chk_Sichern.Text = "und sichern."
        Me.chk_Sichern.UseVisualStyleBackColor = True
        '
        'TabPageRegLiz
        '
        Me.TabPageRegLiz.AutoScroll = True
        Me.TabPageRegLiz.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageRegLiz.Controls.Add(Me.but_Testversion)
        Me.TabPageRegLiz.Controls.Add(Me.GroupBox12)
        Me.TabPageRegLiz.Controls.Add(Me.GroupBox11)
        Me.TabPageRegLiz.Controls.Add(Me.GroupBox10)
        Me.TabPageRegLiz.Location = New System.Drawing.Point(4, 24)
        Me.TabPageRegLiz.Name = "TabPageRegLiz"
        Me.TabPageRegLiz.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRegLiz.Size = New System.Drawing.Size(803, 565)
        Me.TabPageRegLiz.TabIndex = 2
        Me.TabPageRegLiz.Text = " Registrierung / Lizenz "
        '
        'but_Testversion
        '
        Me.but_Testversion.Location = New System.Drawing.Point(19, 509)
        Me.but_Testversion.Name = "but_Testversion"
        Me.but_Testversion.Size = New System.Drawing.Size(75, 37)
        Me.but_Testversion.TabIndex = 14
        Me.but_Testversion.Text = "Testversion"
        Me.but_Testversion.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.lbl_Lizenz1)
        Me.GroupBox12.Location = New System.Drawing.Point(19, 14)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(443, 151)
        Me.GroupBox12.TabIndex = 13
        Me.GroupBox12.TabStop = False
        '
        'lbl_Lizenz1
        '
        Me.lbl_Lizenz1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Lizenz1.Location = New System.Drawing.Point(6, 16)
        Me.lbl_Lizenz1.Name = "lbl_Lizenz1"
        Me.lbl_Lizenz1.Size = New System.Drawing.Size(431, 123)
        Me.lbl_Lizenz1.TabIndex = 1
        Me.lbl_Lizenz1.Text = "Diese Version ist lizenziert für"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label8)
        Me.GroupBox11.Controls.Add(Me.but_RegDialog)
        Me.GroupBox11.Location = New System.Drawing.Point(19, 352)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(443, 140)
        Me.GroupBox11.TabIndex = 12
        Me.GroupBox11.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(323, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Sie haben Ihren Lizenz-Key / Freischaltschlüssel erhalten:"
        '
        'but_RegDialog
        '
        Me.but_RegDialog.Location = New System.Drawing.Point(9, 43)
        Me.but_RegDialog.Name = "but_RegDialog"
        Me.but_RegDialog.Size = New System.Drawing.Size(165, 37)
        Me.but_RegDialog.TabIndex = 0
        Me.but_RegDialog.Text = "Programm registrieren"
        Me.but_RegDialog.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.but_LizenzBestellen)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Location = New System.Drawing.Point(19, 188)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(443, 137)
        Me.GroupBox10.TabIndex = 11
        Me.GroupBox10.TabStop = False
        '
        'but_LizenzBestellen
        '
        Me.but_LizenzBestellen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LizenzBestellen.Location = New System.Drawing.Point(9, 45)
        Me.but_LizenzBestellen.Name = "but_LizenzBestellen"
        Me.but_LizenzBestellen.Size = New System.Drawing.Size(165, 37)
        Me.but_LizenzBestellen.TabIndex = 4
        Me.but_LizenzBestellen.Text = "Lizenz bestellen"
        Me.but_LizenzBestellen.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(247, 15)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Eine Lizenz für dieses Programm erwerben:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(414, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Wählen Sie in unserer Homepage im linken Menü:  ""Bestellen"""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(691, 243)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(129, 329)
        Me.FlowLayoutPanel1.TabIndex = 34
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkorganizer.chm"
        '
        'Form_Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(830, 651)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "einstellungen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Einstellungen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Einstellungen"
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TP_Allgemein.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TP_Datenbank.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nud_AnzStarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageRegLiz.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_Datenbank As System.Windows.Forms.TabPage
    Friend WithEvents TP_Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_DBPfadAktuell As System.Windows.Forms.Label
    Friend WithEvents lbl_PfadSicherung As System.Windows.Forms.Label
    Friend WithEvents but_PfadSicherung As System.Windows.Forms.Button
    Friend WithEvents chk_Sichern As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents but_PfadLoeschen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_PfadDatenbank As System.Windows.Forms.Label
    Friend WithEvents But_PfadDatenbank As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nud_AnzStarts As System.Windows.Forms.NumericUpDown
    Friend WithEvents but_Sicherungskopie As System.Windows.Forms.Button
    Friend WithEvents but_komprimieren As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents but_PW_Loe As System.Windows.Forms.Button
    Friend WithEvents but_PW As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rad_HFePos_normal As System.Windows.Forms.RadioButton
    Friend WithEvents rad_HFePos_Maximiert As System.Windows.Forms.RadioButton
    Friend WithEvents rad_HFePos_Letztes As System.Windows.Forms.RadioButton
    Friend WithEvents TabPageRegLiz As System.Windows.Forms.TabPage
    Friend WithEvents but_RegDialog As System.Windows.Forms.Button
    Friend WithEvents lbl_Lizenz1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents but_MenuePosition As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents but_LizenzBestellen As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rad_splashJa As System.Windows.Forms.RadioButton
    Friend WithEvents rad_SplashNein As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPageFeiertage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents com_Bundesland As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TabPageFerien As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chk_So As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Sa As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fr As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Do As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Mi As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Di As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Mo As System.Windows.Forms.CheckBox
    Friend WithEvents txt_AdrKat5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_AdrKat4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_AdrKat3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_AdrKat2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_AdrKat1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents but_Starthinweis As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_Testversion As System.Windows.Forms.Button
    Friend WithEvents but_Ruecksicherung As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rad_AutostartJA As System.Windows.Forms.RadioButton
    Friend WithEvents rad_AutostartNein As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents But_Mail_neu_aend As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents but_TermineAufgabenLoeschen As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents But_Sicherungskopie2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents rad_Tagesansicht As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Wochenansicht As System.Windows.Forms.RadioButton
End Class
