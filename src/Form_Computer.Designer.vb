<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Computer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents but_ZwiAblage As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTrennstrich As System.Windows.Forms.Label
    Friend WithEvents lbl_warten As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label16 = New System.Windows.Forms.Label
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.but_ZwiAblage = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_warten = New System.Windows.Forms.Label
        Me.LabelTrennstrich = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(432, 32)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Daten über Ihren Computer und diese Software. Senden Sie uns bei Problemen diese " & _
            "Daten per eMail mit einer genauen Problembeschreibung."
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(366, 466)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(72, 24)
        Me.but_schliessen.TabIndex = 28
        Me.but_schliessen.Text = "Schließen"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(8, 72)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(432, 377)
        Me.TextBox1.TabIndex = 32
        Me.TextBox1.TabStop = False
        '
        'but_ZwiAblage
        '
        Me.but_ZwiAblage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_ZwiAblage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ZwiAblage.Location = New System.Drawing.Point(8, 466)
        Me.but_ZwiAblage.Name = "but_ZwiAblage"
        Me.but_ZwiAblage.Size = New System.Drawing.Size(160, 24)
        Me.but_ZwiAblage.TabIndex = 33
        Me.but_ZwiAblage.Text = "In Zwischenablage kopieren"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(444, 48)
        Me.Label1.TabIndex = 34
        '
        'lbl_warten
        '
        Me.lbl_warten.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_warten.Location = New System.Drawing.Point(8, 56)
        Me.lbl_warten.Name = "lbl_warten"
        Me.lbl_warten.Size = New System.Drawing.Size(208, 16)
        Me.lbl_warten.TabIndex = 35
        Me.lbl_warten.Text = "Bitte warten ...."
        '
        'LabelTrennstrich
        '
        Me.LabelTrennstrich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTrennstrich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTrennstrich.Location = New System.Drawing.Point(0, 457)
        Me.LabelTrennstrich.Name = "LabelTrennstrich"
        Me.LabelTrennstrich.Size = New System.Drawing.Size(444, 2)
        Me.LabelTrennstrich.TabIndex = 36
        '
        'Form_Computer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(444, 497)
        Me.Controls.Add(Me.LabelTrennstrich)
        Me.Controls.Add(Me.lbl_warten)
        Me.Controls.Add(Me.but_ZwiAblage)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Name = "Form_Computer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Computer und Software"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
