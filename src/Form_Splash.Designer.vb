<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Splash
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Me.lbl_Titel = New System.Windows.Forms.Label()
        Me.lbl_Version = New System.Windows.Forms.Label()
        Me.lbl_Lizenznehmer = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Titel
        '
        Me.lbl_Titel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Titel.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Titel.ForeColor = System.Drawing.Color.White
        Me.lbl_Titel.Location = New System.Drawing.Point(12, 30)
        Me.lbl_Titel.Name = "lbl_Titel"
        Me.lbl_Titel.Size = New System.Drawing.Size(376, 45)
        Me.lbl_Titel.TabIndex = 0
        Me.lbl_Titel.Text = "Organizer"
        Me.lbl_Titel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Version
        '
        Me.lbl_Version.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Version.ForeColor = System.Drawing.Color.White
        Me.lbl_Version.Location = New System.Drawing.Point(12, 80)
        Me.lbl_Version.Name = "lbl_Version"
        Me.lbl_Version.Size = New System.Drawing.Size(376, 20)
        Me.lbl_Version.TabIndex = 1
        Me.lbl_Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Lizenznehmer
        '
        Me.lbl_Lizenznehmer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Lizenznehmer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Lizenznehmer.ForeColor = System.Drawing.Color.White
        Me.lbl_Lizenznehmer.Location = New System.Drawing.Point(12, 115)
        Me.lbl_Lizenznehmer.Name = "lbl_Lizenznehmer"
        Me.lbl_Lizenznehmer.Size = New System.Drawing.Size(376, 20)
        Me.lbl_Lizenznehmer.TabIndex = 2
        Me.lbl_Lizenznehmer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status
        '
        Me.lbl_Status.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Status.ForeColor = System.Drawing.Color.White
        Me.lbl_Status.Location = New System.Drawing.Point(12, 170)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(376, 20)
        Me.lbl_Status.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Form_Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_Lizenznehmer)
        Me.Controls.Add(Me.lbl_Version)
        Me.Controls.Add(Me.lbl_Titel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_Splash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Titel As System.Windows.Forms.Label
    Friend WithEvents lbl_Version As System.Windows.Forms.Label
    Friend WithEvents lbl_Lizenznehmer As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
