<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RegisterierungsFrage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_RegisterierungsFrage))
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.but_Homepage = New System.Windows.Forms.Button
        Me.but_Registrieren = New System.Windows.Forms.Button
        Me.but_beenden = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.But_Verlaengerung = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(374, 169)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 202)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(371, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.elrador.example/organizer.html"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'but_Homepage
        '
        Me.but_Homepage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Homepage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Homepage.Location = New System.Drawing.Point(15, 233)
        Me.but_Homepage.Name = "but_Homepage"
        Me.but_Homepage.Size = New System.Drawing.Size(112, 27)
        Me.but_Homepage.TabIndex = 3
        Me.but_Homepage.Text = "Homepage aufrufen"
        Me.but_Homepage.UseVisualStyleBackColor = True
        '
        'but_Registrieren
        '
        Me.but_Registrieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Registrieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Registrieren.Location = New System.Drawing.Point(133, 233)
        Me.but_Registrieren.Name = "but_Registrieren"
        Me.but_Registrieren.Size = New System.Drawing.Size(130, 27)
        Me.but_Registrieren.TabIndex = 4
        Me.but_Registrieren.Text = "Programm registrieren"
        Me.but_Registrieren.UseVisualStyleBackColor = True
        '
        'but_beenden
        '
        Me.but_beenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_beenden.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_beenden.Location = New System.Drawing.Point(269, 233)
        Me.but_beenden.Name = "but_beenden"
        Me.but_beenden.Size = New System.Drawing.Size(117, 27)
        Me.but_beenden.TabIndex = 5
        Me.but_beenden.Text = "Programm beenden"
        Me.but_beenden.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(374, 169)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'But_Verlaengerung
        '
        Me.But_Verlaengerung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Verlaengerung.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.But_Verlaengerung.Location = New System.Drawing.Point(12, 190)
        Me.But_Verlaengerung.Name = "But_Verlaengerung"
        Me.But_Verlaengerung.Size = New System.Drawing.Size(37, 23)
        Me.But_Verlaengerung.TabIndex = 16
        Me.But_Verlaengerung.Text = "verl"
        Me.But_Verlaengerung.UseVisualStyleBackColor = True
        Me.But_Verlaengerung.Visible = False
        '
        'Form_RegisterierungsFrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(398, 272)
        Me.Controls.Add(Me.But_Verlaengerung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.but_beenden)
        Me.Controls.Add(Me.but_Registrieren)
        Me.Controls.Add(Me.but_Homepage)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_RegisterierungsFrage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " ELRADOR"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents but_Homepage As System.Windows.Forms.Button
    Friend WithEvents but_Registrieren As System.Windows.Forms.Button
    Friend WithEvents but_beenden As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents But_Verlaengerung As System.Windows.Forms.Button
End Class
