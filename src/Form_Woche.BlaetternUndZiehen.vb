' Drives the week view's task list and the drag-and-drop between the task grid DGV_AUF and the
' seven day grids DGV_Mo to DGV_So. The shared dates dMo and dHeutMo decide which tasks
' AufgabenFiltern lets through. The week buttons shift AktDatum and reload through Daten_Einlesen,
' while the day labels set dHeutMo. Dropping a task on a day grid, dropping a day-grid row on the
' task grid, or using the menu item opens a Form_Termin loaded by AufrufDragDropA2T with most
' controls disabled. Afterwards otTAG and otAUF are reloaded from the database unless the dialog's
' Result is "c".
Partial Public Class Form_Woche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the DataView row filter for the task grid from AufgabenAnzeige: 1 keeps tasks started
    ''' by the cutoff date or with no start date, 2 additionally drops finished ones, and 3 keeps
    ''' every row.
    ''' </summary>
    Private Sub AufgabenFiltern()
        Dim sFilter As String = ""
        Dim iAnz As Byte

        ' With no day selected (dHeutMo at its default), the cutoff is the last day of the week:
        ' dMo plus 6, the date lbl_So maps to.
        If dHeutMo = Nothing Then
            Select Case AufgabenAnzeige '1-3:
                Case 1 : sFilter &= "((Dat_Start <= " & DatumInSQL(dMo.AddDays(6)) & ") OR (Dat_Start IS NULL))"
                Case 2 : sFilter &= "(((Dat_Start <= " & DatumInSQL(dMo.AddDays(6)) & ") OR (Dat_Start IS NULL)) AND (jn__Erledigt = FALSE))"
                Case 3 : sFilter &= " (True = True)"
            End Select
            lbl_Aufgaben.Text = " Aufgaben der Woche"
        End If

        ' With a day selected, that day is the cutoff, so tasks starting later in the week are
        ' hidden.
        If dHeutMo <> Nothing Then
            Select Case AufgabenAnzeige
                Case 1 : sFilter &= "((Dat_Start <= " & DatumInSQL(dHeutMo) & ") OR (Dat_Start IS NULL))"
                Case 2 : sFilter &= "(((Dat_Start <= " & DatumInSQL(dHeutMo) & ") OR (Dat_Start IS NULL)) AND (jn__Erledigt = FALSE))"
                Case 3 : sFilter &= " (True = True)"
            End Select
            lbl_Aufgaben.Text = " Aufgaben zum " & Format(dHeutMo, "ddd. d.MM.")
        End If

        ' Assigning RowFilter refilters dv_AUF at once. ClearSelection then stops a stale row from
        ' looking chosen.
        dv_AUF.RowFilter = sFilter

        DGV_AUF.ClearSelection()

    End Sub

    Private Sub AufgabenDerWocheAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles AufgabenDerWocheAnzeigenToolStripMenuItem.Click

        ' Clearing dHeutMo switches the filter back to the whole week.
        dHeutMo = Nothing
        AufgabenFiltern()
    End Sub

    Private Sub but_Heute_Click(sender As Object, e As EventArgs) Handles but_Heute.Click
        AktDatum = Today
        Daten_Einlesen(False)
    End Sub

    Private Sub but_morgen_Click(sender As Object, e As EventArgs) Handles but_Morgen.Click
        ' Pages one week forward. The date is rolled back before the message, so AktDatum never
        ' stays past the upper bound and nothing is reloaded.
        AktDatum = AktDatum.AddDays(7)

        If AktDatum > #12/31/2100# Then
            AktDatum = AktDatum.AddDays(-7)
            MessageBox.Show("Maximales Datum erreicht " & #12/31/2100#.ToShortDateString, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Daten_Einlesen(False)

    End Sub

    Private Sub but_Gestern_Click(sender As Object, e As EventArgs) Handles but_Gestern.Click
        ' Same as the forward button, mirrored for the lower bound of 1 January 2001.
        AktDatum = AktDatum.AddDays(-7)
        If AktDatum < #1/1/2001# Then
            AktDatum = AktDatum.AddDays(7)
            MessageBox.Show("Kleinstmögliches Datum erreicht " & #1/1/2001#.ToShortDateString, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Daten_Einlesen(False)

    End Sub

    Private Sub lbl_Tag_Click(sender As Object, e As EventArgs) _
        Handles lbl_So.Click, lbl_Do.Click, lbl_Sa.Click, lbl_Mo.Click, lbl_Mi.Click, lbl_Fr.Click, lbl_Di.Click

        ' The label is identified by its control name, so renaming a label silently breaks this
        ' mapping. The offsets 0 to 6 match the ones Aufgabe_Termin uses for the day grids.
        Dim sLabel As String = sender.name.ToString

        If sLabel = "lbl_Mo" Then dHeutMo = dMo
        If sLabel = "lbl_Di" Then dHeutMo = dMo.AddDays(1)
        If sLabel = "lbl_Mi" Then dHeutMo = dMo.AddDays(2)
        If sLabel = "lbl_Do" Then dHeutMo = dMo.AddDays(3)
        If sLabel = "lbl_Fr" Then dHeutMo = dMo.AddDays(4)
        If sLabel = "lbl_Sa" Then dHeutMo = dMo.AddDays(5)
        If sLabel = "lbl_So" Then dHeutMo = dMo.AddDays(6)

        AufgabenFiltern()

    End Sub

    Private Sub DGV_AUF_MouseDown(sender As Object, e As MouseEventArgs) Handles DGV_AUF.MouseDown
        ' Only Ctrl plus a left click starts a drag, so a plain click still selects rows normally.
        ' The task row is offered as Copy, matching the effect the day grids set in DragEnter.
        If e.Button = Windows.Forms.MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown = True Then
            Dim hti As DataGridView.HitTestInfo = DGV_AUF.HitTest(e.X, e.Y)

            If hti.RowIndex >= 0 Then
                Dim dr As DataRowView = DGV_AUF.Rows(hti.RowIndex).DataBoundItem
                If Not dr Is Nothing Then DGV_AUF.DoDragDrop(dr, DragDropEffects.Copy)

            End If
        End If
    End Sub

    Private Sub DGV_TAG_DragEnter(sender As Object, e As DragEventArgs) _
        Handles DGV_So.DragEnter, DGV_Do.DragEnter, DGV_Sa.DragEnter, DGV_Mo.DragEnter, DGV_Mi.DragEnter, _
                DGV_Fr.DragEnter, DGV_Di.DragEnter

        Dim str As Type = GetType(DataRowView)

        If e.Data.GetDataPresent(str) Then
            Dim dr As DataRowView = e.Data.GetData(str)

            ' A task already linked to an appointment (jn__Termin true) is refused as a drop
            ' target, so it cannot be scheduled twice this way.
            If dr("jn__Termin") = False Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If

        End If
    End Sub

    Private Sub DGV_TAG_DragDrop(sender As Object, e As DragEventArgs) Handles DGV_So.DragDrop, DGV_Do.DragDrop, DGV_Sa.DragDrop, _
            DGV_Mo.DragDrop, DGV_Mi.DragDrop, DGV_Fr.DragDrop, DGV_Di.DragDrop

        ' If the data is of the right type:
        Dim str As Type = GetType(DataRowView)
        If e.Data.GetDataPresent(str) Then
            Dim dr As DataRowView = e.Data.GetData(str)
            ' The target day is carried only as the grid's name, and Aufgabe_Termin turns it back
            ' into a date.
            Dim sDGV_Name As String = CType(sender, DataGridView).Name.ToString

            Aufgabe_Termin(dr("ID"), sDGV_Name)

        End If

        ' Runs even when the drop held no DataRowView, so the target grid never keeps a
        ' highlighted row.
        CType(sender, DataGridView).ClearSelection()

    End Sub

    ''' <summary>
    ''' Opens the appointment dialog for the dropped task, dated on the target day.
    ''' AufrufDragDropA2T has to run first because it loads the record; the presets below then
    ''' override its fields.
    ''' </summary>
    Private Sub Aufgabe_Termin(ByVal ID As Guid, ByVal DGV_Name As String)
        Dim dTerm As Date
        Dim fT As New Form_Termin
        Dim nomal As Control

        fT.AufrufDragDropA2T(ID, "ä")

        With fT
            .chk_Termin.Checked = True

            Select Case DGV_Name
                ' An unknown grid name leaves dTerm at the default Date value.
                Case "DGV_Mo" : dTerm = dMo
                Case "DGV_Di" : dTerm = dMo.AddDays(1)
                Case "DGV_Mi" : dTerm = dMo.AddDays(2)
                Case "DGV_Do" : dTerm = dMo.AddDays(3)
                Case "DGV_Fr" : dTerm = dMo.AddDays(4)
                Case "DGV_Sa" : dTerm = dMo.AddDays(5)
                Case "DGV_So" : dTerm = dMo.AddDays(6)
            End Select

            ' The date goes into the Tag of dat_Termin, not its Value.
            .dat_Termin.Tag = dTerm
            .GroupBox_Termin.BackColor = Color.White

            .chk_ohneZeit.Checked = False
            .comhAB.Text = ""
            .comhBis.Text = ""

            ' Only top-level controls are disabled, then the appointment group and the dialog
            ' buttons are enabled again, so the user can edit just the appointment part. Controls
            ' nested inside GroupBox_Termin keep their own state.
            For Each nomal In fT.Controls
                nomal.Enabled = False
            Next

            .GroupBox_Termin.Enabled = True
            .but_Abbrechen.Enabled = True
            .but_OK.Enabled = True
            .but_Hilfe.Enabled = True
            .chk_Termin.Enabled = True
            .chk_Aufgabe.Enabled = True

            .comhAB.Select()
            .ShowDialog()

        End With

        ' "c" is the dialog's cancel result. Any other result means data may have changed, so both
        ' tables are reread.
        If fT.Result <> "c" Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
        End If

        fT.Close()
        fT.Dispose()

        DGV_AUF.ClearSelection()
    End Sub

    Private Sub DGV_TAG_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles DGV_So.MouseDown, DGV_Do.MouseDown, DGV_Sa.MouseDown, DGV_Mo.MouseDown, DGV_Mi.MouseDown, DGV_Fr.MouseDown, _
                DGV_Di.MouseDown


        ' Ctrl plus a left click on a day grid drags that row as Move. Rows with an empty Guid are
        ' skipped, so only rows with a real ID can be dragged to the task grid.
        If e.Button = Windows.Forms.MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown = True Then
            Dim dgv As DataGridView = sender
            Dim hti As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)

            If hti.RowIndex >= 0 Then
                Dim drv As DataRowView = dgv.Rows(hti.RowIndex).DataBoundItem

                If drv IsNot Nothing AndAlso CType(drv("ID"), Guid) <> Guid.Empty Then
                    dgv.DoDragDrop(drv, DragDropEffects.Move)
                End If

            End If
        End If


    End Sub


    Private Sub DGV_AUF_DragEnter(sender As Object, e As DragEventArgs) Handles DGV_AUF.DragEnter
        Dim str As Type = GetType(DataRowView)

        If e.Data.GetDataPresent(str) Then
            Dim dr As DataRowView = e.Data.GetData(str)
            ' Any DataRowView is accepted here. Whether it becomes a task is decided in
            ' Termin_Aufgabe.
            e.Effect = DragDropEffects.Move
        End If

    End Sub

    Private Sub DGV_AUF_DragDrop(sender As Object, e As DragEventArgs) Handles DGV_AUF.DragDrop
        ' If the data is of the right type:
        Dim str As Type = GetType(DataRowView)
        Try
            If e.Data.GetDataPresent(str) Then
                Dim dr As DataRowView = e.Data.GetData(str)

                ' byt_Art may hold a non-numeric value such as DBNull, so 0 is passed instead. Any
                ' exception during the drop is reported through Fehler rather than ending the
                ' drag.
                If IsNumeric(dr("byt_Art")) Then
                    Termin_Aufgabe(dr("ID"), dr("byt_Art"))
                Else
                    Termin_Aufgabe(dr("ID"), 0)
                End If

            End If

        Catch ex As Exception
            Fehler(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Turns a dropped appointment into a task. Art 2 gets special treatment in both branches
    ''' below.
    ''' </summary>
    Private Sub Termin_Aufgabe(ByVal ID As Guid, ByVal Art As Byte)
        Dim fT As New Form_Termin

        fT.AufrufDragDropA2T(ID, "ä")

        ' If the record is already a task and Art is not 2, no dialog opens. Its jn__Termin flag
        ' is cleared directly in the database, which unlinks it from the appointment, and both
        ' tables are reloaded. With Art 2 and an existing task, nothing changes.
        If fT.chk_Aufgabe.Checked = True Then
            If Art <> 2 Then
                Dim zeile As String = "UPDATE AufTerm SET jn__Termin = false WHERE ID = {Guid {" & ID.ToString & "}}"
                Dim i = db_ExecuteNonQuery(zeile, oDB.Conn)    'i = irgendeine Zahl
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
            End If
        End If

        ' Not yet a task: the dialog is preset to a task starting on AktDatum. Only the task group
        ' and the buttons stay usable.
        If fT.chk_Aufgabe.Checked = False Then

            With fT
                .chk_Aufgabe.Checked = True
                .chk_Termin.Checked = False
                .dat_Start.Text = AktDatum.ToShortDateString
                .dat_Start.Tag = AktDatum
                .GroupBox_Aufgabe.BackColor = Color.White

                Dim nomal As Control
                For Each nomal In fT.Controls
                    nomal.Enabled = False
                Next

                .GroupBox_Aufgabe.Enabled = True

                .but_Abbrechen.Enabled = True
                .but_OK.Enabled = True
                .but_Hilfe.Enabled = True
                .chk_Termin.Enabled = True
                .chk_Aufgabe.Enabled = True

                ' For Art 2 the appointment stays checked and both checkboxes are locked, so the
                ' record has to remain both an appointment and a task.
                If Art = 2 Then
                    .chk_Termin.Checked = True
                    .chk_Termin.Enabled = False
                    .chk_Aufgabe.Enabled = False
                End If

                .dat_Ende.Select()
                .ShowDialog()
            End With

            If fT.Result <> "c" Then
                otTAG.DT_aus_DB_Aktualisieren()
                otAUF.DT_aus_DB_Aktualisieren()
            End If
        End If

        fT.Close()
        fT.Dispose()

        DGV_AUF.ClearSelection()
    End Sub

    Private Sub EinemTerminZuweisenTSMI_Click(sender As Object, e As EventArgs) Handles EinemTerminZuweisenTSMI.Click

        Dim id As Guid = Guid.Empty
        Dim jn As Boolean = False

        ' A Guid compared with Nothing is Guid.Empty, so this exits when no row is selected.
        ' SelectedRows(0) is read only after that check.
        id = DGV_GewaehlteZeile_ID(DGV_AUF)

        If id = Nothing Then Exit Sub

        Dim dr As DataRow = CType(DGV_AUF.SelectedRows(0).DataBoundItem, DataRowView).Row

        ' A task already linked to an appointment still opens the dialog, but after the warning
        ' (jn True) it is left as loaded, without the Monday presets.
        If dr("jn__termin") = True Then
            MessageBox.Show("Aufgabe ist bereits einem Termin zugeordnet", "")
            jn = True
        End If

        Dim fT As New Form_Termin
        fT.AufrufDragDropA2T(id, "ä")

        With fT

            If jn = False Then .chk_Termin.Checked = True
            .GroupBox_Termin.BackColor = Color.White

            Dim ctrl As Control
            For Each ctrl In fT.Controls
                ctrl.Enabled = False
            Next

            .GroupBox_Termin.Enabled = True
            .but_Abbrechen.Enabled = True
            .but_OK.Enabled = True
            .but_Hilfe.Enabled = True
            .chk_Termin.Enabled = True
            .chk_Aufgabe.Enabled = True

            If jn = False Then
                ' An unlinked task gets the first day of the week shown as its appointment date.
                ' jnFormDatumNachAufruf is set so the form can tell its date was preset by the
                ' caller.
                .dat_Termin.Value = dMo
                .LabelTWoTg.Text = "Mo"
                .chk_ohneZeit.Checked = False
                fT.jnFormDatumNachAufruf = True
            End If

            .dat_Termin.Select()
            .ShowDialog()

        End With

        If fT.Result <> "c" Then
            otTAG.DT_aus_DB_Aktualisieren()
            otAUF.DT_aus_DB_Aktualisieren()
        End If

        fT.Close()
        fT.Dispose()

        DGV_AUF.ClearSelection()


    End Sub

End Class
