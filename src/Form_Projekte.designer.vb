Partial Class Form_Projekte
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Projekte))
        Me.but_ProjektNeu = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.but_abwählen = New DevExpress.XtraEditors.SimpleButton
        Me.DGV_Personen = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripPersonen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_AdresseAnzeigen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_PersonHinzu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_AdresseEntfernen = New System.Windows.Forms.ToolStripMenuItem
        Me.DGV_PR = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripProjekt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnzeigenfreistehendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DGV_Links = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripLinks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Link_aufrufen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_Links_aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_Links_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Links_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.DGV_NOTIZEN = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripNotiz = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Notiz_bearbeiten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_Notiz_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Notiz_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.DGV_AUFGABEN = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripAufgabe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AufTerm_Bearbeiten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AufTerm_NEu = New System.Windows.Forms.ToolStripMenuItem
        Me.AufTerm_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.but_Projektziele = New DevExpress.XtraEditors.SimpleButton
        Me.DGV_ProjSub = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripProjSub = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_PrSub_Aend = New System.Windows.Forms.ToolStripMenuItem
        Me.AnzeigenfreistehendToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TeilprojekteAbwählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_PrSub_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_PrSub_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem
        Me.LayoutControlGroupProjsub = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroupAufgaben = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.Projekte = New DevExpress.XtraLayout.LayoutControlItem
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroupNotizen = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroupLinks = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem
        Me.LayoutControlGroupPersonen = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItemPersonen = New DevExpress.XtraLayout.LayoutControlItem
        Me.SplitterItem5 = New DevExpress.XtraLayout.SplitterItem
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.labelUEBSPR = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_LLPrint = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.Panel3.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.DGV_Personen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripPersonen.SuspendLayout()
        CType(Me.DGV_PR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripProjekt.SuspendLayout()
        CType(Me.DGV_Links, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripLinks.SuspendLayout()
        CType(Me.DGV_NOTIZEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripNotiz.SuspendLayout()
        CType(Me.DGV_AUFGABEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripAufgabe.SuspendLayout()
        CType(Me.DGV_ProjSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripProjSub.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupProjsub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupAufgaben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Projekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupNotizen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupPersonen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemPersonen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'but_ProjektNeu
        '
        Me.but_ProjektNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ProjektNeu.Location = New System.Drawing.Point(47, 8)
        Me.but_ProjektNeu.Name = "but_ProjektNeu"
        Me.but_ProjektNeu.Size = New System.Drawing.Size(111, 25)
        Me.but_ProjektNeu.TabIndex = 23
        Me.but_ProjektNeu.Text = "neues Projekt"
        Me.but_ProjektNeu.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.LayoutControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 40)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1004, 622)
        Me.Panel3.TabIndex = 25
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomizationMenu = False
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.Options.UseForeColor = True
        Me.LayoutControl1.Appearance.DisabledLayoutItem.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LayoutControl1.Appearance.DisabledLayoutItem.Options.UseForeColor = True
        Me.LayoutControl1.Controls.Add(Me.but_abwählen)
        Me.LayoutControl1.Controls.Add(Me.DGV_Personen)
        Me.LayoutControl1.Controls.Add(Me.DGV_PR)
        Me.LayoutControl1.Controls.Add(Me.DGV_Links)
        Me.LayoutControl1.Controls.Add(Me.DGV_NOTIZEN)
        Me.LayoutControl1.Controls.Add(Me.DGV_AUFGABEN)
        Me.LayoutControl1.Controls.Add(Me.but_Projektziele)
        Me.LayoutControl1.Controls.Add(Me.DGV_ProjSub)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.LookAndFeel.SkinName = "Blue"
        Me.LayoutControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1000, 618)
        Me.LayoutControl1.TabIndex = 4
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'but_abwählen
        '
        Me.but_abwählen.Location = New System.Drawing.Point(246, 588)
        Me.but_abwählen.Name = "but_abwählen"
        Me.but_abwählen.Size = New System.Drawing.Size(228, 22)
        Me.but_abwählen.StyleController = Me.LayoutControl1
        Me.but_abwählen.TabIndex = 631
        Me.but_abwählen.Text = "Zum Hauptprojekt - Teilprojekt abwählen"
        '
        'DGV_Personen
        '
        Me.DGV_Personen.AllowUserToAddRows = False
        Me.DGV_Personen.AllowUserToDeleteRows = False
        Me.DGV_Personen.AllowUserToResizeRows = False
        Me.DGV_Personen.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Personen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Personen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Personen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Personen.ContextMenuStrip = Me.ContextMenuStripPersonen
        Me.DGV_Personen.Location = New System.Drawing.Point(485, 523)
        Me.DGV_Personen.MultiSelect = False
        Me.DGV_Personen.Name = "DGV_Personen"
        Me.DGV_Personen.ReadOnly = True
        Me.DGV_Personen.RowHeadersVisible = False
        Me.DGV_Personen.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Personen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Personen.ShowCellToolTips = False
        Me.DGV_Personen.Size = New System.Drawing.Size(511, 91)
        Me.DGV_Personen.TabIndex = 628
        '
        'ContextMenuStripPersonen
        '
        Me.ContextMenuStripPersonen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripPersonen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_AdresseAnzeigen, Me.ToolStripSeparator7, Me.TSMI_PersonHinzu, Me.TSMI_AdresseEntfernen})
        Me.ContextMenuStripPersonen.Name = "ContextMenuStripAUS"
        Me.ContextMenuStripPersonen.ShowImageMargin = False
        Me.ContextMenuStripPersonen.Size = New System.Drawing.Size(104, 76)
        '
        'TSMI_AdresseAnzeigen
        '
        Me.TSMI_AdresseAnzeigen.Name = "TSMI_AdresseAnzeigen"
        Me.TSMI_AdresseAnzeigen.Size = New System.Drawing.Size(103, 22)
        Me.TSMI_AdresseAnzeigen.Text = "Anzeigen"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(100, 6)
        '
        'TSMI_PersonHinzu
        '
        Me.TSMI_PersonHinzu.Name = "TSMI_PersonHinzu"
        Me.TSMI_PersonHinzu.Size = New System.Drawing.Size(103, 22)
        Me.TSMI_PersonHinzu.Text = "Hinzufügen"
        '
        'TSMI_AdresseEntfernen
        '
        Me.TSMI_AdresseEntfernen.Name = "TSMI_AdresseEntfernen"
        Me.TSMI_AdresseEntfernen.Size = New System.Drawing.Size(103, 22)
        Me.TSMI_AdresseEntfernen.Text = "Entfernen"
        '
        'DGV_PR
        '
        Me.DGV_PR.AllowUserToAddRows = False
        Me.DGV_PR.AllowUserToDeleteRows = False
        Me.DGV_PR.AllowUserToResizeRows = False
        Me.DGV_PR.BackgroundColor = System.Drawing.Color.White
        Me.DGV_PR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_PR.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_PR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_PR.ContextMenuStrip = Me.ContextMenuStripProjekt
        Me.DGV_PR.Location = New System.Drawing.Point(5, 23)
        Me.DGV_PR.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_PR.MultiSelect = False
        Me.DGV_PR.Name = "DGV_PR"
        Me.DGV_PR.ReadOnly = True
        Me.DGV_PR.RowHeadersVisible = False
        Me.DGV_PR.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_PR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_PR.ShowCellToolTips = False
        Me.DGV_PR.Size = New System.Drawing.Size(471, 400)
        Me.DGV_PR.TabIndex = 6
        '
        'ContextMenuStripProjekt
        '
        Me.ContextMenuStripProjekt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenBearbeitenToolStripMenuItem, Me.AnzeigenfreistehendToolStripMenuItem, Me.ToolStripSeparator1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStripProjekt.Name = "ContextMenuStripEIN"
        Me.ContextMenuStripProjekt.ShowImageMargin = False
        Me.ContextMenuStripProjekt.Size = New System.Drawing.Size(171, 98)
        '
        'AnzeigenBearbeitenToolStripMenuItem
        '
        Me.AnzeigenBearbeitenToolStripMenuItem.Name = "AnzeigenBearbeitenToolStripMenuItem"
        Me.AnzeigenBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AnzeigenBearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'AnzeigenfreistehendToolStripMenuItem
        '
        Me.AnzeigenfreistehendToolStripMenuItem.Name = "AnzeigenfreistehendToolStripMenuItem"
        Me.AnzeigenfreistehendToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AnzeigenfreistehendToolStripMenuItem.Text = "Anzeigen -freistehend-"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(167, 6)
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'DGV_Links
        '
        Me.DGV_Links.AllowUserToAddRows = False
        Me.DGV_Links.AllowUserToDeleteRows = False
        Me.DGV_Links.AllowUserToResizeRows = False
        Me.DGV_Links.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Links.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Links.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Links.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Links.ContextMenuStrip = Me.ContextMenuStripLinks
        Me.DGV_Links.Location = New System.Drawing.Point(485, 279)
        Me.DGV_Links.MultiSelect = False
        Me.DGV_Links.Name = "DGV_Links"
        Me.DGV_Links.ReadOnly = True
        Me.DGV_Links.RowHeadersVisible = False
        Me.DGV_Links.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Links.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Links.ShowCellToolTips = False
        Me.DGV_Links.Size = New System.Drawing.Size(511, 91)
        Me.DGV_Links.TabIndex = 14
        '
        'ContextMenuStripLinks
        '
        Me.ContextMenuStripLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripLinks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Link_aufrufen, Me.ToolStripSeparator5, Me.TSMI_Links_aendern, Me.ToolStripSeparator4, Me.TSMI_Links_Neu, Me.TSMI_Links_Loeschen})
        Me.ContextMenuStripLinks.Name = "ContextMenuStripAUS"
        Me.ContextMenuStripLinks.ShowImageMargin = False
        Me.ContextMenuStripLinks.Size = New System.Drawing.Size(111, 104)
        '
        'TSMI_Link_aufrufen
        '
        Me.TSMI_Link_aufrufen.Name = "TSMI_Link_aufrufen"
        Me.TSMI_Link_aufrufen.Size = New System.Drawing.Size(110, 22)
        Me.TSMI_Link_aufrufen.Text = "Aufrufen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(107, 6)
        '
        'TSMI_Links_aendern
        '
        Me.TSMI_Links_aendern.Name = "TSMI_Links_aendern"
        Me.TSMI_Links_aendern.Size = New System.Drawing.Size(110, 22)
        Me.TSMI_Links_aendern.Text = "Bearbeiten"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(107, 6)
        '
        'TSMI_Links_Neu
        '
        Me.TSMI_Links_Neu.Name = "TSMI_Links_Neu"
        Me.TSMI_Links_Neu.Size = New System.Drawing.Size(110, 22)
        Me.TSMI_Links_Neu.Text = "Neu anlegen"
        '
        'TSMI_Links_Loeschen
        '
        Me.TSMI_Links_Loeschen.Name = "TSMI_Links_Loeschen"
        Me.TSMI_Links_Loeschen.Size = New System.Drawing.Size(110, 22)
        Me.TSMI_Links_Loeschen.Text = "Löschen"
        '
        'DGV_NOTIZEN
        '
        Me.DGV_NOTIZEN.AllowUserToAddRows = False
        Me.DGV_NOTIZEN.AllowUserToDeleteRows = False
        Me.DGV_NOTIZEN.AllowUserToResizeRows = False
        Me.DGV_NOTIZEN.BackgroundColor = System.Drawing.Color.White
        Me.DGV_NOTIZEN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_NOTIZEN.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_NOTIZEN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_NOTIZEN.ContextMenuStrip = Me.ContextMenuStripNotiz
        Me.DGV_NOTIZEN.Location = New System.Drawing.Point(485, 401)
        Me.DGV_NOTIZEN.MultiSelect = False
        Me.DGV_NOTIZEN.Name = "DGV_NOTIZEN"
        Me.DGV_NOTIZEN.ReadOnly = True
        Me.DGV_NOTIZEN.RowHeadersVisible = False
        Me.DGV_NOTIZEN.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_NOTIZEN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_NOTIZEN.ShowCellToolTips = False
        Me.DGV_NOTIZEN.Size = New System.Drawing.Size(511, 91)
        Me.DGV_NOTIZEN.TabIndex = 13
        '
        'ContextMenuStripNotiz
        '
        Me.ContextMenuStripNotiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripNotiz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Notiz_bearbeiten, Me.ToolStripSeparator3, Me.TSMI_Notiz_Neu, Me.TSMI_Notiz_Loeschen})
        Me.ContextMenuStripNotiz.Name = "ContextMenuStripAUS"
        Me.ContextMenuStripNotiz.ShowImageMargin = False
        Me.ContextMenuStripNotiz.Size = New System.Drawing.Size(156, 76)
        '
        'TSMI_Notiz_bearbeiten
        '
        Me.TSMI_Notiz_bearbeiten.Name = "TSMI_Notiz_bearbeiten"
        Me.TSMI_Notiz_bearbeiten.Size = New System.Drawing.Size(155, 22)
        Me.TSMI_Notiz_bearbeiten.Text = "Anzeigen / Bearbeiten"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(152, 6)
        '
        'TSMI_Notiz_Neu
        '
        Me.TSMI_Notiz_Neu.Name = "TSMI_Notiz_Neu"
        Me.TSMI_Notiz_Neu.Size = New System.Drawing.Size(155, 22)
        Me.TSMI_Notiz_Neu.Text = "Neu anlegen"
        '
        'TSMI_Notiz_Loeschen
        '
        Me.TSMI_Notiz_Loeschen.Name = "TSMI_Notiz_Loeschen"
        Me.TSMI_Notiz_Loeschen.Size = New System.Drawing.Size(155, 22)
        Me.TSMI_Notiz_Loeschen.Text = "Löschen"
        '
        'DGV_AUFGABEN
        '
        Me.DGV_AUFGABEN.AllowUserToAddRows = False
        Me.DGV_AUFGABEN.AllowUserToDeleteRows = False
        Me.DGV_AUFGABEN.AllowUserToResizeRows = False
        Me.DGV_AUFGABEN.BackgroundColor = System.Drawing.Color.White
        Me.DGV_AUFGABEN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_AUFGABEN.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_AUFGABEN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AUFGABEN.ContextMenuStrip = Me.ContextMenuStripAufgabe
        Me.DGV_AUFGABEN.Location = New System.Drawing.Point(485, 23)
        Me.DGV_AUFGABEN.MultiSelect = False
        Me.DGV_AUFGABEN.Name = "DGV_AUFGABEN"
        Me.DGV_AUFGABEN.ReadOnly = True
        Me.DGV_AUFGABEN.RowHeadersVisible = False
        Me.DGV_AUFGABEN.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_AUFGABEN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_AUFGABEN.ShowCellToolTips = False
        Me.DGV_AUFGABEN.Size = New System.Drawing.Size(511, 225)
        Me.DGV_AUFGABEN.TabIndex = 6
        '
        'ContextMenuStripAufgabe
        '
        Me.ContextMenuStripAufgabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripAufgabe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufTerm_Bearbeiten, Me.ToolStripSeparator2, Me.AufTerm_NEu, Me.AufTerm_Loeschen})
        Me.ContextMenuStripAufgabe.Name = "ContextMenuStripAUS"
        Me.ContextMenuStripAufgabe.ShowImageMargin = False
        Me.ContextMenuStripAufgabe.Size = New System.Drawing.Size(156, 76)
        '
        'AufTerm_Bearbeiten
        '
        Me.AufTerm_Bearbeiten.Name = "AufTerm_Bearbeiten"
        Me.AufTerm_Bearbeiten.Size = New System.Drawing.Size(155, 22)
        Me.AufTerm_Bearbeiten.Text = "Anzeigen / Bearbeiten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(152, 6)
        '
        'AufTerm_NEu
        '
        Me.AufTerm_NEu.Name = "AufTerm_NEu"
        Me.AufTerm_NEu.Size = New System.Drawing.Size(155, 22)
        Me.AufTerm_NEu.Text = "Neu anlegen"
        '
        'AufTerm_Loeschen
        '
        Me.AufTerm_Loeschen.Name = "AufTerm_Loeschen"
        Me.AufTerm_Loeschen.Size = New System.Drawing.Size(155, 22)
        Me.AufTerm_Loeschen.Text = "Löschen"
        '
        'but_Projektziele
        '
        Me.but_Projektziele.Location = New System.Drawing.Point(7, 588)
        Me.but_Projektziele.Name = "but_Projektziele"
        Me.but_Projektziele.Size = New System.Drawing.Size(228, 22)
        Me.but_Projektziele.StyleController = Me.LayoutControl1
        Me.but_Projektziele.TabIndex = 628
        Me.but_Projektziele.Text = "Projektziele und -details"
        '
        'DGV_ProjSub
        '
        Me.DGV_ProjSub.AllowUserToAddRows = False
        Me.DGV_ProjSub.AllowUserToDeleteRows = False
        Me.DGV_ProjSub.AllowUserToResizeRows = False
        Me.DGV_ProjSub.BackgroundColor = System.Drawing.Color.White
        Me.DGV_ProjSub.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_ProjSub.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_ProjSub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_ProjSub.ContextMenuStrip = Me.ContextMenuStripProjSub
        Me.DGV_ProjSub.Location = New System.Drawing.Point(5, 454)
        Me.DGV_ProjSub.MultiSelect = False
        Me.DGV_ProjSub.Name = "DGV_ProjSub"
        Me.DGV_ProjSub.ReadOnly = True
        Me.DGV_ProjSub.RowHeadersVisible = False
        Me.DGV_ProjSub.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_ProjSub.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_ProjSub.ShowCellToolTips = False
        Me.DGV_ProjSub.Size = New System.Drawing.Size(471, 125)
        Me.DGV_ProjSub.TabIndex = 15
        '
        'ContextMenuStripProjSub
        '
        Me.ContextMenuStripProjSub.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_PrSub_Aend, Me.AnzeigenfreistehendToolStripMenuItem1, Me.TeilprojekteAbwählenToolStripMenuItem, Me.ToolStripSeparator6, Me.TSMI_PrSub_Neu, Me.TSMI_PrSub_Loeschen})
        Me.ContextMenuStripProjSub.Name = "ContextMenuStripEIN"
        Me.ContextMenuStripProjSub.ShowImageMargin = False
        Me.ContextMenuStripProjSub.Size = New System.Drawing.Size(171, 120)
        '
        'TSMI_PrSub_Aend
        '
        Me.TSMI_PrSub_Aend.Name = "TSMI_PrSub_Aend"
        Me.TSMI_PrSub_Aend.Size = New System.Drawing.Size(170, 22)
        Me.TSMI_PrSub_Aend.Text = "Bearbeiten"
        '
        'AnzeigenfreistehendToolStripMenuItem1
        '
        Me.AnzeigenfreistehendToolStripMenuItem1.Name = "AnzeigenfreistehendToolStripMenuItem1"
        Me.AnzeigenfreistehendToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.AnzeigenfreistehendToolStripMenuItem1.Text = "Anzeigen -freistehend-"
        '
        'TeilprojekteAbwählenToolStripMenuItem
        '
        Me.TeilprojekteAbwählenToolStripMenuItem.Name = "TeilprojekteAbwählenToolStripMenuItem"
        Me.TeilprojekteAbwählenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.TeilprojekteAbwählenToolStripMenuItem.Text = "Teilprojekte abwählen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(167, 6)
        '
        'TSMI_PrSub_Neu
        '
        Me.TSMI_PrSub_Neu.Name = "TSMI_PrSub_Neu"
        Me.TSMI_PrSub_Neu.Size = New System.Drawing.Size(170, 22)
        Me.TSMI_PrSub_Neu.Text = "Neu anlegen"
        '
        'TSMI_PrSub_Loeschen
        '
        Me.TSMI_PrSub_Loeschen.Name = "TSMI_PrSub_Loeschen"
        Me.TSMI_PrSub_Loeschen.Size = New System.Drawing.Size(170, 22)
        Me.TSMI_PrSub_Loeschen.Text = "Löschen"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SplitterItem1, Me.LayoutControlGroupProjsub, Me.LayoutControlGroupAufgaben, Me.LayoutControlGroup6, Me.SimpleSeparator1, Me.SplitterItem2, Me.SimpleSeparator2, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.LayoutControlGroupNotizen, Me.LayoutControlGroupLinks, Me.SplitterItem3, Me.LayoutControlGroupPersonen, Me.SplitterItem5})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1000, 618)
        Me.LayoutControlGroup1.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 425)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(478, 6)
        '
        'LayoutControlGroupProjsub
        '
        Me.LayoutControlGroupProjsub.CustomizationFormText = "Teilprojekte"
        Me.LayoutControlGroupProjsub.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroupProjsub.ExpandButtonVisible = True
        Me.LayoutControlGroupProjsub.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.LayoutControlGroupProjsub.Location = New System.Drawing.Point(0, 431)
        Me.LayoutControlGroupProjsub.Name = "LayoutControlGroupProjsub"
        Me.LayoutControlGroupProjsub.Size = New System.Drawing.Size(478, 150)
        Me.LayoutControlGroupProjsub.Text = "Teilprojekte"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DGV_ProjSub
        Me.LayoutControlItem1.CustomizationFormText = "Teilprojekte"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(472, 126)
        Me.LayoutControlItem1.Text = "Teilprojekte"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlGroupAufgaben
        '
        Me.LayoutControlGroupAufgaben.CustomizationFormText = "Projekt-Aufgaben"
        Me.LayoutControlGroupAufgaben.ExpandButtonVisible = True
        Me.LayoutControlGroupAufgaben.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.LayoutControlGroupAufgaben.Location = New System.Drawing.Point(480, 0)
        Me.LayoutControlGroupAufgaben.Name = "LayoutControlGroupAufgaben"
        Me.LayoutControlGroupAufgaben.Size = New System.Drawing.Size(518, 250)
        Me.LayoutControlGroupAufgaben.Text = "Projekt-Aufgaben"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.DGV_AUFGABEN
        Me.LayoutControlItem2.CustomizationFormText = "Projekt-Aufgaben"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(512, 226)
        Me.LayoutControlItem2.Text = "Projekt-Aufgaben"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup6.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup6.CustomizationFormText = "Projekte"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Projekte})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(478, 425)
        Me.LayoutControlGroup6.Text = "Projekte"
        '
        'Projekte
        '
        Me.Projekte.Control = Me.DGV_PR
        Me.Projekte.CustomizationFormText = "Projekte"
        Me.Projekte.Location = New System.Drawing.Point(0, 0)
        Me.Projekte.Name = "Projekte"
        Me.Projekte.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Projekte.Size = New System.Drawing.Size(472, 401)
        Me.Projekte.Text = "Projekte"
        Me.Projekte.TextLocation = DevExpress.Utils.Locations.Top
        Me.Projekte.TextSize = New System.Drawing.Size(0, 0)
        Me.Projekte.TextToControlDistance = 0
        Me.Projekte.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(478, 0)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(2, 614)
        Me.SimpleSeparator1.Text = "SimpleSeparator1"
        '
        'SplitterItem2
        '
        Me.SplitterItem2.CustomizationFormText = "SplitterItem2"
        Me.SplitterItem2.Location = New System.Drawing.Point(480, 250)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(518, 6)
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.CustomizationFormText = "SimpleSeparator2"
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 614)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(480, 2)
        Me.SimpleSeparator2.Text = "SimpleSeparator2"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.but_Projektziele
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 581)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(239, 33)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.but_abwählen
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(239, 581)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(239, 33)
        Me.LayoutControlItem7.Text = "LayoutControlItem7"
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlGroupNotizen
        '
        Me.LayoutControlGroupNotizen.CustomizationFormText = "Texte / Notizen"
        Me.LayoutControlGroupNotizen.ExpandButtonVisible = True
        Me.LayoutControlGroupNotizen.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroupNotizen.Location = New System.Drawing.Point(480, 378)
        Me.LayoutControlGroupNotizen.Name = "LayoutControlGroupNotizen"
        Me.LayoutControlGroupNotizen.Size = New System.Drawing.Size(518, 116)
        Me.LayoutControlGroupNotizen.Text = "Texte / Notizen"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.DGV_NOTIZEN
        Me.LayoutControlItem3.CustomizationFormText = "Texte / Notizen"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(512, 92)
        Me.LayoutControlItem3.Text = "Texte / Notizen"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlGroupLinks
        '
        Me.LayoutControlGroupLinks.CustomizationFormText = "Links (Dokumente, Programme, URLs)"
        Me.LayoutControlGroupLinks.ExpandButtonVisible = True
        Me.LayoutControlGroupLinks.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.LayoutControlGroupLinks.Location = New System.Drawing.Point(480, 256)
        Me.LayoutControlGroupLinks.Name = "LayoutControlGroupLinks"
        Me.LayoutControlGroupLinks.Size = New System.Drawing.Size(518, 116)
        Me.LayoutControlGroupLinks.Text = "Links (Dokumente, Programme, URLs)"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.DGV_Links
        Me.LayoutControlItem4.CustomizationFormText = "Links  (Dokumente, Programme, URLs)"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(512, 92)
        Me.LayoutControlItem4.Text = "Links  (Dokumente, Programme, URLs)"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'SplitterItem3
        '
        Me.SplitterItem3.CustomizationFormText = "SplitterItem3"
        Me.SplitterItem3.Location = New System.Drawing.Point(480, 372)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(518, 6)
        '
        'LayoutControlGroupPersonen
        '
        Me.LayoutControlGroupPersonen.CustomizationFormText = "Personen"
        Me.LayoutControlGroupPersonen.ExpandButtonVisible = True
        Me.LayoutControlGroupPersonen.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItemPersonen})
        Me.LayoutControlGroupPersonen.Location = New System.Drawing.Point(480, 500)
        Me.LayoutControlGroupPersonen.Name = "LayoutControlGroupPersonen"
        Me.LayoutControlGroupPersonen.Size = New System.Drawing.Size(518, 116)
        Me.LayoutControlGroupPersonen.Text = "Personen"
        '
        'LayoutControlItemPersonen
        '
        Me.LayoutControlItemPersonen.Control = Me.DGV_Personen
        Me.LayoutControlItemPersonen.CustomizationFormText = "LayoutControlItemPersonen"
        Me.LayoutControlItemPersonen.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItemPersonen.Name = "LayoutControlItemPersonen"
        Me.LayoutControlItemPersonen.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlItemPersonen.Size = New System.Drawing.Size(512, 92)
        Me.LayoutControlItemPersonen.Text = "LayoutControlItemPersonen"
        Me.LayoutControlItemPersonen.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItemPersonen.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItemPersonen.TextToControlDistance = 0
        Me.LayoutControlItemPersonen.TextVisible = False
        '
        'SplitterItem5
        '
        Me.SplitterItem5.CustomizationFormText = "SplitterItem5"
        Me.SplitterItem5.Location = New System.Drawing.Point(480, 494)
        Me.SplitterItem5.Name = "SplitterItem5"
        Me.SplitterItem5.Size = New System.Drawing.Size(518, 6)
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.labelUEBSPR)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1004, 40)
        Me.PanelUEBS.TabIndex = 29
        '
        'labelUEBSPR
        '
        Me.labelUEBSPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelUEBSPR.BackColor = System.Drawing.Color.Transparent
        Me.labelUEBSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelUEBSPR.ForeColor = System.Drawing.Color.White
        Me.labelUEBSPR.Location = New System.Drawing.Point(486, 5)
        Me.labelUEBSPR.Name = "labelUEBSPR"
        Me.labelUEBSPR.Size = New System.Drawing.Size(516, 30)
        Me.labelUEBSPR.TabIndex = 2
        Me.labelUEBSPR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(98, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Projekte"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel4.Controls.Add(Me.CheckBox1)
        Me.Panel4.Controls.Add(Me.but_Hilfe)
        Me.Panel4.Controls.Add(Me.but_ProjektNeu)
        Me.Panel4.Controls.Add(Me.but_LLPrint)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HelpProvider1.SetHelpKeyword(Me.Panel4, "projekte.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel4.Location = New System.Drawing.Point(0, 662)
        Me.Panel4.Name = "Panel4"
        Me.HelpProvider1.SetShowHelp(Me.Panel4, True)
        Me.Panel4.Size = New System.Drawing.Size(1004, 40)
        Me.Panel4.TabIndex = 30
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.Location = New System.Drawing.Point(738, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(148, 25)
        Me.CheckBox1.TabIndex = 628
        Me.CheckBox1.Text = "leere Bereiche ausblenden"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 25)
        Me.but_Hilfe.TabIndex = 624
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_LLPrint
        '
        Me.but_LLPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_LLPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LLPrint.Location = New System.Drawing.Point(892, 8)
        Me.but_LLPrint.Name = "but_LLPrint"
        Me.but_LLPrint.Size = New System.Drawing.Size(106, 25)
        Me.but_LLPrint.TabIndex = 28
        Me.but_LLPrint.Text = "Druck  |  Export"
        Me.but_LLPrint.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(164, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(350, 14)
        Me.Label6.TabIndex = 625
        Me.Label6.Text = "Bitte nutzen Sie das Kontextmenü (mit rechter Maustaste in Liste klicken)"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "galroto.chm"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(236, 145)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(236, 31)
        Me.LayoutControlItem6.Text = "LayoutControlItem6"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(50, 20)
        '
        'Form_Projekte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1004, 702)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel4)
        Me.HelpProvider1.SetHelpKeyword(Me, "projekte.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Projekte"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Projekte"
        Me.Panel3.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.DGV_Personen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripPersonen.ResumeLayout(False)
        CType(Me.DGV_PR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripProjekt.ResumeLayout(False)
        CType(Me.DGV_Links, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripLinks.ResumeLayout(False)
        CType(Me.DGV_NOTIZEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripNotiz.ResumeLayout(False)
        CType(Me.DGV_AUFGABEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripAufgabe.ResumeLayout(False)
        CType(Me.DGV_ProjSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripProjSub.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupProjsub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupAufgaben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Projekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupNotizen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupPersonen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemPersonen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
