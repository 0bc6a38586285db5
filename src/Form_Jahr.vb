''' <summary>
''' Shows one calendar year as a 31-row grid in which each month takes two columns: a date column
''' that holds a MyTag built from a Kalenderliste row, and a narrow neighbour column that only shows
''' the Ferien colour. MitJahrFuellen does the main work: it reads the year of M_Prog.AktDatum from
''' the database, puts each tag at row day − 1 and column 2·month − 2, then writes cell text and
''' background colours from the tag flags. Checkbox handlers, year navigation and the Urlaub dialog
''' change settings or M_Prog.AktDatum and call MitJahrFuellen again, while the context menu items
''' pass the selected date to the main form's day or week view. The Excel export copies the finished
''' grid, text and colours, into a new workbook and leaves it open.
''' </summary>
Public Class Form_Jahr
    ''' <summary>
    ''' Holds one MyTag per Kalenderliste row of the displayed year, in date order. MitJahrFuellen
    ''' clears and refills it on each call.
    ''' </summary>
    Dim AR As New ArrayList

    ''' <summary>
    ''' Dialog instance created with the form; in this class it is only closed and disposed in
    ''' FormClosing.
    ''' </summary>
    Private f As New Form_DlgTag

    ''' <summary>
    ''' Main form, used by the Tagesansicht and Wochenansicht menu items to switch views.
    ''' </summary>
    Dim StartForm As Form_Main

    ''' <summary>
    ''' Stays True until Load has finished, so the checkbox handlers skip their refresh while Load
    ''' sets the boxes from My.Settings.
    ''' </summary>
    Dim Start As Boolean = True
    Public Sub New(ByVal Startform_ As Form_Main)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        M_Prog.SetGradientToPanel(Me.PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        ' The main form must be passed in, because the view-switching menu items call into it
        ' without a Nothing check.
        StartForm = Startform_

        ' but_Heute_Click has no Handles clause, so it is wired to the button only here.
        AddHandler but_Heute.Click, AddressOf but_Heute_Click
    End Sub
    Private Sub Form_Jahr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim DGV_Row As DataGridViewRow

        ' One row per day of the month, so a date with day d always lands in row d − 1.
        ' MitJahrFuellen indexes rows 0 to 30 and needs all of them to exist before it runs.
        For i As Byte = 1 To 31
            DGV_Row = New DataGridViewRow()
            DGV_Row.Height = 18
            DGV_Jahr.Rows.Add(DGV_Row)
        Next

        chk_Feiertage.Checked = My.Settings.FTAnzeigen
        chk_WoTg.Checked = My.Settings.WoTgAnzeigen
        chk_tooltips.Checked = My.Settings.JToolTips
        ' Builds the grid once, with the three display boxes already set. Their handlers return
        ' early while Start is True, so they do not refill it again.
        MitJahrFuellen()
        chk_Feriensichtbar.Checked = My.Settings.FerienAnzeigen

        ' Assigning a value the checkbox already has raises no CheckedChanged event. This explicit
        ' call makes sure the Ferien columns are hidden when the saved setting is off.
        If chk_Feriensichtbar.Checked = False Then chk_Feriensichtbar_CheckedChanged(sender, e)

        Label.Text = ""

        ' From here on, toggling a display checkbox refills the grid and saves the setting.
        Start = False
    End Sub


    ''' <summary>
    ''' füllt die Jahrestabelle
    ''' </summary>
    Sub MitJahrFuellen()

        ' Both labels show the year that is being loaded. Every step below uses the year of
        ' M_Prog.AktDatum only.
        Label1.Text = M_Prog.AktDatum.Year.ToString
        Label_JahrLi.Text = M_Prog.AktDatum.Year.ToString

        Dim oDbt As New Class_DBTabelleZumAnzeigen("Kalenderliste", M_Prog.oDB.Conn)

        ' Gets every row whose dat_Datum falls in the current year, sorted by date.
        oDbt.DT_aus_DB_fuellen("Select * From Kalenderliste where YEAR(dat_Datum) = " & M_Prog.AktDatum.Year.ToString & " ORDER BY dat_Datum")

        AR.Clear()

        For Each ROW As DataRow In oDbt.Get_DT.Rows
            Dim TAG As New MyTag(ROW)
            AR.Add(TAG)
        Next

        ' Row 28 and row 27 in column 2 are 29 and 28 February. Clearing them stops a 29 February
        ' left over from a leap year from staying visible after a switch to a year that has no
        ' such date. 28 February gets its tag again in the loop below.
        DGV_Jahr.Rows(28).Cells(2).Tag = Nothing
        DGV_Jahr.Rows(28).Cells(2).ToolTipText = ""
        DGV_Jahr.Rows(27).Cells(2).Tag = Nothing
        DGV_Jahr.Rows(28).Cells(2).Value = Nothing
        DGV_Jahr.Rows(27).Cells(2).Value = Nothing

        For Each T As MyTag In AR

            ' Places the tag by its date. For example, 15 March has Monat 3, which gives column 3
            ' + 2 − 1 = 4 and row 14. Each month's date column is even (January 0 … December 22),
            ' and the odd column to its right is its Ferien strip.
            DGV_Jahr.Rows(T.Tag - 1).Cells(T.Monat + (T.Monat - 1) - 1).Tag = T

            If chk_tooltips.Checked = True Then
                ' The tooltip text is set for each cell, and ShowCellToolTips follows the checkbox
                ' for the grid as a whole.
                DGV_Jahr.Rows(T.Tag - 1).Cells(T.Monat + (T.Monat - 1) - 1).ToolTipText = T.toMYNotizText
                DGV_Jahr.ShowCellToolTips = True
            Else
                DGV_Jahr.Rows(T.Tag - 1).Cells(T.Monat + (T.Monat - 1) - 1).ToolTipText = ""
                DGV_Jahr.ShowCellToolTips = False
            End If
        Next

        ' Odd columns are the Ferien strips. A one-pixel divider after each one separates the
        ' month pairs.
        DGV_Jahr.Columns(1).DividerWidth = 1
        DGV_Jahr.Columns(3).DividerWidth = 1
        DGV_Jahr.Columns(5).DividerWidth = 1
        DGV_Jahr.Columns(7).DividerWidth = 1
        DGV_Jahr.Columns(9).DividerWidth = 1
        DGV_Jahr.Columns(11).DividerWidth = 1
        DGV_Jahr.Columns(13).DividerWidth = 1
        DGV_Jahr.Columns(15).DividerWidth = 1
        DGV_Jahr.Columns(17).DividerWidth = 1
        DGV_Jahr.Columns(19).DividerWidth = 1
        DGV_Jahr.Columns(21).DividerWidth = 1
        DGV_Jahr.Columns(23).DividerWidth = 1

        Dim oTag As MyTag

        On Error Resume Next

        ' Resets every cell to white first, so that colours from the previous year or the previous
        ' settings do not stay behind.
        For r As Integer = 0 To 30
            For c As Integer = 0 To 23
                DGV_Jahr.Rows(r).Cells(c).Style.BackColor = Color.White
            Next
        Next

        For r As Integer = 0 To 30
            For c As Integer = 0 To 23


                ' Only date columns carry a tag. Cells without one, such as Ferien strips or 30
                ' February, go to the Else branch.
                oTag = DGV_Jahr.Rows(r).Cells(c).Tag
                If Not oTag Is Nothing Then
                    DGV_Jahr.Rows(r).Cells(c).Value = oTag.toMYDayString
                    ' Text is built step by step: day string, then the short weekday if chk_WoTg
                    ' is on, then the short holiday name if chk_Feiertage is on and sFTKurz(20)
                    ' returns text.
                    If Me.chk_WoTg.Checked Then DGV_Jahr.Rows(r).Cells(c).Value += " " & oTag.sWoTagKurz
                    If Me.chk_Feiertage.Checked Then
                        If oTag.sFTKurz(20) = "" Then
                        Else
                            DGV_Jahr.Rows(r).Cells(c).Value += "  " & oTag.sFTKurz(20)
                        End If
                    End If


                    ' The colour checks run in sequence, so a later match overwrites an earlier
                    ' one: Urlaub, then weekend, then Feiertag, then Heute (yellow). A vacation
                    ' day that falls on a Sunday therefore shows the weekend colour. Each of these
                    ' checks also colours the Ferien strip next to the date.
                    If oTag.Urlaub = True Then
                        DGV_Jahr.Rows(r).Cells(c).Style.BackColor = M_Prog.colorUrlaub
                        DGV_Jahr.Rows(r).Cells(c + 1).Style.BackColor = M_Prog.colorUrlaub
                    End If

                    If oTag.FreierWoTag = True Then
                        DGV_Jahr.Rows(r).Cells(c).Style.BackColor = M_Prog.colorSaSo
                        DGV_Jahr.Rows(r).Cells(c + 1).Style.BackColor = M_Prog.colorSaSo
                    End If

                    If oTag.Feiertag = True Then
                        DGV_Jahr.Rows(r).Cells(c).Style.BackColor = M_Prog.colorFeiertag
                        DGV_Jahr.Rows(r).Cells(c + 1).Style.BackColor = M_Prog.colorFeiertag
                    End If


                    If oTag.Heute = True Then
                        DGV_Jahr.Rows(r).Cells(c).Style.BackColor = Color.Yellow
                        DGV_Jahr.Rows(r).Cells(c + 1).Style.BackColor = Color.Yellow
                    End If

                    ' Ferien only colours the strip column. The date cell keeps the colour chosen
                    ' above, so holidays and a day's own colour can show side by side.
                    If oTag.Ferien = True Then
                        DGV_Jahr.Rows(r).Cells(c + 1).Style.BackColor = M_Prog.colorFerien
                    End If
                Else
                    ' For an even (date) column with no tag, that date does not exist in the
                    ' month, for example 31 April. Both the cell and its strip take the form's
                    ' background so the gap blends in. Odd columns without a tag keep the white
                    ' set above.
                    If c = 0 Or c Mod 2 = 0 Then
                        DGV_Jahr.Rows(r).Cells(c).Style.BackColor = Me.BackColor
                        DGV_Jahr.Rows(r).Cells(c + 1).Style.BackColor = Me.BackColor
                    End If
                End If
            Next
        Next

        On Error GoTo 0
        ' Leaves no cell highlighted after a rebuild.
        DGV_Jahr.ClearSelection()

    End Sub

    Private Sub chk_Feriensichtbar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Feriensichtbar.CheckedChanged

        ' Shows or hides the twelve odd Ferien strip columns and changes the border style to
        ' match. This only changes visibility, so no refill is needed. The result is also saved as
        ' the new default.
        If chk_Feriensichtbar.Checked = True Then
            For Each Col As DataGridViewColumn In DGV_Jahr.Columns
                For c As Integer = 0 To 23
                    Select Case c
                        Case 1, 3, 5, 7, 9, 11, 13, 15, 17, 19, 21, 23
                            DGV_Jahr.Columns(c).Visible = True
                            DGV_Jahr.Columns(c).DividerWidth = 1
                            DGV_Jahr.CellBorderStyle = DataGridViewCellBorderStyle.RaisedHorizontal
                    End Select
                Next
            Next
        Else
            For Each Col As DataGridViewColumn In DGV_Jahr.Columns
                For c As Integer = 0 To 23
                    Select Case c
                        Case 1, 3, 5, 7, 9, 11, 13, 15, 17, 19, 21, 23
                            DGV_Jahr.Columns(c).Visible = False
                            DGV_Jahr.CellBorderStyle = DataGridViewCellBorderStyle.Raised
                    End Select
                Next
            Next
        End If

        My.Settings.FerienAnzeigen = chk_Feriensichtbar.Checked

    End Sub
    Private Sub chk_Feiertage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Feiertage.CheckedChanged
        ' During Load the checkbox is set from My.Settings, and Load itself calls MitJahrFuellen.
        ' This early return avoids a second build and writing the setting back unchanged.
        If Start = True Then Exit Sub
        MitJahrFuellen()
        My.Settings.FTAnzeigen = chk_Feiertage.Checked
    End Sub

    Private Sub chk_WoTg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WoTg.CheckedChanged
        If Start = True Then Exit Sub
        MitJahrFuellen()
        My.Settings.WoTgAnzeigen = chk_WoTg.Checked
    End Sub

    Private Sub chk_tooltips_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tooltips.CheckedChanged
        If Start = True Then Exit Sub
        MitJahrFuellen()
        My.Settings.JToolTips = chk_tooltips.Checked
    End Sub

    Private Sub DGV_TAG_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Jahr.CellMouseDown
        ' A right click selects the cell under the pointer, so the context menu items below act on
        ' that date through SelectedCells(0). Clicks on headers give index −1, and the resulting
        ' exception is discarded.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub


    Private Sub DGV_Jahr_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Jahr.MouseEnter
    End Sub

    Private Sub DGV_Jahr_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Jahr.MouseLeave
        Label.Text = ""
    End Sub

    Private Sub DGV_Jahr_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Jahr.CellMouseEnter

        ' The column header row reports RowIndex −1 and has no tag.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        If Not CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is Nothing Then

            ' Shows the note text of the date under the pointer in the label, whatever the tooltip
            ' setting is. MouseLeave clears it again.
            Label.Text = CType(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Tag, MyTag).toMYNotizText

        Else
            Label.Text = ""
            ToolTip1.SetToolTip(DGV_Jahr, "")
        End If
    End Sub

    Private Sub DGV_Jahr_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Jahr.CellMouseLeave
    End Sub

    Private Sub DGV_Jahr_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Jahr.MouseHover
    End Sub
    Private Sub Form_Jahr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The dialog field lives as long as this form, so it is closed and released here.
        f.Close()
        f.Dispose()
    End Sub
    Private Sub but_Heute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Jumps back to the current year. The refill marks today through the tag's Heute flag.
        M_Prog.AktDatum = Today
        MitJahrFuellen()
    End Sub
    Private Sub but_morgen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_morgen.Click
        ' Moves one year ahead. If that passes the year of the fixed upper limit date, the change
        ' is undone and a message is shown, so the grid never loads a year beyond it.
        M_Prog.AktDatum = M_Prog.AktDatum.AddYears(1)
        If M_Prog.AktDatum.Year > New Date(662694912000000000).Year Then
            M_Prog.AktDatum = M_Prog.AktDatum.AddYears(-1)
            MessageBox.Show("Maximales Datum erreicht " & New Date(662694912000000000).ToShortDateString, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MitJahrFuellen()
        End If
    End Sub


    Private Sub but_Gestern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Gestern.Click
        ' Works the same way for the lower limit: step back one year, and undo the step with a
        ' message if it goes below the year of the fixed minimum date.
        M_Prog.AktDatum = M_Prog.AktDatum.AddYears(-1)
        If M_Prog.AktDatum.Year < New Date(631139040000000000).Year Then
            M_Prog.AktDatum = M_Prog.AktDatum.AddYears(1)
            MessageBox.Show("Kleinstmögliches Datum erreicht " & New Date(631139040000000000).ToShortDateString, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MitJahrFuellen()
        End If
    End Sub

    Private Sub DGV_Jahr_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Jahr.DoubleClick
    End Sub

    Private Sub Tagesansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tagesansicht.Click
        If DGV_Jahr.SelectedCells.Count = 0 Then Exit Sub

        ' Only date cells carry a tag. A Ferien strip or an empty cell does nothing.
        If Not DGV_Jahr.SelectedCells(0).Tag Is Nothing Then
            M_Prog.AktDatum = CType(DGV_Jahr.SelectedCells(0).Tag, MyTag).Datum

            ' Checking the radio button is left to switch the main form to the day view. If it is
            ' already checked, assigning True raises no change, so Form_Tag_Aufruf is called
            ' directly to show the new date.
            If StartForm.Rad_Kalender_Tag.Checked = False Then
                StartForm.Rad_Kalender_Tag.Checked = True
            Else
                StartForm.Form_Tag_Aufruf()
            End If

        End If
    End Sub

    Private Sub Wochenansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Wochenansicht.Click
        If DGV_Jahr.SelectedCells.Count = 0 Then Exit Sub

        If Not DGV_Jahr.SelectedCells(0).Tag Is Nothing Then
            M_Prog.AktDatum = CType(DGV_Jahr.SelectedCells(0).Tag, MyTag).Datum

            ' Same pattern for the week view: switch through the radio button, or call
            ' Form_Woche_Aufruf when it is already selected.
            If StartForm.rad_Kalender_Woche.Checked = False Then
                StartForm.rad_Kalender_Woche.Checked = True
            Else
                StartForm.Form_Woche_Aufruf()
            End If

        End If
    End Sub

    Private Sub UrlaubBearbeitenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UrlaubBearbeitenToolStripMenuItem.Click
        If DGV_Jahr.SelectedCells.Count = 0 Then Exit Sub
        If Not DGV_Jahr.SelectedCells(0).Tag Is Nothing Then
            ' Guid.Empty means no Urlaub entry is linked to this date. In that case the dialog
            ' opens in mode "n" with the clicked year and date filled in; otherwise the linked
            ' entry opens in mode "ä".
            Dim iUrlaub As Guid = CType(DGV_Jahr.SelectedCells(0).Tag, MyTag).Get_IDUrlaub
            Dim f As New Form_Urlaub
            If iUrlaub = Guid.Empty Then
                Dim NDatum As Date = CType(DGV_Jahr.SelectedCells(0).Tag, MyTag).Datum
                f.numiJahr.Value = NDatum.Year
                f.Dat_Erster.Tag = NDatum
                f.Aufruf(iUrlaub, "n"c)
            Else
                f.Aufruf(iUrlaub, "ä"c)
            End If

            ' Any result other than "c" may have changed Urlaub data, so the grid is rebuilt to
            ' show the new colours.
            If Not CStr(f.Get_Result) = "c" Then
                MitJahrFuellen()
            End If

            f.Dispose()
        End If
    End Sub


    Private Sub but_Info_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form_JahrInfo.ShowDialog()
        Form_JahrInfo.Dispose()
    End Sub


#Region "Exceldatei erzeugen"

    Private Sub but_ExpXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExpXLS.Click
        ' The button stays hidden while the export runs, so it cannot be started twice. Every exit
        ' path shows it again.
        but_ExpXLS.Visible = False
        'hier geht es los
        'nötige variable anlegen
        Dim xlBook As Object
        Dim xlSheet As Object
        Dim xlApp As Object
        Dim f As Form_warten
        Dim r As Integer
        Dim c As Integer
        Dim cell As Object
        Dim rng As Object
        Dim MDatum As Date

        Try

            ' Excel is reached by late binding through COM. A missing object and an exception are
            ' reported as two separate messages, (1) and (2).
            xlApp = CreateObject("Excel.application")

            If xlApp Is Nothing Then
                class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden (1)")
                but_ExpXLS.Visible = True
                Exit Sub
            End If

        Catch ex As Exception

            class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden (2)")
            xlApp = Nothing
            but_ExpXLS.Visible = True
            Exit Sub
        End Try

        ' The wait form is shown before the long COM work starts. DoEvents lets it paint first.
        f = New Form_warten("Exceldatei wird erstellt, bitte warten ..")
        f.Show()
        System.Windows.Forms.Application.DoEvents()

        Try

            With xlApp

                'neue exceldatei anlegen
                xlBook = .Workbooks.Add

                'sheet -variable belegen
                xlSheet = .ActiveSheet

                'gitternetzlininen ausblenden
                .ActiveWindow.DisplayGridlines = False
                ' The sheet is made visible right away, and it stays open for the user after the
                ' export, because Excel is never closed here.
                .ActiveWindow.Zoom = 75

                'excel anzeigen
                .visible = True


                '******************************************
                '* Spaltenüberschriften vornehmen und filtern
                MDatum = New Date(2001, 1, 1)
                ' Writes month names into row 1 of the odd Excel columns A, C, … W, matching the
                ' grid's even date columns. The year 2001 is only used to produce the twelve month
                ' names.
                For Spalte As Byte = 1 To 24 Step 2
                    xlSheet.Cells(1, Spalte).value = Format(MDatum, "MMMM")
                    xlSheet.Cells(1, Spalte).font.bold = True
                    xlSheet.Columns(Spalte).ColumnWidth = 22
                    MDatum = MDatum.AddMonths(1)
                Next

                System.Windows.Forms.Application.DoEvents()
                '******************************************
                '* Gitternetzlininen setzen
                rng = xlSheet.Range("A1:X32")
                With rng
                    .Borders(5).LineStyle = -4142
                    .borders(6).LineStyle = -4142
                    With .Borders(8)
                        .LineStyle = 1
                        .Weight = 2
                        .ColorIndex = 16
                    End With

                    With .Borders(11)
                        .LineStyle = 1
                        .Weight = 2
                        .ColorIndex = 16
                    End With

                    With .Borders(12)
                        .LineStyle = 1
                        .Weight = 2
                        .ColorIndex = 16
                    End With

                    With .Borders(9)
                        .LineStyle = 1
                        .Weight = 2
                        .ColorIndex = 16
                    End With

                    With .Borders(7)
                        .LineStyle = 1
                        .Weight = 2
                        .ColorIndex = 16
                    End With

                    'Rechte Zelle
                    With .Borders(10)
                        .LineStyle = 1
                        .Weight = 2
                        .ColorIndex = 16
                    End With

                End With


                System.Windows.Forms.Application.DoEvents()

                ' Senkrechte 
                rng = xlSheet.Range("B1:B32")
                ' Removing this border on each Ferien strip column B, D, … V joins the strip
                ' visually to the date column on its left. X is handled only when the strips are
                ' visible.
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("D1:D32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("F1:F32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("H1:H32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("J1:J32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("L1:L32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("N1:N32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("P1:P32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("R1:R32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("T1:T32")
                rng.Borders(7).LineStyle = -4142

                rng = xlSheet.Range("V1:V32")
                rng.Borders(7).LineStyle = -4142


                If chk_Feriensichtbar.Checked = True Then
                    rng = xlSheet.Range("X1:X32")
                    rng.Borders(7).LineStyle = -4142
                End If

                System.Windows.Forms.Application.DoEvents()
                '******************************************
                '* Spaltenbreite anpassen
                For SpaltenC As Byte = 2 To 25 Step 2
                    ' Excel columns B through X, the even ones, are the Ferien strips. They become
                    ' thin strips when Ferien is shown and are hidden otherwise, matching the
                    ' grid.
                    If chk_Feriensichtbar.Checked = True Then
                        xlSheet.Columns(SpaltenC).ColumnWidth = 0.4
                    Else
                        xlSheet.Columns(SpaltenC).EntireColumn.Hidden = True
                    End If
                Next

                System.Windows.Forms.Application.DoEvents()
                '******************************************
                '* Zeilenhöhe anpassen

                For Zeile As Integer = 2 To 32 Step 1
                    xlSheet.rows(Zeile).RowHeight = 18.75
                Next

                System.Windows.Forms.Application.DoEvents()
                '******************************************
                '* Daten übernehmen und formatieren
                For iSpalte As Integer = 0 To 23 Step 1

                    For iZeile As Integer = 0 To 30 Step 1

                        ' Grid cell (row, column) maps to Excel row + 2 and column + 1, so the 1
                        ' January cell at grid (0, 0) lands in A2, below the month header.
                        cell = xlSheet.cells(iZeile + 2, iSpalte + 1)
                        With cell
                            .VerticalAlignment = -4160
                            .HorizontalAlignment = -4131
                        End With

                        ' Copies the cell text exactly as the grid shows it, including the weekday
                        ' and holiday suffixes chosen by the checkboxes.
                        If DGV_Jahr.Rows(iZeile).Cells(iSpalte).Value Is Nothing = False Then
                            cell.value = DGV_Jahr.Rows(iZeile).Cells(iSpalte).Value.ToString

                            cell.interior.Pattern = 1
                            cell.interior.PatternColorIndex = -4105

                        End If

                        ' The Excel colour is taken from the grid's background colour, not from
                        ' the tag. The first program colour that matches wins, and white or the
                        ' form background gets no fill colour.
                        Dim FarbeTag As Color = DGV_Jahr.Rows(iZeile).Cells(iSpalte).Style.BackColor


                        If FarbeTag = M_Prog.colorSaSo Then
                            cell.interior.colorindex = 35
                        ElseIf FarbeTag = M_Prog.colorFeiertag Then
                            cell.interior.colorindex = 4
                        ElseIf FarbeTag = M_Prog.colorUrlaub Then
                            cell.interior.colorindex = 42
                        ElseIf FarbeTag = Color.Yellow Then
                            cell.interior.colorindex = 27
                        ElseIf FarbeTag = M_Prog.colorFerien Then
                            cell.interior.colorindex = 26
                        End If

                        ' The COM cell reference is released on every pass, so 744 references are
                        ' not kept.
                        cell = Nothing
                    Next
                    System.Windows.Forms.Application.DoEvents()
                Next

                System.Windows.Forms.Application.DoEvents()

                '******************************************
                '* druckeinstellungen vornehmen
                With xlSheet.PageSetup
                    .PrintTitleRows = ""
                    .PrintTitleColumns = ""
                End With

                'druckbereich festlegen
                xlSheet.PageSetup.PrintArea = "A1:X32"

                ' die kopfzeileneinstellungen vornehmen
                With xlSheet.PageSetup
                    .LeftHeader = ""
                    .CenterHeader = M_Prog.AktDatum.Year.ToString
                    .RightHeader = ""
                    .LeftFooter = ""
                    .CenterFooter = ""
                    .RightFooter = ""
                    .PrintHeadings = False
                    .PrintGridlines = False
                    .CenterHorizontally = False
                    .CenterVertically = False
                    .Orientation = 2
                    .Draft = False
                    .BlackAndWhite = False
                    .Zoom = False
                    ' With Zoom switched off, these two settings shrink the whole year to one
                    ' page.
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                End With

                f.Ende()

            End With

        Catch ex As Exception

            ' The wait form is closed on the error path too, before the message is shown.
            f.Ende()

            class_Fehler.Fehler(ex, "Class_LLExport -> DataView2Excel -> Fehler beim Schreiben von Daten in Exceldatei")

        End Try

        ' Only the references held here are dropped. The workbook stays open in Excel for the
        ' user.
        xlBook = Nothing
        xlSheet = Nothing
        xlApp = Nothing
        but_ExpXLS.Visible = True

    End Sub
#End Region

End Class
