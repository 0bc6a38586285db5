' Shows one calendar week: from M_Prog.AktDatum it works out that week's Monday, then fills the
' header, the seven day labels and grids, and a separate task grid. Form_Load applies the saved
' task-filter setting, loads data with Daten_Einlesen(True) and only then sets up the grids, so
' the task grid is already bound when its columns are configured. Daten_Einlesen is the shared
' refresh path. It recomputes dMo and dHeutMo, reads tasks on the first call and otherwise only
' refilters dv_AUF, redraws the labels and the highlight for today, and finally loads appointments
' and holidays for the week.
Partial Public Class Form_Woche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These menu items are declared WithEvents, so handler methods can attach to them through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents di_TSMI_TagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sa_TSMI_TagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents so_TSMI_TagVerschieben As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents fr_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents do_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mi_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mo_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents di_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sa_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents so_TSMI_ArbeitsTagVerschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EinemTerminZuweisenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mo_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents di_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents do_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mi_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fr_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sa_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents so_InBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' InitializeComponent must run first because the gradient is applied to PanelUEBS, which the
    ''' designer code creates.
    ''' </summary>
    Public Sub New(ByVal Startform_ As Form_Main)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Code nach InitializeComponent hinzufügen.
        M_Prog.SetGradientToPanel(Me.PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        Me.StartForm = Startform_

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The task panel spans two rows of the table layout.
        Me.TableLayoutPanel1.SetRowSpan(Me.PanelAufgaben, 2)
        ' The saved display mode is read before the filter display is set up and before
        ' Daten_Einlesen, which calls AufgabenFiltern.
        Me.AufgabenAnzeige = My.Settings.AufgabenAnzeige
        AufgabenfilterAnzeigeEinstellen()
        Daten_Einlesen(True)
        ' Grid setup comes after Daten_Einlesen, because Aufgaben_lesen assigns the DataSource and
        ' rebinding would discard columns configured here.
        DataGridView_AUFGABEN_Einrichten()
        DataGridView_Tag_Einrichten(Me.DGV_Mo)
        DataGridView_Tag_Einrichten(Me.DGV_Di)
        DataGridView_Tag_Einrichten(Me.DGV_Mi)
        DataGridView_Tag_Einrichten(Me.DGV_Do)
        DataGridView_Tag_Einrichten(Me.DGV_Fr)
        DataGridView_Tag_Einrichten(Me.DGV_Sa)
        DataGridView_Tag_Einrichten(Me.DGV_So)
    End Sub

    ''' <summary>
    ''' When Start is True, tasks are queried from the database. Otherwise the existing view is only
    ''' refiltered. Both paths rebuild all week labels and highlights.
    ''' </summary>
    Private Sub Daten_Einlesen(ByVal Start As Boolean)

        ' Steps back from AktDatum to the Monday of its week. For example, a Thursday takes
        ' AddDays(-3) and a Sunday takes AddDays(-6), so Sunday belongs to the week ending on it.
        Select Case M_Prog.AktDatum.DayOfWeek
            Case DayOfWeek.Monday
                Me.dMo = M_Prog.AktDatum
            Case DayOfWeek.Tuesday
                Me.dMo = M_Prog.AktDatum.AddDays(-1)
            Case DayOfWeek.Wednesday
                Me.dMo = M_Prog.AktDatum.AddDays(-2)
            Case DayOfWeek.Thursday
                Me.dMo = M_Prog.AktDatum.AddDays(-3)
            Case DayOfWeek.Friday
                Me.dMo = M_Prog.AktDatum.AddDays(-4)
            Case DayOfWeek.Saturday
                Me.dMo = M_Prog.AktDatum.AddDays(-5)
            Case DayOfWeek.Sunday
                Me.dMo = M_Prog.AktDatum.AddDays(-6)
        End Select

        ' dHeutMo holds today's date only when today falls in the displayed Monday-to-Sunday
        ' range, and DateTime.MinValue otherwise.
        If Today.Date >= Me.dMo And Today.Date <= Me.dMo.AddDays(+6) Then
            Me.dHeutMo = Today.Date
        Else
            Me.dHeutMo = DateTime.MinValue
        End If
        ' The week number is taken from AktDatum, not from dMo, and both lie in the same week.
        Me.LabelUEBS.Text = "KW " & KalenderberechnungenEuropa.GetCalendarWeek(M_Prog.AktDatum).ToWeekString()
        ' The header shows "MMMM yyyy" when the week stays in one month and "Month1 - Month2 yyyy"
        ' when it crosses months within a year. A week that spans two years can only run from
        ' December to January, so that case uses fixed text with both years.
        If Me.dMo.Month = Me.dMo.AddDays(+6).Month Then
            Me.Label1.Text = Me.dMo.ToString("MMMM yyyy")
        Else
            If Me.dMo.Year = Me.dMo.AddDays(+6).Year Then
                Me.Label1.Text = Me.dMo.ToString("MMMM") & " - " & Me.dMo.AddDays(+6).ToString("MMMM")
                Me.Label1.Text = Me.Label1.Text & " " & Me.dMo.Year.ToString
            Else
                Me.Label1.Text = "Dezember " & Me.dMo.Year.ToString & " - Januar " & (Me.dMo.Year + 1).ToString
            End If
        End If


        ' The first call reads the database and later calls only reapply the filter to the view
        ' that is already bound.
        If Start Then
            Aufgaben_lesen()
        Else
            AufgabenFiltern()

        End If

        Me.DGV_AUF.ClearSelection()

        ' Each label gets its day's offset from dMo, from +0 for Monday up to +6 for Sunday.
        Me.lbl_Mo.Text = " " & Me.dMo.AddDays(+0).ToString("dddd     dd.MM.yyyy")
        Me.lbl_Di.Text = " " & Me.dMo.AddDays(+1).ToString("dddd     dd.MM.yyyy")
        Me.lbl_Mi.Text = " " & Me.dMo.AddDays(+2).ToString("dddd     dd.MM.yyyy")
        Me.lbl_Do.Text = " " & Me.dMo.AddDays(+3).ToString("dddd     dd.MM.yyyy")
        Me.lbl_Fr.Text = " " & Me.dMo.AddDays(+4).ToString("dddd     dd.MM.yyyy")
        Me.lbl_Sa.Text = " " & Me.dMo.AddDays(+5).ToString("dddd     dd.MM.yyyy")
        Me.lbl_So.Text = " " & Me.dMo.AddDays(+6).ToString("dddd     dd.MM.yyyy")

        ' All borders are reset first, so that a highlight left from a previously shown week is
        ' cleared before today is marked again.
        Me.PanelMo.BorderStyle = BorderStyle.None
        Me.PanelDi.BorderStyle = BorderStyle.None
        Me.PanelMi.BorderStyle = BorderStyle.None
        Me.PanelDo.BorderStyle = BorderStyle.None
        Me.PanelFr.BorderStyle = BorderStyle.None
        Me.PanelSa.BorderStyle = BorderStyle.None
        Me.PanelSo.BorderStyle = BorderStyle.None

        Me.DGV_Mo.BorderStyle = BorderStyle.Fixed3D
        Me.DGV_Di.BorderStyle = BorderStyle.Fixed3D
        Me.DGV_Mi.BorderStyle = BorderStyle.Fixed3D
        Me.DGV_Do.BorderStyle = BorderStyle.Fixed3D
        Me.DGV_Fr.BorderStyle = BorderStyle.Fixed3D
        Me.DGV_Sa.BorderStyle = BorderStyle.Fixed3D
        Me.DGV_So.BorderStyle = BorderStyle.Fixed3D

        ' A single bold font object is shared by all seven day labels.
        Dim f As Font = New Font("Arial", 9, FontStyle.Bold)


        Me.lbl_Mo.Font = f
        Me.lbl_Di.Font = f
        Me.lbl_Mi.Font = f
        Me.lbl_Do.Font = f
        Me.lbl_Fr.Font = f
        Me.lbl_Sa.Font = f
        Me.lbl_So.Font = f

        ' Only when today lies inside the shown week do its panel and grid switch to a single-line
        ' border, which sets them apart from the Fixed3D grids.
        If (Date.Today >= Me.dMo) And (Date.Today <= Me.dMo.AddDays(+6)) Then
            Select Case Today.DayOfWeek
                Case DayOfWeek.Monday
                    Me.PanelMo.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_Mo.BorderStyle = BorderStyle.FixedSingle
                Case DayOfWeek.Tuesday
                    Me.PanelDi.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_Di.BorderStyle = BorderStyle.FixedSingle
                Case DayOfWeek.Wednesday
                    Me.PanelMi.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_Mi.BorderStyle = BorderStyle.FixedSingle
                Case DayOfWeek.Thursday
                    Me.PanelDo.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_Do.BorderStyle = BorderStyle.FixedSingle
                Case DayOfWeek.Friday
                    Me.PanelFr.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_Fr.BorderStyle = BorderStyle.FixedSingle
                Case DayOfWeek.Saturday
                    Me.PanelSa.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_Sa.BorderStyle = BorderStyle.FixedSingle
                Case DayOfWeek.Sunday
                    Me.PanelSo.BorderStyle = BorderStyle.FixedSingle
                    Me.DGV_So.BorderStyle = BorderStyle.FixedSingle
            End Select
        End If

        ' Appointments and holidays are loaded after dMo and the labels are up to date for the new
        ' week.
        Termine_lesen()

        UrlaubFeiertage_einlesen()

        ' Clearing every grid's selection after loading leaves no row looking selected after a
        ' refresh.
        Me.DGV_AUF.ClearSelection()
        Me.DGV_Mo.ClearSelection()
        Me.DGV_Di.ClearSelection()
        Me.DGV_Mi.ClearSelection()
        Me.DGV_Do.ClearSelection()
        Me.DGV_Fr.ClearSelection()
        Me.DGV_Sa.ClearSelection()
        Me.DGV_So.ClearSelection()

    End Sub

    ''' <summary>
    ''' Selects only rows flagged as tasks, ordered by completion flag, then end date, then
    ''' priority.
    ''' </summary>
    Private Sub Aufgaben_lesen()
        Dim sSQL As String

        'Datatable holen und Dataview in Grid übergeben

        sSQL = "Select ID, jn__Termin, jn__Aufgabe, txt_Prio, dat_Start, dat_Ende, txt_Text, jn__erledigt "
        sSQL += " FROM AufTerm "
        sSQL += " WHERE jn__Aufgabe = true "
        sSQL += " ORDER BY jn__erledigt, dat_Ende, txt_Prio"

        ' The table held by otAUF is refilled on every call, and the view bound to the grid sits
        ' over that same table.
        otAUF.DT_aus_DB_fuellen(sSQL)
        'nur einmal binden: Mono verwirft bei neuer DataSource die eingerichteten Spalten (DT bleibt dieselbe)
        If Me.dv_AUF Is Nothing Then
            Me.dv_AUF = otAUF.Get_DataView
            Me.DGV_AUF.DataSource = dv_AUF
        End If
        AufgabenFiltern()

    End Sub

    ''' <summary>
    ''' otAUF supplies the task list, and otTAG is a second instance over the same AufTerm table.
    ''' </summary>
    Private otAUF As New Class_DBTabelleZumAnzeigen("AufTerm", M_Prog.oDB.Conn)
    Private otTAG As New Class_DBTabelleZumAnzeigen("AufTerm", M_Prog.oDB.Conn)
    Private oForm As New Class_Fenster(Me)
    Private dv_AUF As DataView
    Private Start As Boolean = True
    ''' <summary>
    ''' MinValue means that today is not in the displayed week.
    ''' </summary>
    Private dHeutMo As Date = System.DateTime.MinValue
    Private dMo As DateTime

    ''' <summary>
    ''' This default is replaced in Form_Load by My.Settings.AufgabenAnzeige.
    ''' </summary>
    Private AufgabenAnzeige As Integer = 1

End Class
