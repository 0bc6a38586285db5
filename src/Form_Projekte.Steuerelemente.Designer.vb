Partial Class Form_Projekte
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents but_ProjektNeu As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripProjekt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStripAufgabe As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufTerm_Bearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AufTerm_NEu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufTerm_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents but_LLPrint As System.Windows.Forms.Button
    Friend WithEvents DGV_AUFGABEN As System.Windows.Forms.DataGridView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripNotiz As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Notiz_bearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_Notiz_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Notiz_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_NOTIZEN As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_Links As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStripLinks As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Links_aendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_Links_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Links_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Link_aufrufen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DGV_PR As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_ProjSub As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStripProjSub As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_PrSub_Aend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_PrSub_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_PrSub_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AnzeigenfreistehendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnzeigenfreistehendToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labelUEBSPR As System.Windows.Forms.Label
End Class
