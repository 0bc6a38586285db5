<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Notizen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Notizen))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.txt_Suche = New System.Windows.Forms.TextBox
        Me.but_wahl = New System.Windows.Forms.Button
        Me.but_Neu = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(166, 70)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Anzeigen Ändern"
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("NeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.ColumnHeadersVisible = False
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV.Location = New System.Drawing.Point(12, 54)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowTemplate.Height = 18
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowCellToolTips = False
        Me.DGV.Size = New System.Drawing.Size(387, 280)
        Me.DGV.TabIndex = 1
        '
        'txt_Suche
        '
        Me.txt_Suche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Suche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Suche.HideSelection = False
        Me.txt_Suche.Location = New System.Drawing.Point(12, 27)
        Me.txt_Suche.Name = "txt_Suche"
        Me.txt_Suche.Size = New System.Drawing.Size(387, 21)
        Me.txt_Suche.TabIndex = 0
        '
        'but_wahl
        '
        Me.but_wahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wahl.Location = New System.Drawing.Point(405, 76)
        Me.but_wahl.Name = "but_wahl"
        Me.but_wahl.Size = New System.Drawing.Size(79, 60)
        Me.but_wahl.TabIndex = 2
        Me.but_wahl.Text = "wählen"
        Me.but_wahl.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(405, 18)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(79, 30)
        Me.but_Neu.TabIndex = 3
        Me.but_Neu.Text = "neue Notiz"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_schliessen.Location = New System.Drawing.Point(405, 304)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(79, 30)
        Me.but_schliessen.TabIndex = 4
        Me.but_schliessen.Text = "schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Suche nach Stichwörter:"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkorganizer.chm"
        '
        'Form_Notizen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 346)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.txt_Suche)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.but_Neu)
        Me.Controls.Add(Me.but_wahl)
        Me.HelpProvider1.SetHelpKeyword(Me, "notizen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 380)
        Me.Name = "Form_Notizen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notizen"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents txt_Suche As System.Windows.Forms.TextBox
    Friend WithEvents but_wahl As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
