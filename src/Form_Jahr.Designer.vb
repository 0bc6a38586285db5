<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Jahr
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGV_Jahr = New System.Windows.Forms.DataGridView
        Me.Januar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.f1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Februar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.f2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.März = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.April = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mai = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Juni = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Juli = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.August = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Oktober = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.November = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dezember = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMS_Jahr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tagesansicht = New System.Windows.Forms.ToolStripMenuItem
        Me.Wochenansicht = New System.Windows.Forms.ToolStripMenuItem
        Me.UrlaubBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lbl_Jahr = New System.Windows.Forms.Label
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Label_JahrLi = New System.Windows.Forms.Label
        Me.chk_WoTg = New System.Windows.Forms.CheckBox
        Me.chk_tooltips = New System.Windows.Forms.CheckBox
        Me.chk_Feiertage = New System.Windows.Forms.CheckBox
        Me.but_Heute = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.but_morgen = New System.Windows.Forms.Button
        Me.but_Gestern = New System.Windows.Forms.Button
        Me.Label = New System.Windows.Forms.Label
        Me.chk_Feriensichtbar = New System.Windows.Forms.CheckBox
        Me.but_ExpXLS = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.DGV_Jahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Jahr.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV_Jahr
        '
        Me.DGV_Jahr.AllowUserToAddRows = False
        Me.DGV_Jahr.AllowUserToDeleteRows = False
        Me.DGV_Jahr.AllowUserToResizeColumns = False
        Me.DGV_Jahr.AllowUserToResizeRows = False
        Me.DGV_Jahr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Jahr.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Jahr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Jahr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Jahr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Januar, Me.f1, Me.Februar, Me.f2, Me.März, Me.Column6, Me.April, Me.Column4, Me.Mai, Me.Column2, Me.Juni, Me.Column3, Me.Juli, Me.Column1, Me.August, Me.Column7, Me.Column5, Me.Column12, Me.Oktober, Me.Column9, Me.November, Me.Column10, Me.Dezember, Me.Column11})
        Me.DGV_Jahr.ContextMenuStrip = Me.CMS_Jahr
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Jahr.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Jahr.EnableHeadersVisualStyles = False
        Me.DGV_Jahr.GridColor = System.Drawing.Color.Gray
        Me.DGV_Jahr.Location = New System.Drawing.Point(6, 49)
        Me.DGV_Jahr.MultiSelect = False
        Me.DGV_Jahr.Name = "DGV_Jahr"
        Me.DGV_Jahr.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Jahr.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Jahr.RowHeadersVisible = False
        Me.DGV_Jahr.RowTemplate.Height = 15
        Me.DGV_Jahr.RowTemplate.ReadOnly = True
        Me.DGV_Jahr.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Jahr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_Jahr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_Jahr.ShowEditingIcon = False
        Me.DGV_Jahr.ShowRowErrors = False
        Me.DGV_Jahr.Size = New System.Drawing.Size(992, 582)
        Me.DGV_Jahr.TabIndex = 0
        Me.DGV_Jahr.TabStop = False
        '
        'Januar
        '
        Me.Januar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Januar.HeaderText = "Januar"
        Me.Januar.Name = "Januar"
        Me.Januar.ReadOnly = True
        Me.Januar.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Januar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'f1
        '
        Me.f1.HeaderText = ""
        Me.f1.Name = "f1"
        Me.f1.ReadOnly = True
        Me.f1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.f1.Width = 5
        '
        'Februar
        '
        Me.Februar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Februar.HeaderText = "Februar"
        Me.Februar.Name = "Februar"
        Me.Februar.ReadOnly = True
        Me.Februar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'f2
        '
        Me.f2.HeaderText = ""
        Me.f2.Name = "f2"
        Me.f2.ReadOnly = True
        Me.f2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.f2.Width = 5
        '
        'März
        '
        Me.März.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.März.HeaderText = "März"
        Me.März.Name = "März"
        Me.März.ReadOnly = True
        Me.März.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        Me.Column6.HeaderText = ""
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 5
        '
        'April
        '
        Me.April.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.April.HeaderText = "April"
        Me.April.Name = "April"
        Me.April.ReadOnly = True
        Me.April.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.HeaderText = ""
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 5
        '
        'Mai
        '
        Me.Mai.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Mai.HeaderText = "Mai"
        Me.Mai.Name = "Mai"
        Me.Mai.ReadOnly = True
        Me.Mai.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 5
        '
        'Juni
        '
        Me.Juni.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Juni.HeaderText = "Juni"
        Me.Juni.Name = "Juni"
        Me.Juni.ReadOnly = True
        Me.Juni.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        Me.Column3.HeaderText = ""
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 5
        '
        'Juli
        '
        Me.Juli.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Juli.HeaderText = "Juli"
        Me.Juli.Name = "Juli"
        Me.Juli.ReadOnly = True
        Me.Juli.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 5
        '
        'August
        '
        Me.August.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.August.HeaderText = "August"
        Me.August.Name = "August"
        Me.August.ReadOnly = True
        Me.August.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        Me.Column7.HeaderText = ""
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 5
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column5.HeaderText = "September"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column12
        '
        Me.Column12.HeaderText = ""
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 5
        '
        'Oktober
        '
        Me.Oktober.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Oktober.HeaderText = "Oktober"
        Me.Oktober.Name = "Oktober"
        Me.Oktober.ReadOnly = True
        Me.Oktober.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column9
        '
        Me.Column9.HeaderText = ""
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 5
        '
        'November
        '
        Me.November.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.November.HeaderText = "November"
        Me.November.Name = "November"
        Me.November.ReadOnly = True
        Me.November.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column10
        '
        Me.Column10.HeaderText = ""
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 5
        '
        'Dezember
        '
        Me.Dezember.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Dezember.HeaderText = "Dezember"
        Me.Dezember.Name = "Dezember"
        Me.Dezember.ReadOnly = True
        Me.Dezember.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column11
        '
        Me.Column11.HeaderText = ""
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 5
        '
        'CMS_Jahr
        '
        Me.CMS_Jahr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tagesansicht, Me.Wochenansicht, Me.UrlaubBearbeitenToolStripMenuItem})
        Me.CMS_Jahr.Name = "ContextMenuStrip1"
        Me.CMS_Jahr.ShowImageMargin = False
        Me.CMS_Jahr.Size = New System.Drawing.Size(203, 70)
        '
        'Tagesansicht
        '
        Me.Tagesansicht.Name = "Tagesansicht"
        Me.Tagesansicht.Size = New System.Drawing.Size(202, 22)
        Me.Tagesansicht.Text = "zur Tagesansicht wechseln"
        '
        'Wochenansicht
        '
        Me.Wochenansicht.Name = "Wochenansicht"
        Me.Wochenansicht.Size = New System.Drawing.Size(202, 22)
        Me.Wochenansicht.Text = "zur Wochenansicht wechseln"
        '
        'UrlaubBearbeitenToolStripMenuItem
        '
        Me.UrlaubBearbeitenToolStripMenuItem.Name = "UrlaubBearbeitenToolStripMenuItem"
        Me.UrlaubBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.UrlaubBearbeitenToolStripMenuItem.Text = "Urlaub bearbeiten"
        '
        'lbl_Jahr
        '
        Me.lbl_Jahr.AutoSize = True
        Me.lbl_Jahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Jahr.Location = New System.Drawing.Point(3, 9)
        Me.lbl_Jahr.Name = "lbl_Jahr"
        Me.lbl_Jahr.Size = New System.Drawing.Size(44, 18)
        Me.lbl_Jahr.TabIndex = 27
        Me.lbl_Jahr.Text = "2005"
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Label_JahrLi)
        Me.PanelUEBS.Controls.Add(Me.chk_WoTg)
        Me.PanelUEBS.Controls.Add(Me.chk_tooltips)
        Me.PanelUEBS.Controls.Add(Me.chk_Feiertage)
        Me.PanelUEBS.Controls.Add(Me.but_Heute)
        Me.PanelUEBS.Controls.Add(Me.Label1)
        Me.PanelUEBS.Controls.Add(Me.but_morgen)
        Me.PanelUEBS.Controls.Add(Me.but_Gestern)
        Me.PanelUEBS.Controls.Add(Me.Label)
        Me.PanelUEBS.Controls.Add(Me.chk_Feriensichtbar)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1002, 40)
        Me.PanelUEBS.TabIndex = 30
        '
        'Label_JahrLi
        '
        Me.Label_JahrLi.BackColor = System.Drawing.Color.Transparent
        Me.Label_JahrLi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_JahrLi.ForeColor = System.Drawing.Color.White
        Me.Label_JahrLi.Location = New System.Drawing.Point(2, 5)
        Me.Label_JahrLi.Name = "Label_JahrLi"
        Me.Label_JahrLi.Size = New System.Drawing.Size(54, 30)
        Me.Label_JahrLi.TabIndex = 37
        Me.Label_JahrLi.Text = "2007"
        Me.Label_JahrLi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_WoTg
        '
        Me.chk_WoTg.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chk_WoTg.AutoSize = True
        Me.chk_WoTg.BackColor = System.Drawing.Color.Transparent
        Me.chk_WoTg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_WoTg.ForeColor = System.Drawing.Color.White
        Me.chk_WoTg.Location = New System.Drawing.Point(617, 12)
        Me.chk_WoTg.Name = "chk_WoTg"
        Me.chk_WoTg.Size = New System.Drawing.Size(68, 17)
        Me.chk_WoTg.TabIndex = 34
        Me.chk_WoTg.Text = "WoTage"
        Me.chk_WoTg.UseVisualStyleBackColor = False
        '
        'chk_tooltips
        '
        Me.chk_tooltips.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chk_tooltips.AutoSize = True
        Me.chk_tooltips.BackColor = System.Drawing.Color.Transparent
        Me.chk_tooltips.ForeColor = System.Drawing.Color.White
        Me.chk_tooltips.Location = New System.Drawing.Point(828, 12)
        Me.chk_tooltips.Name = "chk_tooltips"
        Me.chk_tooltips.Size = New System.Drawing.Size(77, 17)
        Me.chk_tooltips.TabIndex = 35
        Me.chk_tooltips.Text = "Zellnotizen"
        Me.chk_tooltips.UseVisualStyleBackColor = False
        '
        'chk_Feiertage
        '
        Me.chk_Feiertage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chk_Feiertage.AutoSize = True
        Me.chk_Feiertage.BackColor = System.Drawing.Color.Transparent
        Me.chk_Feiertage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Feiertage.ForeColor = System.Drawing.Color.White
        Me.chk_Feiertage.Location = New System.Drawing.Point(691, 12)
        Me.chk_Feiertage.Name = "chk_Feiertage"
        Me.chk_Feiertage.Size = New System.Drawing.Size(70, 17)
        Me.chk_Feiertage.TabIndex = 32
        Me.chk_Feiertage.Text = "Feiertage"
        Me.chk_Feiertage.UseVisualStyleBackColor = False
        '
        'but_Heute
        '
        Me.but_Heute.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Heute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Heute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Heute.Location = New System.Drawing.Point(463, 10)
        Me.but_Heute.Name = "but_Heute"
        Me.but_Heute.Size = New System.Drawing.Size(73, 23)
        Me.but_Heute.TabIndex = 2
        Me.but_Heute.Text = "dieses Jahr"
        Me.but_Heute.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(941, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "2007"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_morgen
        '
        Me.but_morgen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_morgen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_morgen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_morgen.Location = New System.Drawing.Point(541, 10)
        Me.but_morgen.Name = "but_morgen"
        Me.but_morgen.Size = New System.Drawing.Size(37, 23)
        Me.but_morgen.TabIndex = 3
        Me.but_morgen.Text = ">"
        Me.but_morgen.UseVisualStyleBackColor = False
        '
        'but_Gestern
        '
        Me.but_Gestern.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_Gestern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Gestern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Gestern.Location = New System.Drawing.Point(417, 10)
        Me.but_Gestern.Name = "but_Gestern"
        Me.but_Gestern.Size = New System.Drawing.Size(37, 23)
        Me.but_Gestern.TabIndex = 3
        Me.but_Gestern.Text = "<"
        Me.but_Gestern.UseVisualStyleBackColor = False
        '
        'Label
        '
        Me.Label.BackColor = System.Drawing.Color.Transparent
        Me.Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.ForeColor = System.Drawing.Color.Yellow
        Me.Label.Location = New System.Drawing.Point(58, 5)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(288, 30)
        Me.Label.TabIndex = 1
        '
        'chk_Feriensichtbar
        '
        Me.chk_Feriensichtbar.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chk_Feriensichtbar.AutoSize = True
        Me.chk_Feriensichtbar.BackColor = System.Drawing.Color.Transparent
        Me.chk_Feriensichtbar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Feriensichtbar.ForeColor = System.Drawing.Color.White
        Me.chk_Feriensichtbar.Location = New System.Drawing.Point(767, 12)
        Me.chk_Feriensichtbar.Name = "chk_Feriensichtbar"
        Me.chk_Feriensichtbar.Size = New System.Drawing.Size(55, 17)
        Me.chk_Feriensichtbar.TabIndex = 31
        Me.chk_Feriensichtbar.Text = "Ferien"
        Me.chk_Feriensichtbar.UseVisualStyleBackColor = False
        '
        'but_ExpXLS
        '
        Me.but_ExpXLS.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.but_ExpXLS.BackColor = System.Drawing.Color.Transparent
        Me.but_ExpXLS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExpXLS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_ExpXLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.but_ExpXLS.Location = New System.Drawing.Point(395, 105)
        Me.but_ExpXLS.Name = "but_ExpXLS"
        Me.but_ExpXLS.Size = New System.Drawing.Size(211, 46)
        Me.but_ExpXLS.TabIndex = 37
        Me.but_ExpXLS.Text = "Excel-Export"
        Me.but_ExpXLS.UseVisualStyleBackColor = False
        Me.but_ExpXLS.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkorganizer.chm"
        '
        'Form_Jahr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1002, 638)
        Me.Controls.Add(Me.but_ExpXLS)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.lbl_Jahr)
        Me.Controls.Add(Me.DGV_Jahr)
        Me.HelpProvider1.SetHelpKeyword(Me, "kalenderjahr.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Jahr"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Jahr"
        CType(Me.DGV_Jahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Jahr.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV_Jahr As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Jahr As System.Windows.Forms.Label
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents but_Heute As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_morgen As System.Windows.Forms.Button
    Friend WithEvents but_Gestern As System.Windows.Forms.Button
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Januar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents f1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Februar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents f2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents März As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents April As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juni As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents August As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Oktober As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents November As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dezember As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chk_Feriensichtbar As System.Windows.Forms.CheckBox
    Friend WithEvents CMS_Jahr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Tagesansicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Wochenansicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chk_Feiertage As System.Windows.Forms.CheckBox
    Friend WithEvents chk_WoTg As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tooltips As System.Windows.Forms.CheckBox
    Friend WithEvents UrlaubBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_ExpXLS As System.Windows.Forms.Button
    Friend WithEvents Label_JahrLi As System.Windows.Forms.Label

End Class
