<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Erinnerung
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
        Me.but_OK = New System.Windows.Forms.Button
        Me.com_Zeitraum = New System.Windows.Forms.ComboBox
        Me.but_wieder = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(12, 71)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(133, 52)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nicht mehr erinnern"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'com_Zeitraum
        '
        Me.com_Zeitraum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Zeitraum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Zeitraum.FormattingEnabled = True
        Me.com_Zeitraum.Items.AddRange(New Object() {" 5 Minuten", "10 Minuten", "15 Minuten", "30 Minuten", " 1 Stunde", " 2 Stunden", " 3 Stunden"})
        Me.com_Zeitraum.Location = New System.Drawing.Point(198, 71)
        Me.com_Zeitraum.Name = "com_Zeitraum"
        Me.com_Zeitraum.Size = New System.Drawing.Size(110, 23)
        Me.com_Zeitraum.TabIndex = 3
        '
        'but_wieder
        '
        Me.but_wieder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wieder.Location = New System.Drawing.Point(175, 100)
        Me.but_wieder.Name = "but_wieder"
        Me.but_wieder.Size = New System.Drawing.Size(133, 23)
        Me.but_wieder.TabIndex = 4
        Me.but_wieder.Text = "wieder erinnern"
        Me.but_wieder.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(299, 49)
        Me.Label1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(172, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "in"
        '
        'Form_Erinnerung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(316, 130)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.but_wieder)
        Me.Controls.Add(Me.com_Zeitraum)
        Me.Controls.Add(Me.but_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Erinnerung"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Erinnerung"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents com_Zeitraum As System.Windows.Forms.ComboBox
    Friend WithEvents but_wieder As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
