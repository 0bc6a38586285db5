''' <summary>
''' Lets the user choose a Bundesland from the database and saves that choice when it changes. On
''' load, the combo box is filled from the Bundeslaender table, and the stored value is read from
''' row 21 of Daten and kept in BundeslandALT. On OK, the combo text is compared with that value, so
''' the update and the reloading of holidays and Ferien run only when the user picked something
''' different. The OK handler also turns off the start hint when chk_1 is checked, and the info
''' button opens a help topic.
''' </summary>
Public Class Form_Information

    ''' <summary>
    ''' Stays empty when no value is stored, so whatever entry is shown at OK counts as a change and
    ''' gets saved.
    ''' </summary>
    Private BundeslandALT As String = ""

    Private Sub Form_Information_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Alle Bundesländer in die Combo_Bundesland laden
        Dim Sql As String = "SELECT txt_Bundesland FROM Bundeslaender ORDER BY int_Land, txt_Bundesland"
        Dim OLEDBCmd As New OleDb.OleDbCommand(Sql, oDB.Conn)
        Dim oleDBReader As OleDb.OleDbDataReader = Nothing
        Try
            ' Verbindung aufbauen
            oDB.Conn.Open()
            ' Datenreader über SQL-Kommando füllen
            oleDBReader = OLEDBCmd.ExecuteReader

            While oleDBReader.Read()
                ' Rows with a null name are skipped, so the list holds only real names.
                If Not oleDBReader.IsDBNull(0) Then
                    com_Bundesland.Items.Add(oleDBReader.Item("txt_Bundesland"))
                End If
            End While

            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Form_Einstellungen > Daten_laden2")
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try
        ' The reader is closed here so this runs both after a normal read and after an error.
        If oleDBReader IsNot Nothing Then oleDBReader.Close()

        ' Daten auslesen und anzeigen
        Try
            Dim Bundesland As Object = [Class_DBCmd].DB_Scalar("SELECT txt_Text From Daten Where int_lfdNr = 21", oDB.Conn)
            If Bundesland Is Nothing OrElse IsDBNull(Bundesland) Then
                ' With no stored value, the first entry is shown; because BundeslandALT is still
                ' empty, pressing OK will save that entry.
                com_Bundesland.SelectedIndex = 0
            Else
                com_Bundesland.Text = Bundesland.ToString
                BundeslandALT = Bundesland.ToString
            End If
        Catch ex As Exception
            class_Fehler.Fehler(ex)
        End Try


    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click

        ' The setting is only ever switched to False here; leaving the box unchecked keeps its
        ' current value.
        If chk_1.Checked = True Then
            ' Hinweis nicht erneut anzeigen ...
            My.Settings.StarthinweisAnzeigen = False
        End If

        If com_Bundesland.Text <> BundeslandALT Then
            ' Single quotes are doubled so the name stays inside the SQL literal, for example O'x
            ' becomes O''x.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='" & com_Bundesland.Text.Replace("'", "''") & "' Where int_lfdNr=21", oDB.Conn)

            ' Feiertage vollständig neu einlesen
            Dim FT As New Cls_Feiertage
            FT.DatenVollstNeuEinlesenBeiBundeslandAenderung()
            FT = Nothing

            ' Ferien neu einlesen
            Dim ClFerien As New Class_Ferien
            ClFerien.FerienInKalenderlisteSchreiben()
        End If


        Me.Close()
    End Sub

    Private Sub but_infos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_infos.Click
        ' Hilfe-Datei anzeigen
        Help.ShowHelp(Me, M_Prog.HilfePfad, HelpNavigator.Topic, "ersteschritte.htm")
    End Sub

End Class
