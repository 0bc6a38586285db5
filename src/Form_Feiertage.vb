''' <summary>
''' Liste der Feiertage, eingebettet in die Registerkarte Feiertage der Einstellungen. Die Änderungen
''' übernimmt Cls_Feiertage.DatenUebernahmeInDB beim Verlassen der Registerkarte in den Kalender.
''' </summary>
Public Class Form_Feiertage
    ''' <summary>
    ''' Holds the Feiertage rows the list is built from, read over the shared oDB connection.
    ''' </summary>
    Dim oT As New Class_DBTabelleZumAnzeigen("Feiertage", oDB.Conn)
    Dim oform As New Class_Fenster(Me)
    ''' <summary>
    ''' The ID of the last edited holiday, so the same row can be selected again after a reload.
    ''' </summary>
    Dim letzteGuid As Guid

    Private Sub Form_Feiertage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView_Einrichten()
        Daten_einlesen()
    End Sub

    Private Sub Daten_einlesen()
        ' Rows flagged as deleted are left out; the list is sorted by name.
        oT.DT_aus_DB_fuellen("SELECT * FROM Feiertage WHERE jn__geloescht = False ORDER BY txt_Feiertag")
        DatenInListView_Einlesen()
    End Sub

    Private Sub ListView_Einrichten()
        With LiV_Liste
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Feiertag", 220, HorizontalAlignment.Left)
            .Columns.Add("Art", 130, HorizontalAlignment.Left)
            .Columns.Add("Tag / Tage", 90, HorizontalAlignment.Right)
            .Columns.Add("arbeitsfrei", 80, HorizontalAlignment.Center)
            .Columns.Add("aktiv", 60, HorizontalAlignment.Center)
        End With
    End Sub

    ''' <summary>
    ''' Adds one item per row, with columns in the order set by ListView_Einrichten. Tag holds the
    ''' row's ID, which both row selection and ZeileSelektieren read as a Guid.
    ''' </summary>
    Private Sub DatenInListView_Einlesen()
        Dim Lvi As ListViewItem
        LiV_Liste.Items.Clear()
        Try
            LiV_Liste.BeginUpdate()
            For Each oRow As DataRow In oT.Get_DT.Rows
                Lvi = New ListViewItem(oRow("txt_Feiertag").ToString)
                '1=Fester Tag des Jahres, 2=Tage nach Ostern, 3=berechnet
                Select Case CInt(oRow("byt_BerechnungsArt"))
                    Case 1
                        Lvi.SubItems.Add("fest")
                        If IsDBNull(oRow("dat_TagImJahr")) Then
                            Lvi.SubItems.Add("")
                        Else
                            Lvi.SubItems.Add(CDate(oRow("dat_TagImJahr")).ToString("dd.MM."))
                        End If
                    Case 2
                        Lvi.SubItems.Add("Tage nach Ostern")
                        Lvi.SubItems.Add(oRow("int_TageNachOstern").ToString)
                    Case Else
                        Lvi.SubItems.Add("berechnet")
                        Lvi.SubItems.Add("")
                End Select
                Lvi.SubItems.Add(If(CBool(oRow("jn__arbeitsfrei")), "ja", "nein"))
                Lvi.SubItems.Add(If(CBool(oRow("jn__aktiv")), "ja", "nein"))
                Lvi.Tag = oRow("ID")
                LiV_Liste.Items.Add(Lvi)
            Next
        Catch ex As Exception
            ' An error stops the fill, and the rows added so far stay in the list.
            Fehler(ex, "Form_Feiertage > DatenInListView_Einlesen")
        Finally
            LiV_Liste.EndUpdate()
        End Try
    End Sub

    Private Sub LiV_Liste_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_Liste.MouseDoubleClick
        Aufruf_Feiertag("ä"c)
    End Sub
    Private Sub but_neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neu.Click
        Aufruf_Feiertag("n"c)
    End Sub
    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_aendern.Click
        Aufruf_Feiertag("ä"c)
    End Sub
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Aufruf_Feiertag("l"c)
    End Sub
    Private Sub but_anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_anzeigen.Click
        Aufruf_Feiertag("a"c)
    End Sub

    ''' <summary>
    ''' The modes are n (new), ä (change), l (delete) and a (show). Every mode except n needs a
    ''' selected row. A result of "c" leaves the list untouched; any other result reloads it.
    ''' </summary>
    Private Sub Aufruf_Feiertag(ByVal aenderart As Char)
        Dim zeileGuid As Guid
        If aenderart <> "n"c Then
            If oform.ZeileGewaehlt(LiV_Liste, zeileGuid) = False Then Exit Sub
        End If

        Dim f As New Form_Feiertag
        f.Aufruf(zeileGuid, aenderart)
        Dim result As String = CStr(f.Get_Result)
        f.Dispose()

        If result <> "c" Then
            Daten_einlesen()
            ' For a new holiday zeileGuid is still Guid.Empty, so no row gets selected, but the
            ' list still receives focus.
            letzteGuid = zeileGuid
            ZeileSelektieren()
        End If
    End Sub

    Private Sub ZeileSelektieren()
        For Each lvi As ListViewItem In LiV_Liste.Items
            ' Assumes every ID in the list is a Guid; any other Tag value throws here.
            If CType(lvi.Tag, Guid) = letzteGuid Then
                lvi.Selected = True
                lvi.Focused = True
                lvi.EnsureVisible()
                Exit For
            End If
        Next
        LiV_Liste.Focus()
    End Sub

End Class
