<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Tag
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Tag))
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGV_TAG = New System.Windows.Forms.DataGridView
        Me.jetzt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_Termine = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMI_TAG_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.TerminErledigt_TSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CMI_TAG_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.CMI_TAG_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_AUFREG = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label12 = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.but_Heute = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.DGV_AUF = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_Aufgaben = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ErledigtTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.EinemTerminZuweisenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AktiveAufgabenUEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AktuelleAufgabenALLEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlleAufgabenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lbl_Aufgaben = New System.Windows.Forms.Label
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.but_morgen = New System.Windows.Forms.Button
        Me.but_Gestern = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.PanelTagUebs = New System.Windows.Forms.Panel
        Me.lbl_TagRe = New System.Windows.Forms.Label
        Me.lbl_TagLi = New System.Windows.Forms.Label
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.DGV_TAG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Termine.SuspendLayout()
        CType(Me.DGV_AUFREG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_AUF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Aufgaben.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelTagUebs.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV_TAG
        '
        Me.DGV_TAG.AllowDrop = True
        Me.DGV_TAG.AllowUserToAddRows = False
        Me.DGV_TAG.AllowUserToDeleteRows = False
        Me.DGV_TAG.AllowUserToResizeColumns = False
        Me.DGV_TAG.AllowUserToResizeRows = False
        Me.DGV_TAG.BackgroundColor = System.Drawing.Color.White
        Me.DGV_TAG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_TAG.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_TAG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_TAG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_TAG.ColumnHeadersVisible = False
        Me.DGV_TAG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jetzt, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.DGV_TAG.ContextMenuStrip = Me.ContextMenuStrip_Termine
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_TAG.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_TAG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_TAG.Location = New System.Drawing.Point(5, 26)
        Me.DGV_TAG.MultiSelect = False
        Me.DGV_TAG.Name = "DGV_TAG"
        Me.DGV_TAG.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_TAG.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_TAG.RowHeadersVisible = False
        Me.DGV_TAG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_TAG.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_TAG.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_TAG.RowTemplate.Height = 18
        Me.DGV_TAG.RowTemplate.ReadOnly = True
        Me.DGV_TAG.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_TAG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_TAG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_TAG.ShowCellErrors = False
        Me.DGV_TAG.ShowCellToolTips = False
        Me.DGV_TAG.ShowEditingIcon = False
        Me.DGV_TAG.ShowRowErrors = False
        Me.DGV_TAG.Size = New System.Drawing.Size(717, 575)
        Me.DGV_TAG.TabIndex = 29
        '
        'jetzt
        '
        Me.jetzt.HeaderText = "jetzt"
        Me.jetzt.Name = "jetzt"
        Me.jetzt.ReadOnly = True
        Me.jetzt.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.jetzt.Width = 30
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "von"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 40
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 40
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn18.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'ContextMenuStrip_Termine
        '
        Me.ContextMenuStrip_Termine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InBearbeitungToolStripMenuItem, Me.CMI_TAG_Aendern, Me.TerminErledigt_TSMI, Me.TSMI_TagVerschieben, Me.TSMI_ArbeitsTagVerschieben, Me.TSMI_TloeschAerhalten, Me.ToolStripSeparator2, Me.CMI_TAG_NEU, Me.CMI_TAG_Loeschen})
        Me.ContextMenuStrip_Termine.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Termine.Size = New System.Drawing.Size(266, 186)
        '
        'InBearbeitungToolStripMenuItem
        '
        Me.InBearbeitungToolStripMenuItem.Name = "InBearbeitungToolStripMenuItem"
        Me.InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'CMI_TAG_Aendern
        '
        Me.CMI_TAG_Aendern.Image = CType(resources.GetObject("CMI_TAG_Aendern.Image"), System.Drawing.Image)
        Me.CMI_TAG_Aendern.Name = "CMI_TAG_Aendern"
        Me.CMI_TAG_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.CMI_TAG_Aendern.Text = "Anzeigen Ändern"
        '
        'TerminErledigt_TSMI
        '
        Me.TerminErledigt_TSMI.Image = CType(resources.GetObject("TerminErledigt_TSMI.Image"), System.Drawing.Image)
        Me.TerminErledigt_TSMI.Name = "TerminErledigt_TSMI"
        Me.TerminErledigt_TSMI.Size = New System.Drawing.Size(265, 22)
        Me.TerminErledigt_TSMI.Text = "Termin ist erledigt"
        '
        'TSMI_TagVerschieben
        '
        Me.TSMI_TagVerschieben.Image = CType(resources.GetObject("TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.TSMI_TagVerschieben.Name = "TSMI_TagVerschieben"
        Me.TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'TSMI_ArbeitsTagVerschieben
        '
        Me.TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.TSMI_ArbeitsTagVerschieben.Name = "TSMI_ArbeitsTagVerschieben"
        Me.TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'TSMI_TloeschAerhalten
        '
        Me.TSMI_TloeschAerhalten.Image = CType(resources.GetObject("TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.TSMI_TloeschAerhalten.Name = "TSMI_TloeschAerhalten"
        Me.TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(262, 6)
        '
        'CMI_TAG_NEU
        '
        Me.CMI_TAG_NEU.Image = CType(resources.GetObject("CMI_TAG_NEU.Image"), System.Drawing.Image)
        Me.CMI_TAG_NEU.Name = "CMI_TAG_NEU"
        Me.CMI_TAG_NEU.Size = New System.Drawing.Size(265, 22)
        Me.CMI_TAG_NEU.Text = "Neu anlegen"
        '
        'CMI_TAG_Loeschen
        '
        Me.CMI_TAG_Loeschen.Image = CType(resources.GetObject("CMI_TAG_Loeschen.Image"), System.Drawing.Image)
        Me.CMI_TAG_Loeschen.Name = "CMI_TAG_Loeschen"
        Me.CMI_TAG_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.CMI_TAG_Loeschen.Text = "Löschen"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "von"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Width = 40
        '
        'DGV_AUFREG
        '
        Me.DGV_AUFREG.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DGV_AUFREG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_AUFREG.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AUFREG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_AUFREG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AUFREG.ColumnHeadersVisible = False
        Me.DGV_AUFREG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_AUFREG.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_AUFREG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_AUFREG.Location = New System.Drawing.Point(0, 21)
        Me.DGV_AUFREG.Name = "DGV_AUFREG"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AUFREG.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_AUFREG.RowHeadersVisible = False
        Me.DGV_AUFREG.ShowCellErrors = False
        Me.DGV_AUFREG.ShowCellToolTips = False
        Me.DGV_AUFREG.ShowEditingIcon = False
        Me.DGV_AUFREG.ShowRowErrors = False
        Me.DGV_AUFREG.Size = New System.Drawing.Size(150, 25)
        Me.DGV_AUFREG.TabIndex = 29
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Width = 40
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn36.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 21)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = " regelmäßige Aufgaben"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(204, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " KW 39  "
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Heute
        '
        Me.but_Heute.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Heute.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Heute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Heute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Heute.Location = New System.Drawing.Point(577, 10)
        Me.but_Heute.Name = "but_Heute"
        Me.but_Heute.Size = New System.Drawing.Size(73, 23)
        Me.but_Heute.TabIndex = 2
        Me.but_Heute.Text = "heute"
        Me.but_Heute.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(957, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Oktober 2007"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGV_AUF
        '
        Me.DGV_AUF.AllowDrop = True
        Me.DGV_AUF.AllowUserToAddRows = False
        Me.DGV_AUF.AllowUserToDeleteRows = False
        Me.DGV_AUF.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGV_AUF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_AUF.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AUF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_AUF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AUF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.DGV_AUF.ContextMenuStrip = Me.ContextMenuStrip_Aufgaben
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_AUF.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_AUF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_AUF.EnableHeadersVisualStyles = False
        Me.DGV_AUF.Location = New System.Drawing.Point(0, 21)
        Me.DGV_AUF.Name = "DGV_AUF"
        Me.DGV_AUF.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AUF.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_AUF.RowHeadersVisible = False
        Me.DGV_AUF.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_AUF.ShowCellErrors = False
        Me.DGV_AUF.ShowCellToolTips = False
        Me.DGV_AUF.ShowEditingIcon = False
        Me.DGV_AUF.ShowRowErrors = False
        Me.DGV_AUF.Size = New System.Drawing.Size(499, 575)
        Me.DGV_AUF.TabIndex = 29
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Prio"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Width = 40
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn23.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'ContextMenuStrip_Aufgaben
        '
        Me.ContextMenuStrip_Aufgaben.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.ErledigtTSMI, Me.EinemTerminZuweisenToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ToolStripSeparator1, Me.AktiveAufgabenUEToolStripMenuItem1, Me.AktuelleAufgabenALLEToolStripMenuItem, Me.AlleAufgabenToolStripMenuItem})
        Me.ContextMenuStrip_Aufgaben.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Aufgaben.Size = New System.Drawing.Size(238, 214)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(237, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Anzeigen Ändern"
        '
        'ErledigtTSMI
        '
        Me.ErledigtTSMI.Image = CType(resources.GetObject("ErledigtTSMI.Image"), System.Drawing.Image)
        Me.ErledigtTSMI.Name = "ErledigtTSMI"
        Me.ErledigtTSMI.Size = New System.Drawing.Size(237, 22)
        Me.ErledigtTSMI.Text = "Aufgabe erledigt"
        '
        'EinemTerminZuweisenToolStripMenuItem
        '
        Me.EinemTerminZuweisenToolStripMenuItem.Image = CType(resources.GetObject("EinemTerminZuweisenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EinemTerminZuweisenToolStripMenuItem.Name = "EinemTerminZuweisenToolStripMenuItem"
        Me.EinemTerminZuweisenToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.EinemTerminZuweisenToolStripMenuItem.Text = "einem Termin zuweisen"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(234, 6)
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("NeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(234, 6)
        '
        'AktiveAufgabenUEToolStripMenuItem1
        '
        Me.AktiveAufgabenUEToolStripMenuItem1.Name = "AktiveAufgabenUEToolStripMenuItem1"
        Me.AktiveAufgabenUEToolStripMenuItem1.Size = New System.Drawing.Size(237, 22)
        Me.AktiveAufgabenUEToolStripMenuItem1.Text = "Aktuelle Aufgaben (unerledigt)"
        '
        'AktuelleAufgabenALLEToolStripMenuItem
        '
        Me.AktuelleAufgabenALLEToolStripMenuItem.Checked = True
        Me.AktuelleAufgabenALLEToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AktuelleAufgabenALLEToolStripMenuItem.Name = "AktuelleAufgabenALLEToolStripMenuItem"
        Me.AktuelleAufgabenALLEToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.AktuelleAufgabenALLEToolStripMenuItem.Text = "Aktuelle Aufgaben (alle)"
        '
        'AlleAufgabenToolStripMenuItem
        '
        Me.AlleAufgabenToolStripMenuItem.Name = "AlleAufgabenToolStripMenuItem"
        Me.AlleAufgabenToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.AlleAufgabenToolStripMenuItem.Text = "Alle Aufgaben"
        '
        'lbl_Aufgaben
        '
        Me.lbl_Aufgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lbl_Aufgaben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Aufgaben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Aufgaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Aufgaben.ForeColor = System.Drawing.Color.White
        Me.lbl_Aufgaben.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Aufgaben.Name = "lbl_Aufgaben"
        Me.lbl_Aufgaben.Size = New System.Drawing.Size(499, 21)
        Me.lbl_Aufgaben.TabIndex = 9
        Me.lbl_Aufgaben.Text = " Aufgaben"
        Me.lbl_Aufgaben.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelUEBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelUEBS.Controls.Add(Me.but_Heute)
        Me.PanelUEBS.Controls.Add(Me.Label1)
        Me.PanelUEBS.Controls.Add(Me.but_morgen)
        Me.PanelUEBS.Controls.Add(Me.but_Gestern)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1231, 40)
        Me.PanelUEBS.TabIndex = 31
        '
        'but_morgen
        '
        Me.but_morgen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_morgen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_morgen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_morgen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_morgen.Location = New System.Drawing.Point(655, 10)
        Me.but_morgen.Name = "but_morgen"
        Me.but_morgen.Size = New System.Drawing.Size(37, 23)
        Me.but_morgen.TabIndex = 3
        Me.but_morgen.Text = ">"
        Me.but_morgen.UseVisualStyleBackColor = False
        '
        'but_Gestern
        '
        Me.but_Gestern.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Gestern.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Gestern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Gestern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Gestern.Location = New System.Drawing.Point(531, 10)
        Me.but_Gestern.Name = "but_Gestern"
        Me.but_Gestern.Size = New System.Drawing.Size(37, 23)
        Me.but_Gestern.TabIndex = 3
        Me.but_Gestern.Text = "<"
        Me.but_Gestern.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 40)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV_TAG)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelTagUebs)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.SplitContainer1.Size = New System.Drawing.Size(1231, 606)
        Me.SplitContainer1.SplitterDistance = 722
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 33
        '
        'PanelTagUebs
        '
        Me.PanelTagUebs.BackColor = System.Drawing.Color.Transparent
        Me.PanelTagUebs.BackgroundImage = CType(resources.GetObject("PanelTagUebs.BackgroundImage"), System.Drawing.Image)
        Me.PanelTagUebs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelTagUebs.Controls.Add(Me.lbl_TagRe)
        Me.PanelTagUebs.Controls.Add(Me.lbl_TagLi)
        Me.PanelTagUebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTagUebs.Location = New System.Drawing.Point(5, 5)
        Me.PanelTagUebs.Name = "PanelTagUebs"
        Me.PanelTagUebs.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelTagUebs.Size = New System.Drawing.Size(717, 21)
        Me.PanelTagUebs.TabIndex = 31
        '
        'lbl_TagRe
        '
        Me.lbl_TagRe.AutoEllipsis = True
        Me.lbl_TagRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_TagRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_TagRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_TagRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TagRe.Location = New System.Drawing.Point(686, 1)
        Me.lbl_TagRe.Name = "lbl_TagRe"
        Me.lbl_TagRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_TagRe.TabIndex = 30
        Me.lbl_TagRe.Text = "U"
        Me.lbl_TagRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TagLi
        '
        Me.lbl_TagLi.AutoEllipsis = True
        Me.lbl_TagLi.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_TagLi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_TagLi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_TagLi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TagLi.Location = New System.Drawing.Point(1, 1)
        Me.lbl_TagLi.Name = "lbl_TagLi"
        Me.lbl_TagLi.Size = New System.Drawing.Size(715, 20)
        Me.lbl_TagLi.TabIndex = 9
        Me.lbl_TagLi.Text = " Montag 25.02.2006 Ostermontag"
        Me.lbl_TagLi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 5)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.DGV_AUF)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.DGV_AUFREG)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer2.Panel2Collapsed = True
        Me.SplitContainer2.Size = New System.Drawing.Size(499, 596)
        Me.SplitContainer2.SplitterDistance = 282
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_Aufgaben)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(499, 21)
        Me.Panel1.TabIndex = 31
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "galroto.chm"
        '
        'Form_Tag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1231, 646)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "kalendertag.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Tag"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_Tag"
        CType(Me.DGV_TAG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Termine.ResumeLayout(False)
        CType(Me.DGV_AUFREG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_AUF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Aufgaben.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelTagUebs.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV_TAG As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_TagLi As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_AUFREG As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents but_Heute As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV_AUF As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_Aufgaben As System.Windows.Forms.Label
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents but_morgen As System.Windows.Forms.Button
    Friend WithEvents but_Gestern As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ContextMenuStrip_Aufgaben As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlleAufgabenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AktuelleAufgabenALLEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AktiveAufgabenUEToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_Termine As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMI_TAG_Aendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMI_TAG_NEU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_TAG_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_TagRe As System.Windows.Forms.Label
    Friend WithEvents PanelTagUebs As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErledigtTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminErledigt_TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_TagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_TloeschAerhalten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinemTerminZuweisenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jetzt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
