' Shows the rows of the Urlaub table for one chosen year in a ListView and totals their days in
' lbl_Summe. Daten_einlesen builds the filtered query, loads it through oT, then hands off to
' DatenInListView_Einlesen. New and edit requests open Form_Urlaub as a dialog. Afterwards the
' list reloads and the edited row is selected again by the Guid kept in letzteGuid.
Option Explicit On

Public Class Form_Urlaubsliste
    ''' <summary>
    ''' Stays True during Load so that setting numiJahr.Value there does not trigger a reload before
    ''' the ListView columns exist.
    ''' </summary>
    Dim start As Boolean = True
    Dim oT As New Class_DBTabelleZumAnzeigen("Urlaub", oDB.Conn)
    Dim oform As New Class_Fenster(Me)
    ''' <summary>
    ''' Row ID that ZeileSelektieren looks for after a reload.
    ''' </summary>
    Dim letzteGuid As Guid

    Private Sub Form_Urlaubsliste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numiJahr.Value = Date.Today.Year
        ListView_Einrichten()
        Daten_einlesen()
        ' Only from here on do year and radio changes reload the data.
        start = False
    End Sub

    Private Sub rad_KalJahr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_KalJahr.CheckedChanged
        If start Then Exit Sub
        Daten_einlesen()
    End Sub

    Private Sub numiJahr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numiJahr.ValueChanged
        If start Then Exit Sub
        Daten_einlesen()
    End Sub

    Private Sub Daten_einlesen()
        Dim strSql As String = "SELECT * FROM Urlaub"

        ' In the else branch a row matches if either its first or its last date falls in the year,
        ' so a range from 27.12.2023 to 03.01.2024 is listed under both 2023 and 2024.
        If rad_UrlJahr.Checked Then
            strSql &= " WHERE int_Jahr=" & numiJahr.Value.ToString
        Else
            strSql &= " WHERE YEAR(dat_Erster)=" & numiJahr.Value.ToString
            strSql &= " OR YEAR(dat_Letzter)=" & numiJahr.Value.ToString
        End If
        strSql &= " ORDER BY dat_Erster "
        oT.DT_aus_DB_fuellen(strSql)

        DatenInListView_Einlesen()  'Daten in ListView laden
    End Sub

    Public Sub ListView_Einrichten()
        With LiV_Liste
            ' Clear drops columns as well as items, so calling this again does not duplicate the
            ' four columns.
            LiV_Liste.Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("für Jahr", 60, HorizontalAlignment.Left)
            .Columns.Add("von", 80, HorizontalAlignment.Left)
            .Columns.Add("bis", 80, HorizontalAlignment.Left)
            .Columns.Add("Url.Tage", 90, HorizontalAlignment.Right)
        End With
    End Sub

    Public Sub DatenInListView_Einlesen()
        Dim Lvi As ListViewItem
        Dim oRow As DataRow
        Dim UrlTage As Integer = 0

        LiV_Liste.Items.Clear()   ' ListView auf Ausgangsstand

        Try
            LiV_Liste.BeginUpdate()   'Start ListView Update 

            For Each oRow In oT.Get_DT.Rows

                Lvi = New ListViewItem(oRow("int_Jahr").ToString)

                Lvi.SubItems.Add(CDate(oRow("dat_Erster")).ToShortDateString)
                Lvi.SubItems.Add(CDate(oRow("dat_Letzter")).ToShortDateString)
                Lvi.SubItems.Add(oRow("int_TagefuerJahrA").ToString + " Tage")
                ' Running total for the label. Rows with 10 and 5 days give "Gesamt: 15 Tage".
                UrlTage += CInt(oRow("int_TagefuerJahrA"))
                ' ZeileSelektieren later casts this Tag to Guid, so the ID column must hold Guid
                ' values.
                Lvi.Tag = oRow("ID")   ' die ID als Tag
                LiV_Liste.Items.Add(Lvi)
            Next

            LiV_Liste.EndUpdate()
            lbl_Summe.Text = "Gesamt:     " & UrlTage.ToString & " Tage"

        Catch ex As Exception
            Fehler(ex)
        End Try
    End Sub

    Private Sub LiV_Liste_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_Liste.MouseDoubleClick
        ' A double-click takes the same edit path as the change button.
        but_aendern_Click(sender, e)
    End Sub

    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_aendern.Click
        Aufruf_Urlaub("ä")
    End Sub
    Private Sub but_neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neu.Click
        Aufruf_Urlaub("n")
    End Sub
    Private Sub AendernTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AendernTSMI.Click
        Aufruf_Urlaub("ä")
    End Sub
    Private Sub NeuAnlegenTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenTSMI.Click
        Aufruf_Urlaub("n")
    End Sub

    Private Sub Aufruf_Urlaub(ByVal aenderart As String)

        Dim zeileGuid As Guid
        ' Only "n" skips the selection check. For a new row, zeileGuid keeps its default value.
        If aenderart <> "n" Then
            If oform.ZeileGewaehlt(LiV_Liste, zeileGuid) = False Then
                Exit Sub
            End If
        End If

        Dim oFormU As New Form_Urlaub
        If aenderart = "n" Then
            ' A new record starts with the year currently shown in the list.
            oFormU.numiJahr.Value = numiJahr.Value
        End If
        oFormU.Aufruf(zeileGuid, CChar(aenderart))
        ' The result is read before Dispose. Any result other than "c" causes a reload and
        ' reselection.
        Dim result As String = CStr(oFormU.Get_Result)

        oFormU.Dispose()
        If result <> "c" Then
            Daten_einlesen()
            letzteGuid = zeileGuid
            ZeileSelektieren()
        End If
    End Sub
    Public Sub ZeileSelektieren()
        Dim lvi As ListViewItem
        Dim suchGuid As Guid = letzteGuid
        Dim guidLvi As Guid

        For Each lvi In LiV_Liste.Items
            guidLvi = CType(lvi.Tag, Guid)
            ' Matches by the Guid's text form. The list still receives focus when no row matches.
            If guidLvi.ToString = suchGuid.ToString Then  'gefunden 
                lvi.Selected = True
                lvi.Focused = True
                lvi.EnsureVisible()
                Exit For
            End If
        Next
        LiV_Liste.Focus()
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        ' Releases the table object before the form closes.
        oT = Nothing
        Me.Close()
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Sends an F1 keystroke so the form's normal help handling runs.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub
End Class
