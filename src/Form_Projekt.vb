''' <summary>
''' Shows one project record so it can be viewed, edited, created or deleted, and treats it as a
''' subproject when it has a parent project id. Aufruf stores the id, the mode character and the
''' parent id, then loads the record. Loaded values go into each control's Tag before oForm.TagToSTE
''' is called, and the form's caption and controls are adjusted to the mode. On OK, ENDE calls
''' oForm.STEtoTag and validates; in delete mode it checks dependent rows in Projekte, AufTerm,
''' Links and Notiz instead. DatenFromFormToObj then copies the Tags and RTF texts into oPR, which
''' is saved with the mode. Result and ID tell the caller what happened once the form closes.
''' </summary>
Public Class Form_Projekt


    ''' <summary>
    ''' Stays "c" for cancel or a refused deletion; after a save it holds the mode character, such
    ''' as "n", "ä" or "l".
    ''' </summary>
    Public Result As Char = "c"
    ''' <summary>
    ''' On entry this is the record to load; after a save in mode "n" it is replaced by the id oPR
    ''' received.
    ''' </summary>
    Public ID As System.Guid
    ''' <summary>
    ''' Empty means a top-level project. For every mode but "n", DatenEinlesen overwrites the value
    ''' passed to Aufruf with the stored idProjektUeber.
    ''' </summary>
    Private ID_Hauptprojekt As System.Guid = System.Guid.Empty
    ''' <summary>
    ''' Mode character tested below: "n" new, "ä" change, "a" view only, "l" delete.
    ''' </summary>
    Private AenderArt As Char

    Private oForm As New Class_Fenster(Me)
    Private oPR As New cProjekte
    ''' <summary>
    ''' Parent project, loaded only for subprojects; Validierung reads its Start and Ende only when
    ''' Teilprojekt is True.
    ''' </summary>
    Private oPRH As cProjekte
    Private Teilprojekt As Boolean = False

    ''' <summary>
    ''' DatenEinlesen must run before the parent check, because it can replace ID_Hauptprojekt with
    ''' the parent id stored in the record.
    ''' </summary>
    Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As Char, ByVal ID_HauptProjekt1 As Guid, ByVal Spezial As Boolean)

        ID = ID_
        AenderArt = AenderArt_
        ID_Hauptprojekt = ID_HauptProjekt1

        oForm.FormStarten()
        StartValidierung()
        DatenEinlesen()

        'Herausfinden, ob es sich um ein Teilprojekt handelt
        If ID_Hauptprojekt <> System.Guid.Empty Then
            oPRH = New cProjekte
            oPRH.DatenLesenAusDB(ID_Hauptprojekt)
            lbl_HauptProjekt.Text = oPRH.Projekt
            LabelHP.Visible = True
            Me.Text = "Teilprojekt"
            Teilprojekt = True
        Else
            ' For a top-level project the parent label is hidden, and Label30 and txt_Projekt move
            ' up into its place.
            Label30.Top = LabelHP.Top
            lbl_HauptProjekt.Visible = False
            txt_Projekt.Top = lbl_HauptProjekt.Top
            Teilprojekt = False
        End If

        If AenderArt = "ä" Then
            Me.Text = Me.Text & " ändern"
        End If
        If AenderArt = "a" Then
            Me.Text = Me.Text & " "
        End If
        If AenderArt = "l" Then
            Me.Text = Me.Text & " LÖSCHEN"
        End If
        If AenderArt = "n" Then
            Me.Text = Me.Text & " neu anlegen"
        End If

        If AenderArt = "n" Then
            but_Loeschen.Visible = False
            chk_erledigt.Visible = False
        End If
        ' In delete mode all controls are locked and focus starts on Abbrechen. Pressing OK then
        ' leads into the dependency checks in ENDE.
        If AenderArt = "l" Then
            but_Loeschen.Visible = False
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren()
            Me.ActiveControl = but_Abbrechen
        End If

        If AenderArt = "a" Or AenderArt = "aä" Then
            but_Loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren()
        End If

        ' With Spezial the form is shown modeless and Aufruf returns at once, so Result and ID are
        ' not final yet. Otherwise ShowDialog blocks until the form closes, and the caller can
        ' read them afterwards. In the Spezial case a top-level project's name is read-only.
        If Spezial = True Then
            but_Loeschen.Visible = False
            If Teilprojekt = False Then
                txt_Projekt.ReadOnly = True
            End If
            Me.Show()
            but_Abbrechen.Focus()
        Else
            Me.ShowDialog()
        End If
    End Sub
    Private Sub StartValidierung()
        txt_Projekt.MaxLength = 50
    End Sub

    Private Sub DatenEinlesen()

        ' A new record has nothing to load, so the Tags stay empty.
        If AenderArt = "n" Then Return

        oPR.DatenLesenAusDB(ID)

        With oPR
            txt_Projekt.Tag = .Projekt
            Try
                ' Setting Rtf throws on text that is not valid RTF, so plain stored text falls
                ' back to the Text property.
                Form_rtfDetail.MyRichtTextBox.Rtf = .ProjektL
            Catch ex As Exception
                Form_rtfDetail.MyRichtTextBox.Text = .ProjektL
            End Try
            dat_Start.Tag = .Start
            Dat_Ende.Tag = .Ende
            ID_Hauptprojekt = .idProjektUeber
            Try
                Form_rtfZiel.MyRichtTextBox.Rtf = .Zielsetzung
            Catch ex As Exception
                Form_rtfZiel.MyRichtTextBox.Text = .Zielsetzung
            End Try

            chk_erledigt.Tag = .erledigt

        End With

        oForm.TagToSTE()
    End Sub

    ''' <summary>
    ''' Clicking the caption shows or hides the toolbar of the matching rich text editor.
    ''' </summary>
    Private Sub LabelZielsetzung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelZielsetzung.Click
        Form_rtfZiel.ToolStripSichtbar = Not Form_rtfZiel.ToolStripSichtbar
    End Sub

    Private Sub LabelProjektdetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelProjektdetails.Click
        Form_rtfDetail.ToolStripSichtbar = Not Form_rtfDetail.ToolStripSichtbar
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub
    Private Sub ENDE()

        ' A record being deleted is not copied back from the controls and is not validated; the
        ' Tags still hold the loaded values.
        If AenderArt <> "l" Then       'Wenn Löschvorgang, dann keine übertragung der Daten von Form zu STE

            oForm.STEtoTag()
            ' A failed validation leaves the form open without saving.
            If Validierung() = False Then Exit Sub

        End If

        If AenderArt = "l" Then
            Me.Visible = False
            Dim sql As String
            Dim x As Integer

            ' Only a top-level project can be the parent named in ID__idProjektUeber, so only then
            ' are child projects counted. Any child blocks the deletion and leaves Result as it
            ' was.
            If Teilprojekt = False Then
                sql = "SELECT Count(*) FROM Projekte WHERE ID__idProjektUeber={Guid {" & oPR.ID.ToString & "}}"
                x = CInt(Class_DBCmd.DB_Scalar(sql, oDB.Conn))
                If x > 0 Then
                    MessageBox.Show("Es sind noch Teilprojekte vorhanden." & vbNewLine & "Bitte löschen Sie diese zuerst.", "Projekt löschen", MessageBoxButtons.OK)
                    Me.Close()
                    Return
                End If
            End If


            ' Tasks and appointments of the project must be deleted together with it. Answering No
            ' (the default button) cancels the whole deletion with Result "c".
            sql = "SELECT Count(*) FROM AufTerm WHERE ID__Projekt={Guid {" & oPR.ID.ToString & "}}"
            x = CInt(Class_DBCmd.DB_Scalar(sql, oDB.Conn))

            Dim antwort As Boolean
            If x > 0 Then
                antwort = MessageBox.Show("Es sind noch " & x.ToString & " Projektaufgaben oder -termine vorhanden." & vbNewLine & vbNewLine & "Sollen jetzt alle mit dem Projekt verbundenen Termine und Aufgaben gelöscht werden?" & vbNewLine & vbNewLine & "     (Projekttermine werden in der ""Projekte""-Ansicht nicht angezeigt)", _
                    "Projekt löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes
                If antwort = True Then
                    sql = "DELETE FROM AufTerm WHERE ID__Projekt={Guid {" & oPR.ID.ToString & "}}"
                    x = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)
                    MessageBox.Show(x.ToString & " Aufgaben/Termine gelöscht", "Projekt löschen")
                Else
                    Result = "c"
                    MessageBox.Show("Projekt wird nicht gelöscht, da weiterhin verbundene Aufgaben/Termine vorhanden sind.", "Projekt löschen")
                    Me.Close()
                    Return
                End If

            End If

            ' Links follow the same rule as AufTerm: Yes deletes them, No aborts the project
            ' deletion.
            sql = "SELECT Count(*) FROM Links WHERE ID__Projekt={Guid {" & oPR.ID.ToString & "}}"
            x = CInt(Class_DBCmd.DB_Scalar(sql, oDB.Conn))
            If x > 0 Then
                antwort = MessageBox.Show("Es sind noch " & x.ToString & " verlinkte Dokumente/Programme/Urls vorhanden." & vbNewLine & vbNewLine & "Sollen jetzt alle mit dem Projekt verbundenen Links gelöscht werden?" & vbNewLine & vbNewLine, _
                    "Projekt löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes
                If antwort = True Then
                    sql = "DELETE FROM Links WHERE ID__Projekt={Guid {" & oPR.ID.ToString & "}}"
                    x = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)
                    MessageBox.Show(x.ToString & " Links gelöscht", "Projekt löschen")
                Else
                    Result = "c"
                    MessageBox.Show("Projekt wird nicht gelöscht, da weiterhin verbundene Dokumente/Programme/Urls vorhanden sind.", "Projekt löschen")
                    Me.Close()
                    Return
                End If
            End If

            Dim Antwort2 As System.Windows.Forms.DialogResult

            ' Notes have three choices. Yes deletes them, No keeps them but still deletes the
            ' project, and Cancel closes without setting Result.
            sql = "SELECT Count(*) FROM Notiz WHERE id__atp={Guid {" & oPR.ID.ToString & "}}"
            x = CInt(Class_DBCmd.DB_Scalar(sql, oDB.Conn))
            If x > 0 Then
                Antwort2 = MessageBox.Show("Es sind noch " & x.ToString & " verlinkte Notizen/Texte vorhanden." & vbNewLine & vbNewLine & "Sollen jetzt alle mit dem Projekt verbundenen Notizen bzw. Texte gelöscht werden?" & vbNewLine & vbNewLine & "[JA] = Notizen und Projekt löschen" & vbNewLine & "[NEIN] = Notiz nicht löschen, Projekt löschen" & vbNewLine & "[ABBRECHEN] = Notizen nicht löschen, Projekt nicht löschen " & vbNewLine, _
                    "Projekt löschen", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)

                If Antwort2 = Windows.Forms.DialogResult.Yes Then
                    sql = "DELETE FROM Notiz WHERE ID__atp={Guid {" & oPR.ID.ToString & "}}"
                    x = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)
                    MessageBox.Show(x.ToString & " Notizen/Texte gelöscht", "Projekt löschen")
                End If

                If Antwort2 = Windows.Forms.DialogResult.Cancel Then
                    Me.Close()
                    Exit Sub
                End If

            End If
        End If

        ' Every path that was not aborted ends here, for saving as well as deleting. The mode is
        ' passed to DatenSpeichernInDB as a one-character string.
        DatenFromFormToObj()

        oPR.DatenSpeichernInDB(CStr(AenderArt))
        Result = AenderArt

        If AenderArt = "n" Then
            ID = oPR.ID
        End If

        ' oPR is released after the save; the form closes right after.
        oPR = Nothing

        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes straight after one yes/no question. It does not run the subproject, AufTerm, Links
    ''' or Notiz counts that ENDE runs in mode "l".
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim antwort As System.Windows.Forms.DialogResult
        antwort = MessageBox.Show("Projekt wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If antwort = Windows.Forms.DialogResult.No Then Exit Sub
        AenderArt = "l"

        DatenFromFormToObj()
        oPR.DatenSpeichernInDB(CStr(AenderArt))

        Result = AenderArt
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns False at the first failed rule, after class_Fehler has marked the control. It reads
    ''' the pickers' Value directly, not their Tags.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim bStatus As Boolean = False
        With New Validierung
            ' Pruefe_Text returns a non-empty text on failure; the name is required and must be 1
            ' to 50 characters long.
            If .Pruefe_Text(txt_Projekt, True, 1, 50) <> "" Then Exit Function
            If Teilprojekt = True Then
                If dat_Start.Value.Date < oPRH.Start.Date Then
                    class_Fehler.Validierungsfehler(dat_Start, CByte(1), "Start", "darf nicht vor Start des Hauptprojektes liegen")
                    Exit Function
                End If
                If Dat_Ende.Value.Date < dat_Start.Value.Date Then
                    class_Fehler.Validierungsfehler(Dat_Ende, CByte(1), "Ende", "darf nicht vor dem Start liegen")
                    Exit Function
                End If
                ' Unlike the start check, the parent end is not cut to its date. If oPRH.Ende
                ' carries a time of day, an end on that same day still passes, because the picker
                ' date is midnight.
                If Dat_Ende.Value.Date > oPRH.Ende Then
                    class_Fehler.Validierungsfehler(Dat_Ende, CByte(1), "Ende", "darf nicht nach dem Ende des Hauptprojektes liegen")
                    Exit Function
                End If

            Else
                If Dat_Ende.Value.Date < dat_Start.Value.Date Then
                    class_Fehler.Validierungsfehler(Dat_Ende, CByte(1), "Ende", "darf nicht vor dem Start liegen")
                    Exit Function
                End If
            End If

            bStatus = True
        End With
        Return bStatus
    End Function

    ''' <summary>
    ''' Tags come from oForm.STEtoTag, or still from DatenEinlesen in delete mode. Any conversion
    ''' error is reported and swallowed, so the save goes on with oPR only partly updated.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Try
            With oPR
                .Projekt = CStr(txt_Projekt.Tag)
                .ProjektL = Form_rtfDetail.MyRichtTextBox.Rtf
                .Start = CDate(dat_Start.Tag)
                .Ende = CDate(Dat_Ende.Tag)
                .Zielsetzung = Form_rtfZiel.MyRichtTextBox.Rtf
                .idProjektUeber = ID_Hauptprojekt
                .erledigt = CBool(chk_erledigt.Tag)
            End With
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Projekt > DatenFromFormToObj")
        End Try

    End Sub

    ''' <summary>
    ''' Closes without saving; Result "c" tells the caller nothing changed.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Close()
    End Sub

    Private Sub But_infoKurzbezeichnung_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Simulates an F1 key press so that the form's F1 help handling runs.
        SendKeys.Send("{F1}")
    End Sub

End Class
