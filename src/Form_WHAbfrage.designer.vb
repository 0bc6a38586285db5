<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_WHAbfrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_WHAbfrage))
        Me.but_Serie = New System.Windows.Forms.Button
        Me.but_Termin = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_sekunden = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'but_Serie
        '
        Me.but_Serie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_Serie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Serie.Image = CType(resources.GetObject("but_Serie.Image"), System.Drawing.Image)
        Me.but_Serie.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Serie.Location = New System.Drawing.Point(12, 58)
        Me.but_Serie.Name = "but_Serie"
        Me.but_Serie.Size = New System.Drawing.Size(205, 34)
        Me.but_Serie.TabIndex = 1
        Me.but_Serie.Text = "   gesamte Termin-Serie bearbeiten"
        Me.but_Serie.UseVisualStyleBackColor = True
        '
        'but_Termin
        '
        Me.but_Termin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_Termin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Termin.Image = CType(resources.GetObject("but_Termin.Image"), System.Drawing.Image)
        Me.but_Termin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Termin.Location = New System.Drawing.Point(12, 12)
        Me.but_Termin.Name = "but_Termin"
        Me.but_Termin.Size = New System.Drawing.Size(205, 40)
        Me.but_Termin.TabIndex = 0
        Me.but_Termin.Text = "nur diesen Termin bearbeiten"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lbl_sekunden
        '
        Me.lbl_sekunden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_sekunden.Location = New System.Drawing.Point(217, 24)
        Me.lbl_sekunden.Name = "lbl_sekunden"
        Me.lbl_sekunden.Size = New System.Drawing.Size(19, 17)
        Me.lbl_sekunden.TabIndex = 2
        Me.lbl_sekunden.Text = "10"
        Me.lbl_sekunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_WHAbfrage
        '
        Me.AcceptButton = Me.but_Serie
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(238, 103)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_sekunden)
        Me.Controls.Add(Me.but_Termin)
        Me.Controls.Add(Me.but_Serie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_WHAbfrage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  sich wiederholender Termin"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_Serie As System.Windows.Forms.Button
    Friend WithEvents but_Termin As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_sekunden As System.Windows.Forms.Label
End Class
