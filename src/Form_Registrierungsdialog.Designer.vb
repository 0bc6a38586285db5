<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Registrierungsdialog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Registrierungsdialog))
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.txt_Vorname = New System.Windows.Forms.TextBox
        Me.txt_PLZ = New System.Windows.Forms.TextBox
        Me.txt_Ort = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_FC = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.but_Registrieren = New System.Windows.Forms.Button
        Me.but_Schließen = New System.Windows.Forms.Button
        Me.but_RegDatEinlesen = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.but_Paste = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_Name
        '
        Me.txt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Name.Location = New System.Drawing.Point(91, 19)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(293, 20)
        Me.txt_Name.TabIndex = 0
        '
        'txt_Vorname
        '
        Me.txt_Vorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vorname.Location = New System.Drawing.Point(91, 46)
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.Size = New System.Drawing.Size(293, 20)
        Me.txt_Vorname.TabIndex = 1
        '
        'txt_PLZ
        '
        Me.txt_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PLZ.Location = New System.Drawing.Point(91, 73)
        Me.txt_PLZ.MaxLength = 5
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(58, 20)
        Me.txt_PLZ.TabIndex = 2
        '
        'txt_Ort
        '
        Me.txt_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ort.Location = New System.Drawing.Point(155, 73)
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(229, 20)
        Me.txt_Ort.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name / Firma"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Vorname"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "PLZ   Ort"
        '
        'txt_FC
        '
        Me.txt_FC.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FC.Location = New System.Drawing.Point(91, 115)
        Me.txt_FC.MaxLength = 40
        Me.txt_FC.Name = "txt_FC"
        Me.txt_FC.Size = New System.Drawing.Size(267, 20)
        Me.txt_FC.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Lizenzkey"
        '
        'but_Registrieren
        '
        Me.but_Registrieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Registrieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Registrieren.Location = New System.Drawing.Point(155, 150)
        Me.but_Registrieren.Name = "but_Registrieren"
        Me.but_Registrieren.Size = New System.Drawing.Size(152, 23)
        Me.but_Registrieren.TabIndex = 6
        Me.but_Registrieren.Text = "Software freischalten"
        Me.but_Registrieren.UseVisualStyleBackColor = True
        '
        'but_Schließen
        '
        Me.but_Schließen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Schließen.Location = New System.Drawing.Point(337, 279)
        Me.but_Schließen.Name = "but_Schließen"
        Me.but_Schließen.Size = New System.Drawing.Size(75, 23)
        Me.but_Schließen.TabIndex = 2
        Me.but_Schließen.Text = "Schließen"
        Me.but_Schließen.UseVisualStyleBackColor = True
        '
        'but_RegDatEinlesen
        '
        Me.but_RegDatEinlesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RegDatEinlesen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_RegDatEinlesen.Location = New System.Drawing.Point(155, 19)
        Me.but_RegDatEinlesen.Name = "but_RegDatEinlesen"
        Me.but_RegDatEinlesen.Size = New System.Drawing.Size(152, 23)
        Me.but_RegDatEinlesen.TabIndex = 0
        Me.but_RegDatEinlesen.Text = "Lizenzdatei einlesen"
        Me.but_RegDatEinlesen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.but_RegDatEinlesen)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 57)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lizenzdatei"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.but_Paste)
        Me.GroupBox2.Controls.Add(Me.txt_Name)
        Me.GroupBox2.Controls.Add(Me.txt_Vorname)
        Me.GroupBox2.Controls.Add(Me.txt_PLZ)
        Me.GroupBox2.Controls.Add(Me.txt_Ort)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.but_Registrieren)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txt_FC)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(399, 193)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lizenzkey"
        '
        'but_Paste
        '
        Me.but_Paste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Paste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Paste.Image = CType(resources.GetObject("but_Paste.Image"), System.Drawing.Image)
        Me.but_Paste.Location = New System.Drawing.Point(360, 113)
        Me.but_Paste.Name = "but_Paste"
        Me.but_Paste.Size = New System.Drawing.Size(24, 23)
        Me.but_Paste.TabIndex = 5
        Me.but_Paste.UseVisualStyleBackColor = True
        '
        'Form_Registrierungsdialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(424, 308)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.but_Schließen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Registrierungsdialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Softwareregistrierung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_FC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents but_Registrieren As System.Windows.Forms.Button
    Friend WithEvents but_Schließen As System.Windows.Forms.Button
    Friend WithEvents but_RegDatEinlesen As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents but_Paste As System.Windows.Forms.Button
End Class
