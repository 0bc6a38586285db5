<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Termin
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Termin))
        Me.chk_verschiebenAT = New System.Windows.Forms.CheckBox()
        Me.com_WHZR = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.com_WHNr = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtiWHAnzahl = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox_Aufgabe = New System.Windows.Forms.GroupBox()
        Me.dat_Ende = New System.Windows.Forms.DateTimePicker()
        Me.dat_Start = New System.Windows.Forms.DateTimePicker()
        Me.com_Prio = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelErlBis = New System.Windows.Forms.Label()
        Me.GroupBox_WH = New System.Windows.Forms.GroupBox()
        Me.dat_EndeWH = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.com_Farbe = New System.Windows.Forms.ComboBox()
        Me.Pic_erledigt = New System.Windows.Forms.PictureBox()
        Me.txt_Memo = New System.Windows.Forms.TextBox()
        Me.chk_erledigt = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_Link = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.but_LinkNeu = New System.Windows.Forms.Button()
        Me.but_LinkAnzeigen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_LinkLoeschen = New System.Windows.Forms.Button()
        Me.but_Projekt_Wahl = New System.Windows.Forms.Button()
        Me.but_Projekt_Loeschen = New System.Windows.Forms.Button()
        Me.but_AnzProjekt = New System.Windows.Forms.Button()
        Me.but_Person_Wahl = New System.Windows.Forms.Button()
        Me.but_Person_Loeschen = New System.Windows.Forms.Button()
        Me.but_AnzPers = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox_Termin = New System.Windows.Forms.GroupBox()
        Me.dat_Termin = New System.Windows.Forms.DateTimePicker()
        Me.LabelTWoTg = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.comhAB = New System.Windows.Forms.ComboBox()
        Me.comhBis = New System.Windows.Forms.ComboBox()
        Me.com_Zeitraum = New System.Windows.Forms.ComboBox()
        Me.LabelAB = New System.Windows.Forms.Label()
        Me.LabelBis = New System.Windows.Forms.Label()
        Me.LabelZeitraum = New System.Windows.Forms.Label()
        Me.LabelErlAb = New System.Windows.Forms.Label()
        Me.chk_WH = New System.Windows.Forms.CheckBox()
        Me.chk_ohneZeit = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_Notiz = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_erledigt = New System.Windows.Forms.Button()
        Me.lbl_Projekt = New System.Windows.Forms.Label()
        Me.lbl_Person = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.but_Loeschen = New System.Windows.Forms.Button()
        Me.txt_Text = New System.Windows.Forms.TextBox()
        Me.but_OK = New System.Windows.Forms.Button()
        Me.chk_Aufgabe = New System.Windows.Forms.CheckBox()
        Me.chk_Termin = New System.Windows.Forms.CheckBox()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label()
        Me.GroupBox_Aufgabe.SuspendLayout()
        Me.GroupBox_WH.SuspendLayout()
        CType(Me.Pic_erledigt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Termin.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip_Notiz.SuspendLayout()
        Me.SuspendLayout()
        '
        'chk_verschiebenAT
        '
        Me.chk_verschiebenAT.Location = New System.Drawing.Point(9, 73)
        Me.chk_verschiebenAT.Name = "chk_verschiebenAT"
        Me.chk_verschiebenAT.Size = New System.Drawing.Size(395, 27)
        Me.chk_verschiebenAT.TabIndex = 5
        Me.chk_verschiebenAT.Text = "auf Arbeitstag verschieben bzw. nur an Arbeitstagen (tägl./2-tägl.)"
        Me.chk_verschiebenAT.UseVisualStyleBackColor = True
        '
        'com_WHZR
        '
        Me.com_WHZR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_WHZR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_WHZR.FormattingEnabled = True
        Me.com_WHZR.Items.AddRange(New Object() {"Tage", "Wochen", "Monate"})
        Me.com_WHZR.Location = New System.Drawing.Point(106, 18)
        Me.com_WHZR.Name = "com_WHZR"
        Me.com_WHZR.Size = New System.Drawing.Size(85, 23)
        Me.com_WHZR.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "alle"
        '
        'com_WHNr
        '
        Me.com_WHNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_WHNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_WHNr.FormattingEnabled = True
        Me.com_WHNr.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.com_WHNr.Location = New System.Drawing.Point(57, 18)
        Me.com_WHNr.MaxDropDownItems = 12
        Me.com_WHNr.Name = "com_WHNr"
        Me.com_WHNr.Size = New System.Drawing.Size(43, 23)
        Me.com_WHNr.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 632
        Me.Label6.Text = "wie oft?"
        Me.ToolTip1.SetToolTip(Me.Label6, "Termin x-mal wiederholen:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = Termin wird 2x aufgeführt")
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(9, 539)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 24)
        Me.but_Hilfe.TabIndex = 670
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(148, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "bis inkl."
        '
        'txtiWHAnzahl
        '
        Me.txtiWHAnzahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiWHAnzahl.Location = New System.Drawing.Point(57, 46)
        Me.txtiWHAnzahl.Name = "txtiWHAnzahl"
        Me.txtiWHAnzahl.Size = New System.Drawing.Size(43, 21)
        Me.txtiWHAnzahl.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtiWHAnzahl, "Termin x-mal wiederholen:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = Termin wird 2x aufgeführt")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(289, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 638
        Me.Label8.Text = "(Datum)"
        Me.ToolTip1.SetToolTip(Me.Label8, "Termin x-mal wiederholen:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = Termin wird 2x aufgeführt")
        '
        'GroupBox_Aufgabe
        '
        Me.GroupBox_Aufgabe.Controls.Add(Me.dat_Ende)
        Me.GroupBox_Aufgabe.Controls.Add(Me.dat_Start)
        Me.GroupBox_Aufgabe.Controls.Add(Me.com_Prio)
        Me.GroupBox_Aufgabe.Controls.Add(Me.Label3)
        Me.GroupBox_Aufgabe.Controls.Add(Me.Label1)
        Me.GroupBox_Aufgabe.Controls.Add(Me.LabelErlBis)
        Me.GroupBox_Aufgabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Aufgabe.Location = New System.Drawing.Point(12, 62)
        Me.GroupBox_Aufgabe.Name = "GroupBox_Aufgabe"
        Me.GroupBox_Aufgabe.Size = New System.Drawing.Size(410, 47)
        Me.GroupBox_Aufgabe.TabIndex = 3
        Me.GroupBox_Aufgabe.TabStop = False
        Me.GroupBox_Aufgabe.Text = "Aufgabe"
        Me.GroupBox_Aufgabe.Visible = False
        '
        'dat_Ende
        '
        Me.dat_Ende.Checked = False
        Me.dat_Ende.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_Ende.Location = New System.Drawing.Point(193, 20)
        Me.dat_Ende.Name = "dat_Ende"
        Me.dat_Ende.ShowCheckBox = True
        Me.dat_Ende.Size = New System.Drawing.Size(100, 20)
        Me.dat_Ende.TabIndex = 1
        '
        'dat_Start
        '
        Me.dat_Start.Checked = False
        Me.dat_Start.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_Start.Location = New System.Drawing.Point(59, 20)
        Me.dat_Start.Name = "dat_Start"
        Me.dat_Start.ShowCheckBox = True
        Me.dat_Start.Size = New System.Drawing.Size(100, 20)
        Me.dat_Start.TabIndex = 0
        '
        'com_Prio
        '
        Me.com_Prio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Prio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Prio.FormattingEnabled = True
        Me.com_Prio.Items.AddRange(New Object() {"A", "B", "C"})
        Me.com_Prio.Location = New System.Drawing.Point(342, 18)
        Me.com_Prio.Name = "com_Prio"
        Me.com_Prio.Size = New System.Drawing.Size(55, 21)
        Me.com_Prio.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(297, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Priorität"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ab"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelErlBis
        '
        Me.LabelErlBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelErlBis.Location = New System.Drawing.Point(157, 17)
        Me.LabelErlBis.Name = "LabelErlBis"
        Me.LabelErlBis.Size = New System.Drawing.Size(38, 22)
        Me.LabelErlBis.TabIndex = 615
        Me.LabelErlBis.Text = "erl. bis"
        Me.LabelErlBis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox_WH
        '
        Me.GroupBox_WH.Controls.Add(Me.dat_EndeWH)
        Me.GroupBox_WH.Controls.Add(Me.chk_verschiebenAT)
        Me.GroupBox_WH.Controls.Add(Me.com_WHZR)
        Me.GroupBox_WH.Controls.Add(Me.Label7)
        Me.GroupBox_WH.Controls.Add(Me.com_WHNr)
        Me.GroupBox_WH.Controls.Add(Me.Label6)
        Me.GroupBox_WH.Controls.Add(Me.Label4)
        Me.GroupBox_WH.Controls.Add(Me.txtiWHAnzahl)
        Me.GroupBox_WH.Controls.Add(Me.Label8)
        Me.GroupBox_WH.Controls.Add(Me.Label5)
        Me.GroupBox_WH.Location = New System.Drawing.Point(12, 226)
        Me.GroupBox_WH.Name = "GroupBox_WH"
        Me.GroupBox_WH.Size = New System.Drawing.Size(410, 102)
        Me.GroupBox_WH.TabIndex = 15
        Me.GroupBox_WH.TabStop = False
        Me.GroupBox_WH.Visible = False
        '
        'dat_EndeWH
        '
        Me.dat_EndeWH.Checked = False
        Me.dat_EndeWH.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_EndeWH.Location = New System.Drawing.Point(193, 47)
        Me.dat_EndeWH.Name = "dat_EndeWH"
        Me.dat_EndeWH.ShowCheckBox = True
        Me.dat_EndeWH.Size = New System.Drawing.Size(92, 20)
        Me.dat_EndeWH.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(102, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 634
        Me.Label5.Text = "(Anzahl)"
        Me.ToolTip1.SetToolTip(Me.Label5, "Termin x-mal wiederholen:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = Termin wird 2x aufgeführt")
        '
        'com_Farbe
        '
        Me.com_Farbe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Farbe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Farbe.FormattingEnabled = True
        Me.com_Farbe.Items.AddRange(New Object() {"0 - Standard", "1 - grau", "2 - schwarz", "3 - grün", "4 - blau", "5 - dunkelblau", "6 - rot", "7 - dunkelrot", "8 - orange", "9 - orchidee"})
        Me.com_Farbe.Location = New System.Drawing.Point(59, 78)
        Me.com_Farbe.Name = "com_Farbe"
        Me.com_Farbe.Size = New System.Drawing.Size(108, 23)
        Me.com_Farbe.TabIndex = 5
        '
        'Pic_erledigt
        '
        Me.Pic_erledigt.Image = CType(resources.GetObject("Pic_erledigt.Image"), System.Drawing.Image)
        Me.Pic_erledigt.Location = New System.Drawing.Point(339, 12)
        Me.Pic_erledigt.Name = "Pic_erledigt"
        Me.Pic_erledigt.Size = New System.Drawing.Size(16, 16)
        Me.Pic_erledigt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_erledigt.TabIndex = 669
        Me.Pic_erledigt.TabStop = False
        Me.Pic_erledigt.Visible = False
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_Memo.Location = New System.Drawing.Point(12, 420)
        Me.txt_Memo.MaxLength = 50000
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(410, 97)
        Me.txt_Memo.TabIndex = 14
        '
        'chk_erledigt
        '
        Me.chk_erledigt.AutoSize = True
        Me.chk_erledigt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_erledigt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_erledigt.Location = New System.Drawing.Point(359, 13)
        Me.chk_erledigt.Name = "chk_erledigt"
        Me.chk_erledigt.Size = New System.Drawing.Size(60, 17)
        Me.chk_erledigt.TabIndex = 646
        Me.chk_erledigt.TabStop = False
        Me.chk_erledigt.Text = "erledigt"
        Me.chk_erledigt.UseVisualStyleBackColor = True
        Me.chk_erledigt.Visible = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label10.Location = New System.Drawing.Point(12, 362)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 23)
        Me.Label10.TabIndex = 668
        Me.Label10.Text = "Projekt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Link
        '
        Me.lbl_Link.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Link.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Link.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Link.Location = New System.Drawing.Point(65, 391)
        Me.lbl_Link.Name = "lbl_Link"
        Me.lbl_Link.Size = New System.Drawing.Size(259, 23)
        Me.lbl_Link.TabIndex = 671
        Me.lbl_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkorganizer.chm"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label12.Location = New System.Drawing.Point(12, 391)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 23)
        Me.Label12.TabIndex = 672
        Me.Label12.Text = "Link"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label9.Location = New System.Drawing.Point(12, 333)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 23)
        Me.Label9.TabIndex = 667
        Me.Label9.Text = "Person"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_LinkNeu
        '
        Me.but_LinkNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LinkNeu.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_LinkNeu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_LinkNeu.Location = New System.Drawing.Point(365, 391)
        Me.but_LinkNeu.Name = "but_LinkNeu"
        Me.but_LinkNeu.Size = New System.Drawing.Size(23, 23)
        Me.but_LinkNeu.TabIndex = 12
        Me.but_LinkNeu.TabStop = False
        Me.but_LinkNeu.Text = "+"
        Me.ToolTip1.SetToolTip(Me.but_LinkNeu, "Link neu anlegen bzw. ändern")
        Me.but_LinkNeu.UseVisualStyleBackColor = True
        '
        'but_LinkAnzeigen
        '
        Me.but_LinkAnzeigen.BackgroundImage = CType(resources.GetObject("but_LinkAnzeigen.BackgroundImage"), System.Drawing.Image)
        Me.but_LinkAnzeigen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_LinkAnzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LinkAnzeigen.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_LinkAnzeigen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_LinkAnzeigen.Location = New System.Drawing.Point(336, 391)
        Me.but_LinkAnzeigen.Name = "but_LinkAnzeigen"
        Me.but_LinkAnzeigen.Size = New System.Drawing.Size(23, 23)
        Me.but_LinkAnzeigen.TabIndex = 11
        Me.but_LinkAnzeigen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_LinkAnzeigen, "Link aufrufen")
        Me.but_LinkAnzeigen.UseVisualStyleBackColor = True
        '
        'but_LinkLoeschen
        '
        Me.but_LinkLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LinkLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_LinkLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_LinkLoeschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_LinkLoeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_LinkLoeschen.Location = New System.Drawing.Point(394, 391)
        Me.but_LinkLoeschen.Name = "but_LinkLoeschen"
        Me.but_LinkLoeschen.Size = New System.Drawing.Size(23, 23)
        Me.but_LinkLoeschen.TabIndex = 13
        Me.but_LinkLoeschen.TabStop = False
        Me.but_LinkLoeschen.Text = "-"
        Me.ToolTip1.SetToolTip(Me.but_LinkLoeschen, "Link löschen")
        Me.but_LinkLoeschen.UseVisualStyleBackColor = True
        '
        'but_Projekt_Wahl
        '
        Me.but_Projekt_Wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Projekt_Wahl.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_Projekt_Wahl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Projekt_Wahl.Location = New System.Drawing.Point(365, 362)
        Me.but_Projekt_Wahl.Name = "but_Projekt_Wahl"
        Me.but_Projekt_Wahl.Size = New System.Drawing.Size(23, 23)
        Me.but_Projekt_Wahl.TabIndex = 9
        Me.but_Projekt_Wahl.TabStop = False
        Me.but_Projekt_Wahl.Text = "+"
        Me.ToolTip1.SetToolTip(Me.but_Projekt_Wahl, "Projekt wählen")
        Me.but_Projekt_Wahl.UseVisualStyleBackColor = True
        '
        'but_Projekt_Loeschen
        '
        Me.but_Projekt_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Projekt_Loeschen.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_Projekt_Loeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Projekt_Loeschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Projekt_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Projekt_Loeschen.Location = New System.Drawing.Point(394, 362)
        Me.but_Projekt_Loeschen.Name = "but_Projekt_Loeschen"
        Me.but_Projekt_Loeschen.Size = New System.Drawing.Size(23, 23)
        Me.but_Projekt_Loeschen.TabIndex = 10
        Me.but_Projekt_Loeschen.TabStop = False
        Me.but_Projekt_Loeschen.Text = "-"
        Me.ToolTip1.SetToolTip(Me.but_Projekt_Loeschen, "entfernen")
        Me.but_Projekt_Loeschen.UseVisualStyleBackColor = True
        '
        'but_AnzProjekt
        '
        Me.but_AnzProjekt.BackgroundImage = CType(resources.GetObject("but_AnzProjekt.BackgroundImage"), System.Drawing.Image)
        Me.but_AnzProjekt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_AnzProjekt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AnzProjekt.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_AnzProjekt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_AnzProjekt.Location = New System.Drawing.Point(336, 362)
        Me.but_AnzProjekt.Name = "but_AnzProjekt"
        Me.but_AnzProjekt.Size = New System.Drawing.Size(23, 23)
        Me.but_AnzProjekt.TabIndex = 8
        Me.but_AnzProjekt.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_AnzProjekt, "Projektdetails anzeigen")
        Me.but_AnzProjekt.UseVisualStyleBackColor = True
        '
        'but_Person_Wahl
        '
        Me.but_Person_Wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Person_Wahl.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_Person_Wahl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Person_Wahl.Location = New System.Drawing.Point(365, 333)
        Me.but_Person_Wahl.Name = "but_Person_Wahl"
        Me.but_Person_Wahl.Size = New System.Drawing.Size(23, 23)
        Me.but_Person_Wahl.TabIndex = 6
        Me.but_Person_Wahl.TabStop = False
        Me.but_Person_Wahl.Text = "+"
        Me.ToolTip1.SetToolTip(Me.but_Person_Wahl, "Person wählen oder neu anlegen")
        Me.but_Person_Wahl.UseVisualStyleBackColor = True
        '
        'but_Person_Loeschen
        '
        Me.but_Person_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Person_Loeschen.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_Person_Loeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Person_Loeschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Person_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Person_Loeschen.Location = New System.Drawing.Point(394, 333)
        Me.but_Person_Loeschen.Name = "but_Person_Loeschen"
        Me.but_Person_Loeschen.Size = New System.Drawing.Size(23, 23)
        Me.but_Person_Loeschen.TabIndex = 7
        Me.but_Person_Loeschen.TabStop = False
        Me.but_Person_Loeschen.Text = "-"
        Me.ToolTip1.SetToolTip(Me.but_Person_Loeschen, "entfernen")
        Me.but_Person_Loeschen.UseVisualStyleBackColor = True
        '
        'but_AnzPers
        '
        Me.but_AnzPers.BackgroundImage = CType(resources.GetObject("but_AnzPers.BackgroundImage"), System.Drawing.Image)
        Me.but_AnzPers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_AnzPers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AnzPers.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.but_AnzPers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_AnzPers.Location = New System.Drawing.Point(336, 333)
        Me.but_AnzPers.Name = "but_AnzPers"
        Me.but_AnzPers.Size = New System.Drawing.Size(23, 23)
        Me.but_AnzPers.TabIndex = 5
        Me.but_AnzPers.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_AnzPers, "Adressdaten anzeigen")
        Me.but_AnzPers.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "AttachmentHS.png")
        Me.ImageList1.Images.SetKeyName(1, "NoteHS.png")
        '
        'GroupBox_Termin
        '
        Me.GroupBox_Termin.Controls.Add(Me.dat_Termin)
        Me.GroupBox_Termin.Controls.Add(Me.LabelTWoTg)
        Me.GroupBox_Termin.Controls.Add(Me.com_Farbe)
        Me.GroupBox_Termin.Controls.Add(Me.PictureBox1)
        Me.GroupBox_Termin.Controls.Add(Me.Panel1)
        Me.GroupBox_Termin.Controls.Add(Me.LabelErlAb)
        Me.GroupBox_Termin.Controls.Add(Me.chk_ohneZeit)
        Me.GroupBox_Termin.Controls.Add(Me.Label13)
        Me.GroupBox_Termin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Termin.Location = New System.Drawing.Point(12, 111)
        Me.GroupBox_Termin.Name = "GroupBox_Termin"
        Me.GroupBox_Termin.Size = New System.Drawing.Size(410, 106)
        Me.GroupBox_Termin.TabIndex = 4
        Me.GroupBox_Termin.TabStop = False
        Me.GroupBox_Termin.Text = "Termin"
        Me.GroupBox_Termin.Visible = False
        '
        'dat_Termin
        '
        Me.dat_Termin.Location = New System.Drawing.Point(59, 21)
        Me.dat_Termin.Name = "dat_Termin"
        Me.dat_Termin.Size = New System.Drawing.Size(196, 20)
        Me.dat_Termin.TabIndex = 0
        '
        'LabelTWoTg
        '
        Me.LabelTWoTg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTWoTg.Location = New System.Drawing.Point(158, 24)
        Me.LabelTWoTg.Name = "LabelTWoTg"
        Me.LabelTWoTg.Size = New System.Drawing.Size(24, 13)
        Me.LabelTWoTg.TabIndex = 620
        Me.LabelTWoTg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 21)
        Me.PictureBox1.TabIndex = 619
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.comhAB)
        Me.Panel1.Controls.Add(Me.comhBis)
        Me.Panel1.Controls.Add(Me.com_Zeitraum)
        Me.Panel1.Controls.Add(Me.LabelAB)
        Me.Panel1.Controls.Add(Me.LabelBis)
        Me.Panel1.Controls.Add(Me.LabelZeitraum)
        Me.Panel1.Location = New System.Drawing.Point(59, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(345, 26)
        Me.Panel1.TabIndex = 1
        '
        'comhAB
        '
        Me.comhAB.AutoCompleteCustomSource.AddRange(New String() {"00:00"})
        Me.comhAB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.comhAB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comhAB.FormatString = "t"
        Me.comhAB.FormattingEnabled = True
        Me.comhAB.Items.AddRange(New Object() {"06:00", "06:30", "07:00", "07:30", "08:00", "08:30", "09:00", "09:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.comhAB.Location = New System.Drawing.Point(25, 2)
        Me.comhAB.MaxDropDownItems = 20
        Me.comhAB.Name = "comhAB"
        Me.comhAB.Size = New System.Drawing.Size(62, 21)
        Me.comhAB.TabIndex = 1
        '
        'comhBis
        '
        Me.comhBis.AutoCompleteCustomSource.AddRange(New String() {"00:00"})
        Me.comhBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.comhBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comhBis.FormatString = "t"
        Me.comhBis.FormattingEnabled = True
        Me.comhBis.Items.AddRange(New Object() {"06:00", "06:30", "07:00", "07:30", "08:00", "08:30", "09:00", "09:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.comhBis.Location = New System.Drawing.Point(134, 2)
        Me.comhBis.MaxDropDownItems = 20
        Me.comhBis.Name = "comhBis"
        Me.comhBis.Size = New System.Drawing.Size(62, 21)
        Me.comhBis.TabIndex = 3
        '
        'com_Zeitraum
        '
        Me.com_Zeitraum.AutoCompleteCustomSource.AddRange(New String() {"00:00"})
        Me.com_Zeitraum.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.com_Zeitraum.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_Zeitraum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Zeitraum.FormatString = "t"
        Me.com_Zeitraum.FormattingEnabled = True
        Me.com_Zeitraum.Items.AddRange(New Object() {"", "15 Min", "30 Min", "45 Min", "1 Std", "2 Std", "3 Std", "4 Std", "5 Std", "6 Std", "7 Std", "8 Std", "9 Std", "10 Std", "11 Std", "12 Std"})
        Me.com_Zeitraum.Location = New System.Drawing.Point(276, 2)
        Me.com_Zeitraum.MaxDropDownItems = 20
        Me.com_Zeitraum.Name = "com_Zeitraum"
        Me.com_Zeitraum.Size = New System.Drawing.Size(62, 21)
        Me.com_Zeitraum.TabIndex = 4
        '
        'LabelAB
        '
        Me.LabelAB.AutoSize = True
        Me.LabelAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAB.Location = New System.Drawing.Point(4, 5)
        Me.LabelAB.Name = "LabelAB"
        Me.LabelAB.Size = New System.Drawing.Size(19, 13)
        Me.LabelAB.TabIndex = 0
        Me.LabelAB.Text = "ab"
        Me.LabelAB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBis
        '
        Me.LabelBis.AutoSize = True
        Me.LabelBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBis.Location = New System.Drawing.Point(112, 5)
        Me.LabelBis.Name = "LabelBis"
        Me.LabelBis.Size = New System.Drawing.Size(20, 13)
        Me.LabelBis.TabIndex = 2
        Me.LabelBis.Text = "bis"
        Me.LabelBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelZeitraum
        '
        Me.LabelZeitraum.AutoSize = True
        Me.LabelZeitraum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZeitraum.Location = New System.Drawing.Point(238, 5)
        Me.LabelZeitraum.Name = "LabelZeitraum"
        Me.LabelZeitraum.Size = New System.Drawing.Size(36, 13)
        Me.LabelZeitraum.TabIndex = 607
        Me.LabelZeitraum.Text = "Dauer"
        '
        'LabelErlAb
        '
        Me.LabelErlAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelErlAb.Location = New System.Drawing.Point(6, 19)
        Me.LabelErlAb.Name = "LabelErlAb"
        Me.LabelErlAb.Size = New System.Drawing.Size(27, 23)
        Me.LabelErlAb.TabIndex = 600
        Me.LabelErlAb.Text = "am"
        Me.LabelErlAb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_WH
        '
        Me.chk_WH.AutoSize = True
        Me.chk_WH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_WH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_WH.Location = New System.Drawing.Point(12, 221)
        Me.chk_WH.Name = "chk_WH"
        Me.chk_WH.Size = New System.Drawing.Size(118, 17)
        Me.chk_WH.TabIndex = 3
        Me.chk_WH.TabStop = False
        Me.chk_WH.Text = "Termin wiederholen"
        Me.chk_WH.UseVisualStyleBackColor = True
        '
        'chk_ohneZeit
        '
        Me.chk_ohneZeit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneZeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneZeit.Location = New System.Drawing.Point(300, 23)
        Me.chk_ohneZeit.Name = "chk_ohneZeit"
        Me.chk_ohneZeit.Size = New System.Drawing.Size(107, 22)
        Me.chk_ohneZeit.TabIndex = 2
        Me.chk_ohneZeit.TabStop = False
        Me.chk_ohneZeit.Text = "ohne Zeitangabe"
        Me.chk_ohneZeit.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(2, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Textfarbe"
        '
        'ContextMenuStrip_Notiz
        '
        Me.ContextMenuStrip_Notiz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip_Notiz.Name = "ContextMenuStrip_Notiz"
        Me.ContextMenuStrip_Notiz.Size = New System.Drawing.Size(126, 26)
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.LöschenToolStripMenuItem.Text = "Entfernen"
        '
        'but_erledigt
        '
        Me.but_erledigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_erledigt.BackgroundImage = CType(resources.GetObject("but_erledigt.BackgroundImage"), System.Drawing.Image)
        Me.but_erledigt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_erledigt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_erledigt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_erledigt.Location = New System.Drawing.Point(112, 539)
        Me.but_erledigt.Name = "but_erledigt"
        Me.but_erledigt.Size = New System.Drawing.Size(77, 24)
        Me.but_erledigt.TabIndex = 664
        Me.but_erledigt.TabStop = False
        Me.but_erledigt.Text = "      erledigt"
        Me.but_erledigt.UseVisualStyleBackColor = True
        Me.but_erledigt.Visible = False
        '
        'lbl_Projekt
        '
        Me.lbl_Projekt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Projekt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Projekt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Projekt.Location = New System.Drawing.Point(65, 362)
        Me.lbl_Projekt.Name = "lbl_Projekt"
        Me.lbl_Projekt.Size = New System.Drawing.Size(259, 23)
        Me.lbl_Projekt.TabIndex = 642
        Me.lbl_Projekt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Person
        '
        Me.lbl_Person.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Person.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Person.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Person.Location = New System.Drawing.Point(65, 333)
        Me.lbl_Person.Name = "lbl_Person"
        Me.lbl_Person.Size = New System.Drawing.Size(259, 23)
        Me.lbl_Person.TabIndex = 644
        Me.lbl_Person.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(0, 529)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(450, 2)
        Me.Label2.TabIndex = 666
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(44, 539)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(62, 24)
        Me.but_Loeschen.TabIndex = 663
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'txt_Text
        '
        Me.txt_Text.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Text.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Text.Location = New System.Drawing.Point(12, 35)
        Me.txt_Text.MaxLength = 50
        Me.txt_Text.Name = "txt_Text"
        Me.txt_Text.Size = New System.Drawing.Size(410, 22)
        Me.txt_Text.TabIndex = 2
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(258, 539)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 24)
        Me.but_OK.TabIndex = 16
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'chk_Aufgabe
        '
        Me.chk_Aufgabe.AutoSize = True
        Me.chk_Aufgabe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Aufgabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Aufgabe.Location = New System.Drawing.Point(83, 12)
        Me.chk_Aufgabe.Name = "chk_Aufgabe"
        Me.chk_Aufgabe.Size = New System.Drawing.Size(66, 17)
        Me.chk_Aufgabe.TabIndex = 1
        Me.chk_Aufgabe.TabStop = False
        Me.chk_Aufgabe.Text = "Aufgabe"
        Me.chk_Aufgabe.UseVisualStyleBackColor = True
        '
        'chk_Termin
        '
        Me.chk_Termin.AutoSize = True
        Me.chk_Termin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Termin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Termin.Location = New System.Drawing.Point(12, 12)
        Me.chk_Termin.Name = "chk_Termin"
        Me.chk_Termin.Size = New System.Drawing.Size(58, 17)
        Me.chk_Termin.TabIndex = 0
        Me.chk_Termin.TabStop = False
        Me.chk_Termin.Text = "Termin"
        Me.chk_Termin.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.Location = New System.Drawing.Point(344, 539)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 24)
        Me.but_Abbrechen.TabIndex = 17
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(128, 539)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(129, 24)
        Me.lbl_Loeschfrage.TabIndex = 665
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Loeschfrage.Visible = False
        '
        'Form_Termin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 570)
        Me.Controls.Add(Me.chk_WH)
        Me.Controls.Add(Me.GroupBox_Termin)
        Me.Controls.Add(Me.GroupBox_Aufgabe)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.txt_Memo)
        Me.Controls.Add(Me.lbl_Link)
        Me.Controls.Add(Me.lbl_Person)
        Me.Controls.Add(Me.GroupBox_WH)
        Me.Controls.Add(Me.but_LinkNeu)
        Me.Controls.Add(Me.but_LinkAnzeigen)
        Me.Controls.Add(Me.but_LinkLoeschen)
        Me.Controls.Add(Me.lbl_Projekt)
        Me.Controls.Add(Me.but_Projekt_Wahl)
        Me.Controls.Add(Me.but_Projekt_Loeschen)
        Me.Controls.Add(Me.but_AnzProjekt)
        Me.Controls.Add(Me.but_Person_Wahl)
        Me.Controls.Add(Me.but_Person_Loeschen)
        Me.Controls.Add(Me.but_AnzPers)
        Me.Controls.Add(Me.Pic_erledigt)
        Me.Controls.Add(Me.chk_erledigt)
        Me.Controls.Add(Me.txt_Text)
        Me.Controls.Add(Me.but_erledigt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.chk_Aufgabe)
        Me.Controls.Add(Me.chk_Termin)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form_Termin"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Termin"
        Me.GroupBox_Aufgabe.ResumeLayout(False)
        Me.GroupBox_WH.ResumeLayout(False)
        Me.GroupBox_WH.PerformLayout()
        CType(Me.Pic_erledigt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Termin.ResumeLayout(False)
        Me.GroupBox_Termin.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip_Notiz.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_verschiebenAT As System.Windows.Forms.CheckBox
    Friend WithEvents com_WHZR As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents com_WHNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtiWHAnzahl As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Aufgabe As System.Windows.Forms.GroupBox
    Friend WithEvents com_Prio As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelErlBis As System.Windows.Forms.Label
    Friend WithEvents GroupBox_WH As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents com_Farbe As System.Windows.Forms.ComboBox
    Friend WithEvents Pic_erledigt As System.Windows.Forms.PictureBox
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents chk_erledigt As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Link As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents but_LinkNeu As System.Windows.Forms.Button
    Friend WithEvents but_LinkAnzeigen As System.Windows.Forms.Button
    Friend WithEvents but_LinkLoeschen As System.Windows.Forms.Button
    Friend WithEvents but_Projekt_Wahl As System.Windows.Forms.Button
    Friend WithEvents but_Projekt_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_AnzProjekt As System.Windows.Forms.Button
    Friend WithEvents but_Person_Wahl As System.Windows.Forms.Button
    Friend WithEvents but_Person_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_AnzPers As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox_Termin As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTWoTg As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents comhAB As System.Windows.Forms.ComboBox
    Friend WithEvents comhBis As System.Windows.Forms.ComboBox
    Friend WithEvents com_Zeitraum As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAB As System.Windows.Forms.Label
    Friend WithEvents LabelBis As System.Windows.Forms.Label
    Friend WithEvents LabelZeitraum As System.Windows.Forms.Label
    Friend WithEvents LabelErlAb As System.Windows.Forms.Label
    Friend WithEvents chk_WH As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ohneZeit As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_Notiz As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_erledigt As System.Windows.Forms.Button
    Friend WithEvents lbl_Projekt As System.Windows.Forms.Label
    Friend WithEvents lbl_Person As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents txt_Text As System.Windows.Forms.TextBox
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents chk_Aufgabe As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Termin As System.Windows.Forms.CheckBox
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents dat_Ende As System.Windows.Forms.DateTimePicker
    Friend WithEvents dat_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents dat_EndeWH As System.Windows.Forms.DateTimePicker
    Friend WithEvents dat_Termin As System.Windows.Forms.DateTimePicker
End Class
