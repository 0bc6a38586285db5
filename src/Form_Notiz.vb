''' <summary>
''' A dialog for creating, editing, viewing or deleting one note, made of a keyword and a rich-text
''' body, through a cNotiz object. A caller uses an Aufruf overload with a mode character, and
''' Starten loads the note, sets the title and buttons for that mode and blocks in ShowDialog. Field
''' values pass through the controls' Tag properties: loading fills Tag and then calls TagToSTE, and
''' saving calls STEtoTag before reading Tag back. After the dialog closes, the caller reads
''' Get_Result, which holds the mode after a save and "c" otherwise, and ID, which holds the new key
''' after creation.
''' </summary>
Public Class Form_Notiz
    Public ID As Guid
    ''' <summary>
    ''' Stays "c" unless ENDE stores the mode after a save, so every other way of closing reports
    ''' cancel.
    ''' </summary>
    Private Result As Char = "c"
    ''' <summary>
    ''' Mode character as Starten interprets it: "n" new, "ä" change, "a" show, "l" delete.
    ''' </summary>
    Private AenderArt As Char
    Private oForm As New Class_Fenster(Me)
    Private oNZ As New cNotiz
    Private Start As Boolean = True
    ''' <summary>
    ''' Project key saved with the note; for existing notes DatenEinlesen replaces it with the
    ''' stored value.
    ''' </summary>
    Private ID_ATP As Guid = Guid.Empty
    Public ReadOnly Property Get_Result() As Char
        Get
            Get_Result = Result
        End Get
    End Property
    Public Overloads Sub Aufruf(ByVal ID_ As System.Guid, ByVal AenderArt_ As Char, ByVal ID_AufgProj As System.Guid, ByVal sProjekt As String)
        ID = ID_
        AenderArt = AenderArt_
        ID_ATP = ID_AufgProj
        ' A new note's keyword starts with the project name, e.g. "Alpha : ", and the caret is
        ' placed after the colon so typing continues there.
        If AenderArt = "n" Then
            txt_Stichwort.Text = sProjekt & " : "
            txt_Stichwort.SelectionStart = txt_Stichwort.Text.Length
            txt_Stichwort.SelectionLength = 0
        End If
        Starten()
    End Sub
    Public Overloads Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As Char)
        ID = ID_
        AenderArt = AenderArt_
        Starten()
    End Sub
    Public Sub Starten()
        oForm.FormStarten()
        DatenEinlesen()
        If AenderArt = "ä" Then Me.Text = Me.Text & " ändern"
        If AenderArt = "a" Then Me.Text = Me.Text & " anzeigen"
        If AenderArt = "l" Then Me.Text = Me.Text & " LÖSCHEN"
        If AenderArt = "n" Then Me.Text = Me.Text & " neu anlegen"

        ' Focus set before ShowDialog may not take effect because the form is not visible yet, so
        ' the Shown handler sets it again.
        If AenderArt <> "n" Then But_Abbrechen.Focus()
        If AenderArt = "n" Then
            but_Loeschen.Visible = False
            but_OK.Visible = True
            lbl_Datum.Text = ""
            ' The PDF button stays off until the note has been saved.
            but_PDF.Enabled = False
        End If
        If AenderArt = "l" Then
            but_Loeschen.Visible = False
            lbl_Loeschfrage.BringToFront()
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren()
            But_Abbrechen.Focus()
        End If
        If AenderArt = "a" Or AenderArt = "aä" Then
            but_Loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren()
        End If
        If AenderArt = "ä" Then
        End If
        Start = False
        ' Blocks until the dialog closes, so Aufruf returns only after the user has finished.
        Me.ShowDialog()
    End Sub
    Private Sub Form_Notiz_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If AenderArt <> "n" Then But_Abbrechen.Focus()
    End Sub
    Private Sub Listen_Laden()
    End Sub
#Region " Daten einlesen "
    Private Sub DatenEinlesen()
        ' Also runs for new notes, then returns and leaves the fields as Aufruf set them.
        oNZ.DatenLesenAusDB(ID)
        If AenderArt = "n" Then Exit Sub
        With oNZ
            lbl_Datum.Tag = "letzte Änderung: " & .Datum.ToShortDateString
            txt_Stichwort.Tag = .Stichwort
            Try
                ' The body is stored as RTF; an ArgumentException from the Rtf setter means the
                ' text is plain, so it is shown unchanged.
                Me.Form_rtf1.MyRichtTextBox.Rtf = .Text
            Catch ex As ArgumentException
                ' kein gültiges RTF: als reinen Text übernehmen
                Me.Form_rtf1.MyRichtTextBox.Text = .Text
            Catch ex As Exception
                class_Fehler.Fehler(ex)
            End Try

            ID_ATP = .ATP
        End With
        oForm.TagToSTE()
    End Sub
#End Region
    Private Sub txt_Stichwort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Stichwort.TextChanged
        ' Counts against the same 100 passed to Pruefe_Text, e.g. 30 characters give "Noch
        ' Zeichen: 70"; past 100 the count turns negative.
        labelAZ.Text = "Noch Zeichen: " & (100 - txt_Stichwort.Text.Length).ToString
    End Sub
    Private Sub txt_Stichwort_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Stichwort.Enter
        labelAZ.Visible = True
    End Sub
    Private Sub txt_Stichwort_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Stichwort.Leave
        labelAZ.Visible = False
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim AenderArtAlt As String = AenderArt
        ' Switching to "l" makes ENDE skip validation and save in delete mode; answering No
        ' restores the previous mode.
        AenderArt = "l"
        Dim DR As DialogResult = MessageBox.Show("Notiz wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If DR = Windows.Forms.DialogResult.No Then
            AenderArt = AenderArtAlt
            Exit Sub
        End If
        ENDE()
    End Sub
    Private Sub ENDE()
        ' A deletion needs no valid input, so the controls are neither copied back nor checked.
        If AenderArt <> "l" Then
            oForm.STEtoTag()
            If Not Validierung() Then Exit Sub
        End If

        DatenFromFormToObj()

        ' The mode decides what the save does; for "n" the object then holds the generated ID,
        ' which is copied into ID for the caller.
        oNZ.DatenSpeichernInDB(AenderArt)
        Result = AenderArt

        If AenderArt = "n" Then
            ID = oNZ.ID
        End If

        oNZ = Nothing
        ' Closing a modal form only hides it, so the caller can still read ID and Get_Result.
        Me.Close()
    End Sub
#Region " Validierung "
    Private Function Validierung() As Boolean
        Dim ok As Boolean = False
        Dim oValidierung As Validierung = New Validierung

        ' Any non-empty message from Pruefe_Text aborts, and Exit Function then returns the
        ' default False.
        If oValidierung.Pruefe_Text(txt_Stichwort, True, 2, 100) <> "" Then Exit Function
        oValidierung = Nothing

        ok = True
        Return ok
    End Function
#End Region
    Private Sub DatenFromFormToObj()
        Try
            With oNZ
                ' The date is reset to today on every save, so it records the last change shown as
                ' "letzte Änderung".
                .Datum = Today.Date
                ' The keyword is read from Tag, which STEtoTag refreshed in ENDE; the body is
                ' always saved as RTF, even if it was loaded as plain text.
                .Stichwort = txt_Stichwort.Tag
                .Text = Me.Form_rtf1.MyRichtTextBox.Rtf()
                .ATP = ID_ATP
            End With
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Notiz > DatenFromFormToObj")
        End Try


    End Sub
   
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Abbrechen.Click
        ' Explicitly marks the result as cancel so the caller ignores any edits.
        Result = "c"
        Me.Close()
    End Sub

    Private Sub but_PDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PDF.Click
        Dim rpt As New Class_Reports
        rpt.Aufruf(ID)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Simulates the F1 key so the form's usual help handling runs for the focused control.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    Private Sub LabelKlickFormat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelKlickFormat.Click
        Me.Form_rtf1.ToolStripSichtbar = True
    End Sub
End Class
