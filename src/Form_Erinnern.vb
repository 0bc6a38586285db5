' A reminder window: the user either enters a delay in hours and minutes or picks a clock time,
' and OK validates the input, stores the due moment in Erinnerungsdatum, starts a ten-second timer
' and closes the window. Each tick compares the clock with that moment and, once it is due, turns
' the window into a yellow alert with a sound. Acknowledging the alert stops the timer, updates
' the main form's timer count and removes the matching entry from fMain.TimerFormListe.
Option Explicit On 
Option Strict Off
Imports VB = Microsoft.VisualBasic
Public Class Form_Erinnern
	Inherits System.Windows.Forms.Form

	Private oForm As New Class_Fenster(Me)
	Public Erinnerungsdatum As Date
	''' <summary>
	''' Starts as "c", so closing the dialog without OK counts as cancel; OK sets "" and
	''' acknowledging an alert sets "ok".
	''' </summary>
	Private Result As String = "c"

	ReadOnly Property get_result() As String
		Get
			Return Result
		End Get
	End Property

	Private Sub Form_Erinnern_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		oForm.FormStarten()
	End Sub
	Private Sub rad_um_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_um.CheckedChanged
		If rad_um.Checked Then
			dtp_Zeit.Enabled = True
			txtiMin.Enabled = False
			txtiStd.Enabled = False
		Else
			dtp_Zeit.Enabled = False
			txtiMin.Enabled = True
			txtiStd.Enabled = True
		End If
	End Sub


	Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

		If Not Validierung() Then Exit Sub

		If rad_in.Checked Then
			' Delay mode adds the validated hours and minutes to the current time, for example 2 h
			' 30 min at 14:00 gives 16:30.
			Me.Erinnerungsdatum = Now.AddHours(txtiStd.Tag)
			Me.Erinnerungsdatum = Me.Erinnerungsdatum.AddMinutes(txtiMin.Tag)
		Else
			Erinnerungsdatum = dtp_Zeit.Value
		End If

		TimerErinnern.Interval = 10000
		TimerErinnern.Start()

		M_Prog.fMain.TSSL_Timer.Text = M_Prog.fMain.TimerFormListe.Count.ToString & " Timer"

		Result = ""
		' Only closed as a dialog (hidden, not disposed), so the timer keeps running. Mono frees
		' the other windows only when the dialog closes.
		Close()

	End Sub

	Private Function Validierung() As Boolean
		Validierung = False
		Dim x As New Validierung

		oForm.STEtoTag()

		If rad_in.Checked Then

			If txtiStd.Text = "" Then
				txtiStd.Tag = 0
			Else
				If x.Pruefe_GanzZahl(txtiStd, False, 1, 0, 10) <> "" Then Exit Function
			End If

			If txtiMin.Text = "" Then
				txtiMin.Tag = 0
			Else
				If x.Pruefe_GanzZahl(txtiMin, True, 1, 0, 59) <> "" Then Exit Function
			End If

			' Both parts may be empty (each becomes 0), but a total delay of zero is rejected.
			If txtiMin.Tag = 0 And txtiStd.Tag = 0 Then
				class_Fehler.Validierungsfehler(txtiMin, 1, "Minuten", "Minuten oder Stunden erfassen")
				Exit Function
			End If
		Else
			' A time already past is moved to the next day, so 07:00 today chosen at 22:00 becomes
			' 07:00 tomorrow.
			If dtp_Zeit.Value < Now Then dtp_Zeit.Value = dtp_Zeit.Value.AddDays(1)
		End If


		x = Nothing

		Validierung = True
	End Function

	Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

		Result = "c"
		Close() 'Mono gibt die übrigen Fenster erst beim Schließen des Dialogs wieder frei

	End Sub

	Private Sub TimerErinnern_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerErinnern.Tick
		' The timer is not stopped here, so after the due time every tick redraws the alert and
		' replays the sound until it is acknowledged.
		If Now >= Erinnerungsdatum Then
			BackColor = Color.Yellow

			Dim oControl As Control
			For Each oControl In Controls
				oControl.Visible = False
			Next

			LabelJetzt.Text = "ERINNERUNG" & vbCrLf & vbCrLf & Now.ToLongTimeString
			LabelJetzt.Visible = True
			but_erinnernOK.Visible = True
			ControlBox = False

			Show()
			Application.DoEvents()
			WeckSound()
		End If
	End Sub

	Private Sub but_erinnernOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_erinnernOK.Click

		TimerErinnern.Stop()
		TimerErinnern.Dispose()

		' This form is still in the list at this point, so one is subtracted from the count.
		If fMain.TimerFormListe.Count - 1 = 0 Then
			fMain.TSSL_Timer.Text = ""
		Else
			fMain.TSSL_Timer.Text = (fMain.TimerFormListe.Count - 1).ToString & " Timer"
		End If

		Dim TimeForm As Object
		For Each TimeForm In fMain.TimerFormListe
			' The entry is matched by due time, so the first form with an equal time is removed.
			If CType(TimeForm, Form_Erinnern).Erinnerungsdatum = Erinnerungsdatum Then
				fMain.TimerFormListe.Remove(TimeForm)
				Exit For
			End If
		Next

		Result = "ok"
		Me.Close()
		Me.Dispose()
	End Sub

End Class
