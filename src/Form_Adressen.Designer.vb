<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Adressen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Adressen))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip_Filter = New System.Windows.Forms.ToolStrip()
        Me.TSB_Ausblenden = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSplitButton_Filter = New System.Windows.Forms.ToolStripSplitButton()
        Me.AlleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DGV_AD = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_Neu = New System.Windows.Forms.Button()
        Me.but_Aendern = New System.Windows.Forms.Button()
        Me.but_Loeschen = New System.Windows.Forms.Button()
        Me.but_LLPrint = New System.Windows.Forms.Button()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.but_Wahl = New System.Windows.Forms.Button()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.but_loe = New System.Windows.Forms.Button()
        Me.rad_6 = New System.Windows.Forms.RadioButton()
        Me.rad_5 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Suche = New System.Windows.Forms.TextBox()
        Me.rad_1 = New System.Windows.Forms.RadioButton()
        Me.rad_4 = New System.Windows.Forms.RadioButton()
        Me.rad_3 = New System.Windows.Forms.RadioButton()
        Me.rad_2 = New System.Windows.Forms.RadioButton()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolStrip_Filter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV_AD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip_Filter
        '
        Me.ToolStrip_Filter.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Filter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Ausblenden, Me.ToolStripSeparator4, Me.ToolStripLabel5, Me.ToolStripSplitButton_Filter})
        Me.ToolStrip_Filter.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip_Filter.Name = "ToolStrip_Filter"
        Me.ToolStrip_Filter.ShowItemToolTips = False
        Me.ToolStrip_Filter.Size = New System.Drawing.Size(787, 25)
        Me.ToolStrip_Filter.TabIndex = 10
        Me.ToolStrip_Filter.Visible = False
        '
        'TSB_Ausblenden
        '
        Me.TSB_Ausblenden.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_Ausblenden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Ausblenden.Image = CType(resources.GetObject("TSB_Ausblenden.Image"), System.Drawing.Image)
        Me.TSB_Ausblenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Ausblenden.Name = "TSB_Ausblenden"
        Me.TSB_Ausblenden.Size = New System.Drawing.Size(72, 22)
        Me.TSB_Ausblenden.Text = "ausblenden"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel5.Text = "  Filter:"
        '
        'ToolStripSplitButton_Filter
        '
        Me.ToolStripSplitButton_Filter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Filter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleToolStripMenuItem, Me.BankenToolStripMenuItem})
        Me.ToolStripSplitButton_Filter.Image = CType(resources.GetObject("ToolStripSplitButton_Filter.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Filter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Filter.Name = "ToolStripSplitButton_Filter"
        Me.ToolStripSplitButton_Filter.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripSplitButton_Filter.Text = "bitte auswählen"
        '
        'AlleToolStripMenuItem
        '
        Me.AlleToolStripMenuItem.Name = "AlleToolStripMenuItem"
        Me.AlleToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.AlleToolStripMenuItem.Text = "alle"
        '
        'BankenToolStripMenuItem
        '
        Me.BankenToolStripMenuItem.Name = "BankenToolStripMenuItem"
        Me.BankenToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.BankenToolStripMenuItem.Text = "Banken"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DGV_AD)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(787, 624)
        Me.Panel1.TabIndex = 1
        '
        'DGV_AD
        '
        Me.DGV_AD.AllowUserToAddRows = False
        Me.DGV_AD.AllowUserToDeleteRows = False
        Me.DGV_AD.AllowUserToResizeRows = False
        Me.DGV_AD.BackgroundColor = System.Drawing.Color.White
        Me.DGV_AD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_AD.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_AD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AD.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_AD.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_AD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_AD.Location = New System.Drawing.Point(0, 0)
        Me.DGV_AD.Name = "DGV_AD"
        Me.DGV_AD.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AD.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_AD.RowHeadersVisible = False
        Me.DGV_AD.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_AD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_AD.ShowCellToolTips = False
        Me.DGV_AD.Size = New System.Drawing.Size(783, 620)
        Me.DGV_AD.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 70)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Anzeigen, Ändern"
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("NeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_Neu)
        Me.Panel_unten.Controls.Add(Me.but_Aendern)
        Me.Panel_unten.Controls.Add(Me.but_Loeschen)
        Me.Panel_unten.Controls.Add(Me.but_LLPrint)
        Me.Panel_unten.Controls.Add(Me.but_Abbrechen)
        Me.Panel_unten.Controls.Add(Me.but_Wahl)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 664)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(787, 40)
        Me.Panel_unten.TabIndex = 2
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(14, 9)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 623
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(50, 8)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(80, 25)
        Me.but_Neu.TabIndex = 31
        Me.but_Neu.TabStop = False
        Me.but_Neu.Text = "Neu anlegen"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(136, 8)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(80, 25)
        Me.but_Aendern.TabIndex = 30
        Me.but_Aendern.TabStop = False
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(222, 8)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(80, 25)
        Me.but_Loeschen.TabIndex = 29
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_LLPrint
        '
        Me.but_LLPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_LLPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LLPrint.Location = New System.Drawing.Point(667, 8)
        Me.but_LLPrint.Name = "but_LLPrint"
        Me.but_LLPrint.Size = New System.Drawing.Size(106, 25)
        Me.but_LLPrint.TabIndex = 28
        Me.but_LLPrint.TabStop = False
        Me.but_LLPrint.Text = "Druck  |  Export"
        Me.but_LLPrint.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(703, 8)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(81, 25)
        Me.but_Abbrechen.TabIndex = 33
        Me.but_Abbrechen.TabStop = False
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        Me.but_Abbrechen.Visible = False
        '
        'but_Wahl
        '
        Me.but_Wahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Wahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Wahl.Location = New System.Drawing.Point(564, 8)
        Me.but_Wahl.Name = "but_Wahl"
        Me.but_Wahl.Size = New System.Drawing.Size(133, 25)
        Me.but_Wahl.TabIndex = 32
        Me.but_Wahl.TabStop = False
        Me.but_Wahl.Text = "Wählen"
        Me.but_Wahl.UseVisualStyleBackColor = True
        Me.but_Wahl.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.but_loe)
        Me.PanelUEBS.Controls.Add(Me.rad_6)
        Me.PanelUEBS.Controls.Add(Me.rad_5)
        Me.PanelUEBS.Controls.Add(Me.Label1)
        Me.PanelUEBS.Controls.Add(Me.Text_Suche)
        Me.PanelUEBS.Controls.Add(Me.rad_1)
        Me.PanelUEBS.Controls.Add(Me.rad_4)
        Me.PanelUEBS.Controls.Add(Me.rad_3)
        Me.PanelUEBS.Controls.Add(Me.rad_2)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(787, 40)
        Me.PanelUEBS.TabIndex = 0
        '
        'but_loe
        '
        Me.but_loe.BackColor = System.Drawing.SystemColors.Control
        Me.but_loe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loe.Location = New System.Drawing.Point(609, 10)
        Me.but_loe.Name = "but_loe"
        Me.but_loe.Size = New System.Drawing.Size(31, 22)
        Me.but_loe.TabIndex = 1
        Me.but_loe.TabStop = False
        Me.but_loe.Text = "alle"
        Me.but_loe.UseVisualStyleBackColor = True
        '
        'rad_6
        '
        Me.rad_6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_6.BackColor = System.Drawing.SystemColors.Control
        Me.rad_6.Location = New System.Drawing.Point(388, 10)
        Me.rad_6.Name = "rad_6"
        Me.rad_6.Size = New System.Drawing.Size(52, 23)
        Me.rad_6.TabIndex = 10
        Me.rad_6.UseVisualStyleBackColor = True
        '
        'rad_5
        '
        Me.rad_5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_5.BackColor = System.Drawing.SystemColors.Control
        Me.rad_5.Location = New System.Drawing.Point(336, 10)
        Me.rad_5.Name = "rad_5"
        Me.rad_5.Size = New System.Drawing.Size(52, 23)
        Me.rad_5.TabIndex = 9
        Me.rad_5.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(446, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Suche:"
        '
        'Text_Suche
        '
        Me.Text_Suche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Suche.Location = New System.Drawing.Point(493, 11)
        Me.Text_Suche.Name = "Text_Suche"
        Me.Text_Suche.Size = New System.Drawing.Size(115, 21)
        Me.Text_Suche.TabIndex = 0
        '
        'rad_1
        '
        Me.rad_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_1.BackColor = System.Drawing.SystemColors.Control
        Me.rad_1.Checked = True
        Me.rad_1.Location = New System.Drawing.Point(128, 10)
        Me.rad_1.Name = "rad_1"
        Me.rad_1.Size = New System.Drawing.Size(52, 23)
        Me.rad_1.TabIndex = 6
        Me.rad_1.TabStop = True
        Me.rad_1.Text = "Alle"
        Me.rad_1.UseVisualStyleBackColor = True
        '
        'rad_4
        '
        Me.rad_4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_4.BackColor = System.Drawing.SystemColors.Control
        Me.rad_4.Location = New System.Drawing.Point(284, 10)
        Me.rad_4.Name = "rad_4"
        Me.rad_4.Size = New System.Drawing.Size(52, 23)
        Me.rad_4.TabIndex = 5
        Me.rad_4.UseVisualStyleBackColor = True
        '
        'rad_3
        '
        Me.rad_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_3.BackColor = System.Drawing.SystemColors.Control
        Me.rad_3.Location = New System.Drawing.Point(232, 10)
        Me.rad_3.Name = "rad_3"
        Me.rad_3.Size = New System.Drawing.Size(52, 23)
        Me.rad_3.TabIndex = 4
        Me.rad_3.UseVisualStyleBackColor = True
        '
        'rad_2
        '
        Me.rad_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_2.BackColor = System.Drawing.SystemColors.Control
        Me.rad_2.Location = New System.Drawing.Point(180, 10)
        Me.rad_2.Name = "rad_2"
        Me.rad_2.Size = New System.Drawing.Size(52, 23)
        Me.rad_2.TabIndex = 3
        Me.rad_2.UseVisualStyleBackColor = True
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(100, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Adressen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "galroto.chm"
        '
        'Form_Adressen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(787, 704)
        Me.Controls.Add(Me.ToolStrip_Filter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.HelpProvider1.SetHelpKeyword(Me, "adressen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Adressen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Organizer"
        Me.ToolStrip_Filter.ResumeLayout(False)
        Me.ToolStrip_Filter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGV_AD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel_unten.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip_Filter As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Ausblenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSplitButton_Filter As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_AD As System.Windows.Forms.DataGridView
    Friend WithEvents AlleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_LLPrint As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents rad_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_Suche As System.Windows.Forms.TextBox
    Friend WithEvents rad_6 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_5 As System.Windows.Forms.RadioButton
    Friend WithEvents but_Wahl As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_loe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
End Class
