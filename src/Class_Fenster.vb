' Helpers bound to the one WinForms form passed to the constructor walk its control tree
' recursively and act on each control by its type and by the fourth character of its name.
' STEtoTag checks the visible text of each field and stores a typed value in Tag. TagToSTE writes
' Tag values back as formatted text, with MinValue-style markers standing for empty fields.
' FormStarten attaches Validating and double-click handlers that run the same Vali* routines while
' the user edits; FormEinrichten sets placeholder text, and ControlsOeffnen/ControlsSperren switch
' editability on and off. Other members fill list controls from an OleDb query on M_Prog.oDB.Conn,
' read the selected row of grids and list views, place popup forms below a field and animate the
' form.
Imports System.Drawing

Public Class Class_Fenster
    ''' <summary>
    ''' The form that every instance method works on; only the constructor sets it, so each instance
    ''' stays tied to one form.
    ''' </summary>
    Private MyForm As System.Windows.Forms.Form
    Private Farbe As System.Drawing.Color = Color.White

    ' benötigte Konstanten für die Funktion AnimateWindow
    Const AW_ACTIVATE As Integer = &H20000 ' Herbeiführen
    Const AW_BLEND As Integer = &H80000 ' Verschmelzung
    Const AW_CENTER As Integer = &H10 ' Öffnen auf Mitte
    Const AW_SLIDE As Integer = &H40000 ' Rollen
    Const AW_HIDE As Integer = &H10000 ' ausblenden

    ''' <summary>
    ''' Direction bits; FensAnim adds at most one horizontal and one vertical bit, e.g.
    ''' AW_VER_POSITIVE + AW_HOR_POSITIVE = &amp;H5.
    ''' </summary>
    Const AW_HOR_POSITIVE As Integer = &H1 ' von links nach rechts
    Const AW_HOR_NEGATIVE As Integer = &H2 ' von rechts nach links
    Const AW_VER_POSITIVE As Integer = &H4 ' von oben nach unten
    Const AW_VER_NEGATIVE As Integer = &H8 ' von unten nach oben

    Const WM_PAINT As Integer = &HF ' Zeichnen eines Fensters

    ''' <summary>
    ''' Native declaration used only by FensAnim; the window handle is passed as a 32-bit integer
    ''' and the return value is not read.
    ''' </summary>
    Private Declare Function AnimateWindow Lib "user32" (
ByVal hwnd As Int32,
ByVal Time As Int32,
ByVal Flags As Int32) _
As Int32

    ''' <summary>
    ''' Only stores the form; no control is touched until one of the walk methods is called.
    ''' </summary>
    Public Sub New(ByVal f As System.Windows.Forms.Form)
        MyForm = f
    End Sub

    ''' <summary>
    ''' Entry point for the recursive placeholder setup over all controls of the form.
    ''' </summary>
    Public Sub FormEinrichten()
        FormEinrichten1(MyForm.Controls)
    End Sub
    ''' <summary>
    ''' Handles each control in the collection and then its children, so text boxes inside panels,
    ''' group boxes or tab pages are reached too.
    ''' </summary>
    Private Sub FormEinrichten1(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)
        For Each ctrl As Control In ctrls
            If TypeOf ctrl Is ComboBox Then
                If CType(ctrl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
                Else
                End If
            End If
            If TypeOf ctrl Is TextBox Then
                ' Mid returns an empty string when the name has fewer than four characters, so
                ' such text boxes match no case and stay unchanged; ToLower lets an upper-case 'M'
                ' in fourth place match 'm'.
                Select Case Mid(ctrl.Name.ToLower, 4, 1)   ' 4. Stelle
                    Case "d"
                    Case "m" ' und die zusätzliche Stelle 
                        ' An empty month field gets the grey placeholder 'MM.JJJJ'; ValiMMJJJJ
                        ' treats exactly this text like an empty field, so the placeholder never
                        ' becomes a date.
                        If ctrl.Text = "" Then
                            ctrl.ForeColor = Color.Silver
                            ctrl.Text = "MM.JJJJ"
                        Else
                            ctrl.ForeColor = System.Drawing.SystemColors.WindowText
                        End If
                    Case "t"  ' und die zusätzliche Stelle 
                        ' Same for day.month fields: 'TT.MM' is the text that ValiTTMM accepts as
                        ' empty.
                        If ctrl.Text = "" Then
                            ctrl.ForeColor = Color.LightGray
                            ctrl.Text = "TT.MM"
                        Else
                            ctrl.ForeColor = System.Drawing.SystemColors.WindowText
                        End If
                    Case "p", "w"
                End Select
            End If
            FormEinrichten1(ctrl.Controls)
        Next

    End Sub
    ''' <summary>
    ''' Makes the editable control types usable again across the whole form; the reverse of
    ''' ControlsSperren.
    ''' </summary>
    Public Sub ControlsOeffnen()
        ControlsOeffnen1(MyForm.Controls)
    End Sub

    ''' <summary>
    ''' Only ComboBox, DateTimePicker, RadioButton, ListBox, CheckBox and TextBox are changed; any
    ''' other control stays as it is, but the recursive call at the end still visits its children.
    ''' </summary>
    Private Sub ControlsOeffnen1(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)
        For Each box As Control In ctrls
            If TypeOf box Is System.Windows.Forms.ComboBox Then
                ' Combo boxes that take no typed input get WhiteSmoke, editable ones the normal
                ' window colour, so the user can tell them apart.
                If CType(box, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then ' Eingabe = nicht möglich ist
                    box.BackColor = Color.WhiteSmoke
                Else
                    box.BackColor = SystemColors.Window
                End If
                box.Enabled = True
            End If
            If TypeOf box Is System.Windows.Forms.DateTimePicker Then
                box.Enabled = True
            End If
            If TypeOf box Is System.Windows.Forms.RadioButton Then
                box.Enabled = True
            End If
            If TypeOf box Is System.Windows.Forms.ListBox Then
                box.Enabled = True
            End If
            If TypeOf box Is System.Windows.Forms.CheckBox Then
                box.Enabled = True
            End If
            ' ReadOnly is cleared as well as Enabled, because ControlsSperren sets both and
            ' TextBox_DoubleKlick checks ReadOnly before opening its picker.
            If TypeOf box Is System.Windows.Forms.TextBox Then
                CType(box, Windows.Forms.TextBox).ReadOnly = False
                box.BackColor = SystemColors.Window
                box.Enabled = True
            End If
            ControlsOeffnen1(box.Controls)
        Next

    End Sub
    Public Sub ControlsSperren()
        ControlsSperren1(MyForm.Controls)
    End Sub

    ''' <summary>
    ''' Reverse of ControlsOeffnen1: the same control types are disabled, combo boxes get a fixed
    ''' light background (RGB 248, 247, 239), and text boxes also become read-only.
    ''' </summary>
    Private Sub ControlsSperren1(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)
        For Each box As Control In ctrls
            If TypeOf box Is System.Windows.Forms.ComboBox Then
                box.BackColor = Color.FromArgb(248, 247, 239)
                box.Enabled = False
            End If
            If TypeOf box Is System.Windows.Forms.DateTimePicker Then
                box.Enabled = False
            End If
            If TypeOf box Is System.Windows.Forms.RadioButton Then
                box.Enabled = False
            End If
            If TypeOf box Is System.Windows.Forms.ListBox Then
                box.Enabled = False
            End If
            If TypeOf box Is System.Windows.Forms.CheckBox Then
                box.Enabled = False
            End If
            If TypeOf box Is System.Windows.Forms.TextBox Then
                CType(box, Windows.Forms.TextBox).ReadOnly = True
                box.Enabled = False
            End If
            ControlsSperren1(box.Controls)
        Next

    End Sub

    ''' <summary>
    ''' Fills a combo box with column 0 of each row of sSQL. The connection is opened here, so it
    ''' must be closed on entry; with CommandBehavior.CloseConnection, closing the reader also
    ''' closes it. A database null becomes an empty entry, and mitLeerzeile puts an extra empty
    ''' entry first. GetString needs a text column; any other column type raises an exception that
    ''' goes to Class_Fehler.Fehler.
    ''' </summary>
    Public Sub ListeInComboLaden(com As System.Windows.Forms.ComboBox, sSQL As String, mitLeerzeile As Boolean)
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        Dim dr As OleDb.OleDbDataReader = Nothing

        ' Items are cleared before the Try, so after a failure the box keeps the leading empty
        ' entry and any rows already read.
        com.Items.Clear()
        Try
            If mitLeerzeile = True Then com.Items.Add("")
            M_Prog.oDB.Conn.Open()
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While dr.Read()
                If dr.IsDBNull(0) = False Then
                    com.Items.Add(dr.GetString(0))
                Else
                    com.Items.Add("")
                End If
            End While
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Fenster, ListeInComboLaden")
        End Try
        ' This cleanup runs after the Try on both paths; the state check covers a failure that
        ' happens before the reader has taken over the connection.
        If Not dr Is Nothing Then dr.Close()
        If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
    End Sub

    ''' <summary>
    ''' Same loading pattern for a ListBox, without an empty entry; errors appear in a message box
    ''' instead of going to Class_Fehler.
    ''' </summary>
    Public Sub ListeInListBoxLaden(com As System.Windows.Forms.ListBox, sSQL As String)
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try


            M_Prog.oDB.Conn.Open()
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' The list is cleared only after the query succeeded, so a failed open or query leaves
            ' the old items in place.
            com.Items.Clear()
            Do While dr.Read() = True
                If dr.IsDBNull(0) = False Then
                    com.Items.Add(dr.GetString(0))
                Else
                    com.Items.Add("")
                End If
            Loop

            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        Finally ' egal ob Fehler oder kein Fehler
            ' Runs on success and on failure: connection, reader and command are each closed or
            ' disposed, guarded by state checks so that nothing is closed twice.
            If Not M_Prog.oDB.Conn Is Nothing Then
                If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            End If
            If Not dr Is Nothing Then
                If dr.IsClosed = False Then dr.Close()
            End If
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Overload with an optional first entry sLeerEintrag. Non-null values starting with '.' are
    ''' skipped, while nulls are still added as empty entries. Example: the rows 'A', '.intern' and
    ''' null give 'A' and ''; with Leereintrag the placeholder comes before them.
    ''' </summary>
    Public Sub ListeInListBoxLaden(com As System.Windows.Forms.ListBox, sSQL As String, Leereintrag As Boolean, sLeerEintrag As String)
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        Dim dr As OleDb.OleDbDataReader = Nothing

        Try
            M_Prog.oDB.Conn.Open()
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            com.Items.Clear()
            If Leereintrag = True Then com.Items.Add(sLeerEintrag)
            Dim tmp As String
            Do While dr.Read() = True
                If dr.IsDBNull(0) = False Then
                    tmp = dr.GetString(0)
                    ' Hides every entry whose text begins with a dot.
                    If tmp.StartsWith(".") = False Then
                        com.Items.Add(dr.GetString(0))
                    End If
                Else
                    com.Items.Add("")
                End If
            Loop

            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        Finally ' egal ob Fehler oder kein Fehler
            If Not M_Prog.oDB.Conn Is Nothing Then
                If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            End If
            If Not dr Is Nothing Then
                If dr.IsClosed = False Then dr.Close()
            End If
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Guid in the 'ID' cell of the one selected row. With no row or more than one row
    ''' selected, a notice goes through Form_Kurzhinweis.Aufruf and Guid.Empty is returned. A
    ''' missing column or a cell value that is not a Guid is caught and also gives Guid.Empty, so
    ''' callers read Guid.Empty as 'nothing chosen'.
    ''' </summary>
    Public Shared Function DGV_GewaehlteZeile_ID(DGV As System.Windows.Forms.DataGridView) As System.Guid
        With DGV
            Try
                If .SelectedRows.Count = 0 Then
                    Dim frm As Form_Kurzhinweis = New Form_Kurzhinweis
                    frm.Aufruf("Keine Zeile markiert", 1)
                    frm.Dispose()
                    Return Guid.Empty
                End If
                If .SelectedRows.Count > 1 Then
                    Dim frm As Form_Kurzhinweis = New Form_Kurzhinweis
                    frm.Aufruf("Mehr als 1 Zeile ausgewählt!", 1)
                    frm.Dispose()
                    Return Guid.Empty
                End If
                Return CType(.SelectedRows(0).Cells("ID").Value, Guid)

            Catch ex As Exception
                Class_Fehler.Fehler(ex, 150520061340)
                Return Guid.Empty
            End Try
        End With
    End Function

    ''' <summary>
    ''' Same selection rules as DGV_GewaehlteZeile_ID, but it returns the selected row's Tag object,
    ''' or Nothing when zero or several rows are selected or an error occurs.
    ''' </summary>
    Public Shared Function DGV_GewaehlteZeile_Tag(DGV As System.Windows.Forms.DataGridView) As Object
        With DGV
            Try
                If .SelectedRows.Count = 0 Then
                    Dim frm As Form_Kurzhinweis = New Form_Kurzhinweis
                    frm.Aufruf("Keine Zeile markiert", 1)
                    frm.Dispose()
                    Return Nothing
                End If
                If .SelectedRows.Count > 1 Then
                    Dim frm As Form_Kurzhinweis = New Form_Kurzhinweis
                    frm.Aufruf("Mehr als 1 Zeile ausgewählt!", 1)
                    frm.Dispose()
                    Return Nothing
                End If
                Return CType(.SelectedRows(0).Tag, Object)

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_Fenster > DGV_GewaehlteZeile_Tag")
                Return Nothing
            End Try
        End With
    End Function

    ''' <summary>
    ''' Returns True with ID taken from the Tag of the first selected item; the loop body returns on
    ''' its first pass, so with several items selected only the first one counts. With no selection
    ''' a hint is shown and ID stays Guid.Empty; a Tag that cannot be cast to Guid ends in the Catch
    ''' and gives False.
    ''' </summary>
    Public Function ZeileGewaehlt(LiV As System.Windows.Forms.ListView, ByRef ID As System.Guid) As Boolean
        ID = Guid.Empty
        Dim LVI As ListViewItem
        Dim i As Int32
        Try
            For i = 0 To LiV.SelectedItems.Count - 1
                LVI = LiV.SelectedItems.Item(i)
                ID = CType(LVI.Tag, Guid)
                Return True
            Next
            MessageBox.Show("Sie haben keine Auswahl getroffen." & vbNewLine & vbNewLine & "Bitte wählen Sie aus der Liste einen Eintrag aus, indem Sie mit der Maus auf eine Zeile klicken.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Calls Form_Info.Aufruf with an explicit position and size, then disposes the form as soon as
    ''' Aufruf returns.
    ''' </summary>
    Public Sub FormInfo(x As Integer, y As Integer, Ueberschrift As String, sText As String, Breite As Integer, Hoehe As Integer)
        Dim frmI As Form_Info = New Form_Info
        frmI.Aufruf(x, y, Ueberschrift, sText, Breite, Hoehe)
        frmI.Dispose()
    End Sub
    ''' <summary>
    ''' Shows Form_Info just below control c1. Left and Top are summed up the parent chain, ending
    ''' with the top-level control's own position; the field height plus 30 for the outer frame are
    ''' then added to y. Example: a box at (10, 20) with height 20, inside a panel at (5, 40), on a
    ''' form at (100, 200) gives x = 115 and y = 260 + 20 + 30 = 310.
    ''' </summary>
    Public Sub FeldInfo(Ueberschrift As String, sText As String, c1 As Control)
        Dim frmI As Form_Info = New Form_Info
        Dim Point1 As Point
        Dim x As Int32 = 0
        Dim y As Int32 = 0
        Dim c As Control = c1
        x = c.Left
        y = c.Top
        Do Until c.Parent Is Nothing ' Dann ist c das Hauptformular
            c = c.Parent
            x += c.Left
            y += c.Top
        Loop
        y = y + c1.Size.Height
        y = y + 30 ' Äußerer rahmen

        Point1.X = x
        Point1.Y = y
        frmI.Aufruf(Point1.X, Point1.Y, Ueberschrift, sText)
        frmI.Dispose()
    End Sub
    ''' <summary>
    ''' Resets every ToolStripButton except the one named 'TSB_Zurueck' to black regular text; the
    ''' new font keeps the family and size and only drops bold or other styles. Items of other
    ''' types, such as separators or drop-downs, are skipped.
    ''' </summary>
    Public Sub ToolStrip_FarbeAllerButtonsAufSchwarzSetzen(TS As ToolStrip)
        Dim c As Color
        For Each button As ToolStripItem In TS.Items
            If TypeOf button Is ToolStripButton Then
                If button.Name <> "TSB_Zurueck" Then
                    button.ForeColor = Color.Black
                    button.Font = New Font(button.Font.FontFamily, CSng(button.Font.Size), FontStyle.Regular)
                    ' c is never assigned, so it holds the default Color value, Color.Empty.
                    button.BackColor = c
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fades the form in from fully transparent. Opacity rises from 0 to 1 in Schnelligkeit + 1
    ''' steps with no wait between them, and values above 100 are capped at 100. Example: 50 gives
    ''' the steps 0, 0.02, 0.04 up to 1.
    ''' </summary>
    Public Sub FormEinblenden(Schnelligkeit As Integer)
        Dim z As Integer

        ' maximale Schnelligkeit=100
        If Schnelligkeit > 100 Then Schnelligkeit = 100

        ' Fenster ausblenden
        MyForm.Opacity = 0

        ' Fenster anzeigen
        MyForm.Visible = True

        ' Fenster aktualisieren
        MyForm.Refresh()

        ' Schleife
        For z = 0 To Schnelligkeit
            ' Durchsichtigkeit setzen
            MyForm.Opacity = z / Schnelligkeit
        Next z

        ' Fensterdurchsichtigkeit zurücknehmen
        MyForm.Opacity = 1

        ' Fenster aktualisieren
        MyForm.Refresh()

    End Sub
    ''' <summary>
    ''' Counterpart of FormEinblenden: opacity runs from Schnelligkeit/Schnelligkeit down to 0 with
    ''' a Refresh after each step, and the form stays Visible at opacity 0 afterwards.
    ''' </summary>
    Public Sub FormAusblenden(Schnelligkeit As Integer)
        Dim z As Integer

        If Schnelligkeit > 100 Then Schnelligkeit = 100

        ' Fensterdurchsichtigkeit setzen
        MyForm.Opacity = 100

        MyForm.Visible = True
        MyForm.Refresh()

        ' Schleife
        For z = Schnelligkeit To 0 Step -1
            ' Durchsichtigkeit setzen
            MyForm.Opacity = z / Schnelligkeit

            ' Fenster aktualisieren
            MyForm.Refresh()
        Next z
    End Sub

    ''' <summary>
    ''' Builds the AnimateWindow flags from the three enums and runs the animation for Dauer_ms
    ''' milliseconds, then calls Show or Hide and Refresh. Example: EINBLENDEN, SCHIEBEN and SO give
    ''' &amp;H20000 + &amp;H40000 + &amp;H4 + &amp;H1 = &amp;H60005. Any exception during flag
    ''' building or the native call is swallowed, and Show or Hide still runs.
    ''' </summary>
    Public Sub FensAnim(Art As FensAnimArt, Effekt As FensAnimEffekt,
                         Richtung As FensAnimRichtung, Dauer_ms As Integer)
        With MyForm

            Dim affects As Int32
            ' Effekte erstellen
            Try
                affects = 0

                ' Animationsart
                Select Case Art
                    Case FensAnimArt.EINBLENDEN
                        affects += AW_ACTIVATE
                    Case FensAnimArt.AUSBLENDEN
                        affects += AW_HIDE
                End Select

                ' Effektart
                Select Case Effekt
                    Case FensAnimEffekt.ROLLEN_SEITE
                        ' No effect flag is added, so AnimateWindow uses its default roll effect.
                        affects += 0
                    Case FensAnimEffekt.DIMMEN
                        affects += AW_BLEND
                    Case FensAnimEffekt.ROLLEN_MITTE
                        affects += AW_CENTER
                    Case FensAnimEffekt.SCHIEBEN
                        affects += AW_SLIDE
                    Case Else
                        ' nichts
                End Select

                ' Animationsrichtung
                Select Case Richtung
                    Case FensAnimRichtung.S ' nach unten
                        affects += AW_VER_POSITIVE
                    Case FensAnimRichtung.SO ' nach unten rechts
                        affects += AW_VER_POSITIVE + AW_HOR_POSITIVE
                    Case FensAnimRichtung.O ' nach rechts
                        affects += AW_HOR_POSITIVE
                    Case FensAnimRichtung.NO ' nach oben rechts
                        affects += AW_VER_NEGATIVE + AW_HOR_POSITIVE
                    Case FensAnimRichtung.N ' nach oben
                        affects += AW_VER_NEGATIVE
                    Case FensAnimRichtung.NW ' nach oben links
                        affects += AW_VER_NEGATIVE + AW_HOR_NEGATIVE
                    Case FensAnimRichtung.W ' nach links
                        affects += AW_HOR_NEGATIVE
                    Case FensAnimRichtung.SW ' nach unten links
                        affects += AW_VER_POSITIVE + AW_HOR_NEGATIVE
                End Select

                ' Animation starten
                AnimateWindow(.Handle.ToInt32, Dauer_ms, affects)

            Catch

            End Try

            ' Fenster anzeigen/verstecken
            Select Case Art
                ' Done after the native call, so the form's Visible state matches the requested
                ' kind of animation whether or not the call succeeded.
                Case FensAnimArt.EINBLENDEN
                    .Show()
                Case FensAnimArt.AUSBLENDEN
                    .Hide()
            End Select

            ' Fenster neu zeichnen
            .Refresh()
        End With

    End Sub
    ''' <summary>
    ''' Attaches the editing handlers to every text box, combo box and date picker of the form,
    ''' including those in containers. Each call adds the handlers again, so calling it twice on the
    ''' same form runs each handler twice per event.
    ''' </summary>
    Public Sub FormStarten()
        AddHandlerHinzufuegen(MyForm.Controls)
    End Sub


    Private Sub AddHandlerHinzufuegen(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)
        For Each Ctrl As Control In ctrls
            If TypeOf Ctrl Is TextBox Then
                Dim tb As TextBox = CType(Ctrl, TextBox)
                AddHandler tb.Enter, AddressOf TextBox_Enter
                AddHandler tb.DoubleClick, AddressOf TextBox_DoubleKlick
                AddHandler tb.Leave, AddressOf TextBox_Leave
                AddHandler tb.Validating, AddressOf TextBox_Validating
            End If
            If TypeOf Ctrl Is ComboBox Then
                Dim cb As ComboBox = CType(Ctrl, ComboBox)
                AddHandler cb.Enter, AddressOf comboBox_Enter
                AddHandler cb.Leave, AddressOf ComboBox_Leave
                AddHandler cb.Validating, AddressOf ComboBox_Validating
            End If
            If TypeOf Ctrl Is DateTimePicker Then
                Dim dtp As DateTimePicker = CType(Ctrl, DateTimePicker)
                AddHandler dtp.Enter, AddressOf DateTimePicker_Enter
                AddHandler dtp.Leave, AddressOf DateTimePicker_Leave
            End If
            AddHandlerHinzufuegen(Ctrl.Controls)
        Next
    End Sub

    Public Sub TextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Opens Form_TTMMJJJJ below the text box for editable fields whose fourth name character is
    ''' 'm' or 't'; read-only boxes, e.g. after ControlsSperren, ignore the double-click. The form
    ''' is shown modally and disposed afterwards.
    ''' </summary>
    Public Sub TextBox_DoubleKlick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim x, y As Long
        If CType(sender, TextBox).ReadOnly = True Then
        Else
            If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "m" Or Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "t" Then
                ' Position fills x and y with the point below the text box, which is passed to the
                ' picker form's constructor.
                Position(sender, x, y)
                Dim f As Form_TTMMJJJJ = New Form_TTMMJJJJ(x, y, CType(sender, TextBox))
                f.ShowDialog()
                f.Dispose()
            End If
        End If
    End Sub

    Public Sub comboBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub ComboBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Public Sub DateTimePicker_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub DateTimePicker_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Chooses the check by the fourth character of the box name: w ValiBetrag, d ValiDatum, p
    ''' ValiProzent, m ValiMMJJJJ, t ValiTTMM, l ValiLong, i ValiInteger; other boxes are not
    ''' checked. e.Cancel is never set, so focus may move on; the Vali* routines clear bad input
    ''' instead.
    ''' </summary>
    Public Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "w" Then ValiBetrag(sender)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "d" Then ValiDatum(sender)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "p" Then ValiProzent(sender)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "m" Then ValiMMJJJJ(sender)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "t" Then ValiTTMM(sender)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "l" Then ValiLong(sender)
        If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "i" Then ValiInteger(sender)
    End Sub

    ''' <summary>
    ''' Only combo boxes with 'h' in fourth place are checked, as times through ValiHHMM.
    ''' </summary>
    Public Sub ComboBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Mid(CType(sender, ComboBox).Name.ToLower, 4, 1) = "h" Then ValiHHMM(sender)
    End Sub
    ''' <summary>
    ''' Validating handler for masked month fields; AddHandlerHinzufuegen does not attach it.
    ''' </summary>
    Public Sub MaskedTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Mid(CType(sender, MaskedTextBox).Name.ToLower, 4, 1) = "m" Then ValiMMJJJJ(sender)
    End Sub

    ''' <summary>
    ''' Same coordinate sum as FeldInfo, returned through x1 and Y1: the point just below c1, with
    ''' 30 added for the outer frame.
    ''' </summary>
    Public Sub Position(c1 As System.Windows.Forms.Control, ByRef x1 As Int32, ByRef Y1 As Int32)
        Dim Point1 As Point
        Dim x As Int32 = 0
        Dim y As Int32 = 0
        Dim c As Control = c1
        x = c.Left
        y = c.Top
        Do Until c.Parent Is Nothing ' Dann ist c das Hauptformular
            c = c.Parent
            x += c.Left
            y += c.Top
        Loop
        y = y + c1.Size.Height
        y = y + 30 ' Äußerer rahmen

        Point1.X = x
        Point1.Y = y
        x1 = Point1.X
        Y1 = Point1.Y
    End Sub

    ''' <summary>
    ''' Turns the text into a date in Tag and rewrites the text as a short date. Blank text gives
    ''' Tag = DateTime.MinValue, the empty marker that TagToSTE shows as empty. Six or eight digits
    ''' without dots get dots inserted: '010224' becomes '01.02.24' and '01022024' becomes
    ''' '01.02.2024' before IsDate parses them with the current culture. Text that does not parse is
    ''' cleared and gets the same MinValue marker, without a message.
    ''' </summary>
    Public Sub ValiDatum(ctrl As System.Windows.Forms.Control)

        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If Trim(ctrl.Text) = "" Then
                ctrl.Tag = DateTime.MinValue
                ctrl.Text = ""
            Else
                ' ist das Datum kürzer als 9 Stellen (=TT.MM.JJJJ)?
                If InStr(ctrl.Text, ".") = 0 And Len(Trim(ctrl.Text)) = 6 Then
                    Dim sDatum As String = ""
                    sDatum = Left(ctrl.Text, 2) & "."
                    sDatum = sDatum & Mid(ctrl.Text, 3, 2) & "."
                    sDatum = sDatum & Mid(ctrl.Text, 5, 2)
                    ctrl.Text = sDatum
                End If

                If InStr(ctrl.Text, ".") = 0 And Len(Trim(ctrl.Text)) = 8 Then
                    Dim sDatum As String = ""
                    sDatum = Left(ctrl.Text, 2) & "."
                    sDatum = sDatum & Mid(ctrl.Text, 3, 2) & "."
                    sDatum = sDatum & Mid(ctrl.Text, 5, 4)
                    ctrl.Text = sDatum
                End If

                If IsDate(ctrl.Text) = False Then
                    ctrl.Tag = DateTime.MinValue
                    ctrl.Text = ""
                Else
                    ctrl.Tag = CDate(ctrl.Text)
                    ctrl.Text = CDate(ctrl.Tag).ToShortDateString
                End If
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub
    ''' <summary>
    ''' Parses month.year input into the first day of that month, stores it in Tag and shows it as
    ''' MM.JJJJ. The length selects the layout: 6 ('032024') and 7 ('03.2024') give 1 March 2024; 8
    ''' ('15032024') and 10 ('15.03.2024') are read as full dates, so Tag keeps the day although
    ''' only month and year are shown. Empty text or the placeholder 'MM.JJJJ' gives the MinValue
    ''' marker without a message.
    ''' </summary>
    Public Sub ValiMMJJJJ(ctrl As System.Windows.Forms.Control)

        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is MaskedTextBox Then
            Try
                If ctrl.Text = "" Or ctrl.Text = "MM.JJJJ" Then
                    ctrl.Tag = DateTime.MinValue
                    Exit Sub
                End If
                Dim dt As Date
                Select Case ctrl.Text.Length
                    Case 6
                        dt = New Date(Convert.ToInt32(Mid(ctrl.Text, 3, 4)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)), 1)
                    Case 7
                        dt = New Date(Convert.ToInt32(Mid(ctrl.Text, 4, 4)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)), 1)
                    Case 8
                        dt = New Date(Convert.ToInt32(Mid(ctrl.Text, 5, 4)), Convert.ToInt32(Mid(ctrl.Text, 3, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 10
                        dt = New Date(Convert.ToInt32(Mid(ctrl.Text, 7, 4)), Convert.ToInt32(Mid(ctrl.Text, 4, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case Else
                        Throw New Exception("falsche Eingabelänge")
                End Select

                ctrl.Tag = dt
                ctrl.Text = dt.Month.ToString("00") & "." & dt.Year.ToString("0000")

            Catch ex As Exception
                ' Any other length, a non-digit part or an impossible month such as 13 ends here:
                ' Tag gets the empty marker, a message shows the bad text, the box is cleared and
                ' focus returns to it.
                ctrl.Tag = DateTime.MinValue
                MsgBox("Falsche Eingabe: " & ctrl.Text & vbNewLine & vbNewLine & "Bitte Monat/Jahr im Format »MM.JJJJ« oder »MMJJJJ« eingeben.", 16 + 0, "Eingabe prüfen")
                ctrl.Text = ""
                ctrl.Focus()
            End Try
        Else
            MsgBox("übergebenes Control ist keine MaskedTextbox")
        End If
    End Sub
    ''' <summary>
    ''' Day.month counterpart of ValiMMJJJJ. The year is fixed at 2000, a leap year, so '2902' is
    ''' accepted as 29.02. Lengths 4 ('1503') and 5 ('15.03') give day and month; lengths 8 and 10
    ''' are read as full dates and their year is dropped. The result is shown as TT.MM, and only a
    ''' TextBox is accepted.
    ''' </summary>
    Public Sub ValiTTMM(ctrl As System.Windows.Forms.Control)

        If TypeOf ctrl Is TextBox Then
            Try
                If ctrl.Text = "" Or ctrl.Text = "TT.MM" Then
                    ctrl.Tag = DateTime.MinValue
                    Exit Sub
                End If
                Dim dt As Date
                Select Case ctrl.Text.Length
                    Case 4
                        dt = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 3, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 5
                        dt = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 4, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 8
                        dt = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 3, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 10
                        dt = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 4, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case Else
                        ctrl.Tag = DateTime.MinValue
                        Throw New Exception("falsche Eingabelänge")
                End Select

                ctrl.Tag = dt
                ctrl.Text = dt.Day.ToString("00") & "." & dt.Month.ToString("00")

            Catch ex As Exception
                ctrl.Tag = DateTime.MinValue
                MsgBox("Falsche Eingabe: " & ctrl.Text & vbNewLine & vbNewLine & "Bitte Tag/Monat im Format »TT.MM« oder »TTMM« eingeben.", 16 + 0, "Eingabe prüfen")
                ctrl.Text = ""
                ctrl.Focus()
            End Try
        Else
            MsgBox("übergebenes Control ist keine MaskedTextbox")
        End If
    End Sub
    ''' <summary>
    ''' Reads a time into Tag as 1 January 2000 with the given hour and minute and shows it as
    ''' HH:MM; '0930' and '09:30' both give 09:30. Empty text gives Date.MinValue, and the text
    ''' stays empty because only later values are rewritten. An hour above 23 or a minute above 59
    ''' makes the DateTime constructor throw, which ends in the Catch.
    ''' </summary>
    Public Sub ValiHHMM(ctrl As System.Windows.Forms.Control)

        If TypeOf ctrl Is ComboBox Then
            Try
                Dim ut As Date
                Select Case ctrl.Text.Length
                    Case 0
                        ut = Date.MinValue
                    Case 4
                        ut = New Date(2000, 1, 1, Convert.ToInt32(Mid(ctrl.Text, 1, 2)), Convert.ToInt32(Mid(ctrl.Text, 3, 2)), 0)
                    Case 5
                        ut = New Date(2000, 1, 1, Convert.ToInt32(Mid(ctrl.Text, 1, 2)), Convert.ToInt32(Mid(ctrl.Text, 4, 2)), 0)
                    Case Else
                        ctrl.Tag = DateTime.MinValue
                        Throw New Exception("falsche Eingabelänge")
                End Select

                ctrl.Tag = ut
                If ut > Date.MinValue Then ctrl.Text = ut.Hour.ToString("00") & ":" & ut.Minute.ToString("00")

            Catch ex As Exception
                ctrl.Tag = DateTime.MinValue
                MsgBox("Falsche Eingabe: " & ctrl.Text & vbNewLine & vbNewLine & "Bitte Uhrzeit im Format »SS:MM« oder »SSMM« eingeben (SS = Stunde, MM = Minuten)", 16 + 0, "Eingabe prüfen")
                ctrl.Text = ""
                ctrl.Focus()
            End Try
        Else
            MsgBox("übergebenes Control ist keine Combobox")
        End If
    End Sub

    ''' <summary>
    ''' Normalises an amount: it trims the text, moves a trailing minus to the front ('150-' becomes
    ''' '-150'), passes the value to Class_KfmRechnen.KfmRunden with 2, stores the Double in Tag and
    ''' shows it through FormatNumber. Non-numeric text clears the box and stores Double.MinValue,
    ''' the marker that TagToSTE shows as empty.
    ''' </summary>
    Public Sub ValiBetrag(ctrl As System.Windows.Forms.Control)
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            ctrl.Text = Trim(ctrl.Text)
            If ctrl.Text.EndsWith("-") Then
                ctrl.Text = "-" & Left(ctrl.Text, Len(ctrl.Text) - 1)
            End If

            If IsNumeric(ctrl.Text) = True Then
                Try
                    Dim d As Double
                    d = CDbl(ctrl.Text)
                    d = Class_KfmRechnen.KfmRunden(d, 2)
                    ctrl.Tag = d
                    ctrl.Text = FormatNumber(d)
                Catch ex As Exception
                    ctrl.Tag = Double.MinValue
                    ctrl.Text = ""
                End Try
            Else ' ungültig
                ctrl.Tag = Double.MinValue
                ctrl.Text = ""
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub
    ''' <summary>
    ''' Like ValiBetrag but with 3 places and the fixed format '#0.000', so 12.5 shows as '12.500'
    ''' under a culture with a dot as decimal separator; no trimming or trailing-minus handling
    ''' happens here.
    ''' </summary>
    Public Sub ValiProzent(ctrl As System.Windows.Forms.Control)
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If IsNumeric(ctrl.Text) = True Then
                Try
                    Dim d As Double
                    d = CDbl(ctrl.Text)
                    d = Class_KfmRechnen.KfmRunden(d, 3)
                    ctrl.Tag = d
                    ctrl.Text = Format(d, "#0.000")
                Catch ex As Exception
                    ctrl.Tag = Double.MinValue
                    ctrl.Text = ""
                End Try
            Else ' ungültig
                ctrl.Tag = Double.MinValue
                ctrl.Text = ""
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox")
        End If
    End Sub
    ''' <summary>
    ''' Trims the text, moves a trailing minus to the front and parses it as a Long straight into
    ''' Tag, relying on VB copying the parsed value back into the property after the call. A failed
    ''' parse stores Long.MinValue and clears the text, so a text that parses to exactly that value
    ''' is also shown as empty. Example: ' 42-' becomes '-42' with Tag = -42.
    ''' </summary>
    Public Sub ValiLong(ctrl As System.Windows.Forms.Control)
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            ctrl.Text = Trim(ctrl.Text)
            If ctrl.Text.EndsWith("-") Then
                ctrl.Text = "-" & Left(ctrl.Text, Len(ctrl.Text) - 1)
            End If

            Dim b As Boolean = Long.TryParse(ctrl.Text, ctrl.Tag)

            If b = False Then ctrl.Tag = Long.MinValue
            If ctrl.Tag = Long.MinValue Then
                ctrl.Text = ""
            Else
                ctrl.Text = ctrl.Tag.ToString
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub
    ''' <summary>
    ''' Int32 version of ValiLong, with Int32.MinValue as the empty marker.
    ''' </summary>
    Public Sub ValiInteger(ctrl As System.Windows.Forms.Control)
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            ctrl.Text = Trim(ctrl.Text)
            If ctrl.Text.EndsWith("-") Then
                ctrl.Text = "-" & Left(ctrl.Text, Len(ctrl.Text) - 1)
            End If
            Dim b As Boolean = Int32.TryParse(ctrl.Text, ctrl.Tag)

            If b = False Then ctrl.Tag = Int32.MinValue
            If ctrl.Tag = Int32.MinValue Then
                ctrl.Text = ""
            Else
                ctrl.Text = ctrl.Tag.ToString
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If

    End Sub
    ''' <summary>
    ''' Writes each control's Tag back into what the user sees, the reverse of STEtoTag; Tag values
    ''' are expected in the types that STEtoTag produces.
    ''' </summary>
    Public Sub TagToSTE()
        TagToSTE1(MyForm.Controls)
    End Sub
    ''' <summary>
    ''' Buttons, labels whose name starts with 'label' and Form_rtf controls are skipped together
    ''' with their children, because the GoTo jumps past the recursive call. The empty markers
    ''' (Date.MinValue, Double.MinValue, Int32.MinValue, Long.MinValue, 255 for bytes) become empty
    ''' text; a Tag of the wrong type leaves the text untouched. An exception stops the walk of this
    ''' collection level, and Fehler receives the failing control's name.
    ''' </summary>
    Private Sub TagToSTE1(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)
        Dim ctrl As System.Windows.Forms.Control = Nothing
        Dim txt As String = ""
        Dim i As Integer
        Try

            For Each ctrl In ctrls

                If TypeOf ctrl Is Button Then
                    GoTo NaechsteSchleife
                ElseIf TypeOf ctrl Is Label AndAlso Microsoft.VisualBasic.Left(ctrl.Name, 5).ToLower = "label" Then
                    GoTo NaechsteSchleife
                ElseIf TypeOf ctrl Is Form_rtf Then
                    ' Diese wird unter Class_rtfRichTextBox gesichert und ist auch keine Tagspeicherung
                    GoTo NaechsteSchleife
                ElseIf TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
                    ' Uses the same letters as STEtoTAG1, so a round trip keeps each field's
                    ' format.
                    Select Case Mid(ctrl.Name, 4, 1).ToLower
                        Case "d"
                            If IsDate(ctrl.Tag) = False Then
                            ElseIf CDate(ctrl.Tag) = Date.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = CDate(ctrl.Tag).ToShortDateString
                            End If
                        Case "t"
                            If IsDate(ctrl.Tag) = False Then
                            ElseIf CDate(ctrl.Tag) = Date.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = CDate(ctrl.Tag).Day.ToString("00") & "." & CDate(ctrl.Tag).Month.ToString("00")
                            End If
                        Case "m"  ' Monat
                            If IsDate(ctrl.Tag) = False Then
                            ElseIf CDate(ctrl.Tag) = Date.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = CDate(ctrl.Tag).Month.ToString("00") & "." & CDate(ctrl.Tag).Year.ToString("0000")
                            End If
                        ' 's' and '_' fields hold plain text: Tag is shown as it is, and a Tag of
                        ' Nothing leaves the current text unchanged.
                        Case "s", "_"
                            If IsNothing(ctrl.Tag) Then
                            Else
                                ctrl.Text = ctrl.Tag.ToString
                            End If
                        Case "w"
                            If IsNumeric(ctrl.Tag) = False Then
                            ElseIf CDbl(ctrl.Tag) = Double.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = Format(ctrl.Tag, "n")
                            End If
                        Case "p"
                            If IsNumeric(ctrl.Tag) = False Then
                            ElseIf CDbl(ctrl.Tag) = Double.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = Format(ctrl.Tag, "#0.000")
                            End If
                        Case "i"
                            If IsNumeric(ctrl.Tag) = False Then
                            ElseIf CDbl(ctrl.Tag) = Int32.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = ctrl.Tag.ToString
                            End If
                        Case "l"
                            If IsNumeric(ctrl.Tag) = False Then
                            ElseIf CDbl(ctrl.Tag) = Long.MinValue Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = ctrl.Tag.ToString
                            End If
                        ' Byte.MinValue + 255 is 255, the marker that STEtoTAG1 stores as
                        ' Byte.MaxValue when a byte field does not parse.
                        Case "b"
                            If IsNumeric(ctrl.Tag) = False Then
                            ElseIf CDbl(ctrl.Tag) = Byte.MinValue + 255 Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = ctrl.Tag.ToString
                            End If

                    End Select
                End If

                If TypeOf ctrl Is RichTextBox Then
                    If IsNothing(ctrl.Tag) Then
                    Else
                        ctrl.Text = ctrl.Tag.ToString
                    End If
                End If

                If TypeOf ctrl Is ComboBox Then

                    Select Case Mid(ctrl.Name, 4, 1).ToLower
                        ' For text combo boxes, a Tag that is Nothing or not a String gives empty
                        ' text, because TryCast then returns Nothing.
                        Case "_", "s", "t"
                            ' TagToSTE_Comi
                            If TryCast(ctrl.Tag, String) = vbNullString Then
                                ctrl.Text = ""
                            Else
                                ctrl.Text = ctrl.Tag.ToString
                            End If

                        ' Selects the first item whose property named by ValueMember (iZahl, Text2
                        ' or Text1) equals Tag; items are cast to cSSI. With no match, or with a
                        ' different ValueMember, the selection stays as it was.
                        Case "i"
                            ' TagToSTE_Comi
                            ' 18.1.: An Form_SSI_Combi angepasst
                            For i = 0 To CType(ctrl, ComboBox).Items.Count - 1
                                txt = CType(ctrl, ComboBox).ValueMember.ToString
                                Select Case txt
                                    Case "iZahl"
                                        If CType(CType(ctrl, ComboBox).Items(i), cSSI).iZahl = CType(ctrl.Tag, Int32) Then
                                            CType(ctrl, ComboBox).SelectedIndex = i
                                            Exit For
                                        End If
                                    Case "Text2"
                                        If CType(CType(ctrl, ComboBox).Items(i), cSSI).Text2 = ctrl.Tag.ToString Then
                                            CType(ctrl, ComboBox).SelectedIndex = i
                                            Exit For
                                        End If
                                    Case "Text1"
                                        If CType(CType(ctrl, ComboBox).Items(i), cSSI).Text1 = ctrl.Tag.ToString Then
                                            CType(ctrl, ComboBox).SelectedIndex = i
                                            Exit For
                                        End If
                                End Select
                            Next i
                        ' Time combo boxes: a Tag that is not a date, or Date.MinValue, shows
                        ' '00:00'; otherwise hours and minutes are shown.
                        Case "h"
                            If IsDate(ctrl.Tag) Then
                                If CDate(ctrl.Tag) = Date.MinValue Then
                                    ctrl.Text = "00:00"
                                Else
                                    ctrl.Text = CDate(ctrl.Tag).Hour.ToString("00") & ":" & CDate(ctrl.Tag).Minute.ToString("00")
                                End If
                            Else
                                ctrl.Text = "00:00"
                            End If
                        ' Restores the stored SelectedIndex; an index outside the item range
                        ' raises an exception that ends this level of the walk.
                        Case "x"
                            If Not ctrl.Tag Is Nothing Then
                                CType(ctrl, ComboBox).SelectedIndex = CType(ctrl.Tag, Int32)
                            End If

                        ' Any other fourth letter is reported in a message, and the walk
                        ' continues.
                        Case Else
                            MsgBox("Falsche 4.Stelle im Namen für Combobox: " & ctrl.Name)
                    End Select
                End If

                ' Check boxes, and radio buttons with 'j' in fourth place, take the Boolean stored
                ' by STEtoTAG1.
                If TypeOf ctrl Is CheckBox Then
                    If IsNothing(ctrl.Tag) = False Then CType(ctrl, CheckBox).Checked = ctrl.Tag
                End If
                If TypeOf ctrl Is RadioButton Then
                    If Mid(ctrl.Name, 4, 1).ToLower = "j" Then CType(ctrl, RadioButton).Checked = ctrl.Tag
                End If
                ' Pickers with 'x' in fourth place are left alone. Date.MinValue either unchecks a
                ' picker that shows a check box or sets it to today, because a picker's Value
                ' cannot go below DateTimePicker.MinimumDateTime.
                If TypeOf ctrl Is DateTimePicker Then
                    If Mid(ctrl.Name, 4, 1).ToLower <> "x" Then
                        If ctrl.Tag = Date.MinValue Then
                            If CType(ctrl, DateTimePicker).ShowCheckBox Then
                                CType(ctrl, DateTimePicker).Checked = False
                            Else
                                CType(ctrl, DateTimePicker).Value = Today
                            End If
                        Else
                            If CType(ctrl, DateTimePicker).ShowCheckBox Then
                                CType(ctrl, DateTimePicker).Checked = True
                            End If
                            CType(ctrl, DateTimePicker).Value = ctrl.Tag
                        End If
                    End If
                End If
                ' 'l' and 'i' spinners turn their MinValue marker into 0; other values are
                ' converted to Decimal, and a value outside Minimum..Maximum raises an exception.
                If TypeOf ctrl Is NumericUpDown Then
                    If Mid(ctrl.Name, 4, 1).ToLower = "l" Then ' Nummer
                        If ctrl.Tag = Long.MinValue Then
                            CType(ctrl, NumericUpDown).Value = 0
                        Else
                            CType(ctrl, NumericUpDown).Value = Convert.ToDecimal(ctrl.Tag)
                        End If
                    End If
                    If Mid(ctrl.Name, 4, 1).ToLower = "i" Then ' Nummer
                        If ctrl.Tag = Int32.MinValue Then
                            CType(ctrl, NumericUpDown).Value = 0
                        Else
                            CType(ctrl, NumericUpDown).Value = Convert.ToDecimal(ctrl.Tag)
                        End If
                    End If
                End If


                ' Recurses into the children only of controls that were not skipped above.
                TagToSTE1(ctrl.Controls)
NaechsteSchleife: Next ctrl

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "TagToSTE1 " & ctrl.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Reads every field of the form into its Tag: text fields go through the Vali* routines or a
    ''' TryParse, and the other control types store their checked state, selection or date.
    ''' </summary>
    Public Sub STEtoTag()
        STEtoTAG1(MyForm.Controls)
    End Sub
    ''' <summary>
    ''' Walks the tree like TagToSTE1 and skips buttons, Form_rtf controls and labels whose Text
    ''' starts with 'label'. Fields that fail to parse get the empty markers that TagToSTE1
    ''' understands, so running STEtoTag and then TagToSTE shows them as empty.
    ''' </summary>
    Private Sub STEtoTAG1(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)

        Try
            For Each ctrl As Control In ctrls
                If TypeOf ctrl Is Button Then
                    GoTo NaechsteSchleife
                ElseIf TypeOf ctrl Is Label AndAlso Microsoft.VisualBasic.Left(ctrl.Text, 5).ToLower = "label" Then
                    GoTo NaechsteSchleife
                ElseIf TypeOf ctrl Is Form_rtf Then
                    ' Diese wird unter Class_rtfRichTextBox gesichert und ist auch keine Tagspeicherung
                    GoTo NaechsteSchleife
                ElseIf TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
                    Select Case Mid(ctrl.Name, 4, 1).ToLower
                        Case "d"
                            ValiDatum(ctrl)
                        Case "t"
                            ValiTTMM(ctrl)
                        Case "m"
                            ValiMMJJJJ(ctrl)
                        ' Plain text fields store their text as a String.
                        Case "s", "_"
                            If CType(ctrl.Text, String) = vbNullString Then ctrl.Text = ""
                            ctrl.Tag = ctrl.Text.ToString
                        Case "w"
                            ValiBetrag(ctrl)
                        Case "p"
                            ValiProzent(ctrl)
                        ' Unlike ValiInteger, no trailing minus is moved here, so '5-' fails and
                        ' stores Int32.MinValue; TryParse writes into Tag through VB's copy-back
                        ' of the property.
                        Case "i"
                            If Int32.TryParse(ctrl.Text, ctrl.Tag) = False Then
                                ctrl.Tag = Int32.MinValue
                            End If
                        Case "l"
                            If Int64.TryParse(ctrl.Text, ctrl.Tag) = False Then
                                ctrl.Tag = Int64.MinValue
                            End If
                        ' A failed byte parse stores Byte.MaxValue, 255, which TagToSTE1 treats as
                        ' empty; a typed 255 is therefore shown as empty too.
                        Case "b"
                            If Byte.TryParse(ctrl.Text, ctrl.Tag) = False Then
                                ctrl.Tag = Byte.MaxValue
                            End If

                    End Select
                End If
                If TypeOf ctrl Is RichTextBox Then
                    If CType(ctrl.Text, String) = vbNullString Then ctrl.Text = ""
                    ctrl.Tag = ctrl.Text.ToString
                End If
                If TypeOf ctrl Is ComboBox Then
                    Select Case Mid(ctrl.Name, 4, 1).ToLower
                        ' Text combo boxes store '' when the text is blank after trimming, and
                        ' otherwise the untrimmed text.
                        Case "_", "s", "t"
                            If Trim(ctrl.Text) = "" Then
                                ctrl.Tag = ""
                            Else
                                ctrl.Tag = ctrl.Text.ToString
                            End If
                        ' Stores SelectedValue; if reading it throws, the Catch stores 0.
                        Case "i"
                            Try
                                ctrl.Tag = (CType(ctrl, ComboBox)).SelectedValue
                            Catch ex As Exception
                                ctrl.Tag = 0
                            End Try

                        ' A text of length 4 or 5 becomes a time on 1 January 2000, as in
                        ' ValiHHMM. Any other length, or a part that does not parse, stores
                        ' midnight of that day rather than Date.MinValue, and TagToSTE1 shows
                        ' '00:00' for either.
                        Case "h" ' Zeit hhmm im Format String
                            Try
                                If ctrl.Text.Length < 4 Or ctrl.Text.Length > 5 Then
                                    ctrl.Tag = New DateTime(2000, 1, 1, 0, 0, 0)
                                Else
                                    If ctrl.Text.Length = 4 Then ctrl.Tag = New DateTime(2000, 1, 1, CInt(Mid(ctrl.Text, 1, 2)), CInt(Mid(ctrl.Text, 3, 2)), 0)
                                    If ctrl.Text.Length = 5 Then ctrl.Tag = New DateTime(2000, 1, 1, CInt(Mid(ctrl.Text, 1, 2)), CInt(Mid(ctrl.Text, 4, 2)), 0)
                                End If
                            Catch ex As Exception
                                ctrl.Tag = New DateTime(2000, 1, 1, 0, 0, 0)
                            End Try
                        ' Stores the selected index, which is -1 when nothing is selected.
                        Case "x"
                            Try
                                ctrl.Tag = (CType(ctrl, ComboBox)).SelectedIndex
                            Catch ex As Exception
                                ctrl.Tag = 0
                            End Try
                        Case Else
                            ' Keine
                    End Select
                End If
                If TypeOf ctrl Is CheckBox Then
                    ctrl.Tag = CType(ctrl, CheckBox).Checked
                End If
                If TypeOf ctrl Is RadioButton Then
                    If Mid(ctrl.Name, 4, 1).ToLower = "j" Then ctrl.Tag = CType(ctrl, RadioButton).Checked
                End If
                ' An unchecked picker stores Date.MinValue, the marker that TagToSTE1 turns back
                ' into an unchecked box or today's date.
                If TypeOf ctrl Is DateTimePicker Then
                    If Not CType(ctrl, DateTimePicker).Checked Then
                        ctrl.Tag = Date.MinValue
                    Else
                        ctrl.Tag = CType(ctrl, DateTimePicker).Value
                    End If
                End If
                ' The Decimal Value is turned into a string and parsed; a value with a fractional
                ' part does not parse as an integer and stores the MinValue marker.
                If TypeOf ctrl Is NumericUpDown Then
                    If Mid(ctrl.Name, 4, 1).ToLower = "l" Then ' Nummer
                        If Int64.TryParse(CType(CType(ctrl, NumericUpDown).Value, String), ctrl.Tag) = False Then
                            ctrl.Tag = Int64.MinValue
                        End If
                    End If
                    If Mid(ctrl.Name, 4, 1).ToLower = "i" Then ' Integer 32
                        If Int32.TryParse(CType(CType(ctrl, NumericUpDown).Value, String), ctrl.Tag) = False Then
                            ctrl.Tag = Int32.MinValue
                        End If
                    End If
                End If

                STEtoTAG1(ctrl.Controls)

NaechsteSchleife: Next

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Fenster > STEtoTAG1")
        End Try

    End Sub

    ''' <summary>
    ''' Single-combo version of the combo branch in TagToSTE1, handling only the letters '_', 's',
    ''' 't' and 'i'; 'h', 'x' and every other letter produce the message instead.
    ''' </summary>
    Public Sub TagToSTE_Comi(c As ComboBox)
        Dim txt As String
        Dim i As Int32
        Select Case Mid(c.Name, 4, 1).ToLower
            Case "_", "s", "t"
                ' TagToSTE_Comi
                If TryCast(c.Tag, String) = vbNullString Then
                    c.Text = ""
                Else
                    c.Text = c.Tag.ToString
                End If

            Case "i"
                ' TagToSTE_Comi
                ' 18.1.: An Form_SSI_Combi angepasst
                For i = 0 To c.Items.Count - 1
                    txt = c.ValueMember.ToString
                    Select Case txt
                        Case "iZahl"
                            If CType(c.Items(i), cSSI).iZahl = CType(c.Tag, Int32) Then
                                c.SelectedIndex = i
                                Exit For
                            End If
                        Case "Text2"
                            If CType(c.Items(i), cSSI).Text2 = c.Tag.ToString Then
                                c.SelectedIndex = i
                                Exit For
                            End If
                        Case "Text1"
                            If CType(c.Items(i), cSSI).Text1 = c.Tag.ToString Then
                                c.SelectedIndex = i
                                Exit For
                            End If
                    End Select
                Next i
            Case Else
                MsgBox("Falsche 4.Stelle im Namen für Combobox: " & c.Name)
        End Select
    End Sub

    ''' <summary>
    ''' Gibt an, welchen Effekt die Methode
    ''' FensAnim ausüben soll
    ''' </summary>
    Enum FensAnimArt
        ''' <summary>
        ''' In FensAnim, EINBLENDEN adds AW_ACTIVATE and ends with Show, while AUSBLENDEN adds
        ''' AW_HIDE and ends with Hide.
        ''' </summary>
        EINBLENDEN
        AUSBLENDEN
    End Enum

    ''' <summary>
    ''' Gibt an, welchen Effekt die Methode
    ''' FensAnim ausüben soll
    ''' </summary>
    Enum FensAnimEffekt
        ''' <summary>
        ''' FensAnim maps DIMMEN to AW_BLEND, ROLLEN_MITTE to AW_CENTER and SCHIEBEN to AW_SLIDE,
        ''' and adds no effect flag for ROLLEN_SEITE.
        ''' </summary>
        DIMMEN
        ROLLEN_SEITE
        ROLLEN_MITTE
        SCHIEBEN
    End Enum

    ''' <summary>
    ''' Gibt an, aus welcher Richtung die Animatin
    ''' von Statten gehen soll
    ''' </summary>
    Enum FensAnimRichtung
        ''' <summary>
        ''' FensAnim maps each member to AW_VER_* and AW_HOR_* flags; the two-letter members combine
        ''' one vertical and one horizontal flag, e.g. NW adds AW_VER_NEGATIVE + AW_HOR_NEGATIVE =
        ''' &amp;HA.
        ''' </summary>
        N
        NO
        O
        SO
        S
        SW
        W
        NW
    End Enum

End Class
