Public Class Form_Jahrestag
    Private ID As System.Guid
    Private Aenderart As String
    Private oForm As New Class_Fenster(Me)
    Private oJT As New cJahrestage
    Private Result As String
    Private id_Adresse As System.Guid

    ''' <summary>
    ''' "c" after Abbrechen, otherwise the change kind letter set in ENDE. It stays Nothing if the
    ''' dialog is closed any other way.
    ''' </summary>
    Public ReadOnly Property get_result() As String
        Get
            Return Result
        End Get
    End Property

    Public Sub Aufruf( _
         ByVal ID_ As System.Guid, _
         ByVal AenderArt_ As Char)

        Me.ID = ID_
        Me.Aenderart = AenderArt_
        Start()
    End Sub
    Private Sub Start()

        oForm.FormStarten()
        StartValidierung()
        DatenEinlesen()

        'Aenderart = "ä-> ändern"
        '           = "a-> Display"
        '           = "l-> LÖSCHEN"
        '           = "n-> neu anlegen"
        If Aenderart = "ä" Then Me.Text = Me.Text & " ändern"
        If Aenderart = "a" Then Me.Text = Me.Text & " anzeigen"
        If Aenderart = "l" Then Me.Text = Me.Text & " LÖSCHEN"
        If Aenderart = "n" Then Me.Text = Me.Text & " neu anlegen"

        If Aenderart <> "n" Then 'n weil bei komplett neuem Ticket noch kein Eintrag vorhanden ist.
        End If

        If Aenderart = "n" Then

            ' Index 0 makes a new entry a Geburtstag by default.
            comsArt.SelectedIndex = 0

            but_Loeschen.Visible = False

        End If

        If Aenderart = "l" Then
            'bei Löschung die ganzen buttons nicht zeigen
            but_Loeschen.Visible = False
            'dafür die Loeschfrage zeigen
            lbl_Loeschfrage.Visible = True

            oForm.ControlsSperren()

            'wenn Loeschung, dann onload der focus auf but_Abbruch setzen und dann Abbruchbutton darüber das Formular schließen.
            Me.ActiveControl = but_Abbrechen
        End If
        If Aenderart = "a" Then
            but_Loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren()
        End If

        If Aenderart = "ä" Then
        End If

        ' Blocks until the form is closed, so Aufruf returns only once the dialog is done and
        ' get_result can be read.
        Me.ShowDialog()
    End Sub
    Private Sub StartValidierung()
        txt_Name.MaxLength = 50
        comsArt.MaxLength = 50
    End Sub

    Private Sub DatenEinlesen()
        ' A new entry has no row yet to read.
        If Aenderart = "n" Then
            Exit Sub
        End If
        oJT.DatenLesenAusDB(Me.ID)
        With oJT
            txt_Name.Tag = .Name
            comsArt.Tag = .Art
            dat_Datum.Tag = .Datum
            Me.id_Adresse = .Adresse
        End With

        oForm.TagToSTE()

    End Sub

    Private Sub but_Adressen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Adressen.Click
        Dim oFormAdr As New Form_Adressen
        oFormAdr.Height = 420
        oFormAdr.Aufruf_AlsAuswahlListe()
        If oFormAdr.Get_Result = "ok" Then
            Me.id_Adresse = oFormAdr.Get_ResultID
            Me.txt_Name.Text = oFormAdr.get_resultname


            'wenn adresseinformationen übertragen werden,
            'dann immer den geburtstag nutzen!
            ' es sei denn es wird ein jahrestag gebraucht!

            Dim sql As String = "SELECT dat_gebDat From Adressen WHERE ID={Guid {" & Me.id_Adresse.ToString & "}}"
            Dim oVal As Object = Class_DBCmd.DB_Scalar(sql, oDB.Conn)

            ' A birth date from the chosen contact becomes the date and sets the kind to
            ' Geburtstag.
            If oVal IsNot Nothing And IsDBNull(oVal) = False Then
                If IsDate(oVal) = True Then
                    Me.dat_Datum.Tag = CDate(oVal)
                    Me.dat_Datum.Value = CDate(oVal)
                    Me.comsArt.Text = "Geburtstag"
                Else
                    dat_Datum.Tag = Date.MinValue 'aufgrund validierung ist dies nötig, wg. schliessen der form über xbutton
                End If
            Else
                Me.dat_Datum.Tag = Date.MinValue 'aufgrund validierung ist dies nötig, wg. schliessen der form über xbutton
            End If

        End If
        oFormAdr.Close()
        oFormAdr.Dispose()

    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ENDE()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim ret As DialogResult

        ret = MessageBox.Show("Wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If ret = DialogResult.No Then 'Abbruch gedrückt
            Exit Sub
        End If
        Aenderart = "l"
        ENDE()
    End Sub

    ''' <summary>
    ''' Saves in the mode held in Aenderart. The record and its calendar entries share one
    ''' transaction, so either both are stored or neither is.
    ''' </summary>
    Private Sub ENDE()

        ' Deleting skips validation and keeps the Tag values loaded by DatenEinlesen. Otherwise
        ' STEtoTag must run before validation and saving, because DatenFromFormToObj reads the Tag
        ' values, not the control text.
        If Aenderart <> "l" Then
            'Prüfen ob eingegebene Werte korrekt sind
            oForm.STEtoTag()
            If Me.Validierung = False Then Exit Sub
        End If

        oDB.Conn.Open()
        Dim oTrans As System.Data.OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            Me.DatenFromFormToObj()

            Call oJT.DatenSpeichernInDB(Me.Aenderart, oTrans)
            Dim oJahrestageClass As New Class_Jahrestage
            oJahrestageClass.JahrestageInTabelleAufTermSchreiben(oJT.ID, Me.Aenderart, oJT.Adresse, oJT.Datum, oJT.Name, oJT.Art, oTrans)
            oJahrestageClass = Nothing

            oTrans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
        Catch ex As Exception
            oTrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            class_Fehler.Fehler(ex, "Form_Termin > ENDE oder JahrestageInTabelleAufTermSchreiben")
            Exit Sub
        End Try

        Me.Result = Aenderart
        oJT = Nothing

        Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)
    End Sub
    Private Function Validierung() As Boolean
        Dim erg As Boolean = False
        Dim oValidier As New Validierung
        ' A non-empty message means the check failed, and erg is still False then. The limit of 50
        ' matches the MaxLength set in StartValidierung.
        If oValidier.Pruefe_Text(txt_Name, True, 1, 50) <> "" Then Exit Function
        If oValidier.Pruefe_Text(comsArt, True, 1, 50) <> "" Then Exit Function
        oValidier = Nothing
        erg = True
        Return erg
    End Function
    Private Sub DatenFromFormToObj()

        Try
            With oJT
                .Name = txt_Name.Tag
                .Datum = dat_Datum.Tag
                .Adresse = Me.id_Adresse
                .Art = comsArt.Tag
            End With
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Jahrestag > DatenFromFormToObj")
        End Try
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Me.Result = "c"
        Me.Close() 'Mono gibt die übrigen Fenster nach ShowDialog nur beim Schließen frei (Hide: gesperrt)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' F1 opens the "jahrestage.htm" topic through HelpProvider1.
        SendKeys.Send("{F1}")
    End Sub
End Class
