' Brings an Access database's schema from its stored version up to DBVersion, with one numbered
' step for each version. StartePruefung keeps the Class_DB_Access object in oDB, and Start reads
' its version, asks the user to confirm, takes one backup and then calls the steps in ascending
' order from the stored version. The steps share the Fehler flag: the steps after the first return
' at once when it is set, and each step that succeeds writes its target number into lon_Zahl of
' the Daten row with int_LfdNr=17. Schema work goes either through ADOX on a separate ADODB
' connection, with oDB.Conn closed first, or through Jet SQL inside an OleDb transaction.
Imports ADODB
Imports ADOX
Imports System.Data.OleDb
Imports System.IO

Public Class Class_DB_aktualisieren

    ''' <summary>
    ''' Target schema version. The Select Case in Start hard-codes 6 and Is &gt; 6, so raising this
    ''' value also needs a new Case, a new step method and changed ranges there.
    ''' </summary>
    Public Shared DBVersion As Integer = 6

    Private oDB As Class_DB_Access
    Private DB_Version As Integer
    ''' <summary>
    ''' Shared failure flag that StartePruefung returns negated; the steps after DBAkt_1_2 check it
    ''' on entry, so once it is set no later step touches the database.
    ''' </summary>
    Private Fehler As Boolean = False

#Region "Main"

    ''' <summary>
    ''' Returns False for a stored version of 0, for a database newer than the program, or when a
    ''' step set Fehler; a refused update never returns, because Start ends the process.
    ''' </summary>
    Public Function StartePruefung(ByVal oDB_ As Class_DB_Access) As Boolean

        oDB = oDB_

        Start()

        Return Not Fehler

    End Function

    Private Sub Start()

        ' A version of 0 is treated as failure and leaves the database untouched.
        DB_Version = oDB.Get_Version

        If DB_Version = 0 Then
            Fehler = True
            Exit Sub
        End If

        If DB_Version < DBVersion Then
            ' The default button is Cancel (Button2), so pressing Enter refuses; Cancel reaches
            ' End, which terminates the whole application at once instead of returning to the
            ' caller.
            If MessageBox.Show("Mit der neuen Programmversion ist ein Update der Datenbank erforderlich." & vbCrLf & vbCrLf & _
                                      "Das Programm erstellt vorher automatisch eine Sicherungskopie der Datenbank im Datenbankverzeichnis. " & vbCrLf & vbCrLf & _
                                      "Bitte stellen Sie sicher, dass kein weiterer Benutzer mit dieser Anwendung arbeitet. Klicken Sie ggf. auf 'Abbrechen' und informieren Sie Ihre Mitarbeiter. Starten Sie dann das Programm neu. " & vbCrLf & vbCrLf & _
                                      "Soll das Update jetzt ausgeführt werden? ", _
                                      "Datenbank-Update", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then

                'Programm ganz beenden
                End
            End If
        End If

        ' Each case runs the rest of the chain from the stored version. Example: version 3 takes
        ' one backup, passing 3, then runs DBAkt_3_4, DBAkt_4_5 and DBAkt_5_6 and ends at 6. The
        ' backup is taken once, before any step alters the schema.
        Select Case DB_Version

            Case 1

                oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                DBAkt_1_2()
                DBAkt_2_3()
                DBAkt_3_4()
                DBAkt_4_5()
                DBAkt_5_6()

            Case 2

                oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                DBAkt_2_3()
                DBAkt_3_4()
                DBAkt_4_5()
                DBAkt_5_6()

            Case 3

                oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                DBAkt_3_4()
                DBAkt_4_5()
                DBAkt_5_6()

            Case 4

                oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                DBAkt_4_5()
                DBAkt_5_6()

            Case 5

                oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                DBAkt_5_6()

            Case 6
                ' Aktuell, nix zu tun
            Case Is > 6
                ' The database is newer than this program: the message shows both versions, Fehler
                ' is set so StartePruefung returns False, and no step runs.
                Dim tmpS As String
                tmpS = "Sie arbeiten mit einer für die verwendete Datenbank alten Programmversion. " & _
                       vbCrLf & "Datenbank-Version: " & DB_Version.ToString & "     Programm-Version: " & _
                       My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & _
                       My.Application.Info.Version.Build.ToString & "." & My.Application.Info.Version.Revision.ToString
                class_Fehler.Fehler(tmpS)

                Fehler = True

                Exit Sub
        End Select

        'Success
        If DB_Version < DBVersion AndAlso Fehler = False Then
            ' Fehler here holds what the steps left in it. After a failed step the later ones do
            ' not run, so the stored version stays at the last step that succeeded.
            MessageBox.Show("Datenbankupdate wurde durchgeführt.", "Datenbankupdate", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Return

    End Sub

#End Region

#Region "Art Update"

    ''' <summary>
    ''' Turns TerminWH.txt_intervall into a nullable 5-character text column by copying its values
    ''' into txt_intervall_tmp, dropping and recreating the original, copying back and dropping the
    ''' helper. It then adds TerminWH.id__projekt and Notiz.jn__gef when they are missing, drops
    ''' AufgabenWH and NotizSW if they are present, and deletes the Listen rows of category
    ''' Bundesland.
    ''' </summary>
    Private Sub DBAkt_1_2()

        Dim oADOX_DB As New ADOX.Catalog
        Dim oADOX_Table As ADOX.Table
        Dim oADOX_Column As ADOX.Column
        Dim oCon As New ADODB.Connection
        Dim strSQL As String

        ' Reset here because this is the first step of every chain that runs.
        Fehler = False

        Try
            'Access über ADO Casten
            oCon.ConnectionString = oDB.Conn.ConnectionString

            'Datenbank muss geschlossen sein
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If

            ' ADOX needs an ADODB connection; it is opened with the connection string of oDB.Conn,
            ' so both address the same file.
            oCon.Open()
            oADOX_DB.ActiveConnection = oCon

            oADOX_Table = New ADOX.Table
            oADOX_Table = oADOX_DB.Tables.Item("TerminWH")

            oADOX_Column = New ADOX.Column
            With oADOX_Column
                .ParentCatalog = oADOX_DB 'Ohne PAram id nicht
                .Name = "txt_intervall_tmp"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 5
                .Attributes = ColumnAttributesEnum.adColNullable
            End With
            oADOX_Table.Columns.Append(oADOX_Column, ADOX.DataTypeEnum.adVarWChar, 0)
            'Zero length ist nicht erlaubt, aber String.empty
            With oADOX_Table.Columns("txt_intervall_tmp")
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With
            ' Closed before the OleDb update below, so only one of the two connections is in use
            ' at a time.
            oCon.Close()

            'komisches mehrfach zweimal kopieren: if von aktion 1-2 int, von 2 bis 3 txt
            strSQL = "Update TerminWH SET txt_intervall_tmp = txt_intervall"
            ' Saves every row's value in the helper column; the old column can only be dropped
            ' after this copy.
            Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Spalten Tauschen
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If

            oCon.Open()
            oADOX_DB.ActiveConnection = oCon

            oADOX_Table = oADOX_DB.Tables.Item("TerminWH")

            'Spalte löschen
            oADOX_Table.Columns.Delete("txt_intervall")

            oADOX_Column = New ADOX.Column
            With oADOX_Column
                .ParentCatalog = oADOX_DB 'Ohne PAram id nicht
                .Name = "txt_intervall"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 5
                .Attributes = ColumnAttributesEnum.adColNullable
            End With
            ' Recreated under the old name with the new text type; the copy back below restores
            ' the values saved in txt_intervall_tmp.
            oADOX_Table.Columns.Append(oADOX_Column, ADOX.DataTypeEnum.adVarWChar, 0)
            'Zero length ist nicht erlaubt, aber String.empty
            With oADOX_Table.Columns("txt_intervall")
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With

            oCon.Close()

            strSQL = "Update TerminWH SET txt_intervall = txt_intervall_tmp"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''  Hilfsspalte löschen '''''''''''''''''''''''''''''''''''''''''''''''
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If

            oCon.Open()
            oADOX_DB.ActiveConnection = oCon

            oADOX_Table = oADOX_DB.Tables.Item("TerminWH")
            oADOX_Table.Columns.Delete("txt_intervall_tmp")

            ''''''''''''''''''''''''''''  id__projekt eintragen  , ''''''''''''''''''''''''''''''''''''
            If Spalte_vorhanden(oADOX_Table, "id__projekt") = False Then
                ' Reached only when Spalte_vorhanden found no column of that name in any letter
                ' case, so an existing id__projekt is left as it is.
                oADOX_Column = New ADOX.Column
                With oADOX_Column
                    .ParentCatalog = oADOX_DB 'Ohne PAram id nicht
                    .Name = "id__projekt"
                    .Type = ADOX.DataTypeEnum.adGUID
                    .DefinedSize = 5
                    .Attributes = ColumnAttributesEnum.adColNullable
                End With
                oADOX_Table.Columns.Append(oADOX_Column, ADOX.DataTypeEnum.adVarWChar, 0)

                With oADOX_Table.Columns("id__projekt")
                End With

            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''' Neu 9.0.0.7 Notiz.jn__gef eintragen  , ''''''''''''''''''''''''''''''''''''
            oADOX_Table = oADOX_DB.Tables.Item("Notiz")

            If Spalte_vorhanden(oADOX_Table, "jn__gef") = False Then
                oADOX_Column = New ADOX.Column
                With oADOX_Column
                    .ParentCatalog = oADOX_DB 'Ohne PAram id nicht
                    .Name = "jn__gef"
                    .Type = ADOX.DataTypeEnum.adBoolean
                End With
                oADOX_Table.Columns.Append(oADOX_Column, ADOX.DataTypeEnum.adVarWChar, 0)
            End If


            '''''''''''''''''' Tabelle löschen      AufgabenWH  welche durch AufTerm ersetzt wurde'''''''''''''''''''''''
            'ab 3.R.18.01 soll AufgabenWH gelöscht werden
            Tabelle_loeschen(oADOX_DB, "AufgabenWH")
            ' Tabelle_loeschen returns False for a missing table, so both drops do nothing on
            ' databases that never had these tables.
            Tabelle_loeschen(oADOX_DB, "NotizSW")

            oCon.Close()

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''  21.07.02  '''''''''''''''''''''''''''''''''''''''''''''''
            strSQL = "Delete From Listen Where txt_kategorie ='Bundesland' "
            Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)

            ' Exit Try continues after End Try with Fehler still False, so the version write below
            ' runs.
            Exit Try

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten Vers 1 to 2")

            Fehler = True

            Exit Sub
        End Try

        If Fehler = True Then
            Exit Sub
        End If

        '''''''''''' Pg Version updaten
        'In Start kann trotz Fehler SchreibeInFehlerdatei von DB erfolgen.
        Try

            Dim obj As Object
            'Sql-String zusammenbasteln
            obj = Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=2 WHERE int_LfdNr=17", oDB.Conn)
            class_Fehler.SchreibeInFehlerdatei("Datenbank von Vers. 1 auf Vers. 2 upgedatet. " & vbCrLf & _
                                                                 oDB.Get_DBPfadDatei)

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler beim Schreiben der neuen Version in DB bei DB-Update 1 to 2")
        End Try

    End Sub
    ''' <summary>
    ''' Adds a nullable GUID column id__atp to Notiz when Spalte_vorhanden finds none, using the
    ''' same ADOX approach as DBAkt_1_2, then records version 3.
    ''' </summary>
    Private Sub DBAkt_2_3()

        Dim oADOX_DB As New ADOX.Catalog
        Dim oADOX_Table As ADOX.Table
        Dim oADOX_Column As ADOX.Column
        Dim oCon As New ADODB.Connection

        If Fehler Then Exit Sub

        Try
            'Access über ADO Casten
            oCon.ConnectionString = oDB.Conn.ConnectionString

            'Datenbank muss geschlossen sein
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If

            oCon.Open()
            oADOX_DB.ActiveConnection = oCon

            oADOX_Table = New ADOX.Table
            oADOX_Table = oADOX_DB.Tables.Item("Notiz")

            If Spalte_vorhanden(oADOX_Table, "id__atp") = False Then
                oADOX_Column = New ADOX.Column
                With oADOX_Column
                    .ParentCatalog = oADOX_DB 'Ohne PAram id nicht
                    .Name = "id__atp"
                    .Type = ADOX.DataTypeEnum.adGUID
                    .DefinedSize = 5
                    .Attributes = ColumnAttributesEnum.adColNullable
                End With
                oADOX_Table.Columns.Append(oADOX_Column, ADOX.DataTypeEnum.adVarWChar, 0)
            End If

            Exit Try

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten Vers 2 to 3")

            Fehler = True

            Exit Sub
        End Try

        If Fehler = True Then
            Exit Sub
        End If

        '''''''''''' Pg Version updaten
        'In Start kann trotz Fehler SchreibeInFehlerdatei von DB erfolgen.
        Try

            Dim obj As Object
            'Sql-String zusammenbasteln
            obj = Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=3 WHERE int_LfdNr=17", oDB.Conn)
            class_Fehler.SchreibeInFehlerdatei("Datenbank von Vers. 2 auf Vers. 3 upgedatet. " & vbCrLf & _
                                                                 oDB.Get_DBPfadDatei)

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler beim Schreiben der neuen Version in DB bei DB-Update 2 to 3")
        End Try

    End Sub
    ''' <summary>
    ''' Creates the tables ZuoProjPers and Links and adds five columns to Projekte, AufTerm and
    ''' TerminWH with Jet SQL in one transaction. It then allows empty strings in their text columns
    ''' through ADOX, drops Personen if present and records version 4.
    ''' </summary>
    Private Sub DBAkt_3_4()
        Dim Trans As OleDbTransaction
        Dim tmpS As String

        If Fehler Then Exit Sub
        ' Open runs before the Try, so oDB.Conn must be closed when this step starts.
        oDB.Conn.Open()

        Trans = oDB.Conn.BeginTransaction

        Try

            tmpS = " CREATE TABLE ZuoProjPers ( ID__Person GUID, " & _
                                               " ID__Projekt GUID, " & _
                                               " txt_Rolle VARCHAR (50)  )"

            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = " CREATE TABLE Links ( ID GUID PRIMARY KEY, " & _
                                         " byt_Art TINYINT, " & _
                                         " txt_Text VARCHAR (50), " & _
                                         " ID__Projekt GUID, " & _
                                         " txt_UrlPfad VARCHAR (255), " & _
                                         " dat_Anlage DATETIME  )"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = "ALTER TABLE Projekte ADD ID__idProjektUeber GUID"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = "ALTER TABLE AufTerm ADD byt_Farbe TINYINT"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = "ALTER TABLE AufTerm ADD ID__Link GUID"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = "ALTER TABLE TerminWH ADD byt_Farbe TINYINT"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = "ALTER TABLE TerminWH ADD ID__Link GUID"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            ' Commit is reached only after all seven statements succeed; any exception jumps to
            ' the Catch, which calls Rollback before reporting.
            Trans.Commit()

            'Datenbank muss geschlossen sein
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            Trans.Rollback()

            'Datenbank muss geschlossen sein
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

            class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_3_4")

            Fehler = True

            ' Leaves the stored version at 3 with the flag set, so DBAkt_4_5 and DBAkt_5_6 return
            ' at once.
            Exit Sub

        End Try

        'Nichttransaction Änderungen über ADOX
        Try
            Dim oADOX_DB As New ADOX.Catalog
            Dim oCon As New ADODB.Connection
            Dim oADOX_Table As ADOX.Table

            oCon.ConnectionString = oDB.Conn.ConnectionString

            oCon.Open()
            oADOX_DB.ActiveConnection = oCon


            ' The new columns exist only after the commit above, so their Allow Zero Length
            ' property is set here through ADOX rather than inside the transaction.
            oADOX_Table = New ADOX.Table
            oADOX_Table = oADOX_DB.Tables.Item("ZuoProjPers")
            With oADOX_Table.Columns("txt_Rolle")
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With

            oADOX_Table = New ADOX.Table
            oADOX_Table = oADOX_DB.Tables.Item("Links")
            With oADOX_Table.Columns("txt_Text")
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With
            With oADOX_Table.Columns("txt_UrlPfad")
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With

            'Evtl.Tabellen löschen
            Tabelle_loeschen(oADOX_DB, "Personen")

            oCon.Close()
            oCon = Nothing

            '''''''''''' Pg Version updaten
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=4 WHERE int_LfdNr=17", oDB.Conn)
            ' The version is written only after the ADOX changes; if those throw, the Catch below
            ' only reports, and row 17 keeps 3.
            class_Fehler.SchreibeInFehlerdatei("Datenbank von Vers. 3 auf Vers. 4 upgedatet." & vbCrLf & _
                                                                 oDB.Get_DBPfadDatei)

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler beim Schreiben der neuen Version in DB bei DB-Update 3 to 4")
        End Try

    End Sub
    ''' <summary>
    ''' Adds AufTerm.txt_jetzt (three characters) and Projekte.jn__erledigt (BIT) in one
    ''' transaction, allows empty strings in txt_jetzt through ADOX, then records version 5.
    ''' </summary>
    Private Sub DBAkt_4_5()

        Dim Trans As OleDb.OleDbTransaction
        Dim tmpS As String

        If Fehler Then Exit Sub
        ' As in DBAkt_3_4, Open comes before the Try, so the connection must be closed when this
        ' step starts.
        oDB.Conn.Open()

        Trans = oDB.Conn.BeginTransaction

        Try

            tmpS = "ALTER TABLE AufTerm ADD txt_jetzt VARCHAR(3)"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            tmpS = "ALTER TABLE Projekte ADD jn__erledigt BIT"
            Class_DBCmd.db_ExecuteNonQuery(tmpS, oDB.Conn, Trans)

            Trans.Commit()

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            ' Rollback comes before the close, because the transaction belongs to the open
            ' connection.
            Trans.Rollback()

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

            class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_4_5")

            Fehler = True

            Exit Sub

        End Try

        'Nichttransaction Änderungen über ADOX
        Try
            Dim oADOX_DB As New ADOX.Catalog
            Dim oCon As New ADODB.Connection
            Dim oADOX_Table As ADOX.Table

            oCon.ConnectionString = oDB.Conn.ConnectionString
            oCon.Open()
            oADOX_DB.ActiveConnection = oCon

            oADOX_Table = New ADOX.Table
            oADOX_Table = oADOX_DB.Tables.Item("AufTerm")
            With oADOX_Table.Columns("txt_jetzt")
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With

            oCon.Close()
            oCon = Nothing

            '''''''''''' Pg Version updaten
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=5 WHERE int_LfdNr=17", oDB.Conn)

            class_Fehler.SchreibeInFehlerdatei("Datenbank von Vers. 4 auf Vers. 5 upgedatet." & vbCrLf & _
                                                                 oDB.Get_DBPfadDatei)
        Catch ex As Exception

            ' Here a failure closes oDB.Conn and sets Fehler, so DBAkt_5_6 does not run.
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

            class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 4 auf 5, (2)")

            Fehler = True

            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Makes no schema change: it copies the database path from the registry value dbpath into
    ''' organizer.ini, section Pfade, key DBPfad, then records version 6.
    ''' </summary>
    Private Sub DBAkt_5_6()
        If Fehler Then Exit Sub
        Try
            ' The inner Try swallows any registry or file error, so version 6 is written even when
            ' the ini file could not be updated.
            Try
                Dim oFi As New Class_Datei
                Dim obj As Object
                Dim DBPfad As String
                Dim dirInfo As DirectoryInfo

                obj = Class_Registry.Aus_Registry_lesen(True, "dbpath")
                ' Parent drops the last folder level of CurrentUserApplicationData, which for this
                ' My.Computer property is the version number, so one ini file serves all program
                ' versions.
                dirInfo = New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
                ' A missing registry value becomes an empty string; it is still written as DBPfad,
                ' but the message below is then not shown.
                DBPfad = CType(IIf(obj Is Nothing, "", CType(obj, String)), String)

                oFi.INIWrite(Path.Combine(dirInfo.Parent.FullName, "organizer.ini"), "Pfade", "DBPfad", DBPfad)
                oFi = Nothing
                dirInfo = Nothing

                If DBPfad <> "" Then
                    MessageBox.Show("Der Pfad zur Datenbank muss bei allen anderen Clients (soweit vorhanden) manuell neu gesetzt werden!", _
                                    "Wichtiger Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception

            End Try

            ' Outside the inner Try, so a failure here reaches the outer Catch and sets Fehler.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=6 WHERE int_LfdNr=17", oDB.Conn)

            class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 5 auf Vers. 6 erfolgreich durchgeführt." & vbCrLf & _
                                                                 oDB.Get_DBPfadDatei)

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_5_6")
            Fehler = True
        End Try

    End Sub

#End Region

#Region "Update allgemein"

    ''' <summary>
    ''' Compares lowered names, so the match ignores letter case; a table with no columns gives
    ''' False. The steps use it to skip adding a column that already exists.
    ''' </summary>
    Private Function Spalte_vorhanden(ByVal Tabelle As ADOX.Table, ByVal Spalte As String) As Boolean
        Dim X As Integer
        For X = 0 To Tabelle.Columns.Count - 1
            If Tabelle.Columns.Item(X).Name.ToLower = Spalte.ToLower Then
                Return True
            End If
        Next X
        Return False
    End Function
    ''' <summary>
    ''' Same case-insensitive scan over the tables of the catalog; it only reads and changes
    ''' nothing.
    ''' </summary>
    Private Function Tabelle_vorhanden(ByVal ADOX_DB As ADOX.Catalog, ByVal Tabelle As String) As Boolean

        Dim X As Integer

        For X = 0 To ADOX_DB.Tables.Count - 1
            If ADOX_DB.Tables.Item(X).Name.ToLower = Tabelle.ToLower Then
                Return True
            End If
        Next X

        Return False

    End Function

    ''' <summary>
    ''' Deletes the first table whose name matches in any letter case and returns True at once, so
    ''' the loop never reads the indexes that shift after Delete. When nothing matches it deletes
    ''' nothing and returns False.
    ''' </summary>
    Private Function Tabelle_loeschen(ByVal ADOX_DB As ADOX.Catalog, ByVal Tabelle As String) As Boolean

        Dim X As Integer

        For X = 0 To ADOX_DB.Tables.Count - 1
            If ADOX_DB.Tables.Item(X).Name.ToLower = Tabelle.ToLower Then
                ADOX_DB.Tables.Delete(X)
                Return True
            End If
        Next X

        Return False
    End Function

#End Region

    Private Sub DBAkt_x_y()
        Dim oADOX_DB As New ADOX.Catalog
        Dim oCon As New ADODB.Connection
        Dim obj As Object

        Try
            'Access über ADO Casten
            oCon.ConnectionString = oDB.Conn.ConnectionString

            'Datenbank muss geschlossen sein
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If

            oCon.Open()
            oADOX_DB.ActiveConnection = oCon

            oCon.Close()
            Exit Try

        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten")
            Fehler = True
            Exit Sub
        End Try

        If Fehler = True Then
            Exit Sub
        End If

        obj = Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=2 WHERE int_LfdNr=17", oDB.Conn)

    End Sub

End Class
