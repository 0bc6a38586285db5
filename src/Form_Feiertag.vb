''' <summary>
''' Dialog for creating, editing, viewing or deleting one holiday record and the federal states it
''' applies to. Aufruf sets the mode, fills the state list, loads the record and then blocks in
''' ShowDialog. Field values travel through each control's Tag: DatenEinlesen fills the Tags before
''' TagToSTE, and ENDE calls STEtoTag before DatenFromFormToObj copies the Tags into oFT. ENDE
''' writes the holiday and its BuLaFT state links in one transaction, and the caller reads the
''' outcome from Get_Result.
''' </summary>
Public Class Form_Feiertag
    Public ID As System.Guid
    ''' <summary>
    ''' Stays "c" unless ENDE saves successfully, so closing the window any other way also reports
    ''' cancel.
    ''' </summary>
    Private Result As Char = "c"
    Private AenderArt As Char
    Private oForm As New Class_Fenster(Me)
    Private oFT As New cFeiertage
    Private NichtLoeschbar As Boolean
    Private Geaendert As Boolean
    ''' <summary>
    ''' True while Aufruf sets up the controls, so the programmatic change to comiLand does not
    ''' reload the state list early.
    ''' </summary>
    Private Start As Boolean = True
    ''' <summary>
    ''' Liefert das Ergebniss bei nichtmodalem Formular
    ''' r=Rücksprung mit Ok
    ''' c=Cancel
    ''' </summary>
    Public ReadOnly Property Get_Result() As Char
        Get
            ' After a successful save this holds the mode the save ran in, for example "ä" or "l";
            ' otherwise it holds "c".
            Return Result
        End Get
    End Property
    ''' <summary>
    '''  Standartaufruf für dieses Formular
    ''' </summary>
    ''' <param name="ID_">ID des Feiertages</param>
    ''' <param name="AenderArt_">&ldquo;n&rdquo;=neu anlegen;  &ldquo;l&rdquo;=löschen;  &ldquo;ä&rdquo;=ändern; &ldquo;a&rdquo;=anzeigen</param>
    Public Sub Aufruf(ByVal ID_ As System.Guid, ByVal AenderArt_ As Char)
        ID = ID_
        AenderArt = AenderArt_
        ' FormStarten runs first so that the control setup below applies to a prepared form.
        oForm.FormStarten()
        StartValidierung()
        Listen_Laden()

        DatenEinlesen()
        If AenderArt = "ä" Then
            Me.Text += " ändern"
        End If
        If AenderArt = "a" Then
            Me.Text += " anzeigen"
        End If
        If AenderArt = "l" Then
            Me.Text += " LÖSCHEN"
        End If
        If AenderArt = "n" Then
            Me.Text += " neu anlegen"
        End If
        ' A new holiday starts as a fixed date; the computed type is disabled, so it cannot be
        ' chosen here.
        If AenderArt = "n" Then
            but_loeschen.Visible = False
            rad_Tag.Checked = True
            rad_Rechnen.Enabled = False

        End If
        ' Delete mode locks the inputs and puts focus on Abbrechen, so Enter does not confirm the
        ' deletion by accident.
        If AenderArt = "l" Then
            but_loeschen.Visible = False
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren()
            Me.ActiveControl = but_Abbrechen
        End If
        If AenderArt = "a" Or AenderArt = "aä" Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren()
        End If
        ' From here on, a change of comiLand reloads the states.
        Start = False
        ' Blocks until ENDE or but_Abbrechen closes the form; the caller then reads Get_Result.
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Combos und Listviews mit Daten füllen
    ''' </summary>
    Private Sub Listen_Laden()
        LiV_BL.CheckBoxes = True

        ' The index is set before loading because Bundeslaender_Laden builds its filter from it:
        ' index 0 loads all rows, and index 1 loads rows with int_Land=1.
        comiLand.SelectedIndex = 1
        comiLand.Enabled = False
        Bundeslaender_Laden()
    End Sub
    ''' <summary>
    ''' Bundesländer Listview mit Daten füllen
    ''' </summary>
    Private Sub Bundeslaender_Laden()
        LiV_BL.Items.Clear()
        Dim SQL As String
        If comiLand.SelectedIndex = 0 Then
            SQL = "SELECT ID, txt_Bundesland FROM Bundeslaender"
        Else
            SQL = "SELECT ID, txt_Bundesland FROM Bundeslaender" & _
            " Where int_Land=" & comiLand.SelectedIndex.ToString
        End If
        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Try
            ' Opens the connection only if needed, but the Finally block closes it even if it was
            ' already open.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader()
            Using (reader)
                Dim LiVi As ListViewItem
                While reader.Read()
                    LiVi = LiV_BL.Items.Add(reader("txt_Bundesland"))
                    ' The row ID is kept in Tag so that later steps can match and save states by
                    ' key instead of by display text.
                    LiVi.Tag = reader("ID")

                End While
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub


    Private Sub StartValidierung()
        ' Keeps typing within the same 50-character limit that Validierung checks.
        txt_Feiertag.MaxLength = 50

    End Sub
    Private Sub DatenEinlesen()
        oFT.DatenLesenAusDB(ID)
        ' In new mode the record is still read by ID, but none of its values are copied to the
        ' controls.
        If AenderArt = "n" Then
        Else
            With oFT
                Select Case .BerechnungsArt
                    Case 1
                        rad_Tag.Checked = True
                        rad_Rechnen.Enabled = False
                        numiTageNachOstern.Enabled = False
                    Case 2
                        rad_Ostern.Checked = True
                        rad_Rechnen.Enabled = False
                        txttTagImJahr.Enabled = False
                    ' Computed holidays cannot switch type: all three radios and both value inputs
                    ' are locked.
                    Case 3
                        rad_Rechnen.Checked = True
                        rad_Ostern.Enabled = False
                        rad_Tag.Enabled = False
                        rad_Rechnen.Enabled = False
                        txttTagImJahr.Enabled = False
                        numiTageNachOstern.Enabled = False
                End Select
                txttTagImJahr.Tag = .TagImJahr
                numiTageNachOstern.Tag = .TageNachOstern

                txt_Feiertag.Tag = .Feiertag
                chk_aktiv.Tag = .aktiv
                chk_arbeitsfrei.Tag = .arbeitsfrei
                NichtLoeschbar = .unloeschbar
                Dat_GueltigAb.Tag = .gueltigAb
                Dat_gueltigBis.Tag = .gueltigBis

                Geaendert = .geaendert
            End With
            ' Must run after all Tags are set, because TagToSTE is the step that turns the staged
            ' Tag values into visible control contents.
            oForm.TagToSTE()
            ' Runs after the list is filled, because it can only check items that already exist.
            Bundeslaender_Checked_einlesen()
        End If
    End Sub
    Private Sub Bundeslaender_Checked_einlesen()
        Dim Tab As New Class_DBTabelleZumAnzeigen("BuLaFT", oDB.Conn)
        Tab.DT_aus_DB_fuellen("Select * From BuLaFT where ID__Feiertag = {Guid {" & ID.ToString & "}}")
        For Each dr As DataRow In Tab.Get_DT.Rows
            For Each LiVi As ListViewItem In LiV_BL.Items
                ' Tag and the column are both Object, so this compares values at run time; after
                ' the first match the inner loop stops.
                If LiVi.Tag = dr("ID__Bundesland") Then
                    LiVi.Checked = True
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub but_allewaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_allewaehlen.Click
        For Each LiVi As ListViewItem In LiV_BL.Items
            LiVi.Checked = True
        Next
    End Sub

    Private Sub but_abwaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abwaehlen.Click
        For Each LiVi As ListViewItem In LiV_BL.Items
            LiVi.Checked = False
        Next
    End Sub

    Private Sub comiLand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiLand.SelectedIndexChanged
        If Start Then Exit Sub
        Bundeslaender_Laden()
        Bundeslaender_Checked_einlesen()
    End Sub

    ''' <summary>
    ''' Handles both radios, so the input for the chosen type is enabled and the other is disabled;
    ''' rad_Rechnen has no handler here.
    ''' </summary>
    Private Sub rad_Tag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Ostern.CheckedChanged, rad_Tag.CheckedChanged
        If rad_Tag.Checked Then
            numiTageNachOstern.Enabled = False
            txttTagImJahr.Enabled = True
        End If
        If rad_Ostern.Checked Then
            numiTageNachOstern.Enabled = True
            txttTagImJahr.Enabled = False
        End If
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The delete button goes through the same deletability check and confirmation as opening
        ' in "l" mode. After No the mode is what it was before.
        Dim AenderArtAlt As Char = AenderArt
        AenderArt = "l"
        ENDE()
        ' If ENDE refused the deletion it has already switched to "ä", so this restore does not
        ' run and the form stays in edit mode.
        If AenderArt = "l" Then AenderArt = AenderArtAlt
    End Sub
    ''' <summary>
    ''' Das Formular mit OK verlassen
    ''' </summary>
    Private Sub ENDE()
        If AenderArt = "l" Then
            ' Records marked as not deletable, and computed holidays (type 3), are never deleted;
            ' instead the form switches to edit mode with the state group disabled.
            If NichtLoeschbar Or oFT.BerechnungsArt = 3 Then
                MessageBox.Show("Dieser Feiertag darf nicht gelöscht werden. " & _
                    "Deaktivieren Sie ggf. den Feiertag (""Aktiv"")", "Vertragspartner löschen", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                AenderArt = "ä"
                oForm.ControlsOeffnen()
                Me.Text = "Feiertag ändern"
                lbl_Loeschfrage.Visible = False
                GroupBox1.Enabled = False
                but_loeschen.Visible = False
                Exit Sub
            End If
            Dim result As DialogResult = MessageBox.Show( _
                "Feiertag wirklich löschen?", _
                "Löschen", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Exclamation)

            If result = DialogResult.No Then
                'Abbrechen
                Exit Sub
            End If
        End If
        ' Deletion skips reading and validating the inputs, because only the deletion flag is
        ' written.
        If AenderArt <> "l" Then
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
        End If
        DatenFromFormToObj()
        Dim trans As OleDb.OleDbTransaction
        ' Open is called directly, so the connection must be closed at this point; the list
        ' loaders close it after each use.
        oDB.Conn.Open()
        trans = oDB.Conn.BeginTransaction()
        Try
            If AenderArt = "l" Then
                ' A deletion is saved as a change of the record, with geloescht set by
                ' DatenFromFormToObj.
                oFT.DatenSpeichernInDB("ä", trans)
            Else
                oFT.DatenSpeichernInDB(AenderArt, trans)
            End If
            ' All state links are removed first and then rebuilt from the checked items, so
            ' unchecked states disappear; in delete mode none are rebuilt.
            Dim i As Integer = Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM BuLaFT WHERE ID__Feiertag ={Guid {" & ID.ToString & "}}", oDB.Conn, trans)
            If AenderArt <> "l" Then
                For Each LiVi As ListViewItem In LiV_BL.Items
                    If LiVi.Checked Then
                        i = Class_DBCmd.db_ExecuteNonQuery("INSERT INTO BuLaFT" & _
                        " (ID__Feiertag, ID__BundesLand) VALUES ({" & _
                        oFT.ID.ToString & "}, {" & _
                        LiVi.Tag.ToString & "})", _
                         oDB.Conn, trans)
                    End If
                Next
            End If

            trans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Feiertag > ENDE")
            trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Exit Sub
        End Try
        Result = AenderArt
        oFT = Nothing
        Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)

    End Sub
    Private Function Validierung() As Boolean

        Dim back As Boolean = False
        Dim oV As New Validierung
        ' Each check returns an empty string when the input is valid; any other text ends the
        ' function with its default False. The date check is passed whether the fixed-date type is
        ' selected.
        If oV.Pruefe_TTMMJJJJ(txttTagImJahr, rad_Tag.Checked) <> "" Then Exit Function
        If oV.Pruefe_Text(txt_Feiertag, True, 1, 50) <> "" Then Exit Function
        oV = Nothing
        back = True
        Return back
    End Function
    Private Sub DatenFromFormToObj()
        Try
            With oFT
                If AenderArt = "l" Then
                    .geloescht = True
                    .geaendert = True
                Else
                    ' The radios are exclusive; if none is checked, BerechnungsArt keeps the value
                    ' read from the database.
                    If rad_Tag.Checked Then .BerechnungsArt = 1
                    If rad_Ostern.Checked Then .BerechnungsArt = 2
                    If rad_Rechnen.Checked Then .BerechnungsArt = 3
                    ' Only the field for the chosen type is stored. For example, type 2 with a Tag
                    ' of 3 gives TageNachOstern=3 and a TagImJahr of Nothing, while type 1 sets
                    ' TageNachOstern to Integer.MinValue.
                    If .BerechnungsArt = 1 Then
                        .TagImJahr = CDate(txttTagImJahr.Tag)
                    Else
                        .TagImJahr = Nothing
                    End If
                    If .BerechnungsArt = 2 Then
                        .TageNachOstern = CInt(numiTageNachOstern.Tag)
                    Else
                        .TageNachOstern = Integer.MinValue
                    End If

                    .Feiertag = CStr(txt_Feiertag.Tag)
                    .aktiv = CBool(chk_aktiv.Tag)
                    .arbeitsfrei = CBool(chk_arbeitsfrei.Tag)
                    ' The flag is carried over unchanged from loading; the form has no control
                    ' that sets it.
                    .unloeschbar = NichtLoeschbar
                    .gueltigAb = CDate(Dat_GueltigAb.Tag)
                    .gueltigBis = CDate(Dat_gueltigBis.Tag)

                    .geaendert = True
                End If
            End With
        Catch ex As Exception
            ' The error is only reported and does not stop ENDE, which then saves whatever values
            ' were copied before the failure.
            class_Fehler.Fehler(ex, "Form_Feiertag > DatenFromFormToObj")
        End Try
    End Sub
    ''' <summary>
    ''' Das Formular ohne Speichern verlassen
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Nothing is written; Aufruf returns and Get_Result reports cancel.
        Result = "c"
        Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)
    End Sub

End Class
