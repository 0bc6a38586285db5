''' <summary>
''' Runs at program end and uses counters kept in the Daten table to decide whether to back up and
''' compact the Access database. Each call either advances the AnzAufrufe counter, or, once that
''' counter reaches the ReorgSaveIntervall value, resets it and runs the backup and
''' RepairAndCompactDatabase on M_Prog.oDB.
''' </summary>
Public Class Class_DB_ProgEnde


    Public Sub ProgEnde_DB_Komprimieren_Sichern()

        Dim oFi As New Class_Datei
        Dim txt_SicherungsPfad As String = ""

        Try

            Dim lngReorgSaveIntervall, lngNodbCompact, AnzAenderungen As Long
            Dim tmpLng As Long
            Dim obj As Object
            Dim txt_Pfad As String

            'Komprimieren?
            lngReorgSaveIntervall = CType(Class_DBCmd.DB_Scalar("Select lon_Zahl From Daten Where txt_Text = 'ReorgSaveIntervall'", M_Prog.oDB.Conn), Long)
            lngNodbCompact = CType(Class_DBCmd.DB_Scalar("Select lon_Zahl From Daten Where txt_Text = 'AnzAufrufe'", M_Prog.oDB.Conn), Long)

            ' An interval of 0 or less switches the whole feature off, so the counter is then
            ' neither advanced nor reset.
            If lngReorgSaveIntervall > 0 Then

                ' Example with interval 10: after a reset the counter is 1, the next nine calls
                ' raise it to 10, and the tenth call finds 10 >= 10 and compacts, so compaction
                ' runs on every tenth call.
                If lngNodbCompact >= lngReorgSaveIntervall Then

                    'zurücksetzen = 1, da ja schon ein Aufruf vorhanden ist
                    AnzAenderungen = Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=1 WHERE txt_Text = 'AnzAufrufe'", M_Prog.oDB.Conn)
                    If AnzAenderungen = 0 Then
                        MessageBox.Show("Kein Datensatz geändert: ProgEnde_DB_Komprimieren_Sichern", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    'auf SicherungDB = True überprüfen
                    If CType(Class_DBCmd.DB_Scalar("Select lon_Zahl From Daten Where txt_Text = 'DBSichern'", M_Prog.oDB.Conn), Long) = 1 Then
                        'Sicherungskopie erstellen

                        obj = Class_DBCmd.DB_Scalar("Select txt_text From Daten Where int_lfdNr = 19", M_Prog.oDB.Conn)
                        If IsDBNull(obj) = True Then
                            txt_Pfad = ""
                        Else
                            txt_Pfad = CType(obj, String)
                        End If

                        ' The copy is made before compaction, so it exists even if
                        ' RepairAndCompactDatabase fails; txt_SicherungsPfad is read again after
                        ' this call to decide on the second copy.
                        M_Prog.oDB.Sicherungskopie_anlegen(txt_Pfad, False, txt_SicherungsPfad)

                        'Noch eine zweite Sicherungskopie an anderer Stelle anlegen, falls datei aufgrund von Virenschanner nicht komprimiert werden kann.
                        If String.IsNullOrEmpty(txt_SicherungsPfad) = False Then
                            M_Prog.oDB.Sicherungskopie_anlegen(txt_SicherungsPfad, False, txt_SicherungsPfad)
                        End If

                    End If

                    ' Compaction runs whenever the interval is reached, whether or not DBSichern
                    ' is 1; the counter was already reset to 1 above, so a failed compaction is
                    ' not retried on the next call.
                    M_Prog.oDB.RepairAndCompactDatabase(False, 0, "")

                Else

                    'AnzAufrufe hochzählen
                    tmpLng = Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=" & CType(lngNodbCompact + 1, String) & " WHERE txt_Text = 'AnzAufrufe'", M_Prog.oDB.Conn)
                    If tmpLng = 0 Then
                        MessageBox.Show("Kein Datensatz geändert: ProgEnde_DB_Komprimieren_Sichern (0104062054)", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If

            End If

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Class_DB_ProgEnde, ProgEnde_DB_Komprimieren_Sichern")
        End Try

    End Sub

End Class
