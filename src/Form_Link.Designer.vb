<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Link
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Link))
        Me.txt_sText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Link = New System.Windows.Forms.TextBox
        Me.but_DateiWaehlen = New System.Windows.Forms.Button
        Me.but_Aufrufen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_PfadWaehlen = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.but_EMailProgramm_suchen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txt_sText
        '
        Me.txt_sText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sText.Location = New System.Drawing.Point(15, 117)
        Me.txt_sText.MaxLength = 50
        Me.txt_sText.Name = "txt_sText"
        Me.txt_sText.Size = New System.Drawing.Size(323, 21)
        Me.txt_sText.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Bezeichnung"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "URL, Pfad, Datei"
        '
        'txt_Link
        '
        Me.txt_Link.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Link.Location = New System.Drawing.Point(15, 69)
        Me.txt_Link.MaxLength = 255
        Me.txt_Link.Name = "txt_Link"
        Me.txt_Link.Size = New System.Drawing.Size(323, 21)
        Me.txt_Link.TabIndex = 2
        '
        'but_DateiWaehlen
        '
        Me.but_DateiWaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DateiWaehlen.Location = New System.Drawing.Point(344, 67)
        Me.but_DateiWaehlen.Name = "but_DateiWaehlen"
        Me.but_DateiWaehlen.Size = New System.Drawing.Size(24, 23)
        Me.but_DateiWaehlen.TabIndex = 3
        Me.but_DateiWaehlen.Text = "D"
        Me.ToolTip1.SetToolTip(Me.but_DateiWaehlen, "Datei wählen")
        Me.but_DateiWaehlen.UseVisualStyleBackColor = True
        '
        'but_Aufrufen
        '
        Me.but_Aufrufen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aufrufen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Aufrufen.ForeColor = System.Drawing.Color.Blue
        Me.but_Aufrufen.Location = New System.Drawing.Point(398, 67)
        Me.but_Aufrufen.Name = "but_Aufrufen"
        Me.but_Aufrufen.Size = New System.Drawing.Size(24, 23)
        Me.but_Aufrufen.TabIndex = 5
        Me.but_Aufrufen.Text = "►"
        Me.ToolTip1.SetToolTip(Me.but_Aufrufen, "aufrufen")
        Me.but_Aufrufen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(266, 161)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 7
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(347, 161)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 8
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_Loeschen.Location = New System.Drawing.Point(15, 161)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_Loeschen.TabIndex = 9
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.AutoSize = True
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(158, 165)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(102, 15)
        Me.lbl_Loeschfrage.TabIndex = 10
        Me.lbl_Loeschfrage.Text = "wirklich löschen?"
        Me.lbl_Loeschfrage.Visible = False
        '
        'but_PfadWaehlen
        '
        Me.but_PfadWaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PfadWaehlen.Location = New System.Drawing.Point(371, 67)
        Me.but_PfadWaehlen.Name = "but_PfadWaehlen"
        Me.but_PfadWaehlen.Size = New System.Drawing.Size(24, 23)
        Me.but_PfadWaehlen.TabIndex = 4
        Me.but_PfadWaehlen.Text = "O"
        Me.ToolTip1.SetToolTip(Me.but_PfadWaehlen, "Pfad wählen")
        Me.but_PfadWaehlen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(5)
        Me.Label3.Size = New System.Drawing.Size(434, 39)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "     Verknüpfung zu einer Datei (D), einem Programm .exe (D), " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     einer " & _
            "Internetadresse  oder  einem Ordner (O)."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'but_EMailProgramm_suchen
        '
        Me.but_EMailProgramm_suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_EMailProgramm_suchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EMailProgramm_suchen.Location = New System.Drawing.Point(136, 43)
        Me.but_EMailProgramm_suchen.Name = "but_EMailProgramm_suchen"
        Me.but_EMailProgramm_suchen.Size = New System.Drawing.Size(161, 23)
        Me.but_EMailProgramm_suchen.TabIndex = 1
        Me.but_EMailProgramm_suchen.Text = "nach E-Mail-Programm suchen"
        Me.but_EMailProgramm_suchen.UseVisualStyleBackColor = True
        Me.but_EMailProgramm_suchen.Visible = False
        '
        'Form_Link
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 196)
        Me.Controls.Add(Me.but_EMailProgramm_suchen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.but_PfadWaehlen)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Aufrufen)
        Me.Controls.Add(Me.but_DateiWaehlen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Link)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_sText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Link"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Link"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_sText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Link As System.Windows.Forms.TextBox
    Friend WithEvents but_DateiWaehlen As System.Windows.Forms.Button
    Friend WithEvents but_Aufrufen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents but_PfadWaehlen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents but_EMailProgramm_suchen As System.Windows.Forms.Button
End Class
