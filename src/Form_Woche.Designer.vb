Partial Class Form_Woche
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Woche))
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.but_Heute = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.but_Morgen = New System.Windows.Forms.Button
        Me.but_Gestern = New System.Windows.Forms.Button
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.GDV_AUFREG = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.DGV_Fr = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Fr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.fr_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Fr_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.fr_Erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.fr_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.fr_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.fr_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.Fr_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.Fr_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelFr = New System.Windows.Forms.Panel
        Me.lbl_FrRe = New System.Windows.Forms.Label
        Me.lbl_Fr = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.DGV_Do = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Do = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.do_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Do_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.do_erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.do_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.do_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.do_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Do_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.Do_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelDo = New System.Windows.Forms.Panel
        Me.lbl_DoRe = New System.Windows.Forms.Label
        Me.lbl_Do = New System.Windows.Forms.Label
        Me.PanelAufgaben = New System.Windows.Forms.Panel
        Me.DGV_AUF = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_Aufgaben = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EinemTerminZuweisenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.AufgErledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AktiveAufgabenUEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AktuelleAufgabenALLEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlleAufgabenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.AufgabenDerWocheAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lbl_Aufgaben = New System.Windows.Forms.Label
        Me.PanelMiO = New System.Windows.Forms.Panel
        Me.DGV_Mi = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Mi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Mi_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mi_erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.Mi_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.Mi_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelMi = New System.Windows.Forms.Panel
        Me.lbl_MiRe = New System.Windows.Forms.Label
        Me.lbl_Mi = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.DGV_Mo = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Mo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Mo_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mo_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mo_Erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.mo_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.mo_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.mo_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Mo_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.Mo_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelMo = New System.Windows.Forms.Panel
        Me.lbl_MoRe = New System.Windows.Forms.Label
        Me.lbl_Mo = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DGV_Di = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Di = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.di_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Di_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.di_Erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.di_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.di_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.di_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.Di_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.Di_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelDi = New System.Windows.Forms.Panel
        Me.lbl_DiRe = New System.Windows.Forms.Label
        Me.lbl_Di = New System.Windows.Forms.Label
        Me.PanelSaSo = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DGV_Sa = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Sa = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Sa_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Sa_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.sa_erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.sa_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.sa_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.sa_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.Sa_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.Sa_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelSa = New System.Windows.Forms.Panel
        Me.lbl_SaRe = New System.Windows.Forms.Label
        Me.lbl_Sa = New System.Windows.Forms.Label
        Me.DGV_So = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_So = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.so_InBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.So_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.so_erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.so_TSMI_TagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.so_TSMI_ArbeitsTagVerschieben = New System.Windows.Forms.ToolStripMenuItem
        Me.so_TSMI_TloeschAerhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.So_NEU = New System.Windows.Forms.ToolStripMenuItem
        Me.So_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelSo = New System.Windows.Forms.Panel
        Me.lbl_So = New System.Windows.Forms.Label
        Me.lbl_SoRe = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PanelUEBS.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.GDV_AUFREG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.DGV_Fr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Fr.SuspendLayout()
        Me.PanelFr.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.DGV_Do, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Do.SuspendLayout()
        Me.PanelDo.SuspendLayout()
        Me.PanelAufgaben.SuspendLayout()
        CType(Me.DGV_AUF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Aufgaben.SuspendLayout()
        Me.PanelMiO.SuspendLayout()
        CType(Me.DGV_Mi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Mi.SuspendLayout()
        Me.PanelMi.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DGV_Mo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Mo.SuspendLayout()
        Me.PanelMo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV_Di, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Di.SuspendLayout()
        Me.PanelDi.SuspendLayout()
        Me.PanelSaSo.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DGV_Sa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Sa.SuspendLayout()
        Me.PanelSa.SuspendLayout()
        CType(Me.DGV_So, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_So.SuspendLayout()
        Me.PanelSo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.but_Heute)
        Me.PanelUEBS.Controls.Add(Me.Label1)
        Me.PanelUEBS.Controls.Add(Me.but_Morgen)
        Me.PanelUEBS.Controls.Add(Me.but_Gestern)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1278, 40)
        Me.PanelUEBS.TabIndex = 29
        '
        'but_Heute
        '
        Me.but_Heute.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Heute.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Heute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Heute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Heute.Location = New System.Drawing.Point(601, 10)
        Me.but_Heute.Name = "but_Heute"
        Me.but_Heute.Size = New System.Drawing.Size(73, 23)
        Me.but_Heute.TabIndex = 2
        Me.but_Heute.Text = "akt Woche"
        Me.but_Heute.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(946, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(325, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Oktober 2007"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_Morgen
        '
        Me.but_Morgen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Morgen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Morgen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Morgen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Morgen.Location = New System.Drawing.Point(679, 10)
        Me.but_Morgen.Name = "but_Morgen"
        Me.but_Morgen.Size = New System.Drawing.Size(37, 23)
        Me.but_Morgen.TabIndex = 3
        Me.but_Morgen.Text = ">"
        Me.but_Morgen.UseVisualStyleBackColor = False
        '
        'but_Gestern
        '
        Me.but_Gestern.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Gestern.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Gestern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Gestern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Gestern.Location = New System.Drawing.Point(555, 10)
        Me.but_Gestern.Name = "but_Gestern"
        Me.but_Gestern.Size = New System.Drawing.Size(37, 23)
        Me.but_Gestern.TabIndex = 3
        Me.but_Gestern.Text = "<"
        Me.but_Gestern.UseVisualStyleBackColor = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(336, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " KW 10  "
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel12, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel9, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelAufgaben, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelMiO, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelSaSo, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 40)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1278, 640)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.GDV_AUFREG)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(959, 323)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel12.Size = New System.Drawing.Size(314, 312)
        Me.Panel12.TabIndex = 40
        Me.Panel12.Visible = False
        '
        'GDV_AUFREG
        '
        Me.GDV_AUFREG.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GDV_AUFREG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GDV_AUFREG.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GDV_AUFREG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GDV_AUFREG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GDV_AUFREG.ColumnHeadersVisible = False
        Me.GDV_AUFREG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GDV_AUFREG.DefaultCellStyle = DataGridViewCellStyle8
        Me.GDV_AUFREG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GDV_AUFREG.Location = New System.Drawing.Point(2, 23)
        Me.GDV_AUFREG.Name = "GDV_AUFREG"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GDV_AUFREG.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GDV_AUFREG.RowHeadersVisible = False
        Me.GDV_AUFREG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GDV_AUFREG.ShowCellErrors = False
        Me.GDV_AUFREG.ShowCellToolTips = False
        Me.GDV_AUFREG.ShowEditingIcon = False
        Me.GDV_AUFREG.ShowRowErrors = False
        Me.GDV_AUFREG.Size = New System.Drawing.Size(310, 287)
        Me.GDV_AUFREG.TabIndex = 29
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "von"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Width = 40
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
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(2, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(310, 21)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = " regelmäßige Aufgaben"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.DGV_Fr)
        Me.Panel10.Controls.Add(Me.PanelFr)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(323, 323)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel10.Size = New System.Drawing.Size(312, 312)
        Me.Panel10.TabIndex = 38
        '
        'DGV_Fr
        '
        Me.DGV_Fr.AllowDrop = True
        Me.DGV_Fr.AllowUserToAddRows = False
        Me.DGV_Fr.AllowUserToDeleteRows = False
        Me.DGV_Fr.AllowUserToResizeColumns = False
        Me.DGV_Fr.AllowUserToResizeRows = False
        Me.DGV_Fr.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Fr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Fr.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Fr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Fr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Fr.ColumnHeadersVisible = False
        Me.DGV_Fr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30})
        Me.DGV_Fr.ContextMenuStrip = Me.CMS_Fr
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Fr.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Fr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Fr.Location = New System.Drawing.Point(2, 23)
        Me.DGV_Fr.MultiSelect = False
        Me.DGV_Fr.Name = "DGV_Fr"
        Me.DGV_Fr.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Fr.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Fr.RowHeadersVisible = False
        Me.DGV_Fr.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Fr.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Fr.RowTemplate.Height = 18
        Me.DGV_Fr.RowTemplate.ReadOnly = True
        Me.DGV_Fr.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Fr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Fr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Fr.ShowCellErrors = False
        Me.DGV_Fr.ShowCellToolTips = False
        Me.DGV_Fr.ShowEditingIcon = False
        Me.DGV_Fr.ShowRowErrors = False
        Me.DGV_Fr.Size = New System.Drawing.Size(308, 287)
        Me.DGV_Fr.TabIndex = 29
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "von"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Width = 40
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Width = 40
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn30.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        '
        'CMS_Fr
        '
        Me.CMS_Fr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fr_InBearbeitungToolStripMenuItem, Me.Fr_Aendern, Me.ToolStripSeparator6, Me.fr_Erledigt, Me.fr_TSMI_TagVerschieben, Me.fr_TSMI_ArbeitsTagVerschieben, Me.fr_TSMI_TloeschAerhalten, Me.ToolStripSeparator14, Me.Fr_NEU, Me.Fr_Loeschen})
        Me.CMS_Fr.Name = "ContextMenuStrip1"
        Me.CMS_Fr.Size = New System.Drawing.Size(266, 192)
        '
        'fr_InBearbeitungToolStripMenuItem
        '
        Me.fr_InBearbeitungToolStripMenuItem.Name = "fr_InBearbeitungToolStripMenuItem"
        Me.fr_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.fr_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'Fr_Aendern
        '
        Me.Fr_Aendern.Image = CType(resources.GetObject("Fr_Aendern.Image"), System.Drawing.Image)
        Me.Fr_Aendern.Name = "Fr_Aendern"
        Me.Fr_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.Fr_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(262, 6)
        '
        'fr_Erledigt
        '
        Me.fr_Erledigt.Image = CType(resources.GetObject("fr_Erledigt.Image"), System.Drawing.Image)
        Me.fr_Erledigt.Name = "fr_Erledigt"
        Me.fr_Erledigt.Size = New System.Drawing.Size(265, 22)
        Me.fr_Erledigt.Text = "Termin erledigt"
        '
        'fr_TSMI_TagVerschieben
        '
        Me.fr_TSMI_TagVerschieben.Image = CType(resources.GetObject("fr_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.fr_TSMI_TagVerschieben.Name = "fr_TSMI_TagVerschieben"
        Me.fr_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.fr_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'fr_TSMI_ArbeitsTagVerschieben
        '
        Me.fr_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("fr_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.fr_TSMI_ArbeitsTagVerschieben.Name = "fr_TSMI_ArbeitsTagVerschieben"
        Me.fr_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.fr_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'fr_TSMI_TloeschAerhalten
        '
        Me.fr_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("fr_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.fr_TSMI_TloeschAerhalten.Name = "fr_TSMI_TloeschAerhalten"
        Me.fr_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.fr_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(262, 6)
        '
        'Fr_NEU
        '
        Me.Fr_NEU.Image = CType(resources.GetObject("Fr_NEU.Image"), System.Drawing.Image)
        Me.Fr_NEU.Name = "Fr_NEU"
        Me.Fr_NEU.Size = New System.Drawing.Size(265, 22)
        Me.Fr_NEU.Text = "Neu anlegen"
        '
        'Fr_Loeschen
        '
        Me.Fr_Loeschen.Image = CType(resources.GetObject("Fr_Loeschen.Image"), System.Drawing.Image)
        Me.Fr_Loeschen.Name = "Fr_Loeschen"
        Me.Fr_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.Fr_Loeschen.Text = "Löschen"
        '
        'PanelFr
        '
        Me.PanelFr.BackgroundImage = CType(resources.GetObject("PanelFr.BackgroundImage"), System.Drawing.Image)
        Me.PanelFr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelFr.Controls.Add(Me.lbl_FrRe)
        Me.PanelFr.Controls.Add(Me.lbl_Fr)
        Me.PanelFr.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFr.Location = New System.Drawing.Point(2, 2)
        Me.PanelFr.Name = "PanelFr"
        Me.PanelFr.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelFr.Size = New System.Drawing.Size(308, 21)
        Me.PanelFr.TabIndex = 30
        '
        'lbl_FrRe
        '
        Me.lbl_FrRe.AutoEllipsis = True
        Me.lbl_FrRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_FrRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_FrRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_FrRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FrRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_FrRe.Name = "lbl_FrRe"
        Me.lbl_FrRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_FrRe.TabIndex = 31
        Me.lbl_FrRe.Text = "M"
        Me.lbl_FrRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Fr
        '
        Me.lbl_Fr.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Fr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Fr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fr.Location = New System.Drawing.Point(1, 1)
        Me.lbl_Fr.Name = "lbl_Fr"
        Me.lbl_Fr.Size = New System.Drawing.Size(306, 20)
        Me.lbl_Fr.TabIndex = 9
        Me.lbl_Fr.Text = " Freitag  25.02.2006"
        Me.lbl_Fr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.DGV_Do)
        Me.Panel9.Controls.Add(Me.PanelDo)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(5, 323)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel9.Size = New System.Drawing.Size(312, 312)
        Me.Panel9.TabIndex = 37
        '
        'DGV_Do
        '
        Me.DGV_Do.AllowDrop = True
        Me.DGV_Do.AllowUserToAddRows = False
        Me.DGV_Do.AllowUserToDeleteRows = False
        Me.DGV_Do.AllowUserToResizeColumns = False
        Me.DGV_Do.AllowUserToResizeRows = False
        Me.DGV_Do.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Do.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Do.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Do.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Do.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Do.ColumnHeadersVisible = False
        Me.DGV_Do.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27})
        Me.DGV_Do.ContextMenuStrip = Me.CMS_Do
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Do.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Do.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Do.Location = New System.Drawing.Point(2, 23)
        Me.DGV_Do.MultiSelect = False
        Me.DGV_Do.Name = "DGV_Do"
        Me.DGV_Do.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Do.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Do.RowHeadersVisible = False
        Me.DGV_Do.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Do.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Do.RowTemplate.Height = 18
        Me.DGV_Do.RowTemplate.ReadOnly = True
        Me.DGV_Do.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Do.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Do.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Do.ShowCellErrors = False
        Me.DGV_Do.ShowCellToolTips = False
        Me.DGV_Do.ShowEditingIcon = False
        Me.DGV_Do.ShowRowErrors = False
        Me.DGV_Do.Size = New System.Drawing.Size(308, 287)
        Me.DGV_Do.TabIndex = 29
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "von"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 40
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Width = 40
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn27.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        '
        'CMS_Do
        '
        Me.CMS_Do.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.do_InBearbeitungToolStripMenuItem, Me.Do_Aendern, Me.ToolStripSeparator5, Me.do_erledigt, Me.do_TSMI_TagVerschieben, Me.do_TSMI_ArbeitsTagVerschieben, Me.do_TSMI_TloeschAerhalten, Me.ToolStripSeparator13, Me.Do_NEU, Me.Do_Loeschen})
        Me.CMS_Do.Name = "ContextMenuStrip1"
        Me.CMS_Do.Size = New System.Drawing.Size(266, 192)
        '
        'do_InBearbeitungToolStripMenuItem
        '
        Me.do_InBearbeitungToolStripMenuItem.Name = "do_InBearbeitungToolStripMenuItem"
        Me.do_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.do_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'Do_Aendern
        '
        Me.Do_Aendern.Image = CType(resources.GetObject("Do_Aendern.Image"), System.Drawing.Image)
        Me.Do_Aendern.Name = "Do_Aendern"
        Me.Do_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.Do_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(262, 6)
        '
        'do_erledigt
        '
        Me.do_erledigt.Image = CType(resources.GetObject("do_erledigt.Image"), System.Drawing.Image)
        Me.do_erledigt.Name = "do_erledigt"
        Me.do_erledigt.Size = New System.Drawing.Size(265, 22)
        Me.do_erledigt.Text = "Termin erledigt"
        '
        'do_TSMI_TagVerschieben
        '
        Me.do_TSMI_TagVerschieben.Image = CType(resources.GetObject("do_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.do_TSMI_TagVerschieben.Name = "do_TSMI_TagVerschieben"
        Me.do_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.do_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'do_TSMI_ArbeitsTagVerschieben
        '
        Me.do_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("do_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.do_TSMI_ArbeitsTagVerschieben.Name = "do_TSMI_ArbeitsTagVerschieben"
        Me.do_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.do_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'do_TSMI_TloeschAerhalten
        '
        Me.do_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("do_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.do_TSMI_TloeschAerhalten.Name = "do_TSMI_TloeschAerhalten"
        Me.do_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.do_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(262, 6)
        '
        'Do_NEU
        '
        Me.Do_NEU.Image = CType(resources.GetObject("Do_NEU.Image"), System.Drawing.Image)
        Me.Do_NEU.Name = "Do_NEU"
        Me.Do_NEU.Size = New System.Drawing.Size(265, 22)
        Me.Do_NEU.Text = "Neu anlegen"
        '
        'Do_Loeschen
        '
        Me.Do_Loeschen.Image = CType(resources.GetObject("Do_Loeschen.Image"), System.Drawing.Image)
        Me.Do_Loeschen.Name = "Do_Loeschen"
        Me.Do_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.Do_Loeschen.Text = "Löschen"
        '
        'PanelDo
        '
        Me.PanelDo.BackgroundImage = CType(resources.GetObject("PanelDo.BackgroundImage"), System.Drawing.Image)
        Me.PanelDo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelDo.Controls.Add(Me.lbl_DoRe)
        Me.PanelDo.Controls.Add(Me.lbl_Do)
        Me.PanelDo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDo.Location = New System.Drawing.Point(2, 2)
        Me.PanelDo.Name = "PanelDo"
        Me.PanelDo.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelDo.Size = New System.Drawing.Size(308, 21)
        Me.PanelDo.TabIndex = 0
        '
        'lbl_DoRe
        '
        Me.lbl_DoRe.AutoEllipsis = True
        Me.lbl_DoRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_DoRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_DoRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DoRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DoRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_DoRe.Name = "lbl_DoRe"
        Me.lbl_DoRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_DoRe.TabIndex = 31
        Me.lbl_DoRe.Text = "UF"
        Me.lbl_DoRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Do
        '
        Me.lbl_Do.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Do.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Do.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Do.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Do.Location = New System.Drawing.Point(1, 1)
        Me.lbl_Do.Name = "lbl_Do"
        Me.lbl_Do.Size = New System.Drawing.Size(306, 20)
        Me.lbl_Do.TabIndex = 9
        Me.lbl_Do.Text = " Donnerstag, 25.02.2006"
        Me.lbl_Do.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelAufgaben
        '
        Me.PanelAufgaben.Controls.Add(Me.DGV_AUF)
        Me.PanelAufgaben.Controls.Add(Me.lbl_Aufgaben)
        Me.PanelAufgaben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAufgaben.Location = New System.Drawing.Point(959, 5)
        Me.PanelAufgaben.Name = "PanelAufgaben"
        Me.PanelAufgaben.Padding = New System.Windows.Forms.Padding(2)
        Me.PanelAufgaben.Size = New System.Drawing.Size(314, 312)
        Me.PanelAufgaben.TabIndex = 36
        '
        'DGV_AUF
        '
        Me.DGV_AUF.AllowDrop = True
        Me.DGV_AUF.AllowUserToAddRows = False
        Me.DGV_AUF.AllowUserToDeleteRows = False
        Me.DGV_AUF.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGV_AUF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_AUF.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AUF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_AUF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AUF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.DGV_AUF.ContextMenuStrip = Me.ContextMenuStrip_Aufgaben
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_AUF.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_AUF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_AUF.EnableHeadersVisualStyles = False
        Me.DGV_AUF.Location = New System.Drawing.Point(2, 23)
        Me.DGV_AUF.Name = "DGV_AUF"
        Me.DGV_AUF.ReadOnly = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AUF.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGV_AUF.RowHeadersVisible = False
        Me.DGV_AUF.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_AUF.ShowCellErrors = False
        Me.DGV_AUF.ShowCellToolTips = False
        Me.DGV_AUF.ShowEditingIcon = False
        Me.DGV_AUF.ShowRowErrors = False
        Me.DGV_AUF.Size = New System.Drawing.Size(310, 287)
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
        Me.ContextMenuStrip_Aufgaben.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.EinemTerminZuweisenTSMI, Me.ÄndernToolStripMenuItem, Me.AufgErledigt, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ToolStripSeparator1, Me.AktiveAufgabenUEToolStripMenuItem1, Me.AktuelleAufgabenALLEToolStripMenuItem, Me.AlleAufgabenToolStripMenuItem, Me.ToolStripSeparator9, Me.AufgabenDerWocheAnzeigenToolStripMenuItem})
        Me.ContextMenuStrip_Aufgaben.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Aufgaben.Size = New System.Drawing.Size(238, 220)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(237, 22)
        Me.ÄndernToolStripMenuItem1.Text = "anzeigen, ändern"
        '
        'EinemTerminZuweisenTSMI
        '
        Me.EinemTerminZuweisenTSMI.Image = CType(resources.GetObject("EinemTerminZuweisenTSMI.Image"), System.Drawing.Image)
        Me.EinemTerminZuweisenTSMI.Name = "EinemTerminZuweisenTSMI"
        Me.EinemTerminZuweisenTSMI.Size = New System.Drawing.Size(237, 22)
        Me.EinemTerminZuweisenTSMI.Text = "einem Termin zuweisen"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(234, 6)
        '
        'AufgErledigt
        '
        Me.AufgErledigt.Image = CType(resources.GetObject("AufgErledigt.Image"), System.Drawing.Image)
        Me.AufgErledigt.Name = "AufgErledigt"
        Me.AufgErledigt.Size = New System.Drawing.Size(237, 22)
        Me.AufgErledigt.Text = "Aufgabe erledigt"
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
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(234, 6)
        '
        'AufgabenDerWocheAnzeigenToolStripMenuItem
        '
        Me.AufgabenDerWocheAnzeigenToolStripMenuItem.Name = "AufgabenDerWocheAnzeigenToolStripMenuItem"
        Me.AufgabenDerWocheAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.AufgabenDerWocheAnzeigenToolStripMenuItem.Text = "Aufgaben der Woche anzeigen"
        '
        'lbl_Aufgaben
        '
        Me.lbl_Aufgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lbl_Aufgaben.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Aufgaben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Aufgaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Aufgaben.ForeColor = System.Drawing.Color.White
        Me.lbl_Aufgaben.Location = New System.Drawing.Point(2, 2)
        Me.lbl_Aufgaben.Name = "lbl_Aufgaben"
        Me.lbl_Aufgaben.Size = New System.Drawing.Size(310, 21)
        Me.lbl_Aufgaben.TabIndex = 9
        Me.lbl_Aufgaben.Text = " Aufgaben"
        Me.lbl_Aufgaben.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMiO
        '
        Me.PanelMiO.Controls.Add(Me.DGV_Mi)
        Me.PanelMiO.Controls.Add(Me.PanelMi)
        Me.PanelMiO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMiO.Location = New System.Drawing.Point(641, 5)
        Me.PanelMiO.Name = "PanelMiO"
        Me.PanelMiO.Padding = New System.Windows.Forms.Padding(2)
        Me.PanelMiO.Size = New System.Drawing.Size(312, 312)
        Me.PanelMiO.TabIndex = 35
        '
        'DGV_Mi
        '
        Me.DGV_Mi.AllowDrop = True
        Me.DGV_Mi.AllowUserToAddRows = False
        Me.DGV_Mi.AllowUserToDeleteRows = False
        Me.DGV_Mi.AllowUserToResizeColumns = False
        Me.DGV_Mi.AllowUserToResizeRows = False
        Me.DGV_Mi.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Mi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Mi.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Mi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV_Mi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Mi.ColumnHeadersVisible = False
        Me.DGV_Mi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
        Me.DGV_Mi.ContextMenuStrip = Me.CMS_Mi
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Mi.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV_Mi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Mi.Location = New System.Drawing.Point(2, 23)
        Me.DGV_Mi.MultiSelect = False
        Me.DGV_Mi.Name = "DGV_Mi"
        Me.DGV_Mi.ReadOnly = True
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Mi.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.DGV_Mi.RowHeadersVisible = False
        Me.DGV_Mi.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Mi.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Mi.RowTemplate.Height = 18
        Me.DGV_Mi.RowTemplate.ReadOnly = True
        Me.DGV_Mi.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Mi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Mi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Mi.ShowCellErrors = False
        Me.DGV_Mi.ShowCellToolTips = False
        Me.DGV_Mi.ShowEditingIcon = False
        Me.DGV_Mi.ShowRowErrors = False
        Me.DGV_Mi.Size = New System.Drawing.Size(308, 287)
        Me.DGV_Mi.TabIndex = 29
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "von"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 40
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 40
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn21.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'CMS_Mi
        '
        Me.CMS_Mi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mi_InBearbeitungToolStripMenuItem, Me.Mi_Aendern, Me.ToolStripSeparator4, Me.mi_erledigt, Me.mi_TSMI_TagVerschieben, Me.mi_TSMI_ArbeitsTagVerschieben, Me.mi_TSMI_TloeschAerhalten, Me.ToolStripSeparator12, Me.Mi_NEU, Me.Mi_Loeschen})
        Me.CMS_Mi.Name = "ContextMenuStrip1"
        Me.CMS_Mi.Size = New System.Drawing.Size(266, 214)
        '
        'Mi_Aendern
        '
        Me.Mi_Aendern.Image = CType(resources.GetObject("Mi_Aendern.Image"), System.Drawing.Image)
        Me.Mi_Aendern.Name = "Mi_Aendern"
        Me.Mi_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.Mi_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(262, 6)
        '
        'mi_erledigt
        '
        Me.mi_erledigt.Image = CType(resources.GetObject("mi_erledigt.Image"), System.Drawing.Image)
        Me.mi_erledigt.Name = "mi_erledigt"
        Me.mi_erledigt.Size = New System.Drawing.Size(265, 22)
        Me.mi_erledigt.Text = "Termin erledigt"
        '
        'mi_TSMI_TagVerschieben
        '
        Me.mi_TSMI_TagVerschieben.Image = CType(resources.GetObject("mi_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.mi_TSMI_TagVerschieben.Name = "mi_TSMI_TagVerschieben"
        Me.mi_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.mi_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'mi_TSMI_ArbeitsTagVerschieben
        '
        Me.mi_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("mi_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.mi_TSMI_ArbeitsTagVerschieben.Name = "mi_TSMI_ArbeitsTagVerschieben"
        Me.mi_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.mi_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'mi_TSMI_TloeschAerhalten
        '
        Me.mi_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("mi_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.mi_TSMI_TloeschAerhalten.Name = "mi_TSMI_TloeschAerhalten"
        Me.mi_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.mi_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(262, 6)
        '
        'Mi_NEU
        '
        Me.Mi_NEU.Image = CType(resources.GetObject("Mi_NEU.Image"), System.Drawing.Image)
        Me.Mi_NEU.Name = "Mi_NEU"
        Me.Mi_NEU.Size = New System.Drawing.Size(265, 22)
        Me.Mi_NEU.Text = "Neu anlegen"
        '
        'Mi_Loeschen
        '
        Me.Mi_Loeschen.Image = CType(resources.GetObject("Mi_Loeschen.Image"), System.Drawing.Image)
        Me.Mi_Loeschen.Name = "Mi_Loeschen"
        Me.Mi_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.Mi_Loeschen.Text = "Löschen"
        '
        'mi_InBearbeitungToolStripMenuItem
        '
        Me.mi_InBearbeitungToolStripMenuItem.Name = "mi_InBearbeitungToolStripMenuItem"
        Me.mi_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.mi_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'PanelMi
        '
        Me.PanelMi.BackgroundImage = CType(resources.GetObject("PanelMi.BackgroundImage"), System.Drawing.Image)
        Me.PanelMi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelMi.Controls.Add(Me.lbl_MiRe)
        Me.PanelMi.Controls.Add(Me.lbl_Mi)
        Me.PanelMi.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMi.Location = New System.Drawing.Point(2, 2)
        Me.PanelMi.Name = "PanelMi"
        Me.PanelMi.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelMi.Size = New System.Drawing.Size(308, 21)
        Me.PanelMi.TabIndex = 30
        '
        'lbl_MiRe
        '
        Me.lbl_MiRe.AutoEllipsis = True
        Me.lbl_MiRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_MiRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_MiRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_MiRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MiRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_MiRe.Name = "lbl_MiRe"
        Me.lbl_MiRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_MiRe.TabIndex = 31
        Me.lbl_MiRe.Text = "M"
        Me.lbl_MiRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Mi
        '
        Me.lbl_Mi.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Mi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Mi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Mi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Mi.Location = New System.Drawing.Point(1, 1)
        Me.lbl_Mi.Name = "lbl_Mi"
        Me.lbl_Mi.Size = New System.Drawing.Size(306, 20)
        Me.lbl_Mi.TabIndex = 9
        Me.lbl_Mi.Text = " Mittwoch   25.02.2006"
        Me.lbl_Mi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.DGV_Mo)
        Me.Panel6.Controls.Add(Me.PanelMo)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(5, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel6.Size = New System.Drawing.Size(312, 312)
        Me.Panel6.TabIndex = 34
        '
        'DGV_Mo
        '
        Me.DGV_Mo.AllowDrop = True
        Me.DGV_Mo.AllowUserToAddRows = False
        Me.DGV_Mo.AllowUserToDeleteRows = False
        Me.DGV_Mo.AllowUserToResizeColumns = False
        Me.DGV_Mo.AllowUserToResizeRows = False
        Me.DGV_Mo.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Mo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Mo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Mo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGV_Mo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Mo.ColumnHeadersVisible = False
        Me.DGV_Mo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.DGV_Mo.ContextMenuStrip = Me.CMS_Mo
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Mo.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGV_Mo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Mo.Location = New System.Drawing.Point(2, 23)
        Me.DGV_Mo.MultiSelect = False
        Me.DGV_Mo.Name = "DGV_Mo"
        Me.DGV_Mo.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Mo.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGV_Mo.RowHeadersVisible = False
        Me.DGV_Mo.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Mo.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Mo.RowTemplate.Height = 18
        Me.DGV_Mo.RowTemplate.ReadOnly = True
        Me.DGV_Mo.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Mo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Mo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Mo.ShowCellErrors = False
        Me.DGV_Mo.ShowCellToolTips = False
        Me.DGV_Mo.ShowEditingIcon = False
        Me.DGV_Mo.ShowRowErrors = False
        Me.DGV_Mo.Size = New System.Drawing.Size(308, 287)
        Me.DGV_Mo.TabIndex = 32
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "von"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 40
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 40
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'CMS_Mo
        '
        Me.CMS_Mo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mo_InBearbeitungToolStripMenuItem, Me.Mo_Aendern, Me.ToolStripSeparator2, Me.mo_Erledigt, Me.mo_TSMI_TagVerschieben, Me.mo_TSMI_ArbeitsTagVerschieben, Me.mo_TSMI_TloeschAerhalten, Me.ToolStripSeparator10, Me.Mo_NEU, Me.Mo_Loeschen})
        Me.CMS_Mo.Name = "ContextMenuStrip1"
        Me.CMS_Mo.Size = New System.Drawing.Size(266, 192)
        '
        'Mo_InBearbeitungToolStripMenuItem
        '
        Me.Mo_InBearbeitungToolStripMenuItem.Name = "Mo_InBearbeitungToolStripMenuItem"
        Me.Mo_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.Mo_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'Mo_Aendern
        '
        Me.Mo_Aendern.Image = CType(resources.GetObject("Mo_Aendern.Image"), System.Drawing.Image)
        Me.Mo_Aendern.Name = "Mo_Aendern"
        Me.Mo_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.Mo_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(262, 6)
        '
        'mo_Erledigt
        '
        Me.mo_Erledigt.Image = CType(resources.GetObject("mo_Erledigt.Image"), System.Drawing.Image)
        Me.mo_Erledigt.Name = "mo_Erledigt"
        Me.mo_Erledigt.Size = New System.Drawing.Size(265, 22)
        Me.mo_Erledigt.Text = "Termin erledigt"
        '
        'mo_TSMI_TagVerschieben
        '
        Me.mo_TSMI_TagVerschieben.Image = CType(resources.GetObject("mo_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.mo_TSMI_TagVerschieben.Name = "mo_TSMI_TagVerschieben"
        Me.mo_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.mo_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'mo_TSMI_ArbeitsTagVerschieben
        '
        Me.mo_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("mo_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.mo_TSMI_ArbeitsTagVerschieben.Name = "mo_TSMI_ArbeitsTagVerschieben"
        Me.mo_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.mo_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'mo_TSMI_TloeschAerhalten
        '
        Me.mo_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("mo_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.mo_TSMI_TloeschAerhalten.Name = "mo_TSMI_TloeschAerhalten"
        Me.mo_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.mo_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(262, 6)
        '
        'Mo_NEU
        '
        Me.Mo_NEU.Image = CType(resources.GetObject("Mo_NEU.Image"), System.Drawing.Image)
        Me.Mo_NEU.Name = "Mo_NEU"
        Me.Mo_NEU.Size = New System.Drawing.Size(265, 22)
        Me.Mo_NEU.Text = "Neu anlegen"
        '
        'Mo_Loeschen
        '
        Me.Mo_Loeschen.Image = CType(resources.GetObject("Mo_Loeschen.Image"), System.Drawing.Image)
        Me.Mo_Loeschen.Name = "Mo_Loeschen"
        Me.Mo_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.Mo_Loeschen.Text = "Löschen"
        '
        'PanelMo
        '
        Me.PanelMo.BackColor = System.Drawing.Color.Transparent
        Me.PanelMo.BackgroundImage = CType(resources.GetObject("PanelMo.BackgroundImage"), System.Drawing.Image)
        Me.PanelMo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelMo.Controls.Add(Me.lbl_MoRe)
        Me.PanelMo.Controls.Add(Me.lbl_Mo)
        Me.PanelMo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMo.Location = New System.Drawing.Point(2, 2)
        Me.PanelMo.Name = "PanelMo"
        Me.PanelMo.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelMo.Size = New System.Drawing.Size(308, 21)
        Me.PanelMo.TabIndex = 31
        '
        'lbl_MoRe
        '
        Me.lbl_MoRe.AutoEllipsis = True
        Me.lbl_MoRe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_MoRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_MoRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_MoRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MoRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_MoRe.Name = "lbl_MoRe"
        Me.lbl_MoRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_MoRe.TabIndex = 30
        Me.lbl_MoRe.Text = "M"
        Me.lbl_MoRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Mo
        '
        Me.lbl_Mo.AutoEllipsis = True
        Me.lbl_Mo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Mo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Mo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Mo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Mo.ImageList = Me.ImageList1
        Me.lbl_Mo.Location = New System.Drawing.Point(1, 1)
        Me.lbl_Mo.Name = "lbl_Mo"
        Me.lbl_Mo.Size = New System.Drawing.Size(306, 20)
        Me.lbl_Mo.TabIndex = 9
        Me.lbl_Mo.Text = " Montag 25.02.2006 Ostermontag"
        Me.lbl_Mo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "hgwotag.png")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DGV_Di)
        Me.Panel1.Controls.Add(Me.PanelDi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(323, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(312, 312)
        Me.Panel1.TabIndex = 29
        '
        'DGV_Di
        '
        Me.DGV_Di.AllowDrop = True
        Me.DGV_Di.AllowUserToAddRows = False
        Me.DGV_Di.AllowUserToDeleteRows = False
        Me.DGV_Di.AllowUserToResizeColumns = False
        Me.DGV_Di.AllowUserToResizeRows = False
        Me.DGV_Di.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Di.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Di.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Di.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGV_Di.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Di.ColumnHeadersVisible = False
        Me.DGV_Di.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.DGV_Di.ContextMenuStrip = Me.CMS_Di
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Di.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Di.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Di.Location = New System.Drawing.Point(2, 23)
        Me.DGV_Di.MultiSelect = False
        Me.DGV_Di.Name = "DGV_Di"
        Me.DGV_Di.ReadOnly = True
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Di.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DGV_Di.RowHeadersVisible = False
        Me.DGV_Di.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Di.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Di.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Di.RowTemplate.Height = 18
        Me.DGV_Di.RowTemplate.ReadOnly = True
        Me.DGV_Di.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Di.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Di.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Di.ShowCellErrors = False
        Me.DGV_Di.ShowCellToolTips = False
        Me.DGV_Di.ShowEditingIcon = False
        Me.DGV_Di.ShowRowErrors = False
        Me.DGV_Di.Size = New System.Drawing.Size(308, 287)
        Me.DGV_Di.TabIndex = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "von"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CMS_Di
        '
        Me.CMS_Di.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.di_InBearbeitungToolStripMenuItem, Me.Di_Aendern, Me.ToolStripSeparator3, Me.di_Erledigt, Me.di_TSMI_TagVerschieben, Me.di_TSMI_ArbeitsTagVerschieben, Me.di_TSMI_TloeschAerhalten, Me.ToolStripSeparator11, Me.Di_NEU, Me.Di_Loeschen})
        Me.CMS_Di.Name = "ContextMenuStrip1"
        Me.CMS_Di.Size = New System.Drawing.Size(266, 192)
        '
        'di_InBearbeitungToolStripMenuItem
        '
        Me.di_InBearbeitungToolStripMenuItem.Name = "di_InBearbeitungToolStripMenuItem"
        Me.di_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.di_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'Di_Aendern
        '
        Me.Di_Aendern.Image = CType(resources.GetObject("Di_Aendern.Image"), System.Drawing.Image)
        Me.Di_Aendern.Name = "Di_Aendern"
        Me.Di_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.Di_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(262, 6)
        '
        'di_Erledigt
        '
        Me.di_Erledigt.Image = CType(resources.GetObject("di_Erledigt.Image"), System.Drawing.Image)
        Me.di_Erledigt.Name = "di_Erledigt"
        Me.di_Erledigt.Size = New System.Drawing.Size(265, 22)
        Me.di_Erledigt.Text = "Termin erledigt"
        '
        'di_TSMI_TagVerschieben
        '
        Me.di_TSMI_TagVerschieben.Image = CType(resources.GetObject("di_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.di_TSMI_TagVerschieben.Name = "di_TSMI_TagVerschieben"
        Me.di_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.di_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'di_TSMI_ArbeitsTagVerschieben
        '
        Me.di_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("di_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.di_TSMI_ArbeitsTagVerschieben.Name = "di_TSMI_ArbeitsTagVerschieben"
        Me.di_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.di_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'di_TSMI_TloeschAerhalten
        '
        Me.di_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("di_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.di_TSMI_TloeschAerhalten.Name = "di_TSMI_TloeschAerhalten"
        Me.di_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.di_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(262, 6)
        '
        'Di_NEU
        '
        Me.Di_NEU.Image = CType(resources.GetObject("Di_NEU.Image"), System.Drawing.Image)
        Me.Di_NEU.Name = "Di_NEU"
        Me.Di_NEU.Size = New System.Drawing.Size(265, 22)
        Me.Di_NEU.Text = "Neu anlegen"
        '
        'Di_Loeschen
        '
        Me.Di_Loeschen.Image = CType(resources.GetObject("Di_Loeschen.Image"), System.Drawing.Image)
        Me.Di_Loeschen.Name = "Di_Loeschen"
        Me.Di_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.Di_Loeschen.Text = "Löschen"
        '
        'PanelDi
        '
        Me.PanelDi.BackColor = System.Drawing.Color.Transparent
        Me.PanelDi.BackgroundImage = CType(resources.GetObject("PanelDi.BackgroundImage"), System.Drawing.Image)
        Me.PanelDi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelDi.Controls.Add(Me.lbl_DiRe)
        Me.PanelDi.Controls.Add(Me.lbl_Di)
        Me.PanelDi.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDi.Location = New System.Drawing.Point(2, 2)
        Me.PanelDi.Name = "PanelDi"
        Me.PanelDi.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelDi.Size = New System.Drawing.Size(308, 21)
        Me.PanelDi.TabIndex = 31
        '
        'lbl_DiRe
        '
        Me.lbl_DiRe.AutoEllipsis = True
        Me.lbl_DiRe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DiRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_DiRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DiRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DiRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_DiRe.Name = "lbl_DiRe"
        Me.lbl_DiRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_DiRe.TabIndex = 31
        Me.lbl_DiRe.Text = "M"
        Me.lbl_DiRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Di
        '
        Me.lbl_Di.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Di.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Di.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Di.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Di.ForeColor = System.Drawing.Color.Black
        Me.lbl_Di.Location = New System.Drawing.Point(1, 1)
        Me.lbl_Di.Name = "lbl_Di"
        Me.lbl_Di.Size = New System.Drawing.Size(306, 20)
        Me.lbl_Di.TabIndex = 9
        Me.lbl_Di.Text = " Dienstag 25.02.2006"
        Me.lbl_Di.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelSaSo
        '
        Me.PanelSaSo.Controls.Add(Me.SplitContainer1)
        Me.PanelSaSo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSaSo.Location = New System.Drawing.Point(641, 323)
        Me.PanelSaSo.Name = "PanelSaSo"
        Me.PanelSaSo.Padding = New System.Windows.Forms.Padding(2)
        Me.PanelSaSo.Size = New System.Drawing.Size(312, 312)
        Me.PanelSaSo.TabIndex = 43
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV_Sa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelSa)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGV_So)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelSo)
        Me.SplitContainer1.Size = New System.Drawing.Size(308, 308)
        Me.SplitContainer1.SplitterDistance = 147
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 42
        '
        'DGV_Sa
        '
        Me.DGV_Sa.AllowDrop = True
        Me.DGV_Sa.AllowUserToAddRows = False
        Me.DGV_Sa.AllowUserToDeleteRows = False
        Me.DGV_Sa.AllowUserToResizeColumns = False
        Me.DGV_Sa.AllowUserToResizeRows = False
        Me.DGV_Sa.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Sa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Sa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Sa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DGV_Sa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Sa.ColumnHeadersVisible = False
        Me.DGV_Sa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33})
        Me.DGV_Sa.ContextMenuStrip = Me.CMS_Sa
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Sa.DefaultCellStyle = DataGridViewCellStyle35
        Me.DGV_Sa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Sa.Location = New System.Drawing.Point(0, 21)
        Me.DGV_Sa.MultiSelect = False
        Me.DGV_Sa.Name = "DGV_Sa"
        Me.DGV_Sa.ReadOnly = True
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Sa.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.DGV_Sa.RowHeadersVisible = False
        Me.DGV_Sa.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Sa.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Sa.RowTemplate.Height = 18
        Me.DGV_Sa.RowTemplate.ReadOnly = True
        Me.DGV_Sa.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Sa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Sa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Sa.ShowCellErrors = False
        Me.DGV_Sa.ShowCellToolTips = False
        Me.DGV_Sa.ShowEditingIcon = False
        Me.DGV_Sa.ShowRowErrors = False
        Me.DGV_Sa.Size = New System.Drawing.Size(308, 126)
        Me.DGV_Sa.TabIndex = 30
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "von"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Width = 40
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Width = 40
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn33.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        '
        'CMS_Sa
        '
        Me.CMS_Sa.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sa_InBearbeitungToolStripMenuItem, Me.Sa_Aendern, Me.ToolStripSeparator7, Me.sa_erledigt, Me.sa_TSMI_TagVerschieben, Me.sa_TSMI_ArbeitsTagVerschieben, Me.sa_TSMI_TloeschAerhalten, Me.ToolStripSeparator15, Me.Sa_NEU, Me.Sa_Loeschen})
        Me.CMS_Sa.Name = "ContextMenuStrip1"
        Me.CMS_Sa.Size = New System.Drawing.Size(266, 192)
        '
        'Sa_InBearbeitungToolStripMenuItem
        '
        Me.Sa_InBearbeitungToolStripMenuItem.Name = "Sa_InBearbeitungToolStripMenuItem"
        Me.Sa_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.Sa_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'Sa_Aendern
        '
        Me.Sa_Aendern.Image = CType(resources.GetObject("Sa_Aendern.Image"), System.Drawing.Image)
        Me.Sa_Aendern.Name = "Sa_Aendern"
        Me.Sa_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.Sa_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(262, 6)
        '
        'sa_erledigt
        '
        Me.sa_erledigt.Image = CType(resources.GetObject("sa_erledigt.Image"), System.Drawing.Image)
        Me.sa_erledigt.Name = "sa_erledigt"
        Me.sa_erledigt.Size = New System.Drawing.Size(265, 22)
        Me.sa_erledigt.Text = "Termin erledigt"
        '
        'sa_TSMI_TagVerschieben
        '
        Me.sa_TSMI_TagVerschieben.Image = CType(resources.GetObject("sa_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.sa_TSMI_TagVerschieben.Name = "sa_TSMI_TagVerschieben"
        Me.sa_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.sa_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'sa_TSMI_ArbeitsTagVerschieben
        '
        Me.sa_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("sa_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.sa_TSMI_ArbeitsTagVerschieben.Name = "sa_TSMI_ArbeitsTagVerschieben"
        Me.sa_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.sa_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'sa_TSMI_TloeschAerhalten
        '
        Me.sa_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("sa_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.sa_TSMI_TloeschAerhalten.Name = "sa_TSMI_TloeschAerhalten"
        Me.sa_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.sa_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(262, 6)
        '
        'Sa_NEU
        '
        Me.Sa_NEU.Image = CType(resources.GetObject("Sa_NEU.Image"), System.Drawing.Image)
        Me.Sa_NEU.Name = "Sa_NEU"
        Me.Sa_NEU.Size = New System.Drawing.Size(265, 22)
        Me.Sa_NEU.Text = "Neu anlegen"
        '
        'Sa_Loeschen
        '
        Me.Sa_Loeschen.Image = CType(resources.GetObject("Sa_Loeschen.Image"), System.Drawing.Image)
        Me.Sa_Loeschen.Name = "Sa_Loeschen"
        Me.Sa_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.Sa_Loeschen.Text = "Löschen"
        '
        'PanelSa
        '
        Me.PanelSa.BackgroundImage = CType(resources.GetObject("PanelSa.BackgroundImage"), System.Drawing.Image)
        Me.PanelSa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelSa.Controls.Add(Me.lbl_SaRe)
        Me.PanelSa.Controls.Add(Me.lbl_Sa)
        Me.PanelSa.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSa.Location = New System.Drawing.Point(0, 0)
        Me.PanelSa.Name = "PanelSa"
        Me.PanelSa.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelSa.Size = New System.Drawing.Size(308, 21)
        Me.PanelSa.TabIndex = 31
        '
        'lbl_SaRe
        '
        Me.lbl_SaRe.AutoEllipsis = True
        Me.lbl_SaRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_SaRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_SaRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_SaRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SaRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_SaRe.Name = "lbl_SaRe"
        Me.lbl_SaRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_SaRe.TabIndex = 31
        Me.lbl_SaRe.Text = "M"
        Me.lbl_SaRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Sa
        '
        Me.lbl_Sa.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_Sa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Sa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Sa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Sa.Location = New System.Drawing.Point(1, 1)
        Me.lbl_Sa.Name = "lbl_Sa"
        Me.lbl_Sa.Size = New System.Drawing.Size(306, 20)
        Me.lbl_Sa.TabIndex = 10
        Me.lbl_Sa.Text = " Samstag   25.02.2006"
        Me.lbl_Sa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV_So
        '
        Me.DGV_So.AllowDrop = True
        Me.DGV_So.AllowUserToAddRows = False
        Me.DGV_So.AllowUserToDeleteRows = False
        Me.DGV_So.AllowUserToResizeColumns = False
        Me.DGV_So.AllowUserToResizeRows = False
        Me.DGV_So.BackgroundColor = System.Drawing.Color.White
        Me.DGV_So.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_So.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_So.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_So.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_So.ColumnHeadersVisible = False
        Me.DGV_So.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42})
        Me.DGV_So.ContextMenuStrip = Me.CMS_So
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_So.DefaultCellStyle = DataGridViewCellStyle19
        Me.DGV_So.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_So.Location = New System.Drawing.Point(0, 21)
        Me.DGV_So.MultiSelect = False
        Me.DGV_So.Name = "DGV_So"
        Me.DGV_So.ReadOnly = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_So.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGV_So.RowHeadersVisible = False
        Me.DGV_So.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_So.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_So.RowTemplate.Height = 18
        Me.DGV_So.RowTemplate.ReadOnly = True
        Me.DGV_So.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_So.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_So.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_So.ShowCellErrors = False
        Me.DGV_So.ShowCellToolTips = False
        Me.DGV_So.ShowEditingIcon = False
        Me.DGV_So.ShowRowErrors = False
        Me.DGV_So.Size = New System.Drawing.Size(308, 135)
        Me.DGV_So.TabIndex = 30
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "von"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Width = 40
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "bis"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Width = 40
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn42.HeaderText = "Termin"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        '
        'CMS_So
        '
        Me.CMS_So.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.so_InBearbeitungToolStripMenuItem, Me.So_Aendern, Me.ToolStripSeparator8, Me.so_erledigt, Me.so_TSMI_TagVerschieben, Me.so_TSMI_ArbeitsTagVerschieben, Me.so_TSMI_TloeschAerhalten, Me.ToolStripSeparator16, Me.So_NEU, Me.So_Loeschen})
        Me.CMS_So.Name = "ContextMenuStrip1"
        Me.CMS_So.Size = New System.Drawing.Size(266, 192)
        '
        'so_InBearbeitungToolStripMenuItem
        '
        Me.so_InBearbeitungToolStripMenuItem.Name = "so_InBearbeitungToolStripMenuItem"
        Me.so_InBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.so_InBearbeitungToolStripMenuItem.Text = "In Bearbeitung"
        '
        'So_Aendern
        '
        Me.So_Aendern.Image = CType(resources.GetObject("So_Aendern.Image"), System.Drawing.Image)
        Me.So_Aendern.Name = "So_Aendern"
        Me.So_Aendern.Size = New System.Drawing.Size(265, 22)
        Me.So_Aendern.Text = "anzeigen, ändern"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(262, 6)
        '
        'so_erledigt
        '
        Me.so_erledigt.Image = CType(resources.GetObject("so_erledigt.Image"), System.Drawing.Image)
        Me.so_erledigt.Name = "so_erledigt"
        Me.so_erledigt.Size = New System.Drawing.Size(265, 22)
        Me.so_erledigt.Text = "Termin erledigt"
        '
        'so_TSMI_TagVerschieben
        '
        Me.so_TSMI_TagVerschieben.Image = CType(resources.GetObject("so_TSMI_TagVerschieben.Image"), System.Drawing.Image)
        Me.so_TSMI_TagVerschieben.Name = "so_TSMI_TagVerschieben"
        Me.so_TSMI_TagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.so_TSMI_TagVerschieben.Text = "auf nächsten Tag verschieben"
        '
        'so_TSMI_ArbeitsTagVerschieben
        '
        Me.so_TSMI_ArbeitsTagVerschieben.Image = CType(resources.GetObject("so_TSMI_ArbeitsTagVerschieben.Image"), System.Drawing.Image)
        Me.so_TSMI_ArbeitsTagVerschieben.Name = "so_TSMI_ArbeitsTagVerschieben"
        Me.so_TSMI_ArbeitsTagVerschieben.Size = New System.Drawing.Size(265, 22)
        Me.so_TSMI_ArbeitsTagVerschieben.Text = "auf nächsten Arbeitstag verschieben"
        '
        'so_TSMI_TloeschAerhalten
        '
        Me.so_TSMI_TloeschAerhalten.Image = CType(resources.GetObject("so_TSMI_TloeschAerhalten.Image"), System.Drawing.Image)
        Me.so_TSMI_TloeschAerhalten.Name = "so_TSMI_TloeschAerhalten"
        Me.so_TSMI_TloeschAerhalten.Size = New System.Drawing.Size(265, 22)
        Me.so_TSMI_TloeschAerhalten.Text = "Termin  löschen, Aufgabe behalten"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(262, 6)
        '
        'So_NEU
        '
        Me.So_NEU.Image = CType(resources.GetObject("So_NEU.Image"), System.Drawing.Image)
        Me.So_NEU.Name = "So_NEU"
        Me.So_NEU.Size = New System.Drawing.Size(265, 22)
        Me.So_NEU.Text = "Neu anlegen"
        '
        'So_Loeschen
        '
        Me.So_Loeschen.Image = CType(resources.GetObject("So_Loeschen.Image"), System.Drawing.Image)
        Me.So_Loeschen.Name = "So_Loeschen"
        Me.So_Loeschen.Size = New System.Drawing.Size(265, 22)
        Me.So_Loeschen.Text = "Löschen"
        '
        'PanelSo
        '
        Me.PanelSo.BackgroundImage = CType(resources.GetObject("PanelSo.BackgroundImage"), System.Drawing.Image)
        Me.PanelSo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelSo.Controls.Add(Me.lbl_So)
        Me.PanelSo.Controls.Add(Me.lbl_SoRe)
        Me.PanelSo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSo.Location = New System.Drawing.Point(0, 0)
        Me.PanelSo.Name = "PanelSo"
        Me.PanelSo.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelSo.Size = New System.Drawing.Size(308, 21)
        Me.PanelSo.TabIndex = 31
        '
        'lbl_So
        '
        Me.lbl_So.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_So.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_So.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_So.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_So.Location = New System.Drawing.Point(1, 1)
        Me.lbl_So.Name = "lbl_So"
        Me.lbl_So.Size = New System.Drawing.Size(276, 20)
        Me.lbl_So.TabIndex = 10
        Me.lbl_So.Text = " Sonntag   25.02.2006"
        Me.lbl_So.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SoRe
        '
        Me.lbl_SoRe.AutoEllipsis = True
        Me.lbl_SoRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbl_SoRe.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_SoRe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_SoRe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SoRe.Location = New System.Drawing.Point(277, 1)
        Me.lbl_SoRe.Name = "lbl_SoRe"
        Me.lbl_SoRe.Size = New System.Drawing.Size(30, 20)
        Me.lbl_SoRe.TabIndex = 31
        Me.lbl_SoRe.Text = "M"
        Me.lbl_SoRe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkorganizer.chm"
        '
        'Form_Woche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1278, 680)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "kalenderwoche.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Woche"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_Woche"
        Me.PanelUEBS.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        CType(Me.GDV_AUFREG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        CType(Me.DGV_Fr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Fr.ResumeLayout(False)
        Me.PanelFr.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.DGV_Do, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Do.ResumeLayout(False)
        Me.PanelDo.ResumeLayout(False)
        Me.PanelAufgaben.ResumeLayout(False)
        CType(Me.DGV_AUF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Aufgaben.ResumeLayout(False)
        Me.PanelMiO.ResumeLayout(False)
        CType(Me.DGV_Mi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Mi.ResumeLayout(False)
        Me.PanelMi.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.DGV_Mo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Mo.ResumeLayout(False)
        Me.PanelMo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGV_Di, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Di.ResumeLayout(False)
        Me.PanelDi.ResumeLayout(False)
        Me.PanelSaSo.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DGV_Sa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Sa.ResumeLayout(False)
        Me.PanelSa.ResumeLayout(False)
        CType(Me.DGV_So, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_So.ResumeLayout(False)
        Me.PanelSo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
