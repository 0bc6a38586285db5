<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_JahrInfo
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
        Me.LabelcolorSaSo = New System.Windows.Forms.Label
        Me.LabelcolorFeiertag = New System.Windows.Forms.Label
        Me.LabelcolorHeute = New System.Windows.Forms.Label
        Me.LabelcolorUrlaub = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelcolorSaSo
        '
        Me.LabelcolorSaSo.Location = New System.Drawing.Point(6, 13)
        Me.LabelcolorSaSo.Name = "LabelcolorSaSo"
        Me.LabelcolorSaSo.Size = New System.Drawing.Size(64, 23)
        Me.LabelcolorSaSo.TabIndex = 36
        Me.LabelcolorSaSo.Text = "arbeitsfrei"
        Me.LabelcolorSaSo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelcolorFeiertag
        '
        Me.LabelcolorFeiertag.Location = New System.Drawing.Point(76, 13)
        Me.LabelcolorFeiertag.Name = "LabelcolorFeiertag"
        Me.LabelcolorFeiertag.Size = New System.Drawing.Size(64, 23)
        Me.LabelcolorFeiertag.TabIndex = 37
        Me.LabelcolorFeiertag.Text = "Feiertag"
        Me.LabelcolorFeiertag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelcolorHeute
        '
        Me.LabelcolorHeute.BackColor = System.Drawing.Color.Yellow
        Me.LabelcolorHeute.Location = New System.Drawing.Point(216, 13)
        Me.LabelcolorHeute.Name = "LabelcolorHeute"
        Me.LabelcolorHeute.Size = New System.Drawing.Size(64, 23)
        Me.LabelcolorHeute.TabIndex = 34
        Me.LabelcolorHeute.Text = "heute"
        Me.LabelcolorHeute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelcolorUrlaub
        '
        Me.LabelcolorUrlaub.Location = New System.Drawing.Point(146, 13)
        Me.LabelcolorUrlaub.Name = "LabelcolorUrlaub"
        Me.LabelcolorUrlaub.Size = New System.Drawing.Size(64, 23)
        Me.LabelcolorUrlaub.TabIndex = 35
        Me.LabelcolorUrlaub.Text = "Urlaub"
        Me.LabelcolorUrlaub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(103, 51)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 23)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "schließen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form_JahrInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(289, 86)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelcolorSaSo)
        Me.Controls.Add(Me.LabelcolorFeiertag)
        Me.Controls.Add(Me.LabelcolorHeute)
        Me.Controls.Add(Me.LabelcolorUrlaub)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_JahrInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Tagesfarben"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelcolorSaSo As System.Windows.Forms.Label
    Friend WithEvents LabelcolorFeiertag As System.Windows.Forms.Label
    Friend WithEvents LabelcolorHeute As System.Windows.Forms.Label
    Friend WithEvents LabelcolorUrlaub As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
