''' <summary>
''' Modal dialog for creating, editing or deleting one link record, made of a display text and a
''' path, URL or program, tied to a project. Aufruf stores the mode and IDs, loads the record
''' through cLinks, adjusts the buttons to the mode and then blocks in ShowDialog. Loaded values
''' travel through the text boxes' Tag properties: DatenLesen fills the tags before oForm.TagToSTE
''' runs, and ENDE calls oForm.STEtoTag before DatenFromFormToObj copies the tags back into oLi for
''' saving. After the dialog returns, the caller reads Result and, for a new record, the ID from the
''' save.
''' </summary>
Public Class Form_Link

    ''' <summary>
    ''' Holds the mode that was saved, or "c" after Abbrechen; closing the window any other way
    ''' leaves it at the default Char value.
    ''' </summary>
    Public Result As Char
    Public ID As Guid                           '//Übergabe und Rückgabewert

    Private AenderArt As Char
    Private oForm As New Class_Fenster(Me)
    Private oLi As New cLinks
    Private id_Projekt As Guid


    ''' <summary>
    ''' When set, the folder button is hidden, the mail program search is offered, and the ID passed
    ''' to Aufruf is written into the record before saving.
    ''' </summary>
    Private MailLink As Boolean
    Private MailID As Guid


    ''' <summary>
    ''' AenderArt is "n" (new), "ä" (edit) or "l" (delete). ShowDialog blocks until ENDE or
    ''' Abbrechen closes the form.
    ''' </summary>
    Public Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As Char, ByVal ID_Projekt1 As Guid, Optional ByVal MailLink1 As Boolean = False)
        ID = ID_
        AenderArt = AenderArt_
        id_Projekt = ID_Projekt1
        MailLink = MailLink1
        ' Kept apart from ID so DatenFromFormToObj can still apply the caller's ID to a mail link,
        ' even for a new record, while ID itself is replaced after a new save.
        MailID = ID_
        oForm.FormStarten()

        DatenLesen()

        If MailLink = True Then
            but_PfadWaehlen.Visible = False
            Label3.Text = " Verknüpfung zu E-Mail-Programm "
        End If

        If MailLink = True And AenderArt <> "l" Then
            but_EMailProgramm_suchen.Visible = True
        End If


        If AenderArt <> "n" Then
        End If

        If AenderArt = "n" Then
            but_Loeschen.Visible = False
        End If


        If AenderArt = "l" Then
            but_Loeschen.Visible = False
            lbl_Loeschfrage.Visible = True
            ' In delete mode the fields are locked and the focus rests on Abbrechen rather than on
            ' the confirming button.
            oForm.ControlsSperren()

            Me.ActiveControl = but_Abbrechen
        End If


        If AenderArt = "ä" Then
        End If
        Me.ShowDialog()

    End Sub

    Private Sub DatenLesen()

        ' A new record has nothing in the database to load, so the fields stay as they are.
        If AenderArt = "n" Then
            Exit Sub
        End If

        With oLi
            .DatenLesenAusDB(ID)
            ' Values are stored in Tag; oForm.TagToSTE runs afterwards, and ENDE relies on these
            ' Tag values when saving.
            txt_sText.Tag = .Text
            txt_Link.Tag = .UrlPfad
            ' The project stored with the record replaces the one passed to Aufruf.
            id_Projekt = .Projekt
        End With

        oForm.TagToSTE()

    End Sub

    Private Sub but_DateiWaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DateiWaehlen.Click
        Dim OpenFileDlg As New OpenFileDialog

        OpenFileDlg.FileName = txt_Link.Text
        OpenFileDlg.Filter = "Verzeichnis, Datei (*.*)|*.*"

        If OpenFileDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_Link.Text = OpenFileDlg.FileName

            ' Only an empty display text is filled, e.g. C:\Daten\Bericht.pdf gives Bericht.
            If txt_sText.Text = "" Then
                txt_sText.Text = System.IO.Path.GetFileNameWithoutExtension(txt_Link.Text)
            End If

        End If

        OpenFileDlg = Nothing

    End Sub

    Private Sub but_PfadWaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PfadWaehlen.Click
        Dim fbd As New FolderBrowserDialog

        If txt_Link.Text <> "" Then
            Try
                ' Starts in the parent of the current link, e.g. C:\Daten\Projekt gives C:\Daten;
                ' if the text is not a valid path, the exception falls back to My Documents.
                fbd.SelectedPath = System.IO.Path.GetDirectoryName(txt_Link.Text)
            Catch ex As Exception
                fbd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End Try
        Else
            fbd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End If

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_Link.Text = fbd.SelectedPath

            If txt_sText.Text = "" Then
                ' Here the whole folder path becomes the display text.
                txt_sText.Text = fbd.SelectedPath.ToString
            End If

        End If

        fbd = Nothing

    End Sub


    Private Sub but_Aufrufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aufrufen.Click
        Try
            ' Any exception from Starten is shown in a message box instead of ending the dialog.
            Starten(txt_Link.Text) 'Programm starten
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        End Try
    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim antwort As DialogResult

        antwort = MessageBox.Show("Wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If antwort = Windows.Forms.DialogResult.Yes Then
            ' Switching to delete mode makes ENDE skip the tag transfer and validation, so a
            ' record with invalid fields can still be deleted.
            AenderArt = "l"
            ENDE()
        End If

    End Sub

    Private Sub ENDE()

        If AenderArt <> "l" Then
            ' The tags must be refreshed from the controls first, because DatenFromFormToObj reads
            ' the tags and not the text boxes; in delete mode the tags still hold the loaded
            ' values.
            oForm.STEtoTag()
            ' On a failed check the dialog stays open and nothing is saved.
            If Validierung() = False Then Exit Sub
        End If

        DatenFromFormToObj()
        oLi.DatenSpeichernInDB(AenderArt)
        Result = AenderArt
        If AenderArt = "n" Then
            ' Only a new record takes its ID from oLi after saving; for edits and deletes ID keeps
            ' the value passed in.
            ID = oLi.ID
        End If
        oLi = Nothing
        ' Closing a modal form only hides it, so ShowDialog in Aufruf returns and the caller can
        ' still read Result and ID.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns False at the first failed check, because the function value is never set on that
    ''' path; Pruefe_Text signals a failure with a non-empty string. The display text is checked
    ''' with the limits 1 and 50, the link with 1 and 255.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim ok As String
        Dim oVali As New Validierung

        ok = oVali.Pruefe_Text(txt_sText, True, 1, 50)
        If ok <> "" Then 'Fehler
            Exit Function
        End If

        ok = oVali.Pruefe_Text(txt_Link, True, 1, 255)
        If ok <> "" Then 'Fehler
            Exit Function
        End If


        oVali = Nothing
        Validierung = True
    End Function

    Private Sub DatenFromFormToObj()

        Try
            With oLi
                ' Only mail links set the ID here; otherwise oLi keeps whatever ID it already had,
                ' such as the one loaded by DatenLesen.
                If MailLink = True Then .ID = MailID
                .Text = txt_sText.Tag
                .UrlPfad = txt_Link.Tag
                .Projekt = id_Projekt

                If AenderArt = "n" Then
                    ' The creation time is set only for new records, so edits keep the stored one.
                    .Anlage = Now
                End If
            End With

        Catch ex As Exception
            ' The error is reported, but ENDE still goes on to save whatever was copied.
            class_Fehler.Fehler(ex, "Form_Link > DatenFromToObj")
        End Try

    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Close()
    End Sub

    Private Sub but_EMailProgramm_suchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_EMailProgramm_suchen.Click
        ' Three mail programs are looked for under Program Files in a fixed order; the first one
        ' the user accepts is taken and the search stops, while declining moves on to the next.
        Dim sProg As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        Dim bGefunden As Boolean = False

        If System.IO.File.Exists(System.IO.Path.Combine(sProg, "Outlook Express\msimn.exe")) Then
            bGefunden = True

            If MessageBox.Show("Outlook Express gefunden." & vbCrLf & vbCrLf & "Soll es gesetzt werden?", _
                               "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                txt_Link.Text = System.IO.Path.Combine(sProg, "Outlook Express\msimn.exe")
                txt_sText.Text = "Outlook Express"
                Exit Sub
            End If

        End If

        If System.IO.File.Exists(System.IO.Path.Combine(sProg, "Windows Live\Mail\wlmail.exe")) Then
            bGefunden = True
            If MessageBox.Show("Windows Live Mail gefunden." & vbCrLf & vbCrLf & "Soll es gesetzt werden?", _
                               "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                txt_Link.Text = System.IO.Path.Combine(sProg, "Windows Live\Mail\wlmail.exe")
                txt_sText.Text = "Windows Live Mail"
                Exit Sub
            End If
        End If

        If System.IO.File.Exists(System.IO.Path.Combine(sProg, "Mozilla Thunderbird\thunderbird.exe")) Then
            bGefunden = True
            If MessageBox.Show("Mozilla Thunderbird gefunden." & vbCrLf & vbCrLf & "Soll es gesetzt werden?", _
                               "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                txt_Link.Text = System.IO.Path.Combine(sProg, "Mozilla Thunderbird\thunderbird.exe")
                txt_sText.Text = "Mozilla Thunderbird"
                Exit Sub
            End If
        End If

        ' The message appears only when none of the three exists; if some were found but all were
        ' declined, nothing is shown.
        If bGefunden = False Then
            MessageBox.Show("Kein E-Mail-Programm gefunden.", "")
        End If

    End Sub

End Class
