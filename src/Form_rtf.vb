''' <summary>
''' RTF-Editor: Textfeld mit einer Format-Symbolleiste, die ein- und ausgeblendet werden kann.
''' </summary>
Public Class Form_rtf

    ''' <summary>
    ''' _MyRichtTextBox and _MyToolBar are only read in the code here; the property setters and
    ''' button handlers use them without a null check, so both must be set before any of those runs.
    ''' </summary>
    Private _MyRichtTextBox As RtfTextBox
    Private _MyToolBar As ToolStrip
    ''' <summary>
    ''' The getter returns this field rather than _MyToolBar.Visible, because Control.Visible reads
    ''' False while the form itself is still hidden.
    ''' </summary>
    Private _Sichtbar As Boolean = False

    Public ReadOnly Property MyRichtTextBox() As RtfTextBox
        Get
            Return _MyRichtTextBox
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MyToolBar() As ToolStrip
        Get
            Return _MyToolBar
        End Get
    End Property

    Public Property ToolStripSichtbar() As Boolean
        Get
            Return _Sichtbar
        End Get
        Set(ByVal value As Boolean)
            _Sichtbar = value
            _MyToolBar.Visible = value
        End Set
    End Property

    Public Property ToolStripUnten() As Boolean
        Get
            ' Reads True only for DockStyle.Bottom, so Left, Fill or None read back as False, the
            ' same as Top.
            Return _MyToolBar.Dock = DockStyle.Bottom
        End Get
        Set(ByVal value As Boolean)
            _MyToolBar.Dock = If(value, DockStyle.Bottom, DockStyle.Top)
        End Set
    End Property

    Public Property ToolStripRenderModeSystem() As Boolean
        Get
            ' Setting False always picks Professional, not whatever mode was set before.
            Return _MyToolBar.RenderMode = ToolStripRenderMode.System
        End Get
        Set(ByVal value As Boolean)
            _MyToolBar.RenderMode = If(value, ToolStripRenderMode.System, ToolStripRenderMode.Professional)
        End Set
    End Property

    ''' <summary>
    ''' Xor flips one style bit, so a second click undoes the first; e.g. Bold|Italic Xor Bold gives
    ''' Italic. SelectionFont is Nothing for a selection of mixed fonts, so the box's base font is
    ''' used and the whole selection ends up in one font.
    ''' </summary>
    Private Sub Schriftstil(ByVal Stil As FontStyle)
        Dim f As Font = _MyRichtTextBox.SelectionFont
        If f Is Nothing Then f = _MyRichtTextBox.Font
        _MyRichtTextBox.SelectionFont = New Font(f, f.Style Xor Stil)
    End Sub

    Private Sub TSB_Fett_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Fett.Click
        Schriftstil(FontStyle.Bold)
    End Sub

    Private Sub TSB_Kursiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Kursiv.Click
        Schriftstil(FontStyle.Italic)
    End Sub

    Private Sub TSB_Unterstrichen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Unterstrichen.Click
        Schriftstil(FontStyle.Underline)
    End Sub

    Private Sub TSB_Schrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Schrift.Click
        Using fd As New FontDialog
            ' For a mixed selection the dialog opens with its own default font.
            If _MyRichtTextBox.SelectionFont IsNot Nothing Then fd.Font = _MyRichtTextBox.SelectionFont
            If fd.ShowDialog = DialogResult.OK Then _MyRichtTextBox.SelectionFont = fd.Font
        End Using
    End Sub

    Private Sub TSB_Farbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Farbe.Click
        Using cd As New ColorDialog
            cd.Color = _MyRichtTextBox.SelectionColor
            If cd.ShowDialog = DialogResult.OK Then _MyRichtTextBox.SelectionColor = cd.Color
        End Using
    End Sub

    Private Sub TSB_Aufzaehlung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aufzaehlung.Click
        _MyRichtTextBox.SelectionBullet = Not _MyRichtTextBox.SelectionBullet
    End Sub

    ''' <summary>
    ''' Any sender other than TSB_Zentriert or TSB_Rechts, including TSB_Links, aligns left.
    ''' </summary>
    Private Sub TSB_Ausrichtung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Links.Click, TSB_Zentriert.Click, TSB_Rechts.Click
        If sender Is TSB_Zentriert Then
            _MyRichtTextBox.SelectionAlignment = HorizontalAlignment.Center
        ElseIf sender Is TSB_Rechts Then
            _MyRichtTextBox.SelectionAlignment = HorizontalAlignment.Right
        Else
            _MyRichtTextBox.SelectionAlignment = HorizontalAlignment.Left
        End If
    End Sub

    ''' <summary>
    ''' RichTextBox mit zwei Ausgleichen für Mono: dessen Rtf schreibt hinter die letzte Zeile ein \par zu
    ''' viel (jedes Speichern und Öffnen brächte eine Leerzeile mehr), und das Anlegen des Handles legt eine
    ''' vorher geänderte Schrift über den ganzen Text, so dass ein schon gesetztes Rtf seine Formatierung verlöre.
    ''' </summary>
    Public Class RtfTextBox
        Inherits RichTextBox

        ''' <summary>
        ''' Checked once per process by looking up the Mono runtime type; on .NET both corrections
        ''' below are skipped.
        ''' </summary>
        Private Shared ReadOnly Mono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        Public Shadows Property Rtf() As String
            Get
                Dim s As String = MyBase.Rtf
                ' Removes only the last "\par", 4 characters; text without any "\par" is returned
                ' unchanged.
                If Mono AndAlso s.Contains("\par") Then s = s.Remove(s.LastIndexOf("\par"), 4)
                Return s
            End Get
            Set(ByVal value As String)
                ' The setter passes straight through; the correction applies only when reading.
                MyBase.Rtf = value
            End Set
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
            ' Rtf is saved through the shadowed getter, so the extra \par is already gone. Writing
            ' it back after the base call restores the formatting that creating the handle
            ' replaced. On .NET, Vorher stays Nothing and is never used.
            Dim Vorher As String = If(Mono, Rtf, Nothing)
            MyBase.OnHandleCreated(e)
            If Mono Then Rtf = Vorher
        End Sub
    End Class

End Class
