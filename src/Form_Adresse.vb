''' <summary>
''' A modal dialog for viewing, creating, changing or deleting one address, optionally tied to a
''' birthday anniversary that is mirrored into a calendar. Aufruf sets the mode (AenderArt), fills
''' the lists, loads the record and shows the dialog; the caller then reads Result and ID. Values
''' travel through the controls' Tag properties: DatenEinlesen fills the Tags and oForm.TagToSTE
''' shows them, while ENDE calls oForm.STEtoTag and DatenFromFormToObj copies the Tags into oADR for
''' saving. Jahrestag_bei_Start and Geburtstag_bei_Start are read at load time so that ENDE can tell
''' whether the anniversary must be inserted, deleted or re-dated.
''' </summary>
Public Class Form_Adresse


    ''' <summary>
    ''' Returned to the caller: the mode that was completed ("n", "ä" or "l"), or "c" when the
    ''' dialog was cancelled or closed without ENDE.
    ''' </summary>
    Public Result As Char = "c"c
    ''' <summary>
    ''' Input for existing records; in mode "n" ENDE overwrites it with the ID assigned by the save.
    ''' </summary>
    Public ID As Guid
    ''' <summary>
    ''' Mode character: "n" new, "ä" change, "a" display, "l" delete; the change-mode and delete
    ''' buttons can switch it while the dialog is open.
    ''' </summary>
    Private AenderArt As Char
    Dim oForm As New Class_Fenster(Me)
    Dim oADR As New cAdressen
    Dim IDPartner As Guid
    ''' <summary>
    ''' Address group names shown in comxGruppe, either from the caller or from the Daten table.
    ''' </summary>
    Dim AdrKats(4) As String
    ''' <summary>
    ''' Whether an anniversary existed at load time; ENDE compares the checkbox against it to decide
    ''' whether to insert or delete.
    ''' </summary>
    Dim Jahrestag_bei_Start As Boolean = False
    Dim Geburtstag_bei_Start As Date


    ''' <summary>
    ''' Order matters: the combos are filled before any value is set, and ShowDialog comes last, so
    ''' the call blocks until the form closes and Result and ID are final on return.
    ''' </summary>
    Public Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As Char, ByVal _AdrKats() As String, ByVal Kat As String)

        ID = ID_
        AenderArt = AenderArt_
        AdrKats = _AdrKats

        oForm.FormStarten()
        StartValidierung()


        Listen_Laden()

        'Kategorie in Combobox übertragen
        If AenderArt = "n" And Kat <> "" And comxGruppe.Items.Count > 0 Then
            Try
                ' Setting Text to a name that is not in the list raises nothing useful here, so
                ' any exception is ignored and the first entry stays selected.
                comxGruppe.Text = Kat
            Catch ex As Exception
            End Try
        End If

        DatenEinlesen()

        'Text für die Änderungsart anpassen
        If AenderArt = "ä" Then Me.Text = Me.Text & " ändern"
        If AenderArt = "a" Then Me.Text = Me.Text & " anzeigen"
        If AenderArt = "l" Then Me.Text = Me.Text & " LÖSCHEN"
        If AenderArt = "n" Then Me.Text = Me.Text & " neu anlegen"


        If AenderArt = "n" Then
            but_Loeschen.Visible = False
            But_Aenderungsmodus.Visible = False
        End If

        ' Delete mode opens as a confirmation view: all fields locked, only the question label and
        ' the buttons for confirming or cancelling remain in use.
        If AenderArt = "l" Then
            but_Loeschen.Visible = False
            But_Aenderungsmodus.Visible = False
            but_Briefadresse.Visible = False
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren()
            ' Focus starts on Abbrechen so that the first keystroke does not confirm the deletion.
            Me.ActiveControl = but_Abbrechen
        End If

        ' Display mode hides OK and locks the controls; only the change-mode button can unlock
        ' them.
        If AenderArt = "a" Or AenderArt = "aä" Then
            but_Loeschen.Visible = False
            but_OK.Visible = False
            But_Aenderungsmodus.Visible = True
            oForm.ControlsSperren()
        End If

        If AenderArt = "ä" Then
            But_Aenderungsmodus.Visible = False
        End If


        Me.ShowDialog()

    End Sub

    Private Sub Form_Adresse_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' Fills the salutation combo from the list table and the group combo from AdrKats.
    ''' </summary>
    Private Sub Listen_Laden()

        Dim oCls As New cListen

        oCls.FuellenAusDB()

        oCls.ComboFuellen_Listen(com_Anrede, "Anrede", True)


        oCls = Nothing

        'Adresskategorien bei Bedarf einlesen
        If AdrKats Is Nothing Then
            ' Used only when the caller passes no categories. Row 23 of Daten holds them as one
            ' "|"-separated string, e.g. "A|B|C" gives A, B and C in that order.
            Dim oADR As Object = DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=23", oDB.Conn)
            ' Nothing means no row was found; AdrKats then stays Nothing and is padded to five
            ' empty entries below.
            If Not oADR Is Nothing Then
                Dim sAdrKats As String = oADR.ToString
                AdrKats = sAdrKats.Split("|"c)
            End If
        End If
        ' Five groups, as in the address list: missing or unnamed ones become empty entries.
        If AdrKats Is Nothing OrElse AdrKats.Length < 5 Then ReDim Preserve AdrKats(4)
        ' ReDim leaves the new slots as Nothing, so they become "" here; e.g. "A|B" yields A, B
        ' and three empty groups. More than five names are kept in full.
        comxGruppe.Items.AddRange(Array.ConvertAll(AdrKats, Function(s) If(s, "")))
        If comxGruppe.Items.Count > 0 Then comxGruppe.SelectedIndex = 0

    End Sub

    Private Sub StartValidierung()

    End Sub


    ''' <summary>
    ''' New records have nothing to load; every other mode reads the record by ID and stores each
    ''' field in the matching control's Tag before TagToSTE displays it.
    ''' </summary>
    Private Sub DatenEinlesen()


        If AenderArt = "n" Then
            Exit Sub
        End If

        oADR.DatenLesenAusDB(ID)

        With oADR
            com_Anrede.Tag = .Anrede
            com_Titel.Tag = .Titel
            txt_Name.Tag = .Name
            txt_Vorname.Tag = .Vorname
            txt_Beruf.Tag = .Beruf
            txt_Zusatz.Tag = .Zusatz
            txt_Strasse.Tag = .Strasse
            txt_PLZ.Tag = .PLZ
            txt_Ort.Tag = .Ort
            txt_Land.Tag = .Land
            txt_Telefon.Tag = .Telefon
            txt_Telefon2.Tag = .Telefon2
            txt_Handy.Tag = .Handy
            txt_Telefax.Tag = .Telefax
            txt_eMail.Tag = .eMail
            txt_Url.Tag = .URL
            txt_Memo.Tag = .Memo
            dat_GebDat.Tag = .GebDat
            ' The birthday at load time is kept so that ENDE only rewrites the anniversary when
            ' the date really changed.
            Geburtstag_bei_Start = .GebDat
            txt_Partner.Tag = ""
            comxGruppe.Tag = .Gruppe
        End With

        oForm.TagToSTE()

        'Prüfen, ob für den Geburtstag ein Jahrestag existiert
        Dim oJahr As Object = DB_Scalar("SELECT ID FROM Jahrestage WHERE ID__Adresse={Guid {" & ID.ToString & "}}", oDB.Conn)
        If IsNothing(oJahr) Then
            chk_Jahrestag.Checked = False
            Jahrestag_bei_Start = False
        Else
            chk_Jahrestag.Checked = True
            Jahrestag_bei_Start = True
        End If


    End Sub

    ''' <summary>
    ''' Switches a display dialog into change mode in place: ENDE will then save with "ä", and the
    ''' title is replaced instead of extended.
    ''' </summary>
    Private Sub But_Aenderungsmodus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Aenderungsmodus.Click
        AenderArt = "ä"c
        But_Aenderungsmodus.Visible = False
        but_Loeschen.Visible = True
        oForm.ControlsOeffnen()
        but_OK.Visible = True
        Me.Text = " Adresse ändern"
    End Sub


    Private Sub but_eMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_eMail.Click
        Starten("mailto:" & txt_eMail.Text)
    End Sub

    Private Sub but_Url_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Url.Click


        ' A blank URL does nothing; any error from Starten is shown as a message instead of
        ' closing the form.
        If Trim(txt_Url.Text) = "" Then
            Exit Sub
        End If


        Try
            Starten(txt_Url.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub txt_Url_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim neuUrl As String = ""

        If txt_Url.Text.StartsWith("www") Then
            neuUrl = "http://" & txt_Url.Text

        ElseIf txt_Url.Text.StartsWith("http://") Then
            neuUrl = txt_Url.Text

        ElseIf txt_Url.Text.StartsWith("https://") Then
            neuUrl = txt_Url.Text

        ElseIf Trim(txt_Url.Text) <> "" Then
            neuUrl = "http://www." & txt_Url.Text

        End If

        txt_Url.Text = neuUrl

    End Sub


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub

    ''' <summary>
    ''' Saves the record, keeps the birthday anniversary and its calendar entry in step, sets Result
    ''' and closes. Every path out of this method except a failed validation closes the form.
    ''' </summary>
    Private Sub ENDE()

        'Werte sichern
        If AenderArt <> "l" Then

            'Tag-Eigenschaft der STE in Tag-Eigenschaft des Klassen-Objekts übertragen
            oForm.STEtoTag()

            ' A failed check leaves the form open and saves nothing; in mode "l" there is no
            ' check, and the Tags still hold the values loaded by DatenEinlesen.
            If Not Validierung() Then Exit Sub
        End If

        DatenFromFormToObj()

        ' The address is saved before any anniversary work, because a new record only has its
        ' final oADR.ID after this call.
        oADR.DatenSpeichernInDB(AenderArt)

        'Prüfen, ob ein neuer Jahrestag für den Geburtstag erzeugt/gelöscht werden muss
        If AenderArt <> "l" Then

            ' Only a change of the checkbox since loading inserts or deletes an anniversary; an
            ' unchanged checkbox falls through to the date check below.
            If chk_Jahrestag.Checked <> Jahrestag_bei_Start Then

                'Jahrestag einfügen
                If chk_Jahrestag.Checked = True Then

                    Dim oJT As New cJahrestage
                    With oJT
                        .Adresse = oADR.ID
                        .Art = "Geburtstag"
                        ' Trim drops the joining space when one part is empty, e.g. "" and "Berg"
                        ' give "Berg"; Mid then cuts the name to at most 50 characters.
                        .Name = Mid(Trim(txt_Vorname.Text & " " & txt_Name.Text), 1, 50)
                        .Datum = dat_GebDat.Value


                        .DatenSpeichernInDB("n")



                    End With

                    Dim oKlase As New Class_Jahrestage
                    ' oJT.ID is read after its own save, so the calendar gets the ID of the row
                    ' just inserted.
                    oKlase.JahrestageInTabelleAufTermSchreiben(oJT.ID, "n", oADR.ID, oJT.Datum, oJT.Name, oJT.Art, Nothing)
                    oKlase = Nothing


                    Dim obj As New Form_Kurzhinweis
                    obj.Aufruf("Geburtstage im Kalender eingetragen", 1)

                 Else '---Geburtstag soll nicht als Jahrestag im Kalender stehen
                    Dim oJahr As Object = DB_Scalar("SELECT ID FROM Jahrestage WHERE ID__Adresse={Guid {" & oADR.ID.ToString & "}}", oDB.Conn)
                    If Not oJahr Is Nothing Then
                        Dim Anzahl As Integer = db_ExecuteNonQuery("DELETE * FROM Jahrestage WHERE ID__Adresse={Guid {" & oADR.ID.ToString & "}}", oDB.Conn)
                        ' The calendar is updated and the notice shown only when exactly one
                        ' anniversary row was removed.
                        If Anzahl = 1 Then

                            Dim oKlase As New Class_Jahrestage
                            oKlase.JahrestageInTabelleAufTermSchreiben(CType(oJahr, Guid), "l", oADR.ID, Nothing, "", "Geburtstag", Nothing)
                            oKlase = Nothing

                            '-- Kurzhinweis anzeigen
                            Dim obj As New Form_Kurzhinweis
                            obj.Aufruf("Geburtstage im Kalender gelöscht", 1)

                        End If
                    End If

                End If
            Else 'Änderung des Geburtstages überprüfen...
                If Jahrestag_bei_Start = True Then

                    ' The comparison is with the date captured at load time, so re-saving an
                    ' unchanged birthday touches neither the table nor the calendar.
                    If dat_GebDat.Value <> Geburtstag_bei_Start Then
                        Dim oJahr As Object = DB_Scalar("SELECT ID FROM Jahrestage WHERE ID__Adresse={Guid {" & oADR.ID.ToString & "}}", oDB.Conn)
                        If Not oJahr Is Nothing Then
                            Dim Anzahl As Integer = db_ExecuteNonQuery("UPDATE Jahrestage SET dat_datum=" & DatumInSQL(oADR.GebDat) & " WHERE ID={Guid {" & CType(oJahr, Guid).ToString & "}}", oDB.Conn)

                            If Anzahl > 0 Then

                                Dim oKlase As New Class_Jahrestage
                                oKlase.JahrestageInTabelleAufTermSchreiben(CType(oJahr, Guid), "ä", oADR.ID, oADR.GebDat, Mid(Trim(txt_Vorname.Text & " " & txt_Name.Text), 1, 50), "Geburtstag", Nothing)
                                oKlase = Nothing


                            
                                '-- Kurzhinweis anzeigen
                                Dim obj As New Form_Kurzhinweis
                                obj.Aufruf("Geburtstage im Kalender geändert", 1)

                            End If
                        End If
                    End If
                End If


            End If

        End If

        ' Deleting an address also removes its birthday anniversary and the matching calendar
        ' entry.
        If AenderArt = "l" Then
            Dim oJahr As Object = DB_Scalar("SELECT ID FROM Jahrestage WHERE ID__Adresse={Guid {" & oADR.ID.ToString & "}}", oDB.Conn)
            If Not oJahr Is Nothing Then
                Dim Anzahl As Integer = db_ExecuteNonQuery("DELETE * FROM Jahrestage WHERE ID__Adresse={Guid {" & oADR.ID.ToString & "}}", oDB.Conn)
                If Anzahl = 1 Then

                    Dim oKlase As New Class_Jahrestage
                    oKlase.JahrestageInTabelleAufTermSchreiben(CType(oJahr, Guid), "l", oADR.ID, Nothing, "", "Geburtstag", Nothing)
                    oKlase = Nothing

                    '-- Kurzhinweis anzeigen
                    Dim obj As New Form_Kurzhinweis
                    obj.Aufruf("Geburtstage im Kalender gelöscht", 1)

                End If
            End If
        End If

        ' Result reports the final mode, which may differ from the one passed to Aufruf after the
        ' change-mode or delete button was used.
        Result = AenderArt

        If AenderArt = "n" Then
            ID = oADR.ID
        End If
        oADR = Nothing

        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks first. On Yes the address is deleted through ENDE in mode "l", which also removes its
    ''' birthday entry. On No the mode stays as it was.
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim obj As DialogResult

        obj = MessageBox.Show("Adresse wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

        If obj = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        Else

            AenderArt = "l"c
            ENDE()


        End If

    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first one for which Pruefe_Text returns
    ''' a non-empty string; only txt_Name is called with True.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim okay As Boolean = False
        Dim oVal As New Validierung

        If oVal.Pruefe_Text(com_Anrede, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(com_Titel, False, 0, 30) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Name, True, 2, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Vorname, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Zusatz, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Strasse, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_PLZ, False, 4, 5) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Ort, False, 2, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Land, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Telefon, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Telefon2, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Handy, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Telefax, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_eMail, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Url, False, 0, 50) <> "" Then Return okay
        If oVal.Pruefe_Text(txt_Memo, False, 0, 0) <> "" Then Return okay

        'Datum
        If chk_Jahrestag.Checked = True AndAlso IsDate(dat_GebDat.Value) = False Then
            Validierungsfehler(chk_Jahrestag, 1, "Jahrestag", "Bei Generierung des Geburtstages als Jahrestag muss ein Geburtsdatum erfasst werden")
            Return okay
        End If


        okay = True

        Return okay

    End Function


    ''' <summary>
    ''' Reads the Tags, not the visible text, so STEtoTag must run first. If a conversion such as
    ''' CDate or CByte fails, Fehler reports it and the properties after the failing one keep their
    ''' previous values.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
            With oADR
                .Anrede = CStr(com_Anrede.Tag)
                .Titel = CStr(com_Titel.Tag)
                .Name = CStr(txt_Name.Tag)
                .Vorname = CStr(txt_Vorname.Tag)
                .Beruf = CStr(txt_Beruf.Tag)
                .Zusatz = CStr(txt_Zusatz.Tag)
                .Strasse = CStr(txt_Strasse.Tag)
                .PLZ = CStr(txt_PLZ.Tag)
                .Ort = CStr(txt_Ort.Tag)
                .Land = CStr(txt_Land.Tag)
                .Telefon = CStr(txt_Telefon.Tag)
                .Telefon2 = CStr(txt_Telefon2.Tag)
                .Handy = CStr(txt_Handy.Tag)
                .Telefax = CStr(txt_Telefax.Tag)
                .eMail = CStr(txt_eMail.Tag)
                .URL = CStr(txt_Url.Tag)
                .Memo = CStr(txt_Memo.Tag)
                .GebDat = CDate(dat_GebDat.Tag)
                .Partner = IDPartner
                .Gruppe = CByte(comxGruppe.Tag)
            End With
        Catch ex As Exception
            Fehler(ex, "Form_Adresse > DatenFromFormToObj")
        End Try
    End Sub

    ''' <summary>
    ''' Closing without ENDE saves nothing; Result goes back to "c" even if a mode change happened
    ''' earlier.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"c
        Me.Close()
    End Sub

    Private Sub But_infoKurzbezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds a postal address from the current, possibly unsaved, text: salutation, then title,
    ''' first name and name on one line, supplement, street, postcode with town, and country, each
    ''' line ending in CR LF. Empty fields are skipped, e.g. title "" with "Anna" and "Berg" gives
    ''' "Anna Berg".
    ''' </summary>
    Private Sub but_Briefadresse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Briefadresse.Click
        Dim temp As String
        Dim Adresse As String = ""
        temp = ""

        ' Anrede
        If com_Anrede.Text <> "" Then
            Adresse = Adresse & com_Anrede.Text & Chr(13) & Chr(10)
        End If

        ' Titel
        temp = ""
        If com_Titel.Text <> "" Then
            temp = temp & com_Titel.Text & " "
        End If

        ' Vorname
        If txt_Vorname.Text <> "" Then
            temp = temp & txt_Vorname.Text & " "
        End If

        ' Name
        If txt_Name.Text <> "" Then
            temp = temp & txt_Name.Text
        End If

        If temp <> "" Then
            temp = temp & Chr(13) & Chr(10)
        End If

        If temp <> "" Then
            Adresse = Adresse & temp
        End If


        ' Zusatz
        If txt_Zusatz.Text <> "" Then
            Adresse = Adresse & txt_Zusatz.Text & Chr(13) & Chr(10)
        End If

        ' Strasse
        If txt_Strasse.Text <> "" Then
            Adresse = Adresse & txt_Strasse.Text & Chr(13) & Chr(10)
        End If

        temp = ""

        ' PLZ
        If txt_PLZ.Text <> "" Then
            temp = txt_PLZ.Text & " "
        End If

        ' Ort
        If txt_Ort.Text <> "" Then
            temp = temp & txt_Ort.Text
        End If

        If temp <> "" Then
            temp = temp & Chr(13) & Chr(10)
            Adresse = Adresse & temp
        End If

        ' Land
        If txt_Land.Text <> "" Then
            Adresse = Adresse & txt_Land.Text & Chr(13) & Chr(10)
        End If

        Adresse = Trim(Adresse)
        ' When every field is empty nothing is copied and no message appears.
        If Adresse = "" Then Exit Sub
        '.........................................................................

        Clipboard.SetDataObject(Adresse, True)
        MessageBox.Show("Folgende Adresse wurde in die Zwischenablage kopiert:" & vbCrLf & vbCrLf & Adresse, "", MessageBoxButtons.OK)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Simulates pressing F1 so that the form's usual F1 help handling runs for the control
        ' that has focus.
        SendKeys.Send("{F1}")
    End Sub
End Class
