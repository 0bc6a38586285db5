<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StandbyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AktualisierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DruckenExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AufgabenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.TermineTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjekteTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.AdressenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.UrlaubTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.JahreskalenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WochenkalenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AuswahlmenueLinksObenRechtsTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.MenueAusblendenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Einstellungen = New System.Windows.Forms.ToolStripMenuItem
        Me.ZugangspasswortSetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZugangspasswortLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrierenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.SchulferienAktualisierenwwwToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HALTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WiederholungstermineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeAufrufenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_Erfassungshilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PruefungAufProgrammupdateTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.AktuelleInformationenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.HomepageAufrufenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Computer_TSMI1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TSSL_Lizenznehmer = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSSL_Bundesland = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSSL_Timer = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelButtons = New System.Windows.Forms.Panel
        Me.rad_Kalender_Jahr = New System.Windows.Forms.RadioButton
        Me.rad_Kalender_Woche = New System.Windows.Forms.RadioButton
        Me.but_Notizen = New System.Windows.Forms.Button
        Me.but_EMails = New System.Windows.Forms.Button
        Me.but_Urlaub = New System.Windows.Forms.Button
        Me.PanelKlickLeisteO = New System.Windows.Forms.Panel
        Me.rad_Projekte = New System.Windows.Forms.RadioButton
        Me.Rad_Kalender_Tag = New System.Windows.Forms.RadioButton
        Me.Rad_Adressen = New System.Windows.Forms.RadioButton
        Me.but_Jahrestage = New System.Windows.Forms.Button
        Me.Rad_Einstellungen = New System.Windows.Forms.RadioButton
        Me.Panel_Uebs1 = New System.Windows.Forms.Panel
        Me.Label_uebs1 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelF = New System.Windows.Forms.Panel
        Me.Panel_blau1 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel_blau2 = New System.Windows.Forms.Panel
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.TimerTermine = New System.Windows.Forms.Timer(Me.components)
        Me.TimerZeit = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.TSB_Tag = New System.Windows.Forms.ToolStripButton
        Me.TSB_Woche = New System.Windows.Forms.ToolStripButton
        Me.TSB_Jahr = New System.Windows.Forms.ToolStripButton
        Me.TSB_Adressen = New System.Windows.Forms.ToolStripButton
        Me.TSB_Projekte = New System.Windows.Forms.ToolStripButton
        Me.TSB_EMails = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Urlaub = New System.Windows.Forms.ToolStripButton
        Me.TSB_Jahrestage = New System.Windows.Forms.ToolStripButton
        Me.TSB_Notizen = New System.Windows.Forms.ToolStripButton
        Me.TSB_Timer = New System.Windows.Forms.ToolStripButton
        Me.TSB_Ende = New System.Windows.Forms.ToolStripButton
        Me.TSB_Rechner = New System.Windows.Forms.ToolStripButton
        Me.HilfeTSB = New System.Windows.Forms.ToolStripButton
        Me.TSB_Standby = New System.Windows.Forms.ToolStripButton
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.Panel_Uebs1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.DruckenExportToolStripMenuItem, Me.EinstellungenToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1012, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem, Me.StandbyToolStripMenuItem, Me.AktualisierenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'StandbyToolStripMenuItem
        '
        Me.StandbyToolStripMenuItem.Name = "StandbyToolStripMenuItem"
        Me.StandbyToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.StandbyToolStripMenuItem.Text = "Standby"
        '
        'AktualisierenToolStripMenuItem
        '
        Me.AktualisierenToolStripMenuItem.Name = "AktualisierenToolStripMenuItem"
        Me.AktualisierenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.AktualisierenToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AktualisierenToolStripMenuItem.Text = "Aktualisieren"
        '
        'DruckenExportToolStripMenuItem
        '
        Me.DruckenExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufgabenTSMI, Me.TermineTSMI, Me.ProjekteTSMI, Me.AdressenTSMI, Me.UrlaubTSMI, Me.JahreskalenderToolStripMenuItem, Me.WochenkalenderToolStripMenuItem})
        Me.DruckenExportToolStripMenuItem.Name = "DruckenExportToolStripMenuItem"
        Me.DruckenExportToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.DruckenExportToolStripMenuItem.Text = "Drucken Export"
        '
        'AufgabenTSMI
        '
        Me.AufgabenTSMI.Image = CType(resources.GetObject("AufgabenTSMI.Image"), System.Drawing.Image)
        Me.AufgabenTSMI.Name = "AufgabenTSMI"
        Me.AufgabenTSMI.Size = New System.Drawing.Size(175, 22)
        Me.AufgabenTSMI.Text = "Aufgaben"
        '
        'TermineTSMI
        '
        Me.TermineTSMI.Name = "TermineTSMI"
        Me.TermineTSMI.Size = New System.Drawing.Size(175, 22)
        Me.TermineTSMI.Text = "Termine"
        '
        'ProjekteTSMI
        '
        Me.ProjekteTSMI.Name = "ProjekteTSMI"
        Me.ProjekteTSMI.Size = New System.Drawing.Size(175, 22)
        Me.ProjekteTSMI.Text = "Projektaufgaben"
        '
        'AdressenTSMI
        '
        Me.AdressenTSMI.Name = "AdressenTSMI"
        Me.AdressenTSMI.Size = New System.Drawing.Size(175, 22)
        Me.AdressenTSMI.Text = "Adressen"
        '
        'UrlaubTSMI
        '
        Me.UrlaubTSMI.Name = "UrlaubTSMI"
        Me.UrlaubTSMI.Size = New System.Drawing.Size(175, 22)
        Me.UrlaubTSMI.Text = "Urlaub"
        '
        'JahreskalenderToolStripMenuItem
        '
        Me.JahreskalenderToolStripMenuItem.Name = "JahreskalenderToolStripMenuItem"
        Me.JahreskalenderToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.JahreskalenderToolStripMenuItem.Text = "Jahreskalender (xls)"
        '
        'WochenkalenderToolStripMenuItem
        '
        Me.WochenkalenderToolStripMenuItem.Name = "WochenkalenderToolStripMenuItem"
        Me.WochenkalenderToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.WochenkalenderToolStripMenuItem.Text = "Wochenkalender"
        Me.WochenkalenderToolStripMenuItem.Visible = False
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswahlmenueLinksObenRechtsTSMI, Me.MenueAusblendenTSMI, Me.TSMI_Einstellungen, Me.ZugangspasswortSetzenToolStripMenuItem, Me.ZugangspasswortLöschenToolStripMenuItem, Me.RegistrierenTSMI, Me.SchulferienAktualisierenwwwToolStripMenuItem, Me.HALTToolStripMenuItem, Me.WiederholungstermineToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'AuswahlmenueLinksObenRechtsTSMI
        '
        Me.AuswahlmenueLinksObenRechtsTSMI.Name = "AuswahlmenueLinksObenRechtsTSMI"
        Me.AuswahlmenueLinksObenRechtsTSMI.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.AuswahlmenueLinksObenRechtsTSMI.Size = New System.Drawing.Size(265, 22)
        Me.AuswahlmenueLinksObenRechtsTSMI.Text = "Auswahlmenü links-oben-rechts"
        '
        'MenueAusblendenTSMI
        '
        Me.MenueAusblendenTSMI.Name = "MenueAusblendenTSMI"
        Me.MenueAusblendenTSMI.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.MenueAusblendenTSMI.Size = New System.Drawing.Size(265, 22)
        Me.MenueAusblendenTSMI.Text = "Auswahlmenü ausblenden"
        '
        'TSMI_Einstellungen
        '
        Me.TSMI_Einstellungen.Image = CType(resources.GetObject("TSMI_Einstellungen.Image"), System.Drawing.Image)
        Me.TSMI_Einstellungen.Name = "TSMI_Einstellungen"
        Me.TSMI_Einstellungen.Size = New System.Drawing.Size(265, 22)
        Me.TSMI_Einstellungen.Text = "Programmeinstellungen"
        '
        'ZugangspasswortSetzenToolStripMenuItem
        '
        Me.ZugangspasswortSetzenToolStripMenuItem.Image = CType(resources.GetObject("ZugangspasswortSetzenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZugangspasswortSetzenToolStripMenuItem.Name = "ZugangspasswortSetzenToolStripMenuItem"
        Me.ZugangspasswortSetzenToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ZugangspasswortSetzenToolStripMenuItem.Text = "Zugangspasswort setzen"
        '
        'ZugangspasswortLöschenToolStripMenuItem
        '
        Me.ZugangspasswortLöschenToolStripMenuItem.Image = CType(resources.GetObject("ZugangspasswortLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZugangspasswortLöschenToolStripMenuItem.Name = "ZugangspasswortLöschenToolStripMenuItem"
        Me.ZugangspasswortLöschenToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ZugangspasswortLöschenToolStripMenuItem.Text = "Zugangspasswort löschen"
        '
        'RegistrierenTSMI
        '
        Me.RegistrierenTSMI.Image = CType(resources.GetObject("RegistrierenTSMI.Image"), System.Drawing.Image)
        Me.RegistrierenTSMI.Name = "RegistrierenTSMI"
        Me.RegistrierenTSMI.Size = New System.Drawing.Size(265, 22)
        Me.RegistrierenTSMI.Text = "Programm registrieren"
        '
        'SchulferienAktualisierenwwwToolStripMenuItem
        '
        Me.SchulferienAktualisierenwwwToolStripMenuItem.Image = CType(resources.GetObject("SchulferienAktualisierenwwwToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SchulferienAktualisierenwwwToolStripMenuItem.Name = "SchulferienAktualisierenwwwToolStripMenuItem"
        Me.SchulferienAktualisierenwwwToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SchulferienAktualisierenwwwToolStripMenuItem.Text = "Schulferien online aktualisieren "
        '
        'HALTToolStripMenuItem
        '
        Me.HALTToolStripMenuItem.Name = "HALTToolStripMenuItem"
        Me.HALTToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.HALTToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.HALTToolStripMenuItem.Text = "Programm NotEnde"
        Me.HALTToolStripMenuItem.Visible = False
        '
        'WiederholungstermineToolStripMenuItem
        '
        Me.WiederholungstermineToolStripMenuItem.Name = "WiederholungstermineToolStripMenuItem"
        Me.WiederholungstermineToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.WiederholungstermineToolStripMenuItem.Text = "Serientermine"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeAufrufenToolStripMenuItem, Me.ToolStripMenuItem_Erfassungshilfe, Me.ToolStripSeparator3, Me.PruefungAufProgrammupdateTSMI, Me.AktuelleInformationenTSMI, Me.HomepageAufrufenToolStripMenuItem, Me.Computer_TSMI1, Me.InfoTSMI})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.HilfeToolStripMenuItem.Text = "Hilfe Infos"
        '
        'HilfeAufrufenToolStripMenuItem
        '
        Me.HilfeAufrufenToolStripMenuItem.Name = "HilfeAufrufenToolStripMenuItem"
        Me.HilfeAufrufenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeAufrufenToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.HilfeAufrufenToolStripMenuItem.Text = "Hilfe aufrufen"
        '
        'ToolStripMenuItem_Erfassungshilfe
        '
        Me.ToolStripMenuItem_Erfassungshilfe.Name = "ToolStripMenuItem_Erfassungshilfe"
        Me.ToolStripMenuItem_Erfassungshilfe.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem_Erfassungshilfe.Text = "Hinweise zur Erfassung"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(246, 6)
        '
        'PruefungAufProgrammupdateTSMI
        '
        Me.PruefungAufProgrammupdateTSMI.Image = CType(resources.GetObject("PruefungAufProgrammupdateTSMI.Image"), System.Drawing.Image)
        Me.PruefungAufProgrammupdateTSMI.Name = "PruefungAufProgrammupdateTSMI"
        Me.PruefungAufProgrammupdateTSMI.Size = New System.Drawing.Size(249, 22)
        Me.PruefungAufProgrammupdateTSMI.Text = "Auf neue Version prüfen @"
        '
        'AktuelleInformationenTSMI
        '
        Me.AktuelleInformationenTSMI.Name = "AktuelleInformationenTSMI"
        Me.AktuelleInformationenTSMI.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.AktuelleInformationenTSMI.Size = New System.Drawing.Size(249, 22)
        Me.AktuelleInformationenTSMI.Text = "Aktuelle Informationen @"
        '
        'HomepageAufrufenToolStripMenuItem
        '
        Me.HomepageAufrufenToolStripMenuItem.Name = "HomepageAufrufenToolStripMenuItem"
        Me.HomepageAufrufenToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.HomepageAufrufenToolStripMenuItem.Text = "Homepage aufrufen @"
        '
        'Computer_TSMI1
        '
        Me.Computer_TSMI1.Name = "Computer_TSMI1"
        Me.Computer_TSMI1.Size = New System.Drawing.Size(249, 22)
        Me.Computer_TSMI1.Text = "PC- und Programm-Daten"
        '
        'InfoTSMI
        '
        Me.InfoTSMI.Name = "InfoTSMI"
        Me.InfoTSMI.Size = New System.Drawing.Size(249, 22)
        Me.InfoTSMI.Text = "Info über ELRADOR-Organizer"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSL_Lizenznehmer, Me.TSSL_Bundesland, Me.TSSL_Timer})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 684)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(1012, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSSL_Lizenznehmer
        '
        Me.TSSL_Lizenznehmer.BackColor = System.Drawing.Color.Transparent
        Me.TSSL_Lizenznehmer.ForeColor = System.Drawing.Color.DimGray
        Me.TSSL_Lizenznehmer.Name = "TSSL_Lizenznehmer"
        Me.TSSL_Lizenznehmer.Size = New System.Drawing.Size(0, 17)
        '
        'TSSL_Bundesland
        '
        Me.TSSL_Bundesland.BackColor = System.Drawing.Color.Transparent
        Me.TSSL_Bundesland.ForeColor = System.Drawing.Color.DimGray
        Me.TSSL_Bundesland.Name = "TSSL_Bundesland"
        Me.TSSL_Bundesland.Size = New System.Drawing.Size(0, 17)
        '
        'TSSL_Timer
        '
        Me.TSSL_Timer.BackColor = System.Drawing.Color.Transparent
        Me.TSSL_Timer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSL_Timer.ForeColor = System.Drawing.Color.DimGray
        Me.TSSL_Timer.Name = "TSSL_Timer"
        Me.TSSL_Timer.Size = New System.Drawing.Size(0, 17)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PanelButtons)
        Me.Panel1.Controls.Add(Me.Panel_Uebs1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 635)
        Me.Panel1.TabIndex = 2
        '
        'PanelButtons
        '
        Me.PanelButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.PanelButtons.Controls.Add(Me.rad_Kalender_Jahr)
        Me.PanelButtons.Controls.Add(Me.rad_Kalender_Woche)
        Me.PanelButtons.Controls.Add(Me.but_Notizen)
        Me.PanelButtons.Controls.Add(Me.but_EMails)
        Me.PanelButtons.Controls.Add(Me.but_Urlaub)
        Me.PanelButtons.Controls.Add(Me.PanelKlickLeisteO)
        Me.PanelButtons.Controls.Add(Me.rad_Projekte)
        Me.PanelButtons.Controls.Add(Me.Rad_Kalender_Tag)
        Me.PanelButtons.Controls.Add(Me.Rad_Adressen)
        Me.PanelButtons.Controls.Add(Me.but_Jahrestage)
        Me.PanelButtons.Controls.Add(Me.Rad_Einstellungen)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelButtons.Location = New System.Drawing.Point(0, 40)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(180, 595)
        Me.PanelButtons.TabIndex = 6
        '
        'rad_Kalender_Jahr
        '
        Me.rad_Kalender_Jahr.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Kalender_Jahr.BackColor = System.Drawing.SystemColors.Control
        Me.rad_Kalender_Jahr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kalender_Jahr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad_Kalender_Jahr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rad_Kalender_Jahr.ImageIndex = 0
        Me.rad_Kalender_Jahr.Location = New System.Drawing.Point(10, 82)
        Me.rad_Kalender_Jahr.Name = "rad_Kalender_Jahr"
        Me.rad_Kalender_Jahr.Size = New System.Drawing.Size(160, 30)
        Me.rad_Kalender_Jahr.TabIndex = 9
        Me.rad_Kalender_Jahr.Text = "Kalender - Jahr     "
        Me.rad_Kalender_Jahr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Kalender_Jahr.UseVisualStyleBackColor = False
        '
        'rad_Kalender_Woche
        '
        Me.rad_Kalender_Woche.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Kalender_Woche.BackColor = System.Drawing.SystemColors.Control
        Me.rad_Kalender_Woche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kalender_Woche.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad_Kalender_Woche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rad_Kalender_Woche.ImageIndex = 0
        Me.rad_Kalender_Woche.Location = New System.Drawing.Point(10, 46)
        Me.rad_Kalender_Woche.Name = "rad_Kalender_Woche"
        Me.rad_Kalender_Woche.Size = New System.Drawing.Size(160, 30)
        Me.rad_Kalender_Woche.TabIndex = 8
        Me.rad_Kalender_Woche.Text = "Kalender - Woche"
        Me.rad_Kalender_Woche.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Kalender_Woche.UseVisualStyleBackColor = False
        '
        'but_Notizen
        '
        Me.but_Notizen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Notizen.Location = New System.Drawing.Point(10, 313)
        Me.but_Notizen.Name = "but_Notizen"
        Me.but_Notizen.Size = New System.Drawing.Size(160, 30)
        Me.but_Notizen.TabIndex = 7
        Me.but_Notizen.TabStop = False
        Me.but_Notizen.Text = "Notizen"
        Me.but_Notizen.UseVisualStyleBackColor = True
        '
        'but_EMails
        '
        Me.but_EMails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EMails.Location = New System.Drawing.Point(10, 205)
        Me.but_EMails.Name = "but_EMails"
        Me.but_EMails.Size = New System.Drawing.Size(160, 30)
        Me.but_EMails.TabIndex = 6
        Me.but_EMails.TabStop = False
        Me.but_EMails.Text = "E-Mails"
        Me.but_EMails.UseVisualStyleBackColor = True
        '
        'but_Urlaub
        '
        Me.but_Urlaub.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Urlaub.Location = New System.Drawing.Point(10, 241)
        Me.but_Urlaub.Name = "but_Urlaub"
        Me.but_Urlaub.Size = New System.Drawing.Size(160, 30)
        Me.but_Urlaub.TabIndex = 6
        Me.but_Urlaub.TabStop = False
        Me.but_Urlaub.Text = "Urlaub"
        Me.but_Urlaub.UseVisualStyleBackColor = True
        '
        'PanelKlickLeisteO
        '
        Me.PanelKlickLeisteO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelKlickLeisteO.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelKlickLeisteO.Location = New System.Drawing.Point(170, 0)
        Me.PanelKlickLeisteO.Name = "PanelKlickLeisteO"
        Me.PanelKlickLeisteO.Size = New System.Drawing.Size(10, 595)
        Me.PanelKlickLeisteO.TabIndex = 0
        '
        'rad_Projekte
        '
        Me.rad_Projekte.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Projekte.BackColor = System.Drawing.SystemColors.Control
        Me.rad_Projekte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Projekte.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad_Projekte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rad_Projekte.ImageIndex = 0
        Me.rad_Projekte.Location = New System.Drawing.Point(10, 154)
        Me.rad_Projekte.Name = "rad_Projekte"
        Me.rad_Projekte.Size = New System.Drawing.Size(160, 30)
        Me.rad_Projekte.TabIndex = 2
        Me.rad_Projekte.Text = "Projekte"
        Me.rad_Projekte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Projekte.UseVisualStyleBackColor = False
        '
        'Rad_Kalender_Tag
        '
        Me.Rad_Kalender_Tag.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Kalender_Tag.BackColor = System.Drawing.SystemColors.Control
        Me.Rad_Kalender_Tag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Kalender_Tag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad_Kalender_Tag.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Rad_Kalender_Tag.ImageIndex = 0
        Me.Rad_Kalender_Tag.Location = New System.Drawing.Point(10, 10)
        Me.Rad_Kalender_Tag.Name = "Rad_Kalender_Tag"
        Me.Rad_Kalender_Tag.Size = New System.Drawing.Size(160, 30)
        Me.Rad_Kalender_Tag.TabIndex = 0
        Me.Rad_Kalender_Tag.Text = "Kalender - Tag     "
        Me.Rad_Kalender_Tag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_Kalender_Tag.UseVisualStyleBackColor = False
        '
        'Rad_Adressen
        '
        Me.Rad_Adressen.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Adressen.BackColor = System.Drawing.SystemColors.Control
        Me.Rad_Adressen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Adressen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad_Adressen.Location = New System.Drawing.Point(10, 118)
        Me.Rad_Adressen.Name = "Rad_Adressen"
        Me.Rad_Adressen.Size = New System.Drawing.Size(160, 30)
        Me.Rad_Adressen.TabIndex = 1
        Me.Rad_Adressen.Text = "Adressen"
        Me.Rad_Adressen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_Adressen.UseVisualStyleBackColor = False
        '
        'but_Jahrestage
        '
        Me.but_Jahrestage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Jahrestage.Location = New System.Drawing.Point(10, 277)
        Me.but_Jahrestage.Name = "but_Jahrestage"
        Me.but_Jahrestage.Size = New System.Drawing.Size(160, 30)
        Me.but_Jahrestage.TabIndex = 5
        Me.but_Jahrestage.TabStop = False
        Me.but_Jahrestage.Text = "Jahrestage"
        Me.but_Jahrestage.UseVisualStyleBackColor = True
        '
        'Rad_Einstellungen
        '
        Me.Rad_Einstellungen.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Einstellungen.BackColor = System.Drawing.SystemColors.Control
        Me.Rad_Einstellungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Einstellungen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad_Einstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Rad_Einstellungen.ImageIndex = 0
        Me.Rad_Einstellungen.Location = New System.Drawing.Point(10, 313)
        Me.Rad_Einstellungen.Name = "Rad_Einstellungen"
        Me.Rad_Einstellungen.Size = New System.Drawing.Size(160, 30)
        Me.Rad_Einstellungen.TabIndex = 4
        Me.Rad_Einstellungen.Text = "Einstellungen"
        Me.Rad_Einstellungen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_Einstellungen.UseVisualStyleBackColor = False
        Me.Rad_Einstellungen.Visible = False
        '
        'Panel_Uebs1
        '
        Me.Panel_Uebs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_Uebs1.Controls.Add(Me.Label_uebs1)
        Me.Panel_Uebs1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Uebs1.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Uebs1.Name = "Panel_Uebs1"
        Me.Panel_Uebs1.Size = New System.Drawing.Size(180, 40)
        Me.Panel_Uebs1.TabIndex = 0
        '
        'Label_uebs1
        '
        Me.Label_uebs1.BackColor = System.Drawing.Color.Transparent
        Me.Label_uebs1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label_uebs1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_uebs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_uebs1.ForeColor = System.Drawing.Color.Black
        Me.Label_uebs1.Location = New System.Drawing.Point(0, 0)
        Me.Label_uebs1.Name = "Label_uebs1"
        Me.Label_uebs1.Size = New System.Drawing.Size(180, 40)
        Me.Label_uebs1.TabIndex = 0
        Me.Label_uebs1.Text = "Auswahl-Menü"
        Me.Label_uebs1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label_uebs1, "Menü ein/aus")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.WhiteSmoke
        Me.ImageList1.Images.SetKeyName(0, "FillRightHS.png")
        Me.ImageList1.Images.SetKeyName(1, "FillLeftHS.png")
        Me.ImageList1.Images.SetKeyName(2, "FillRightHSRed.png")
        Me.ImageList1.Images.SetKeyName(3, "DataContainer_MoveNextHS.png")
        Me.ImageList1.Images.SetKeyName(4, "DataContainer_MovePreviousHS.png")
        '
        'PanelF
        '
        Me.PanelF.AutoScroll = True
        Me.PanelF.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelF.Location = New System.Drawing.Point(181, 49)
        Me.PanelF.Name = "PanelF"
        Me.PanelF.Size = New System.Drawing.Size(830, 635)
        Me.PanelF.TabIndex = 4
        '
        'Panel_blau1
        '
        Me.Panel_blau1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_blau1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_blau1.Location = New System.Drawing.Point(180, 49)
        Me.Panel_blau1.Name = "Panel_blau1"
        Me.Panel_blau1.Size = New System.Drawing.Size(1, 635)
        Me.Panel_blau1.TabIndex = 5
        '
        'Panel_blau2
        '
        Me.Panel_blau2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_blau2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_blau2.Location = New System.Drawing.Point(1011, 49)
        Me.Panel_blau2.Name = "Panel_blau2"
        Me.Panel_blau2.Size = New System.Drawing.Size(1, 635)
        Me.Panel_blau2.TabIndex = 6
        '
        'TimerTermine
        '
        Me.TimerTermine.Interval = 60000
        '
        'TimerZeit
        '
        Me.TimerZeit.Interval = 10000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Hier klicken um den Organizer zu aktivieren."
        Me.NotifyIcon1.BalloonTipTitle = "Standby-Modus"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Organizer"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TSB_Tag, Me.TSB_Woche, Me.TSB_Jahr, Me.TSB_Adressen, Me.TSB_Projekte, Me.TSB_EMails, Me.ToolStripSeparator1, Me.TSB_Urlaub, Me.TSB_Jahrestage, Me.TSB_Notizen, Me.TSB_Timer, Me.TSB_Ende, Me.TSB_Rechner, Me.HilfeTSB, Me.TSB_Standby})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.ShowItemToolTips = False
        Me.ToolStrip2.Size = New System.Drawing.Size(1012, 25)
        Me.ToolStrip2.TabIndex = 7
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel1.Text = " "
        '
        'TSB_Tag
        '
        Me.TSB_Tag.Image = CType(resources.GetObject("TSB_Tag.Image"), System.Drawing.Image)
        Me.TSB_Tag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Tag.Name = "TSB_Tag"
        Me.TSB_Tag.Size = New System.Drawing.Size(53, 22)
        Me.TSB_Tag.Text = "Tag  "
        '
        'TSB_Woche
        '
        Me.TSB_Woche.Image = CType(resources.GetObject("TSB_Woche.Image"), System.Drawing.Image)
        Me.TSB_Woche.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Woche.Name = "TSB_Woche"
        Me.TSB_Woche.Size = New System.Drawing.Size(64, 22)
        Me.TSB_Woche.Text = "Woche"
        '
        'TSB_Jahr
        '
        Me.TSB_Jahr.Image = CType(resources.GetObject("TSB_Jahr.Image"), System.Drawing.Image)
        Me.TSB_Jahr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Jahr.Name = "TSB_Jahr"
        Me.TSB_Jahr.Size = New System.Drawing.Size(54, 22)
        Me.TSB_Jahr.Text = "Jahr  "
        '
        'TSB_Adressen
        '
        Me.TSB_Adressen.Image = CType(resources.GetObject("TSB_Adressen.Image"), System.Drawing.Image)
        Me.TSB_Adressen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Adressen.Name = "TSB_Adressen"
        Me.TSB_Adressen.Size = New System.Drawing.Size(75, 22)
        Me.TSB_Adressen.Text = "Adressen"
        '
        'TSB_Projekte
        '
        Me.TSB_Projekte.Image = CType(resources.GetObject("TSB_Projekte.Image"), System.Drawing.Image)
        Me.TSB_Projekte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Projekte.Name = "TSB_Projekte"
        Me.TSB_Projekte.Size = New System.Drawing.Size(70, 22)
        Me.TSB_Projekte.Text = "Projekte"
        '
        'TSB_EMails
        '
        Me.TSB_EMails.Image = CType(resources.GetObject("TSB_EMails.Image"), System.Drawing.Image)
        Me.TSB_EMails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EMails.Name = "TSB_EMails"
        Me.TSB_EMails.Size = New System.Drawing.Size(55, 22)
        Me.TSB_EMails.Text = "Mails"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Urlaub
        '
        Me.TSB_Urlaub.Image = CType(resources.GetObject("TSB_Urlaub.Image"), System.Drawing.Image)
        Me.TSB_Urlaub.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Urlaub.Name = "TSB_Urlaub"
        Me.TSB_Urlaub.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Urlaub.Text = "Urlaub"
        '
        'TSB_Jahrestage
        '
        Me.TSB_Jahrestage.Image = CType(resources.GetObject("TSB_Jahrestage.Image"), System.Drawing.Image)
        Me.TSB_Jahrestage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Jahrestage.Name = "TSB_Jahrestage"
        Me.TSB_Jahrestage.Size = New System.Drawing.Size(82, 22)
        Me.TSB_Jahrestage.Text = "Jahrestage"
        '
        'TSB_Notizen
        '
        Me.TSB_Notizen.Image = CType(resources.GetObject("TSB_Notizen.Image"), System.Drawing.Image)
        Me.TSB_Notizen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Notizen.Name = "TSB_Notizen"
        Me.TSB_Notizen.Size = New System.Drawing.Size(68, 22)
        Me.TSB_Notizen.Text = "Notizen"
        '
        'TSB_Timer
        '
        Me.TSB_Timer.Image = CType(resources.GetObject("TSB_Timer.Image"), System.Drawing.Image)
        Me.TSB_Timer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Timer.Name = "TSB_Timer"
        Me.TSB_Timer.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Timer.Text = "Timer"
        '
        'TSB_Ende
        '
        Me.TSB_Ende.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_Ende.Image = CType(resources.GetObject("TSB_Ende.Image"), System.Drawing.Image)
        Me.TSB_Ende.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Ende.Name = "TSB_Ende"
        Me.TSB_Ende.Size = New System.Drawing.Size(53, 22)
        Me.TSB_Ende.Text = "Ende"
        Me.TSB_Ende.Visible = False
        '
        'TSB_Rechner
        '
        Me.TSB_Rechner.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Rechner.Image = CType(resources.GetObject("TSB_Rechner.Image"), System.Drawing.Image)
        Me.TSB_Rechner.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rechner.Name = "TSB_Rechner"
        Me.TSB_Rechner.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Rechner.Text = "Rechner"
        '
        'HilfeTSB
        '
        Me.HilfeTSB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HilfeTSB.Image = CType(resources.GetObject("HilfeTSB.Image"), System.Drawing.Image)
        Me.HilfeTSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HilfeTSB.Name = "HilfeTSB"
        Me.HilfeTSB.Size = New System.Drawing.Size(23, 22)
        Me.HilfeTSB.Text = "Hi&lfe"
        '
        'TSB_Standby
        '
        Me.TSB_Standby.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_Standby.Image = CType(resources.GetObject("TSB_Standby.Image"), System.Drawing.Image)
        Me.TSB_Standby.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Standby.Name = "TSB_Standby"
        Me.TSB_Standby.Size = New System.Drawing.Size(70, 22)
        Me.TSB_Standby.Text = "Standby"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "The Asphalt World"
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 706)
        Me.Controls.Add(Me.PanelF)
        Me.Controls.Add(Me.Panel_blau2)
        Me.Controls.Add(Me.Panel_blau1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(200, 200)
        Me.Name = "Form_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ELRADOR - Organizer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PanelButtons.ResumeLayout(False)
        Me.Panel_Uebs1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label_uebs1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Uebs1 As System.Windows.Forms.Panel
    Friend WithEvents PanelF As System.Windows.Forms.Panel
    Friend WithEvents Rad_Adressen As System.Windows.Forms.RadioButton
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents Panel_blau1 As System.Windows.Forms.Panel
    Friend WithEvents Rad_Kalender_Tag As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rad_Projekte As System.Windows.Forms.RadioButton
    Friend WithEvents PanelKlickLeisteO As System.Windows.Forms.Panel
    Friend WithEvents TSSL_Lizenznehmer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSL_Timer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeAufrufenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Erfassungshilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HomepageAufrufenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rad_Einstellungen As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_blau2 As System.Windows.Forms.Panel
    Friend WithEvents MenueAusblendenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Einstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugangspasswortSetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugangspasswortLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents but_Jahrestage As System.Windows.Forms.Button
    Friend WithEvents but_Urlaub As System.Windows.Forms.Button
    Friend WithEvents TimerTermine As System.Windows.Forms.Timer
    Friend WithEvents TimerZeit As System.Windows.Forms.Timer
    Friend WithEvents RegistrierenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents but_Notizen As System.Windows.Forms.Button
    Friend WithEvents rad_Kalender_Jahr As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kalender_Woche As System.Windows.Forms.RadioButton
    Friend WithEvents DruckenExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufgabenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdressenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UrlaubTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjekteTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TermineTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JahreskalenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WochenkalenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchulferienAktualisierenwwwToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Tag As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Woche As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Jahr As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Adressen As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Projekte As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Urlaub As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Jahrestage As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Notizen As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Timer As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Ende As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents HilfeTSB As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Rechner As System.Windows.Forms.ToolStripButton
    Friend WithEvents AuswahlmenueLinksObenRechtsTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Computer_TSMI1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSSL_Bundesland As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AktuelleInformationenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HALTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandbyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Standby As System.Windows.Forms.ToolStripButton
    Friend WithEvents PruefungAufProgrammupdateTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_EMails As System.Windows.Forms.ToolStripButton
    Friend WithEvents but_EMails As System.Windows.Forms.Button
    Friend WithEvents AktualisierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WiederholungstermineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
End Class
