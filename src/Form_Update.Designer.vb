<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Update
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Update))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.But_Schließen = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label_Hinweis1 = New System.Windows.Forms.Label
        Me.But_InformationenAnzeigen = New System.Windows.Forms.Button
        Me.but_UpdateDownloaden = New System.Windows.Forms.Button
        Me.but_Installieren = New System.Windows.Forms.Button
        Me.but_ProduktSeiteAufrufen = New System.Windows.Forms.Button
        Me.Button_PruefungStarten = New System.Windows.Forms.Button
        Me.lbl_Ergebnis1 = New System.Windows.Forms.Label
        Me.lbl_Ergebnis2 = New System.Windows.Forms.Label
        Me.lbl_Ergebnis3 = New System.Windows.Forms.Label
        Me.lbl_Hinweis1 = New System.Windows.Forms.Label
        Me.lbl_Ergebnis4 = New System.Windows.Forms.Label
        Me.lbl_HinweisUpdate = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPageWWW = New System.Windows.Forms.TabPage
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageWWW.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(658, 37)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(60, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Prüfung auf neue Programmversionen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.But_Schließen)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 561)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(658, 39)
        Me.Panel2.TabIndex = 1
        '
        'But_Schließen
        '
        Me.But_Schließen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Schließen.Location = New System.Drawing.Point(541, 9)
        Me.But_Schließen.Name = "But_Schließen"
        Me.But_Schließen.Size = New System.Drawing.Size(103, 23)
        Me.But_Schließen.TabIndex = 0
        Me.But_Schließen.Text = "Schließen"
        Me.But_Schließen.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 9)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(484, 23)
        Me.ProgressBar1.TabIndex = 3
        Me.ProgressBar1.Visible = False
        '
        'Label_Hinweis1
        '
        Me.Label_Hinweis1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hinweis1.Location = New System.Drawing.Point(48, 34)
        Me.Label_Hinweis1.Name = "Label_Hinweis1"
        Me.Label_Hinweis1.Size = New System.Drawing.Size(531, 48)
        Me.Label_Hinweis1.TabIndex = 2
        Me.Label_Hinweis1.Text = resources.GetString("Label_Hinweis1.Text")
        Me.Label_Hinweis1.Visible = False
        '
        'But_InformationenAnzeigen
        '
        Me.But_InformationenAnzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_InformationenAnzeigen.Location = New System.Drawing.Point(51, 224)
        Me.But_InformationenAnzeigen.Name = "But_InformationenAnzeigen"
        Me.But_InformationenAnzeigen.Size = New System.Drawing.Size(144, 37)
        Me.But_InformationenAnzeigen.TabIndex = 1
        Me.But_InformationenAnzeigen.Text = "Informationen anzeigen"
        Me.But_InformationenAnzeigen.UseVisualStyleBackColor = True
        Me.But_InformationenAnzeigen.Visible = False
        '
        'but_UpdateDownloaden
        '
        Me.but_UpdateDownloaden.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_UpdateDownloaden.Location = New System.Drawing.Point(51, 270)
        Me.but_UpdateDownloaden.Name = "but_UpdateDownloaden"
        Me.but_UpdateDownloaden.Size = New System.Drawing.Size(144, 37)
        Me.but_UpdateDownloaden.TabIndex = 3
        Me.but_UpdateDownloaden.Text = "Update downloaden"
        Me.but_UpdateDownloaden.UseVisualStyleBackColor = True
        Me.but_UpdateDownloaden.Visible = False
        '
        'but_Installieren
        '
        Me.but_Installieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Installieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Installieren.Location = New System.Drawing.Point(51, 378)
        Me.but_Installieren.Name = "but_Installieren"
        Me.but_Installieren.Size = New System.Drawing.Size(144, 37)
        Me.but_Installieren.TabIndex = 4
        Me.but_Installieren.Text = "Update installieren"
        Me.but_Installieren.UseVisualStyleBackColor = True
        Me.but_Installieren.Visible = False
        '
        'but_ProduktSeiteAufrufen
        '
        Me.but_ProduktSeiteAufrufen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ProduktSeiteAufrufen.Location = New System.Drawing.Point(51, 265)
        Me.but_ProduktSeiteAufrufen.Name = "but_ProduktSeiteAufrufen"
        Me.but_ProduktSeiteAufrufen.Size = New System.Drawing.Size(144, 37)
        Me.but_ProduktSeiteAufrufen.TabIndex = 2
        Me.but_ProduktSeiteAufrufen.Text = "Produkt-Seite anzeigen"
        Me.but_ProduktSeiteAufrufen.UseVisualStyleBackColor = True
        Me.but_ProduktSeiteAufrufen.Visible = False
        '
        'Button_PruefungStarten
        '
        Me.Button_PruefungStarten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_PruefungStarten.Location = New System.Drawing.Point(51, 100)
        Me.Button_PruefungStarten.Name = "Button_PruefungStarten"
        Me.Button_PruefungStarten.Size = New System.Drawing.Size(144, 37)
        Me.Button_PruefungStarten.TabIndex = 0
        Me.Button_PruefungStarten.Text = "Update-Prüfung starten"
        Me.Button_PruefungStarten.UseVisualStyleBackColor = True
        Me.Button_PruefungStarten.Visible = False
        '
        'lbl_Ergebnis1
        '
        Me.lbl_Ergebnis1.BackColor = System.Drawing.Color.White
        Me.lbl_Ergebnis1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Ergebnis1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ergebnis1.Location = New System.Drawing.Point(51, 144)
        Me.lbl_Ergebnis1.Name = "lbl_Ergebnis1"
        Me.lbl_Ergebnis1.Padding = New System.Windows.Forms.Padding(3)
        Me.lbl_Ergebnis1.Size = New System.Drawing.Size(528, 72)
        Me.lbl_Ergebnis1.TabIndex = 16
        Me.lbl_Ergebnis1.Visible = False
        '
        'lbl_Ergebnis2
        '
        Me.lbl_Ergebnis2.BackColor = System.Drawing.Color.White
        Me.lbl_Ergebnis2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Ergebnis2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ergebnis2.Location = New System.Drawing.Point(201, 224)
        Me.lbl_Ergebnis2.Name = "lbl_Ergebnis2"
        Me.lbl_Ergebnis2.Padding = New System.Windows.Forms.Padding(2)
        Me.lbl_Ergebnis2.Size = New System.Drawing.Size(378, 37)
        Me.lbl_Ergebnis2.TabIndex = 17
        Me.lbl_Ergebnis2.Visible = False
        '
        'lbl_Ergebnis3
        '
        Me.lbl_Ergebnis3.BackColor = System.Drawing.Color.White
        Me.lbl_Ergebnis3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Ergebnis3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ergebnis3.Location = New System.Drawing.Point(201, 265)
        Me.lbl_Ergebnis3.Name = "lbl_Ergebnis3"
        Me.lbl_Ergebnis3.Padding = New System.Windows.Forms.Padding(3)
        Me.lbl_Ergebnis3.Size = New System.Drawing.Size(378, 37)
        Me.lbl_Ergebnis3.TabIndex = 18
        Me.lbl_Ergebnis3.Visible = False
        '
        'lbl_Hinweis1
        '
        Me.lbl_Hinweis1.BackColor = System.Drawing.Color.White
        Me.lbl_Hinweis1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Hinweis1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hinweis1.Location = New System.Drawing.Point(201, 100)
        Me.lbl_Hinweis1.Name = "lbl_Hinweis1"
        Me.lbl_Hinweis1.Padding = New System.Windows.Forms.Padding(2)
        Me.lbl_Hinweis1.Size = New System.Drawing.Size(378, 37)
        Me.lbl_Hinweis1.TabIndex = 19
        Me.lbl_Hinweis1.Text = "Prüfung konnte nicht fehlerfrei beendet werden. Wiederholen Sie ggf. diesen Vorga" & _
            "ng."
        Me.lbl_Hinweis1.Visible = False
        '
        'lbl_Ergebnis4
        '
        Me.lbl_Ergebnis4.BackColor = System.Drawing.Color.White
        Me.lbl_Ergebnis4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Ergebnis4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ergebnis4.Location = New System.Drawing.Point(201, 270)
        Me.lbl_Ergebnis4.Name = "lbl_Ergebnis4"
        Me.lbl_Ergebnis4.Padding = New System.Windows.Forms.Padding(2)
        Me.lbl_Ergebnis4.Size = New System.Drawing.Size(378, 99)
        Me.lbl_Ergebnis4.TabIndex = 20
        Me.lbl_Ergebnis4.Visible = False
        '
        'lbl_HinweisUpdate
        '
        Me.lbl_HinweisUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lbl_HinweisUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HinweisUpdate.ForeColor = System.Drawing.Color.Red
        Me.lbl_HinweisUpdate.Location = New System.Drawing.Point(201, 378)
        Me.lbl_HinweisUpdate.Name = "lbl_HinweisUpdate"
        Me.lbl_HinweisUpdate.Padding = New System.Windows.Forms.Padding(2)
        Me.lbl_HinweisUpdate.Size = New System.Drawing.Size(378, 35)
        Me.lbl_HinweisUpdate.TabIndex = 21
        Me.lbl_HinweisUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_HinweisUpdate.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageWWW)
        Me.TabControl1.Location = New System.Drawing.Point(12, 53)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(636, 494)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label_Hinweis1)
        Me.TabPage1.Controls.Add(Me.but_UpdateDownloaden)
        Me.TabPage1.Controls.Add(Me.But_InformationenAnzeigen)
        Me.TabPage1.Controls.Add(Me.lbl_HinweisUpdate)
        Me.TabPage1.Controls.Add(Me.but_Installieren)
        Me.TabPage1.Controls.Add(Me.lbl_Ergebnis4)
        Me.TabPage1.Controls.Add(Me.but_ProduktSeiteAufrufen)
        Me.TabPage1.Controls.Add(Me.lbl_Hinweis1)
        Me.TabPage1.Controls.Add(Me.Button_PruefungStarten)
        Me.TabPage1.Controls.Add(Me.lbl_Ergebnis3)
        Me.TabPage1.Controls.Add(Me.lbl_Ergebnis1)
        Me.TabPage1.Controls.Add(Me.lbl_Ergebnis2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(628, 468)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Prüfung auf neue Versionen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPageWWW
        '
        Me.TabPageWWW.Controls.Add(Me.WebBrowser1)
        Me.TabPageWWW.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWWW.Name = "TabPageWWW"
        Me.TabPageWWW.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageWWW.Size = New System.Drawing.Size(628, 468)
        Me.TabPageWWW.TabIndex = 1
        Me.TabPageWWW.Text = "Neue Informationen"
        Me.TabPageWWW.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(622, 462)
        Me.WebBrowser1.TabIndex = 0
        '
        'Form_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(658, 600)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Update"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPageWWW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents But_Schließen As System.Windows.Forms.Button
    Friend WithEvents Label_Hinweis1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents But_InformationenAnzeigen As System.Windows.Forms.Button
    Friend WithEvents but_UpdateDownloaden As System.Windows.Forms.Button
    Friend WithEvents but_Installieren As System.Windows.Forms.Button
    Friend WithEvents but_ProduktSeiteAufrufen As System.Windows.Forms.Button
    Friend WithEvents Button_PruefungStarten As System.Windows.Forms.Button
    Friend WithEvents lbl_Ergebnis1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ergebnis2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ergebnis3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Hinweis1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ergebnis4 As System.Windows.Forms.Label
    Friend WithEvents lbl_HinweisUpdate As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageWWW As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
