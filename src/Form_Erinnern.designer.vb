<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Erinnern
#Region "Vom Windows Form-Designer generierter Code "
	'Hierzu muss sich Ihre Klasse von Form ableiten --> Form_Erinnern.vb überprüfen
	Public Sub New()
		MyBase.New()
		'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
		InitializeComponent()
	End Sub
	'Das Formular überschreibt den Löschvorgang der Basisklasse und säubert die Komponentenliste.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer
	Friend WithEvents txtiStd As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtiMin As System.Windows.Forms.TextBox
	Friend WithEvents dtp_Zeit As System.Windows.Forms.DateTimePicker
	Friend WithEvents but_OK As System.Windows.Forms.Button
	Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
	Friend WithEvents rad_um As System.Windows.Forms.RadioButton
	Friend WithEvents rad_in As System.Windows.Forms.RadioButton
	Friend WithEvents LabelJetzt As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents TimerErinnern As System.Windows.Forms.Timer
	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Erinnern))
		Me.txtiStd = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtiMin = New System.Windows.Forms.TextBox
		Me.dtp_Zeit = New System.Windows.Forms.DateTimePicker
		Me.but_OK = New System.Windows.Forms.Button
		Me.but_Abbrechen = New System.Windows.Forms.Button
		Me.rad_um = New System.Windows.Forms.RadioButton
		Me.rad_in = New System.Windows.Forms.RadioButton
		Me.LabelJetzt = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.TimerErinnern = New System.Windows.Forms.Timer(Me.components)
		Me.but_erinnernOK = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'txtiStd
		'
		Me.txtiStd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtiStd.Location = New System.Drawing.Point(12, 78)
		Me.txtiStd.Name = "txtiStd"
		Me.txtiStd.Size = New System.Drawing.Size(32, 22)
		Me.txtiStd.TabIndex = 1
		Me.txtiStd.Text = "0"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(46, 84)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(23, 13)
		Me.Label3.TabIndex = 294
		Me.Label3.Text = "Std"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(108, 84)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(24, 13)
		Me.Label4.TabIndex = 296
		Me.Label4.Text = "Min"
		'
		'txtiMin
		'
		Me.txtiMin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtiMin.Location = New System.Drawing.Point(74, 78)
		Me.txtiMin.Name = "txtiMin"
		Me.txtiMin.Size = New System.Drawing.Size(32, 22)
		Me.txtiMin.TabIndex = 0
		Me.txtiMin.Text = "0"
		'
		'dtp_Zeit
		'
		Me.dtp_Zeit.CalendarFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dtp_Zeit.Enabled = False
		Me.dtp_Zeit.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dtp_Zeit.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dtp_Zeit.Location = New System.Drawing.Point(161, 76)
		Me.dtp_Zeit.Name = "dtp_Zeit"
		Me.dtp_Zeit.ShowUpDown = True
		Me.dtp_Zeit.Size = New System.Drawing.Size(88, 25)
		Me.dtp_Zeit.TabIndex = 2
		'
		'but_OK
		'
		Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
		Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.but_OK.Location = New System.Drawing.Point(114, 129)
		Me.but_OK.Name = "but_OK"
		Me.but_OK.Size = New System.Drawing.Size(80, 24)
		Me.but_OK.TabIndex = 3
		Me.but_OK.Text = "OK"
		'
		'but_Abbrechen
		'
		Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
		Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.but_Abbrechen.Location = New System.Drawing.Point(200, 129)
		Me.but_Abbrechen.Name = "but_Abbrechen"
		Me.but_Abbrechen.Size = New System.Drawing.Size(80, 24)
		Me.but_Abbrechen.TabIndex = 4
		Me.but_Abbrechen.Text = "Abbrechen"
		'
		'rad_um
		'
		Me.rad_um.Appearance = System.Windows.Forms.Appearance.Button
		Me.rad_um.Cursor = System.Windows.Forms.Cursors.Hand
		Me.rad_um.Location = New System.Drawing.Point(160, 38)
		Me.rad_um.Name = "rad_um"
		Me.rad_um.Size = New System.Drawing.Size(119, 29)
		Me.rad_um.TabIndex = 302
		Me.rad_um.Text = "erinnern um"
		Me.rad_um.UseVisualStyleBackColor = True
		'
		'rad_in
		'
		Me.rad_in.Appearance = System.Windows.Forms.Appearance.Button
		Me.rad_in.Checked = True
		Me.rad_in.Cursor = System.Windows.Forms.Cursors.Hand
		Me.rad_in.Location = New System.Drawing.Point(12, 38)
		Me.rad_in.Name = "rad_in"
		Me.rad_in.Size = New System.Drawing.Size(124, 29)
		Me.rad_in.TabIndex = 302
		Me.rad_in.TabStop = True
		Me.rad_in.Text = "erinnern in"
		Me.rad_in.UseVisualStyleBackColor = True
		'
		'LabelJetzt
		'
		Me.LabelJetzt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelJetzt.Location = New System.Drawing.Point(46, 20)
		Me.LabelJetzt.Name = "LabelJetzt"
		Me.LabelJetzt.Size = New System.Drawing.Size(200, 83)
		Me.LabelJetzt.TabIndex = 303
		Me.LabelJetzt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(255, 83)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(24, 13)
		Me.Label1.TabIndex = 304
		Me.Label1.Text = "Uhr"
		'
		'TimerErinnern
		'
		Me.TimerErinnern.Interval = 10000
		'
		'but_erinnernOK
		'
		Me.but_erinnernOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.but_erinnernOK.Cursor = System.Windows.Forms.Cursors.Hand
		Me.but_erinnernOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.but_erinnernOK.Location = New System.Drawing.Point(101, 129)
		Me.but_erinnernOK.Name = "but_erinnernOK"
		Me.but_erinnernOK.Size = New System.Drawing.Size(80, 24)
		Me.but_erinnernOK.TabIndex = 305
		Me.but_erinnernOK.Text = "OK"
		Me.but_erinnernOK.Visible = False
		'
		'Form_Erinnern
		'
		Me.AcceptButton = Me.but_OK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.but_Abbrechen
		Me.ClientSize = New System.Drawing.Size(292, 165)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.rad_in)
		Me.Controls.Add(Me.rad_um)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.txtiMin)
		Me.Controls.Add(Me.but_OK)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.dtp_Zeit)
		Me.Controls.Add(Me.but_Abbrechen)
		Me.Controls.Add(Me.txtiStd)
		Me.Controls.Add(Me.but_erinnernOK)
		Me.Controls.Add(Me.LabelJetzt)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_Erinnern"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Erinnern"
		Me.TopMost = True
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents but_erinnernOK As System.Windows.Forms.Button
#End Region
End Class
