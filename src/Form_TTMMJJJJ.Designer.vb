Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form_TTMMJJJJ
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.com_Monat = New System.Windows.Forms.ComboBox
        Me.Nud_Jahr = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Jahr = New System.Windows.Forms.Label
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.com_Tag = New System.Windows.Forms.ComboBox
        Me.lbl_Tag = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.Nud_Jahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'com_Monat
        '
        Me.com_Monat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Monat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Monat.FormattingEnabled = True
        Me.com_Monat.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.com_Monat.Location = New System.Drawing.Point(54, 22)
        Me.com_Monat.MaxDropDownItems = 12
        Me.com_Monat.Name = "com_Monat"
        Me.com_Monat.Size = New System.Drawing.Size(103, 23)
        Me.com_Monat.TabIndex = 0
        '
        'Nud_Jahr
        '
        Me.Nud_Jahr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nud_Jahr.Location = New System.Drawing.Point(163, 22)
        Me.Nud_Jahr.Maximum = New Decimal(New Integer() {2200, 0, 0, 0})
        Me.Nud_Jahr.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.Nud_Jahr.Name = "Nud_Jahr"
        Me.Nud_Jahr.Size = New System.Drawing.Size(53, 22)
        Me.Nud_Jahr.TabIndex = 1
        Me.Nud_Jahr.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Monat"
        '
        'lbl_Jahr
        '
        Me.lbl_Jahr.AutoSize = True
        Me.lbl_Jahr.Location = New System.Drawing.Point(160, 6)
        Me.lbl_Jahr.Name = "lbl_Jahr"
        Me.lbl_Jahr.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Jahr.TabIndex = 3
        Me.lbl_Jahr.Text = "Jahr"
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.but_OK.Location = New System.Drawing.Point(3, 3)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 23)
        Me.but_OK.TabIndex = 4
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.Location = New System.Drawing.Point(84, 3)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 23)
        Me.but_Abbrechen.TabIndex = 5
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'com_Tag
        '
        Me.com_Tag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Tag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Tag.FormattingEnabled = True
        Me.com_Tag.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.com_Tag.Location = New System.Drawing.Point(5, 22)
        Me.com_Tag.MaxDropDownItems = 30
        Me.com_Tag.Name = "com_Tag"
        Me.com_Tag.Size = New System.Drawing.Size(43, 23)
        Me.com_Tag.TabIndex = 6
        '
        'lbl_Tag
        '
        Me.lbl_Tag.AutoSize = True
        Me.lbl_Tag.Location = New System.Drawing.Point(2, 6)
        Me.lbl_Tag.Name = "lbl_Tag"
        Me.lbl_Tag.Size = New System.Drawing.Size(26, 13)
        Me.lbl_Tag.TabIndex = 7
        Me.lbl_Tag.Text = "Tag"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.but_OK)
        Me.Panel1.Controls.Add(Me.but_Abbrechen)
        Me.Panel1.Location = New System.Drawing.Point(1, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(169, 29)
        Me.Panel1.TabIndex = 8
        '
        'Form_TTMMJJJJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(220, 78)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl_Tag)
        Me.Controls.Add(Me.com_Tag)
        Me.Controls.Add(Me.lbl_Jahr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Nud_Jahr)
        Me.Controls.Add(Me.com_Monat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_TTMMJJJJ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.Nud_Jahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents com_Monat As System.Windows.Forms.ComboBox
    Friend WithEvents Nud_Jahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Jahr As System.Windows.Forms.Label
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents com_Tag As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Tag As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
