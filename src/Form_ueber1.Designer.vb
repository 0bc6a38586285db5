<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ueber1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ueber1))
        Me.LinkLabel_mail = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_url = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.But_OK = New System.Windows.Forms.Button()
        Me.lbl_Programm = New System.Windows.Forms.Label()
        Me.lbl_FullVersion = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Copyright = New System.Windows.Forms.Label()
        Me.lbl_PB = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkLabel_mail
        '
        Me.LinkLabel_mail.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel_mail.Location = New System.Drawing.Point(79, 166)
        Me.LinkLabel_mail.Name = "LinkLabel_mail"
        Me.LinkLabel_mail.Size = New System.Drawing.Size(100, 16)
        Me.LinkLabel_mail.TabIndex = 44
        Me.LinkLabel_mail.TabStop = True
        Me.LinkLabel_mail.Text = "info@elrador.de"
        '
        'LinkLabel_url
        '
        Me.LinkLabel_url.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel_url.Location = New System.Drawing.Point(79, 150)
        Me.LinkLabel_url.Name = "LinkLabel_url"
        Me.LinkLabel_url.Size = New System.Drawing.Size(100, 16)
        Me.LinkLabel_url.TabIndex = 43
        Me.LinkLabel_url.TabStop = True
        Me.LinkLabel_url.Text = "www.elrador.de"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(15, 204)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(413, 29)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Diese Software und deren Dokumentation ist urheberrechtlich geschützt. Zuwiderhan" &
    "dlungen werden straf- und privatrechtlich verfolgt."
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(15, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 16)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "EMail"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(15, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Internet"
        '
        'lbl_Name
        '
        Me.lbl_Name.Location = New System.Drawing.Point(15, 110)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(232, 16)
        Me.lbl_Name.TabIndex = 38
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.SystemColors.Control
        Me.But_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_OK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_OK.Location = New System.Drawing.Point(358, 253)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(72, 24)
        Me.But_OK.TabIndex = 3
        Me.But_OK.Text = "Schließen"
        Me.But_OK.UseVisualStyleBackColor = False
        '
        'lbl_Programm
        '
        Me.lbl_Programm.Location = New System.Drawing.Point(79, 78)
        Me.lbl_Programm.Name = "lbl_Programm"
        Me.lbl_Programm.Size = New System.Drawing.Size(348, 16)
        Me.lbl_Programm.TabIndex = 34
        Me.lbl_Programm.Text = "ELRADOR Organizer"
        '
        'lbl_FullVersion
        '
        Me.lbl_FullVersion.Location = New System.Drawing.Point(79, 94)
        Me.lbl_FullVersion.Name = "lbl_FullVersion"
        Me.lbl_FullVersion.Size = New System.Drawing.Size(232, 16)
        Me.lbl_FullVersion.TabIndex = 33
        Me.lbl_FullVersion.Text = "0.0.0.0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Version"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Programm"
        '
        'Label_Copyright
        '
        Me.Label_Copyright.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Copyright.Location = New System.Drawing.Point(15, 37)
        Me.Label_Copyright.Name = "Label_Copyright"
        Me.Label_Copyright.Size = New System.Drawing.Size(366, 20)
        Me.Label_Copyright.TabIndex = 30
        Me.Label_Copyright.Text = "by ELRADOR (c)  W. Vellavo, Musterstadt  2007-2018"
        '
        'lbl_PB
        '
        Me.lbl_PB.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PB.Location = New System.Drawing.Point(15, 14)
        Me.lbl_PB.Name = "lbl_PB"
        Me.lbl_PB.Size = New System.Drawing.Size(348, 22)
        Me.lbl_PB.TabIndex = 29
        Me.lbl_PB.Text = "ELRADOR Organizer"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(387, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(43, 45)
        Me.PictureBox1.TabIndex = 47
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Form_ueber1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(442, 289)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkLabel_mail)
        Me.Controls.Add(Me.LinkLabel_url)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.lbl_Programm)
        Me.Controls.Add(Me.lbl_FullVersion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label_Copyright)
        Me.Controls.Add(Me.lbl_PB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ueber1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LinkLabel_mail As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_url As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents But_OK As System.Windows.Forms.Button
    Friend WithEvents lbl_Programm As System.Windows.Forms.Label
    Friend WithEvents lbl_FullVersion As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Copyright As System.Windows.Forms.Label
    Friend WithEvents lbl_PB As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
