''' <summary>
''' Writes public holidays into the day rows of Kalenderliste for the federal state whose name is
''' stored in the settings table. The constructor resolves that name to a Bundeslaender ID once.
''' Each public method then works inside one OleDb transaction on the shared connection. It blanks
''' the calendar days tagged with the affected holidays, loads the state's active, undeleted
''' holidays into otFT, and hands each row to one of three private writers chosen by
''' byt_BerechnungsArt. The writers step year by year from 2001 and update the day matching each
''' computed date inside the holiday's validity window.
''' </summary>
Public Class Cls_Feiertage

    ''' <summary>
    ''' Set only in the constructor, so a state stored later takes effect only through a new
    ''' instance; it stays Guid.Empty when the name lookup finds nothing.
    ''' </summary>
    Dim AktBundesland As Guid = System.Guid.Empty
    ''' <summary>
    ''' Refilled inside the running transaction by each public method before its rows are
    ''' dispatched.
    ''' </summary>
    Dim otFT As New Class_DBTabelleZumAnzeigen("Feiertage", M_Prog.oDB.Conn)
    Dim fwarten As Form_warten
    ''' <summary>
    ''' Used only by the name-based writer FTSelbstBerechnetEintragen.
    ''' </summary>
    Dim KalBerE As New KalenderberechnungenEuropa

    Public Sub New()

        Dim akt_BL As String

        ' Reads the state name from settings row 21; a missing row yields an empty name.
        Dim o As Object = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten Where int_lfdNr=21", M_Prog.oDB.Conn)
        akt_BL = If(o IsNot Nothing, o.ToString, "")

        ' Single quotes are doubled so a name containing an apostrophe stays one SQL string
        ' literal.
        o = Class_DBCmd.DB_Scalar("SELECT ID FROM Bundeslaender WHERE txt_Bundesland='" & akt_BL.Replace("'", "''") & "'", M_Prog.oDB.Conn)
        If Not o Is Nothing Then AktBundesland = o

    End Sub

    ''' <summary>
    ''' Incremental pass that covers only holidays whose jn__geaendert flag is set, then deletes
    ''' holidays flagged as deleted and clears every change flag.
    ''' </summary>
    Public Sub DatenUebernahmeInDB()
        Dim strSQL As String

        Dim AlleFT_ID As Guid = System.Guid.Empty
        Dim y As Integer = 0
        Dim iga As Integer

        ' Open sits outside the Try, so a failure to open reaches the caller; every later exit
        ' path closes the connection again.
        M_Prog.oDB.Conn.Open()
        Dim tr As System.Data.OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction

        Try

            strSQL = "  Select ID "
            strSQL &= " From Feiertage "
            strSQL &= " WHERE jn__geaendert = True "

            Dim oCmd As New OleDb.OleDbCommand(strSQL, M_Prog.oDB.Conn, tr)

            Dim oReader As OleDb.OleDbDataReader = oCmd.ExecuteReader
            ' With no changed holidays there is nothing to clear or reapply, so the empty
            ' transaction is rolled back before the wait form appears.
            If Not oReader.HasRows Then
                oReader.Close()
                tr.Rollback()
                If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
                Exit Sub
            End If

            Using oReader
                While oReader.Read

                    ' Blanks the name and day-off flag on every day tagged with a changed holiday,
                    ' including ones about to be deleted, so moved or removed dates lose their old
                    ' entry before reapplication.
                    strSQL = "  UPDATE Kalenderliste "
                    strSQL &= " SET txt_Feiertag='', jn__ArbeitsfreierFT=false "
                    strSQL &= " WHERE ID__Feiertag={Guid {" & oReader.GetGuid(0).ToString & "}}"
                    iga = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn, tr)

                End While
            End Using

            ' DoEvents lets the wait form paint before the long, UI-blocking update loop starts.
            fwarten = New Form_warten("bitte warten, Feiertage werden übernommen ..")
            fwarten.Show()
            Application.DoEvents()

            ' Changed holidays that are deleted, inactive or not linked to the current state
            ' through BuLaFT were blanked above but are not written again.
            strSQL = "  Select Feiertage.* "
            strSQL &= " From Feiertage, BuLaFT, Bundeslaender "
            strSQL &= " WHERE Feiertage.ID = BuLaFT.ID__Feiertag "
            strSQL &= " AND Bundeslaender.ID = BuLaFT.ID__Bundesland "
            strSQL &= " AND Bundeslaender.ID = {Guid {" & AktBundesland.ToString & "}}"
            strSQL &= " AND Feiertage.jn__geaendert = True "
            strSQL &= " AND jn__aktiv = True "
            strSQL &= " AND jn__geloescht = false "

            otFT.DT_aus_DB_fuellen(strSQL, tr)

            ' Values of byt_BerechnungsArt other than 1, 2 or 3 are skipped; a DBNull makes CByte
            ' throw, which rolls back the whole run.
            For Each dr As DataRow In otFT.Get_DT.Rows
                'alle zughörigen Feiertage werden ab Gültigkeitsbeginn ersetzt, bis das Ende des Intervals überschritten worden ist
                '1=Fester Tag des Jahres, 2=Tage nach Ostern, 3=ich berechne selbst
                Select Case CByte(dr("byt_BerechnungsArt"))
                    Case 1
                        FestenTagEintragen(dr, tr)

                    Case 2
                        FTOsternAbhaengigEintragen(dr, tr)

                    Case 3
                        FTSelbstBerechnetEintragen(dr, tr)

                End Select
                Application.DoEvents()

            Next

            ' Deletion comes only after the clearing loop, which still needed these IDs to find
            ' their calendar days.
            Class_DBCmd.db_ExecuteNonQuery("DELETE FROM Feiertage WHERE jn__geloescht=true", M_Prog.oDB.Conn, tr)

            ' Clears the flag on every holiday, marking the whole change set as processed inside
            ' the same transaction.
            strSQL = "UPDATE Feiertage SET jn__geaendert=false"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn, tr)

            tr.Commit()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()

        Catch ex As Exception

            ' Any failure undoes the clearing and all writes, so the calendar keeps its previous
            ' state.
            tr.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            class_Fehler.Fehler(ex, "cls_Feiertage > DatenuebernahmeInDB")

        End Try

        ' Reached after both commit and error; the wait form exists only if clearing finished.
        If fwarten IsNot Nothing Then fwarten.Ende()
    End Sub

    ''' <summary>
    ''' Date comes from KalBerE.Get_BerechneterFeiertag using the holiday name and the year.
    ''' </summary>
    Private Sub FTSelbstBerechnetEintragen(ByVal dr As DataRow, ByVal TR As OleDb.OleDbTransaction)
        Dim FTDat As System.DateTime
        Dim y As Integer
        Dim VonDatum, BisDatum As System.DateTime

        Dim strSQL As String = ""
        Dim Anzeige As Integer

        ' Clamps the validity window to 2001-01-01 through 2100-12-31; a null start or end means
        ' open. Example: gueltigAb 1995-05-01 becomes 2001-01-01.
        If IsDBNull(dr("dat_gueltigAb")) Then
            VonDatum = #1/1/2001#
        Else
            If CDate(dr("dat_gueltigAb")) < #1/1/2001# Then
                VonDatum = #1/1/2001#
            Else
                VonDatum = CDate(dr("dat_gueltigAb"))
            End If
        End If

        If IsDBNull(dr("dat_gueltigBis")) Then
            BisDatum = #12/31/2100#
        Else
            If CDate(dr("dat_gueltigBis")) > #12/31/2100# Then
                BisDatum = #12/31/2100#
            Else
                BisDatum = CDate(dr("dat_gueltigbis"))
            End If
        End If

        ' The walk always starts in 2001; years before VonDatum are computed but skipped by the
        ' check in the loop.
        y = 2001
        FTDat = KalBerE.Get_BerechneterFeiertag(dr("txt_Feiertag").ToString, y)
        ' Ein unbekannter Name ergibt Date.MinValue: dann gibt es nichts einzutragen.
        If FTDat = Date.MinValue Then Exit Sub

        ' The end test follows the write, so the loop stops at the first computed date after
        ' BisDatum.
        Do
            If FTDat >= VonDatum Then
                ' Matches the calendar day by date; a date missing from Kalenderliste updates zero
                ' rows without an error.
                strSQL = "UPDATE Kalenderliste SET txt_Feiertag='" & CStr(dr("txt_Feiertag")).Replace("'", "''") & "',"
                ' Boolean.ToString gives True or False, which the SQL reads as a boolean literal.
                strSQL &= "  jn__ArbeitsfreierFT = " & dr("jn__arbeitsfrei").ToString & ","
                strSQL &= "  ID__Feiertag = {" & dr("ID").ToString & "}"
                strSQL &= "  WHERE dat_Datum = " & Service.DatumInSQL(FTDat)
                Anzeige = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn, TR)
            End If

            y += 1
            FTDat = KalBerE.Get_BerechneterFeiertag(dr("txt_Feiertag").ToString, y)

        Loop While FTDat <= BisDatum
    End Sub

    ''' <summary>
    ''' Date is Easter Sunday of each year plus int_TageNachOstern days. Example: offset 1 with
    ''' Easter 2001 on April 15 gives 2001-04-16.
    ''' </summary>
    Private Sub FTOsternAbhaengigEintragen(ByVal dr As DataRow, ByVal TR As OleDb.OleDbTransaction)
        Dim FTDat As System.DateTime
        Dim y As Integer
        Dim VonDatum, BisDatum As System.DateTime

        Dim strSQL As String = ""
        Dim Anzeige As Integer

        If IsDBNull(dr("dat_gueltigAb")) Then
            VonDatum = #1/1/2001#
        Else
            If CDate(dr("dat_gueltigAb")) < #1/1/2001# Then
                VonDatum = #1/1/2001#
            Else
                VonDatum = CDate(dr("dat_gueltigAb"))
            End If
        End If

        If IsDBNull(dr("dat_gueltigBis")) Then
            BisDatum = #12/31/2100#
        Else
            If CDate(dr("dat_gueltigBis")) > #12/31/2100# Then
                BisDatum = #12/31/2100#
            Else
                BisDatum = CDate(dr("dat_gueltigbis"))
            End If
        End If

        y = 2001
        FTDat = KalenderberechnungenEuropa.GetEasterDate(y)
        ' CDbl throws on a DBNull offset, which rolls back the calling method's transaction.
        FTDat = FTDat.AddDays(CDbl(dr("int_TageNachOstern")))

        Do
            If FTDat >= VonDatum Then
                strSQL = "UPDATE Kalenderliste SET txt_Feiertag='" & CStr(dr("txt_Feiertag")).Replace("'", "''") & "',"
                strSQL &= "  jn__ArbeitsfreierFT = " & dr("jn__arbeitsfrei").ToString & ","
                strSQL &= "  ID__Feiertag = {" & dr("ID").ToString & "}"
                strSQL &= "  WHERE dat_Datum = " & Service.DatumInSQL(FTDat)
                Anzeige = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn, TR)
            End If

            y += 1
            FTDat = KalenderberechnungenEuropa.GetEasterDate(y)
            FTDat = FTDat.AddDays(CDbl(dr("int_TageNachOstern")))

        Loop While FTDat <= BisDatum
    End Sub

    ''' <summary>
    ''' Only month and day of dat_TagImJahr are used; its year is ignored.
    ''' </summary>
    Private Sub FestenTagEintragen(ByVal dr As DataRow, ByVal TR As OleDb.OleDbTransaction)
        Dim FTDat As System.DateTime
        Dim VonDatum, BisDatum As System.DateTime

        Dim strSQL As String = ""
        Dim Anzeige As Integer

        If IsDBNull(dr("dat_gueltigAb")) Then
            VonDatum = #1/1/2001#
        Else
            If CDate(dr("dat_gueltigAb")) < #1/1/2001# Then
                VonDatum = #1/1/2001#
            Else
                VonDatum = CDate(dr("dat_gueltigAb"))
            End If
        End If

        If IsDBNull(dr("dat_gueltigBis")) Then
            BisDatum = #12/31/2100#
        Else
            If CDate(dr("dat_gueltigBis")) > #12/31/2100# Then
                BisDatum = #12/31/2100#
            Else
                BisDatum = CDate(dr("dat_gueltigbis"))
            End If
        End If

        Dim y As Integer = 2001
        ' DateSerial rolls an invalid day over, so a February 29 entry becomes March 1, 2001, and
        ' AddYears keeps it on March 1.
        FTDat = DateSerial(y, CDate(dr("dat_TagImJahr")).Month, CDate(dr("dat_TagImJahr")).Day)

        Do
            If FTDat >= VonDatum Then
                strSQL = "UPDATE Kalenderliste SET txt_Feiertag='" & CStr(dr("txt_Feiertag")).Replace("'", "''") & "',"
                strSQL &= "  jn__ArbeitsfreierFT = " & dr("jn__arbeitsfrei").ToString & ","
                strSQL &= "  ID__Feiertag = {" & dr("ID").ToString & "}"
                strSQL &= "  WHERE dat_Datum = " & Service.DatumInSQL(FTDat)
                Anzeige = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn, TR)
            End If

            FTDat = FTDat.AddYears(1)

        Loop While FTDat <= BisDatum
    End Sub

    ''' <summary>
    ''' Full rebuild for a changed state: blanks the days of every holiday, then writes all active,
    ''' undeleted holidays of the current state whatever their change flag.
    ''' </summary>
    Public Sub DatenVollstNeuEinlesenBeiBundeslandAenderung()

        Dim strSQL As String
        Dim AlleFT_ID As Guid = System.Guid.Empty
        Dim y As Integer = 0
        Dim iga As Integer

        M_Prog.oDB.Conn.Open()
        Dim tr As System.Data.OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction

        Try

            strSQL = "  Select ID From Feiertage "
            Dim oCmd As New OleDb.OleDbCommand(strSQL, M_Prog.oDB.Conn, tr)

            Dim oReader As OleDb.OleDbDataReader = oCmd.ExecuteReader
            ' No holidays at all means nothing to clear, so the empty transaction is committed and
            ' the method returns.
            If Not oReader.HasRows Then
                tr.Commit()
                oReader.Close()
                If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
                Exit Sub
            End If

            Using oReader
                While oReader.Read

                    strSQL = "  UPDATE Kalenderliste "
                    strSQL &= " SET txt_Feiertag='', jn__ArbeitsfreierFT=false "
                    strSQL &= " WHERE ID__Feiertag={Guid {" & oReader.GetGuid(0).ToString & "}}"
                    iga = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn, tr)

                End While
            End Using

            fwarten = New Form_warten("bitte warten, Feiertage für Bundesland werden gesetzt ..")
            fwarten.Show()
            Application.DoEvents()

            ' Same selection as the incremental pass but without the jn__geaendert filter.
            strSQL = "  Select Feiertage.* "
            strSQL &= " From Feiertage, BuLaFT, Bundeslaender "
            strSQL &= " WHERE Feiertage.ID = BuLaFT.ID__Feiertag "
            strSQL &= " AND Bundeslaender.ID = BuLaFT.ID__Bundesland "
            strSQL &= " AND Bundeslaender.ID = {Guid {" & AktBundesland.ToString & "}}"
            strSQL &= " AND jn__aktiv = True "
            strSQL &= " AND jn__geloescht = false "

            otFT.DT_aus_DB_fuellen(strSQL, tr)

            For Each dr As DataRow In otFT.Get_DT.Rows
                'alle zughörigen Feiertage werden ab Gültigkeitsbeginn ersetzt, bis das Ende des Intervals überschritten worden ist
                '1=Fester Tag des Jahres, 2=Tage nach Ostern, 3=ich berechne selbst
                Select Case CByte(dr("byt_BerechnungsArt"))
                    Case 1
                        FestenTagEintragen(dr, tr)

                    Case 2
                        FTOsternAbhaengigEintragen(dr, tr)

                    Case 3
                        FTSelbstBerechnetEintragen(dr, tr)

                End Select
                Application.DoEvents()

            Next

            ' Unlike DatenUebernahmeInDB, change flags and rows marked deleted are left as they
            ' are.
            tr.Commit()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()

        Catch ex As Exception

            tr.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            class_Fehler.Fehler(ex, "cls_Feiertage > DatenVollstNeuEinlesenBeiBundeslandAenderung")

        End Try

        If fwarten IsNot Nothing Then fwarten.Ende()

    End Sub
End Class
