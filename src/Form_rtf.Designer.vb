<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_rtf
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me._MyRichtTextBox = New RtfTextBox()
        Me._MyToolBar = New System.Windows.Forms.ToolStrip()
        Me.TSB_Fett = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Kursiv = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Unterstrichen = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Schrift = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Farbe = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Aufzaehlung = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Links = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Zentriert = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Rechts = New System.Windows.Forms.ToolStripButton()
        Me._MyToolBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyRichtTextBox
        '
        Me._MyRichtTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me._MyRichtTextBox.Location = New System.Drawing.Point(0, 25)
        Me._MyRichtTextBox.Name = "MyRichtTextBox"
        Me._MyRichtTextBox.Size = New System.Drawing.Size(400, 275)
        Me._MyRichtTextBox.TabIndex = 1
        Me._MyRichtTextBox.Text = ""
        '
        'MyToolBar
        '
        Me._MyToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._MyToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Fett, Me.TSB_Kursiv, Me.TSB_Unterstrichen, Me.TSB_Schrift, Me.TSB_Farbe, Me.TSB_Aufzaehlung, Me.TSB_Links, Me.TSB_Zentriert, Me.TSB_Rechts})
        Me._MyToolBar.Location = New System.Drawing.Point(0, 0)
        Me._MyToolBar.Name = "MyToolBar"
        Me._MyToolBar.Size = New System.Drawing.Size(400, 25)
        Me._MyToolBar.TabIndex = 0
        Me._MyToolBar.Visible = False
        '
        'TSB_Fett
        '
        Me.TSB_Fett.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Fett.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TSB_Fett.Name = "TSB_Fett"
        Me.TSB_Fett.Text = "F"
        Me.TSB_Fett.ToolTipText = "Fett"
        '
        'TSB_Kursiv
        '
        Me.TSB_Kursiv.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Kursiv.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic)
        Me.TSB_Kursiv.Name = "TSB_Kursiv"
        Me.TSB_Kursiv.Text = "K"
        Me.TSB_Kursiv.ToolTipText = "Kursiv"
        '
        'TSB_Unterstrichen
        '
        Me.TSB_Unterstrichen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Unterstrichen.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Underline)
        Me.TSB_Unterstrichen.Name = "TSB_Unterstrichen"
        Me.TSB_Unterstrichen.Text = "U"
        Me.TSB_Unterstrichen.ToolTipText = "Unterstrichen"
        '
        'TSB_Schrift
        '
        Me.TSB_Schrift.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Schrift.Name = "TSB_Schrift"
        Me.TSB_Schrift.Text = "Schrift ..."
        Me.TSB_Schrift.ToolTipText = "Schriftart und -größe"
        '
        'TSB_Farbe
        '
        Me.TSB_Farbe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Farbe.Name = "TSB_Farbe"
        Me.TSB_Farbe.Text = "Farbe ..."
        Me.TSB_Farbe.ToolTipText = "Schriftfarbe"
        '
        'TSB_Aufzaehlung
        '
        Me.TSB_Aufzaehlung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Aufzaehlung.Name = "TSB_Aufzaehlung"
        Me.TSB_Aufzaehlung.Text = "•"
        Me.TSB_Aufzaehlung.ToolTipText = "Aufzählung"
        '
        'TSB_Links
        '
        Me.TSB_Links.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Links.Name = "TSB_Links"
        Me.TSB_Links.Text = "links"
        Me.TSB_Links.ToolTipText = "linksbündig"
        '
        'TSB_Zentriert
        '
        Me.TSB_Zentriert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Zentriert.Name = "TSB_Zentriert"
        Me.TSB_Zentriert.Text = "zentriert"
        Me.TSB_Zentriert.ToolTipText = "zentriert"
        '
        'TSB_Rechts
        '
        Me.TSB_Rechts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Rechts.Name = "TSB_Rechts"
        Me.TSB_Rechts.Text = "rechts"
        Me.TSB_Rechts.ToolTipText = "rechtsbündig"
        '
        'Form_rtf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me._MyRichtTextBox)
        Me.Controls.Add(Me._MyToolBar)
        Me.Name = "Form_rtf"
        Me.Size = New System.Drawing.Size(400, 300)
        Me._MyToolBar.ResumeLayout(False)
        Me._MyToolBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TSB_Fett As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Kursiv As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Unterstrichen As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Schrift As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Farbe As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Aufzaehlung As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Links As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Zentriert As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Rechts As System.Windows.Forms.ToolStripButton
End Class
