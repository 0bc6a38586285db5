<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_TerminListe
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
        Me.lbl_Bis = New System.Windows.Forms.Label
        Me.dat_Bis = New System.Windows.Forms.DateTimePicker
        Me.lbl_Hinweis = New System.Windows.Forms.Label
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.but_AlleMarkieren = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_Schliessen = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Bis
        '
        Me.lbl_Bis.AutoSize = True
        Me.lbl_Bis.Location = New System.Drawing.Point(12, 15)
        Me.lbl_Bis.Name = "lbl_Bis"
        Me.lbl_Bis.Size = New System.Drawing.Size(210, 13)
        Me.lbl_Bis.TabIndex = 0
        Me.lbl_Bis.Text = "Termine und Aufgaben bis einschließlich:"
        '
        'dat_Bis
        '
        Me.dat_Bis.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dat_Bis.Location = New System.Drawing.Point(232, 11)
        Me.dat_Bis.Name = "dat_Bis"
        Me.dat_Bis.Size = New System.Drawing.Size(100, 20)
        Me.dat_Bis.TabIndex = 1
        '
        'lbl_Hinweis
        '
        Me.lbl_Hinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hinweis.Location = New System.Drawing.Point(12, 38)
        Me.lbl_Hinweis.Name = "lbl_Hinweis"
        Me.lbl_Hinweis.Size = New System.Drawing.Size(586, 30)
        Me.lbl_Hinweis.TabIndex = 2
        Me.lbl_Hinweis.Text = "Termine zählen nach ihrem Datum, Aufgaben nach dem Fälligkeitsdatum (ohne Fälligkeit nach dem Datum). " & _
            "Mehrere Zeilen markieren Sie mit Strg- oder Umschalt-Klick."
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(12, 71)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(586, 318)
        Me.DGV.TabIndex = 3
        '
        'but_AlleMarkieren
        '
        Me.but_AlleMarkieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_AlleMarkieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AlleMarkieren.Location = New System.Drawing.Point(12, 398)
        Me.but_AlleMarkieren.Name = "but_AlleMarkieren"
        Me.but_AlleMarkieren.Size = New System.Drawing.Size(110, 25)
        Me.but_AlleMarkieren.TabIndex = 4
        Me.but_AlleMarkieren.Text = "alle markieren"
        Me.but_AlleMarkieren.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(128, 398)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(130, 25)
        Me.but_Loeschen.TabIndex = 5
        Me.but_Loeschen.Text = "markierte löschen ..."
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_Schliessen
        '
        Me.but_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schliessen.Location = New System.Drawing.Point(523, 398)
        Me.but_Schliessen.Name = "but_Schliessen"
        Me.but_Schliessen.Size = New System.Drawing.Size(75, 25)
        Me.but_Schliessen.TabIndex = 6
        Me.but_Schliessen.Text = "Schließen"
        Me.but_Schliessen.UseVisualStyleBackColor = True
        '
        'Form_TerminListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.but_Schliessen
        Me.ClientSize = New System.Drawing.Size(610, 435)
        Me.Controls.Add(Me.lbl_Bis)
        Me.Controls.Add(Me.dat_Bis)
        Me.Controls.Add(Me.lbl_Hinweis)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.but_AlleMarkieren)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_Schliessen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "Form_TerminListe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Termine/Aufgaben löschen"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Bis As System.Windows.Forms.Label
    Friend WithEvents dat_Bis As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Hinweis As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents but_AlleMarkieren As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Schliessen As System.Windows.Forms.Button
End Class
