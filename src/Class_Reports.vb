' Exports data from the program's database as DevExpress PDF reports or as Excel sheets covering
' addresses, tasks, appointments, project tasks, vacations and single notes. The string overload
' of Aufruf sets up Form_Exportauswahl for one kind of data, reads the chosen result code and any
' dates, and hands off to the matching export method; the Guid overload skips the dialog and
' prints one note. Dialog dates reach the export methods only through the fields dvon and dbis, so
' Aufruf must set them before calling the export that reads them. Each PDF method fills a DataView
' through Class_DBTabelleZumAnzeigen and binds it to a .repx layout from the application folder.
' It then either opens the report designer or writes a temporary PDF and passes it to Starten. The
' Excel methods drive Excel through late-bound COM and leave the filled workbook open for the
' user.
Imports DevExpress.XtraReports.UI

Public Class Class_Reports

    ''' <summary>
    ''' Key passed to the string overload of Aufruf ("auf", "adr", "ter", "pro" or "url"); it
    ''' chooses which dialog setup block runs.
    ''' </summary>
    Private expName As String
    ''' <summary>
    ''' Lower date bound for appointments, and the source of the year for vacations. Aufruf sets it
    ''' from the dialog and Export2PDF_Termine and Export1PDF_Urlaub read it, so it must be assigned
    ''' before they run.
    ''' </summary>
    Private dvon As Date
    ''' <summary>
    ''' Upper date bound read by Export2PDF_Termine. The "url" path does not assign it, so it keeps
    ''' whatever value an earlier call on the same instance left.
    ''' </summary>
    Private dbis As Date

    ''' <summary>
    ''' Prints one note by its id straight away, without showing the export selection dialog.
    ''' </summary>
    Public Sub Aufruf(ByVal id As Guid)
        Export1PDF_Notiz(id)
    End Sub

    ''' <summary>
    ''' Each If block tests expName against a different literal, so at most one block configures,
    ''' shows and disposes the single form created below. A key that matches none of them causes no
    ''' dialog and no export.
    ''' </summary>
    Public Sub Aufruf(ByVal s As String)
        expName = s
        ' One dialog instance is shared by all branches. Each branch relabels and disables its
        ' buttons to match the kind of data, so only the options that lead to an export can be
        ' clicked.
        Dim frm As New Form_Exportauswahl
        Dim sAuf As String
        Dim sAdr As String
        Dim sTer As String
        Dim sPro As String
        Dim sUrl As String

        If expName = "auf" Then
            frm.GroupBoxZeitraum.Visible = False
            frm.Text = " Export-Auswahl für Aufgaben"
            frm.but_PDF1.Text = "Aufgabenliste DIN A4"
            frm.but_XLS1.Text = ""
            frm.but_XLS2.Text = ""
            frm.but_PDF2.Enabled = False
            frm.but_XLS1.Enabled = False
            frm.but_XLS2.Enabled = False
            frm.ShowDialog()
            ' The result code and any date values must be read after ShowDialog returns but before
            ' Dispose, because they come from the form and its controls.
            sAuf = frm.Get_Result
            frm.Dispose()
            ' Only "pdf1" leads to an export for tasks. "pdf2", "xls1", "xls2" and "c" reach empty
            ' cases and nothing happens.
            Select Case sAuf
                Case "pdf1"
                    Export2PDF_Aufgaben()
                Case "pdf2"
                Case "xls1"
                Case "xls2"
                Case "c"
            End Select
        End If

        ' Addresses are the only kind with three active choices: "pdf1" produces the narrow PDF
        ' list, "xls1" the one-column block layout, and "xls2" the table with one column per
        ' field.
        If expName = "adr" Then
            frm.Text = " Export-Auswahl für Adressen"
            frm.GroupBoxZeitraum.Visible = False
            frm.but_PDF1.Text = "Schmale Liste für Taschenkalender ca. 8 cm breit"
            frm.but_XLS1.Text = "Adressen untereinander einspaltig"
            frm.but_XLS2.Text = "Tabelle"
            frm.but_PDF2.Enabled = False
            frm.ShowDialog()
            sAdr = frm.Get_Result
            frm.Dispose()
            Select Case sAdr
                Case "pdf1"
                    Export2PDF_Adressen()
                Case "pdf2"
                Case "xls1"
                    Export2Excel_Adressen()
                Case "xls2"
                    Export2Excel_Adressen2()
                Case "c"
            End Select
        End If

        ' Appointments are the only kind whose von/bis pickers are both shown and then used by the
        ' export that follows.
        If expName = "ter" Then
            frm.GroupBoxZeitraum.Visible = True
            frm.Text = " Export-Auswahl für Termine"
            frm.but_PDF1.Text = "Terminliste DIN A4"
            frm.but_XLS1.Text = ""
            frm.but_XLS2.Text = ""
            frm.but_PDF2.Enabled = False
            frm.but_XLS1.Enabled = False
            frm.but_XLS2.Enabled = False
            frm.ShowDialog()
            sTer = frm.Get_Result
            ' dvon and dbis are copied into fields here because Export2PDF_Termine takes no
            ' parameters and reads them from the instance.
            dvon = frm.dtp_von.Value
            dbis = frm.dtp_Bis.Value
            frm.Dispose()
            Select Case sTer
                Case "pdf1"
                    Export2PDF_Termine()
                Case "pdf2"
                Case "xls1"
                Case "xls2"
                Case "c"
            End Select
        End If

        If expName = "pro" Then
            frm.GroupBoxZeitraum.Visible = False
            frm.Text = " Export-Auswahl für Projekt-Aufgaben"
            frm.but_PDF1.Text = "Aufgabenliste DIN A4"
            frm.but_XLS1.Text = ""
            frm.but_XLS2.Text = ""
            frm.but_PDF2.Enabled = False
            frm.but_XLS1.Enabled = False
            frm.but_XLS2.Enabled = False
            frm.ShowDialog()
            sPro = frm.Get_Result
            dvon = frm.dtp_von.Value
            dbis = frm.dtp_Bis.Value
            frm.Dispose()
            Select Case sPro
                Case "pdf1"
                    Export2PDF_ProAuf()
                Case "pdf2"
                Case "xls1"
                Case "xls2"
                Case "c"
            End Select
        End If

        ' For vacations the date range controls are hidden and only the year picker is shown,
        ' preset to today. Whatever date the user picks there, only its year is used later.
        If expName = "url" Then
            frm.GroupBoxZeitraum.Visible = True
            frm.DTP_Jahr.Visible = True
            frm.DTP_Jahr.Value = Today
            frm.rad_heute.Visible = False
            frm.rad_Monat.Visible = False
            frm.rad_Woche.Visible = False
            frm.Rad_Zeitraum.Visible = False
            frm.dtp_von.Visible = False
            frm.dtp_Bis.Visible = False
            frm.rad_morgen.Visible = False
            frm.Label1.Visible = False
            frm.Label2.Visible = False
            frm.Text = " Export-Auswahl für Urlaube"
            frm.but_PDF1.Text = "Urlaubsliste DIN A4"
            frm.but_XLS1.Text = ""
            frm.but_XLS2.Text = ""
            frm.but_PDF2.Enabled = False
            frm.but_XLS1.Enabled = False
            frm.but_XLS2.Enabled = False
            frm.ShowDialog()
            sUrl = frm.Get_Result
            ' The picked date goes into dvon, and Export1PDF_Urlaub uses only dvon.Year from it.
            ' For example, any day in year N produces the filter int_Jahr=N.
            dvon = frm.DTP_Jahr.Value
            frm.Dispose()
            Select Case sUrl
                Case "pdf1"
                    Export1PDF_Urlaub()
                Case "pdf2"
                Case "xls1"
                Case "xls2"
                Case "c"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the address PDF: it loads every address ordered by name, binds them to
    ''' XR_Adressen.repx, and then either opens the designer or exports and opens a temporary PDF.
    ''' </summary>
    Private Sub Export2PDF_Adressen()
        Dim sReport As String
        Dim bDesigner As Boolean = False
        Dim dv As DataView
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("Adressen", M_Prog.oDB.Conn)
        ' The row order comes only from this ORDER BY. The view's Sort is cleared below so that
        ' the report keeps this order.
        oTabelle.DT_aus_DB_fuellen("Select * From Adressen ORDER BY txt_Name")
        dv = New DataView
        dv = oTabelle.Get_DataView
        ' Clearing RowFilter makes the view expose every row the query returned.
        dv.RowFilter = ""
        sReport = "XR_Adressen.repx"
        Dim rpt As New XtraReport
        rpt.FilterString = ""
        ' The layout file is resolved next to the executable. The load runs outside the Try block,
        ' so a missing or unreadable .repx file raises the error to the caller instead of showing
        ' the PDF error message.
        rpt = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)
        dv.Sort = ""
        rpt.DataSource = dv

        Dim sDatei As Object

        ' The designer can be offered only when M_Prog.Entwicklung is set. Outside that mode the
        ' report is always exported as a PDF.
        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        Else
            bDesigner = False
        End If

        ' Choosing the designer replaces the export: in that case no PDF is written and nothing is
        ' opened.
        If bDesigner Then
            rpt.ShowDesignerDialog()
        Else
            Try
                ' GetTempFileName creates an empty .tmp file with a unique name. That file is
                ' deleted, and its name is reused with a .pdf extension in the same folder, so
                ' tmpAB12.tmp becomes tmpAB12.pdf.
                sDatei = My.Computer.FileSystem.GetTempFileName()
                System.IO.File.Delete(CStr(sDatei))
                sDatei = System.IO.Path.GetDirectoryName(CStr(sDatei)) & "\" & System.IO.Path.GetFileNameWithoutExtension(CStr(sDatei)) & ".pdf"
                rpt.ExportToPdf(sDatei)
                ' Opens the PDF with whatever program Windows associates with .pdf (on Linux xdg-open, which
                ' needs the full path: GetFullPath turns the "\" into "/" under MONO_IOMAP=all).
                Starten(System.IO.Path.GetFullPath(CStr(sDatei)))
            Catch ex As Exception
                ' Any failure while writing or opening the PDF ends here. The user sees only this
                ' generic message, and the exception details are not shown.
                MessageBox.Show("Fehler aufgetreten beim Erstellen der PDF-Datei", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes every address into the first column of a new Excel sheet, one block per address. Each
    ''' block starts with a bold name line, and only non-empty fields add lines below it.
    ''' </summary>
    Public Sub Export2Excel_Adressen()
        Dim oBook As Object
        Dim oSheet As Object
        Dim dv As DataView
        Dim oExcel As Object
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("Adressen", M_Prog.oDB.Conn)
        oTabelle.DT_aus_DB_fuellen("Select * From Adressen ORDER BY txt_Name")
        dv = oTabelle.Get_DataView

        Dim iZeile As Integer
        Dim i As Integer

        Try
            ' Excel is created through late-bound COM, so no Excel reference is needed at compile
            ' time. Whether creation fails by returning Nothing or by throwing, an error is
            ' reported and the method ends before touching the data.
            oExcel = CreateObject("Excel.Application")
            If oExcel Is Nothing Then
                class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                oExcel = Nothing
                Exit Sub
            End If
        Catch ex As Exception
            class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden!")
            oExcel = Nothing
            Exit Sub
        End Try

        Try
            With oExcel
                ' Excel is made visible before writing starts, so the user can watch the sheet
                ' fill and keeps the workbook open afterwards.
                .Visible = True
                oBook = .Workbooks.Add
                oSheet = .ActiveSheet

                ' iZeile is the next free row on the sheet. It moves forward only when a line is
                ' actually written, so empty fields leave no gaps inside a block.
                iZeile = 1
                For i = 0 To dv.Count - 1
                    ' Only the first line of each block (the name) is set bold. The bold
                    ' formatting is applied before the value is written.
                    oSheet.Cells(iZeile, 1).font.bold = True
                    oSheet.Cells(iZeile, 1).value = Service.AusDB(dv(i)("txt_Titel"), 5) + " " + Service.AusDB(dv(i)("txt_Name"), 5) + " " + Service.AusDB(dv(i)("txt_Vorname"), 5)
                    ' Trim removes the spaces left by empty parts at the ends. With no title, name
                    ' X and first name Y, the text " X Y" becomes "X Y"; an empty middle part
                    ' still leaves a double space inside.
                    oSheet.Cells(iZeile, 1).value = Trim(oSheet.Cells(iZeile, 1).value)
                    iZeile = iZeile + 1

                    If Service.AusDB(dv(i)("txt_Zusatz"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = Service.AusDB(dv(i)("txt_Zusatz"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Beruf"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = Service.AusDB(dv(i)("txt_Beruf"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Strasse"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = Service.AusDB(dv(i)("txt_Strasse"), 5)
                        iZeile = iZeile + 1
                    End If

                    ' The line is written if either postcode or city is present. With only a city,
                    ' the cell receives the joined text with a leading space, because this line is
                    ' not trimmed.
                    If Service.AusDB(dv(i)("txt_PLZ"), 5) + Service.AusDB(dv(i)("txt_Ort"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = Service.AusDB(dv(i)("txt_PLZ"), 5) + " " + Service.AusDB(dv(i)("txt_Ort"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Land"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = Service.AusDB(dv(i)("txt_Land"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Telefon"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = "Tel. " + Service.AusDB(dv(i)("txt_Telefon"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Telefon2"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = "Tel. " + Service.AusDB(dv(i)("txt_Telefon2"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Handy"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = "Handy: " + Service.AusDB(dv(i)("txt_Handy"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_Telefax"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = "Fax: " + Service.AusDB(dv(i)("txt_Telefax"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_eMail"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = "EMail: " + Service.AusDB(dv(i)("txt_eMail"), 5)
                        iZeile = iZeile + 1
                    End If

                    If Service.AusDB(dv(i)("txt_URL"), 5) <> "" Then
                        oSheet.Cells(iZeile, 1).value = "URL: " + Service.AusDB(dv(i)("txt_URL"), 5)
                        iZeile = iZeile + 1
                    End If

                    ' The birthday is written only when the column is not DBNull. It is formatted
                    ' as a short date in the current culture.
                    If Not IsDBNull(dv(i)("dat_GebDat")) Then
                        oSheet.Cells(iZeile, 1).value = "Geb.Datum: " & CDate(dv(i)("dat_GebDat")).ToShortDateString()
                        iZeile = iZeile + 1
                    End If

                    ' The extra increment leaves one empty row between address blocks.
                    iZeile = iZeile + 1
                Next
            End With
        Catch ex As Exception
            ' A COM or data error stops the loop partway through. Rows written before the error
            ' stay in the visible workbook.
            class_Fehler.Fehler(ex, "Class_LLExport -> DataView2Excel -> Fehler beim Schreiben von Daten in Exceldatei")
        End Try

        ' Setting the references to Nothing only releases this method's hold on them. Excel itself
        ' stays open, because it was made visible for the user.
        oBook = Nothing
        oSheet = Nothing
        oExcel = Nothing
    End Sub

    ''' <summary>
    ''' Writes the addresses as a table: row 1 holds bold headers and each address follows on its
    ''' own row, with one column per selected field.
    ''' </summary>
    Public Sub Export2Excel_Adressen2()
        Dim oBook As Object
        Dim oSheet As Object
        Dim dv As DataView
        Dim oExcel As Object
        Dim oTabelle As Class_DBTabelleZumAnzeigen

        Dim sSQL As String = "Select "
        ' The order of these 19 columns must match the 19 header captions below, because the data
        ' loop writes column index i into sheet column i+1. Adding or reordering a field therefore
        ' requires the same change in the headers.
        sSQL &= " txt_Anrede, txt_Titel, txt_Name, txt_Vorname, txt_Beruf, txt_Zusatz, txt_Strasse, txt_Plz, txt_Ort, txt_Land, txt_Telefon, txt_Telefon2, txt_Handy, txt_Telefax, txt_eMail, txt_url, mem_Memo, dat_GebDat, byt_Gruppe "
        sSQL &= " FROM Adressen"
        sSQL &= " ORDER BY txt_Name, txt_Vorname"

        oTabelle = New Class_DBTabelleZumAnzeigen("Adressen", M_Prog.oDB.Conn)
        oTabelle.DT_aus_DB_fuellen(sSQL)
        dv = oTabelle.Get_DataView

        Dim iZeile As Integer
        Dim iSpalte As Integer

        ' When no view was produced, the method does nothing at all, not even start Excel.
        If dv Is Nothing Then
        Else
            Try
                oExcel = CreateObject("Excel.application")
                If oExcel Is Nothing Then
                    class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                    Exit Sub
                End If
            Catch ex As Exception
                class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden!")
                oExcel = Nothing
                Exit Sub
            End Try

            Try
                With oExcel
                    .Visible = True
                    oBook = .Workbooks.Add
                    oSheet = .ActiveSheet

                    ' Header captions for sheet columns 1 to 19. They must follow the column order
                    ' of the SELECT above.
                    oSheet.Cells(1, 1).value = "Anrede"
                    oSheet.Cells(1, 1).font.bold = True
                    oSheet.Cells(1, 2).value = "Titel"
                    oSheet.Cells(1, 2).font.bold = True
                    oSheet.Cells(1, 3).value = "Name"
                    oSheet.Cells(1, 3).font.bold = True
                    oSheet.Cells(1, 4).value = "Vorname"
                    oSheet.Cells(1, 4).font.bold = True
                    oSheet.Cells(1, 5).value = "Beruf"
                    oSheet.Cells(1, 5).font.bold = True
                    oSheet.Cells(1, 6).value = "Zusatz"
                    oSheet.Cells(1, 6).font.bold = True
                    oSheet.Cells(1, 7).value = "Strasse"
                    oSheet.Cells(1, 7).font.bold = True
                    oSheet.Cells(1, 8).value = "PLZ"
                    oSheet.Cells(1, 8).font.bold = True
                    oSheet.Cells(1, 9).value = "Ort"
                    oSheet.Cells(1, 9).font.bold = True
                    oSheet.Cells(1, 10).value = "Land"
                    oSheet.Cells(1, 10).font.bold = True
                    oSheet.Cells(1, 11).value = "Tel"
                    oSheet.Cells(1, 11).font.bold = True
                    oSheet.Cells(1, 12).value = "Tel2"
                    oSheet.Cells(1, 12).font.bold = True
                    oSheet.Cells(1, 13).value = "Handy"
                    oSheet.Cells(1, 13).font.bold = True
                    oSheet.Cells(1, 14).value = "Fax"
                    oSheet.Cells(1, 14).font.bold = True
                    oSheet.Cells(1, 15).value = "EMail"
                    oSheet.Cells(1, 15).font.bold = True
                    oSheet.Cells(1, 16).value = "Url"
                    oSheet.Cells(1, 16).font.bold = True
                    oSheet.Cells(1, 17).value = "Notiz"
                    oSheet.Cells(1, 17).font.bold = True
                    oSheet.Cells(1, 18).value = "Geburtsdatum"
                    oSheet.Cells(1, 18).font.bold = True
                    oSheet.Cells(1, 19).value = "Gruppe"
                    oSheet.Cells(1, 19).font.bold = True

                    ' Data rows start at sheet row 2 (iZeile+2) so they stay below the header.
                    ' DBNull values leave their cell empty. The loop counts rows on the underlying
                    ' table, which matches the view here because no filter is set.
                    For iZeile = 0 To dv.Table.Rows.Count - 1
                        For iSpalte = 0 To dv.Table.Columns.Count - 1
                            If Not IsDBNull(dv(iZeile)(iSpalte)) Then
                                ' Sheet column 18 holds dat_GebDat, the 18th selected column.
                                ' Through late binding it is written as a short date string, while
                                ' every other value is written with ToString.
                                If iSpalte + 1 = 18 Then
                                    oSheet.Cells(iZeile + 2, iSpalte + 1).value = dv(iZeile)(iSpalte).Toshortdatestring
                                Else
                                    oSheet.Cells(iZeile + 2, iSpalte + 1).value = dv(iZeile)(iSpalte).ToString
                                End If
                            End If
                        Next
                    Next
                End With
            Catch ex As Exception
                class_Fehler.Fehler(ex, "Class_LLExport -> DataView2Excel2 -> Fehler beim Schreiben von Daten in Exceldatei")
            End Try

            oBook = Nothing
            oSheet = Nothing
            oExcel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Prints the open tasks whose start date is today or earlier. It follows the same load, bind
    ''' and designer-or-PDF steps as Export2PDF_Adressen, using XR_Aufgaben.repx.
    ''' </summary>
    Private Sub Export2PDF_Aufgaben()
        Dim sReport As String
        Dim bDesigner As Boolean = False
        Dim dv As DataView
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("AufTerm", M_Prog.oDB.Conn)
        Dim rpt As XtraReport

        ' The query selects rows marked as tasks that are not finished and have dat_Start on or
        ' before today. They are sorted by due date (dat_Ende) and, within the same date, by
        ' txt_Prio.
        Dim sSQL As String = " SELECT dat_Ende, txt_Text, txt_Memo, txt_Prio, jn__Termin, dat_Datum, dat_ab, dat_bis " & _
            " FROM AufTerm " & _
            " WHERE jn__Aufgabe=true " & _
            " AND jn__erledigt=false" & _
            " AND dat_Start<=" & Service.DatumInSQL(Today.Date) & _
            " ORDER BY dat_Ende, txt_Prio "

        oTabelle.DT_aus_DB_fuellen(sSQL)
        dv = New DataView
        dv = oTabelle.Get_DataView
        dv.RowFilter = ""
        sReport = "XR_Aufgaben.repx"
        rpt = New XtraReport
        rpt.FilterString = ""
        rpt = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)
        dv.Sort = ""
        rpt.DataSource = dv

        Dim sDatei As Object

        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        Else
            bDesigner = False
        End If

        If bDesigner Then
            rpt.ShowDesignerDialog()
        Else
            Try
                sDatei = My.Computer.FileSystem.GetTempFileName()
                System.IO.File.Delete(CStr(sDatei))
                sDatei = System.IO.Path.GetDirectoryName(CStr(sDatei)) & "\" & System.IO.Path.GetFileNameWithoutExtension(CStr(sDatei)) & ".pdf"
                rpt.ExportToPdf(sDatei)
                Starten(System.IO.Path.GetFullPath(CStr(sDatei)))
            Catch ex As Exception
                MessageBox.Show("Fehler aufgetreten beim Erstellen der PDF-Datei", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints the unfinished appointments between dvon and dbis, sorted by date and start time.
    ''' Aufruf must set both fields first.
    ''' </summary>
    Private Sub Export2PDF_Termine()
        Dim sReport As String
        Dim bDesigner As Boolean = False
        Dim dv As DataView
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("AufTerm", M_Prog.oDB.Conn)
        Dim rpt As XtraReport

        Dim sSQL As String = "SELECT dat_Ende, txt_Text, txt_Memo, txt_Prio, jn__Termin, dat_Datum, dat_ab, dat_bis "
        sSQL &= " FROM AufTerm"
        sSQL &= " WHERE jn__Termin=true "
        sSQL &= " AND jn__erledigt=false"
        ' dvon is truncated to midnight with .Date, while dbis is passed with any time it carries.
        ' How the upper bound handles times therefore depends on Service.DatumInSQL.
        sSQL = sSQL & " AND dat_Datum>=" & Service.DatumInSQL(dvon.Date)
        sSQL = sSQL & " AND dat_Datum<=" & Service.DatumInSQL(dbis)
        sSQL &= " ORDER BY dat_datum, dat_ab"

        oTabelle.DT_aus_DB_fuellen(sSQL)
        dv = New DataView
        dv = oTabelle.Get_DataView
        dv.RowFilter = ""
        sReport = "XR_Termine.repx"
        rpt = New XtraReport
        rpt.FilterString = ""
        rpt = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)
        dv.Sort = ""
        rpt.DataSource = dv

        Dim sDatei As Object

        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        Else
            bDesigner = False
        End If

        If bDesigner Then
            rpt.ShowDesignerDialog()
        Else
            Try
                sDatei = My.Computer.FileSystem.GetTempFileName()
                System.IO.File.Delete(CStr(sDatei))
                sDatei = System.IO.Path.GetDirectoryName(CStr(sDatei)) & "\" & System.IO.Path.GetFileNameWithoutExtension(CStr(sDatei)) & ".pdf"
                rpt.ExportToPdf(sDatei)
                Starten(System.IO.Path.GetFullPath(CStr(sDatei)))
            Catch ex As Exception
                MessageBox.Show("Fehler aufgetreten beim Erstellen der PDF-Datei", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints tasks grouped by project through XR_ProjAufgaben.repx. Unlike the plain task list,
    ''' finished tasks are included and their jn__erledigt value is passed to the report.
    ''' </summary>
    Private Sub Export2PDF_ProAuf()
        Dim sReport As String
        Dim bDesigner As Boolean = False
        Dim dv As DataView
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("AufTerm", M_Prog.oDB.Conn)
        Dim rpt As XtraReport

        ' Both tables have dat_Start and dat_Ende, so both pairs are qualified here, and the
        ' report has to tell the project dates apart from the task dates.
        Dim sSQL As String = " SELECT Projekte.txt_Projekt, Projekte.dat_Start, Projekte.dat_Ende, AufTerm.dat_Start, AufTerm.dat_Ende, AufTerm.txt_Text, AufTerm.jn__erledigt "
        ' Rows are linked through AufTerm.ID__Projekt = Projekte.ID, and the ORDER BY keeps each
        ' project's tasks together in order of their start dates.
        sSQL &= " FROM AufTerm RIGHT JOIN Projekte ON AufTerm.ID__Projekt = Projekte.ID "
        sSQL &= " WHERE jn__Aufgabe=true "
        sSQL &= " ORDER BY Projekte.txt_Projekt, AufTerm.dat_Start"

        oTabelle.DT_aus_DB_fuellen(sSQL)
        dv = New DataView
        dv = oTabelle.Get_DataView
        dv.RowFilter = ""
        sReport = "XR_ProjAufgaben.repx"
        rpt = New XtraReport
        rpt.FilterString = ""
        rpt = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)
        dv.Sort = ""
        rpt.DataSource = dv

        Dim sDatei As Object

        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        Else
            bDesigner = False
        End If

        If bDesigner Then
            rpt.ShowDesignerDialog()
        Else
            Try
                sDatei = My.Computer.FileSystem.GetTempFileName()
                System.IO.File.Delete(CStr(sDatei))
                sDatei = System.IO.Path.GetDirectoryName(CStr(sDatei)) & "\" & System.IO.Path.GetFileNameWithoutExtension(CStr(sDatei)) & ".pdf"
                rpt.ExportToPdf(sDatei)
                Starten(System.IO.Path.GetFullPath(CStr(sDatei)))
            Catch ex As Exception
                MessageBox.Show("Fehler aufgetreten beim Erstellen der PDF-Datei", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints the single note with the given id through XR_Notiz.repx. Its query matches on id, so
    ''' the report gets at most the rows with that id, and none if the id is unknown.
    ''' </summary>
    Private Sub Export1PDF_Notiz(ByVal id As Guid)
        Dim sReport As String
        Dim bDesigner As Boolean = False
        Dim dv As DataView
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("Notiz", M_Prog.oDB.Conn)
        Dim rpt As XtraReport

        Dim sSQL As String = "SELECT txt_Text, dat_Datum, txt_Stichwort "
        sSQL &= " FROM Notiz"
        ' Guid.ToString gives the hyphenated form without braces, so the inner braces are added
        ' around it here to form the {Guid {...}} literal in the SQL text.
        sSQL = sSQL & " WHERE id={Guid {" & id.ToString() & "}}"

        oTabelle.DT_aus_DB_fuellen(sSQL)
        dv = New DataView
        dv = oTabelle.Get_DataView
        dv.RowFilter = ""
        sReport = "XR_Notiz.repx"
        rpt = New XtraReport
        rpt.FilterString = ""
        rpt = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)
        dv.Sort = ""
        rpt.DataSource = dv

        Dim sDatei As Object

        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        Else
            bDesigner = False
        End If

        If bDesigner Then
            rpt.ShowDesignerDialog()
        Else
            Try
                sDatei = My.Computer.FileSystem.GetTempFileName()
                System.IO.File.Delete(CStr(sDatei))
                sDatei = System.IO.Path.GetDirectoryName(CStr(sDatei)) & "\" & System.IO.Path.GetFileNameWithoutExtension(CStr(sDatei)) & ".pdf"
                rpt.ExportToPdf(sDatei)
                Starten(System.IO.Path.GetFullPath(CStr(sDatei)))
            Catch ex As Exception
                MessageBox.Show("Fehler aufgetreten beim Erstellen der PDF-Datei", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints the vacations of the year taken from dvon, ordered by their first day (dat_Erster),
    ''' through XR_Urlaub.repx.
    ''' </summary>
    Private Sub Export1PDF_Urlaub()
        Dim sReport As String
        Dim bDesigner As Boolean = False
        Dim dv As DataView
        Dim oTabelle As New Class_DBTabelleZumAnzeigen("Urlaub", M_Prog.oDB.Conn)
        Dim rpt As XtraReport

        Dim sSQL As String = "SELECT *  "
        sSQL &= " FROM Urlaub"
        ' Only the year of dvon is used. Its month and day have no effect, and dbis is not read at
        ' all.
        sSQL = sSQL & " WHERE int_Jahr=" & dvon.Year.ToString()
        sSQL &= " ORDER BY dat_Erster"

        oTabelle.DT_aus_DB_fuellen(sSQL)
        dv = New DataView
        dv = oTabelle.Get_DataView
        dv.RowFilter = ""
        sReport = "XR_Urlaub.repx"
        rpt = New XtraReport
        rpt.FilterString = ""
        rpt = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)
        dv.Sort = ""
        rpt.DataSource = dv

        Dim sDatei As Object

        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        Else
            bDesigner = False
        End If

        If bDesigner Then
            rpt.ShowDesignerDialog()
        Else
            Try
                sDatei = My.Computer.FileSystem.GetTempFileName()
                System.IO.File.Delete(CStr(sDatei))
                sDatei = System.IO.Path.GetDirectoryName(CStr(sDatei)) & "\" & System.IO.Path.GetFileNameWithoutExtension(CStr(sDatei)) & ".pdf"
                rpt.ExportToPdf(sDatei)
                Starten(System.IO.Path.GetFullPath(CStr(sDatei)))
            Catch ex As Exception
                MessageBox.Show("Fehler aufgetreten beim Erstellen der PDF-Datei", "")
            End Try
        End If
    End Sub

    Private Function Anz_Drucker_Installiert() As Integer
    End Function

End Class
