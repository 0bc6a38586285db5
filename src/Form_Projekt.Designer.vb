<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Projekt))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txt_Projekt = New System.Windows.Forms.TextBox
        Me.LabelProjektdetails = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelZielsetzung = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Form_rtfZiel = New Organizer.Form_rtf
        Me.Form_rtfDetail = New Organizer.Form_rtf
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_HauptProjekt = New System.Windows.Forms.Label
        Me.LabelHP = New System.Windows.Forms.Label
        Me.chk_erledigt = New System.Windows.Forms.CheckBox
        Me.Dat_Ende = New System.Windows.Forms.DateTimePicker
        Me.dat_Start = New System.Windows.Forms.DateTimePicker
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(0, 500)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(558, 2)
        Me.Label2.TabIndex = 275
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(410, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 15)
        Me.Label31.TabIndex = 269
        Me.Label31.Text = "Start"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Projekt
        '
        Me.txt_Projekt.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Projekt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Projekt.Location = New System.Drawing.Point(130, 47)
        Me.txt_Projekt.Name = "txt_Projekt"
        Me.txt_Projekt.Size = New System.Drawing.Size(271, 21)
        Me.txt_Projekt.TabIndex = 0
        '
        'LabelProjektdetails
        '
        Me.LabelProjektdetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelProjektdetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelProjektdetails.Location = New System.Drawing.Point(0, 0)
        Me.LabelProjektdetails.Name = "LabelProjektdetails"
        Me.LabelProjektdetails.Size = New System.Drawing.Size(538, 23)
        Me.LabelProjektdetails.TabIndex = 254
        Me.LabelProjektdetails.Text = "Projektdetails"
        Me.LabelProjektdetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelProjektdetails, "Hier klicken um Format-Symbolleiste einzublenden")
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(7, 46)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 23)
        Me.Label30.TabIndex = 252
        Me.Label30.Text = "Projektbezeichnung"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(50, 508)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(80, 24)
        Me.but_Loeschen.TabIndex = 7
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(384, 508)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 24)
        Me.but_OK.TabIndex = 4
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(470, 508)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 24)
        Me.but_Abbrechen.TabIndex = 5
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(234, 508)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Loeschfrage.TabIndex = 229
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Loeschfrage.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(410, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 15)
        Me.Label1.TabIndex = 277
        Me.Label1.Text = "Ende"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelZielsetzung
        '
        Me.LabelZielsetzung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelZielsetzung.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelZielsetzung.Location = New System.Drawing.Point(0, 0)
        Me.LabelZielsetzung.Name = "LabelZielsetzung"
        Me.LabelZielsetzung.Size = New System.Drawing.Size(538, 23)
        Me.LabelZielsetzung.TabIndex = 279
        Me.LabelZielsetzung.Text = "Zielsetzung"
        Me.LabelZielsetzung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelZielsetzung, "Hier klicken um Format-Symbolleiste einzublenden")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 87)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Form_rtfZiel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelZielsetzung)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Form_rtfDetail)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelProjektdetails)
        Me.SplitContainer1.Size = New System.Drawing.Size(542, 410)
        Me.SplitContainer1.SplitterDistance = 135
        Me.SplitContainer1.TabIndex = 3
        Me.SplitContainer1.TabStop = False
        '
        'Form_rtfZiel
        '
        Me.Form_rtfZiel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Form_rtfZiel.Location = New System.Drawing.Point(0, 23)
        '
        'Form_rtfZiel.MyToolBar
        '
        Me.Form_rtfZiel.MyToolBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Form_rtfZiel.MyToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Form_rtfZiel.MyToolBar.Location = New System.Drawing.Point(0, 326)
        Me.Form_rtfZiel.MyToolBar.Name = "ToolStrip1"
        Me.Form_rtfZiel.MyToolBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Form_rtfZiel.MyToolBar.Size = New System.Drawing.Size(635, 25)
        Me.Form_rtfZiel.MyToolBar.TabIndex = 0
        Me.Form_rtfZiel.MyToolBar.Text = "ToolStrip1"
        Me.Form_rtfZiel.MyToolBar.Visible = False
        Me.Form_rtfZiel.Name = "Form_rtfZiel"
        Me.Form_rtfZiel.Size = New System.Drawing.Size(538, 108)
        Me.Form_rtfZiel.TabIndex = 0
        Me.Form_rtfZiel.ToolStripRenderModeSystem = True
        Me.Form_rtfZiel.ToolStripSichtbar = False
        Me.Form_rtfZiel.ToolStripUnten = True
        '
        'Form_rtfDetail
        '
        Me.Form_rtfDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Form_rtfDetail.Location = New System.Drawing.Point(0, 23)
        '
        'Form_rtfDetail.MyToolBar
        '
        Me.Form_rtfDetail.MyToolBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Form_rtfDetail.MyToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Form_rtfDetail.MyToolBar.Location = New System.Drawing.Point(0, 326)
        Me.Form_rtfDetail.MyToolBar.Name = "ToolStrip1"
        Me.Form_rtfDetail.MyToolBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Form_rtfDetail.MyToolBar.Size = New System.Drawing.Size(635, 25)
        Me.Form_rtfDetail.MyToolBar.TabIndex = 0
        Me.Form_rtfDetail.MyToolBar.Text = "ToolStrip1"
        Me.Form_rtfDetail.MyToolBar.Visible = False
        Me.Form_rtfDetail.Name = "Form_rtfDetail"
        Me.Form_rtfDetail.Size = New System.Drawing.Size(538, 244)
        Me.Form_rtfDetail.TabIndex = 0
        Me.Form_rtfDetail.ToolStripRenderModeSystem = True
        Me.Form_rtfDetail.ToolStripSichtbar = False
        Me.Form_rtfDetail.ToolStripUnten = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "galroto.chm"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(15, 508)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 24)
        Me.but_Hilfe.TabIndex = 623
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'lbl_HauptProjekt
        '
        Me.lbl_HauptProjekt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HauptProjekt.Location = New System.Drawing.Point(133, 19)
        Me.lbl_HauptProjekt.Name = "lbl_HauptProjekt"
        Me.lbl_HauptProjekt.Size = New System.Drawing.Size(268, 21)
        Me.lbl_HauptProjekt.TabIndex = 277
        Me.lbl_HauptProjekt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelHP
        '
        Me.LabelHP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHP.Location = New System.Drawing.Point(7, 18)
        Me.LabelHP.Name = "LabelHP"
        Me.LabelHP.Size = New System.Drawing.Size(118, 23)
        Me.LabelHP.TabIndex = 624
        Me.LabelHP.Text = "Hauptprojekt"
        Me.LabelHP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelHP.Visible = False
        '
        'chk_erledigt
        '
        Me.chk_erledigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_erledigt.AutoSize = True
        Me.chk_erledigt.Location = New System.Drawing.Point(136, 513)
        Me.chk_erledigt.Name = "chk_erledigt"
        Me.chk_erledigt.Size = New System.Drawing.Size(96, 17)
        Me.chk_erledigt.TabIndex = 625
        Me.chk_erledigt.Text = "Projekt erledigt"
        Me.chk_erledigt.UseVisualStyleBackColor = True
        '
        'Dat_Ende
        '
        Me.Dat_Ende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dat_Ende.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dat_Ende.Location = New System.Drawing.Point(448, 48)
        Me.Dat_Ende.Name = "Dat_Ende"
        Me.Dat_Ende.Size = New System.Drawing.Size(100, 21)
        Me.Dat_Ende.TabIndex = 626
        '
        'dat_Start
        '
        Me.dat_Start.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat_Start.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat_Start.Location = New System.Drawing.Point(448, 21)
        Me.dat_Start.Name = "dat_Start"
        Me.dat_Start.Size = New System.Drawing.Size(100, 21)
        Me.dat_Start.TabIndex = 627
        '
        'Form_Projekt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 537)
        Me.Controls.Add(Me.dat_Start)
        Me.Controls.Add(Me.Dat_Ende)
        Me.Controls.Add(Me.chk_erledigt)
        Me.Controls.Add(Me.LabelHP)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lbl_HauptProjekt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txt_Projekt)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.HelpProvider1.SetHelpKeyword(Me, "projekte.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(252, 575)
        Me.Name = "Form_Projekt"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Projekt "
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_Projekt As System.Windows.Forms.TextBox
    Friend WithEvents LabelProjektdetails As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelZielsetzung As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Form_rtfZiel As Organizer.Form_rtf
    Friend WithEvents Form_rtfDetail As Organizer.Form_rtf
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_HauptProjekt As System.Windows.Forms.Label
    Friend WithEvents LabelHP As System.Windows.Forms.Label
    Friend WithEvents chk_erledigt As System.Windows.Forms.CheckBox
    Friend WithEvents Dat_Ende As System.Windows.Forms.DateTimePicker
    Friend WithEvents dat_Start As System.Windows.Forms.DateTimePicker
End Class
