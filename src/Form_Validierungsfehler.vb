''' <summary>
''' Shows a hint just below a given control and closes itself on a click or when Timer1 fires.
''' Create finds the position by adding the control's Left and Top to those of every parent, sets
''' the text, starts Timer1 and shows the form. CreateMitZeit sets the timer interval first, so that
''' Create starts the timer with that delay. Load runs a fade-in through the Class_Fenster helper
''' held in oFen, and the first tick closes and disposes the form, so an instance is shown only
''' once.
''' </summary>
Public Class Form_Validierungsfehler

    Dim z As Int32 = 0
    Dim oFen As New Class_Fenster(Me)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Sub Create(ByVal Hinweis As String, ByVal c1 As Control)
        Dim c As Control
        Dim x1 As Int32 = 0
        Dim y1 As Int32 = 0

        Dim p As System.Drawing.Point

        c = c1
        x1 = c.Left
        y1 = c.Top

        ' The loop stops at the top-level form, whose Left and Top are screen coordinates. For
        ' example, a control at 10,20 inside a form at 100,200 gives 110,220.
        While Not (c.Parent Is Nothing)
            c = c.Parent
            x1 = x1 + c.Left
            y1 = y1 + c.Top
        End While

        ' This places the form below the control, with a 30 pixel gap. With a height of 25, y
        ' becomes 220+25+30=275.
        y1 = y1 + c1.Size.Height
        y1 = y1 + 30

        p.X = x1
        p.Y = y1

        Me.SetDesktopLocation(x1, y1)

        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual

        Me.RichTextBox1.Text = Hinweis
        Me.Timer1.Start()
        Me.Show()
    End Sub

    Sub CreateMitZeit(ByVal Hinweis As String, ByVal c1 As Control, ByVal Sekunden As Int32)
        ' This must come before Create, because Create starts the timer. For example, 5 seconds
        ' gives an interval of 5000 ms.
        Me.Timer1.Interval = Sekunden * 1000
        Create(Hinweis, c1)
    End Sub


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Form_Validierungsfehler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub RichTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click
        Me.Close()
    End Sub

    Private Sub form_validierungsfehler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oFen.FensAnim(Class_Fenster.FensAnimArt.EINBLENDEN, Class_Fenster.FensAnimEffekt.DIMMEN, Class_Fenster.FensAnimRichtung.O, 100)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
        Me.Dispose()
    End Sub

    Public Enum FensAnimArt As Integer
        EINBLENDEN = 0
        AUSBLENDEN = 1
    End Enum

    Public Enum FensAnimEffekt As Integer
        DIMMEN = 0
        ROLLEN_SEITE = 1
        ROLLEN_MITTE = 2
        SCHIEBEN = 3
    End Enum

    Public Enum FensAnimRichtung As Integer
        N = 0
        NO = 1
        O = 2
        SO = 3
        S = 4
        SW = 5
        W = 6
        NW = 7
    End Enum

End Class
