' Lets the user pick a partial date for a text box and writes it back. The constructor reads the
' fourth letter of the box's name to choose day-and-month or month-and-year mode. It preloads the
' selectors from the box's Tag date or today, and marks the box yellow. OK builds the date, fills
' the box's text and Tag and restores its colour, while cancel restores the saved text and colour.
Option Strict Off
Option Explicit On

Partial Public Class Form_TTMMJJJJ
    Public datum As Date
    Dim tb As TextBox
    Dim sDsave As String
    Dim farbe As Color
    Dim Art As Char

    Public Sub New()
        InitializeComponent()
        AddHandler but_OK.Click, AddressOf but_OK_Click
    End Sub

    ''' <summary>
    ''' Auswahl für das Textfeld t unterhalb der Bildschirmposition x, y: Tag und Monat bei Feldern "??t",
    ''' Monat und Jahr bei Feldern "??m".
    ''' </summary>
    Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal t As TextBox)
        Me.New()
        Me.Left = x
        Me.Top = y
        tb = t
        sDsave = tb.Text
        farbe = tb.BackColor
        ' Mid is 1-based, so this takes the fourth character; letters other than t or m hide both
        ' day and year selectors.
        Art = CChar(Mid(tb.Name.ToLower, 4, 1))
        com_Tag.Visible = (Art = "t")
        lbl_Tag.Visible = (Art = "t")
        Nud_Jahr.Visible = (Art = "m")
        lbl_Jahr.Visible = (Art = "m")
        Dim d As Date = Today
        ' Only a non-minimum Date in Tag replaces today.
        If TypeOf tb.Tag Is Date AndAlso CDate(tb.Tag) <> Date.MinValue Then d = CDate(tb.Tag)
        com_Tag.SelectedIndex = d.Day - 1
        com_Monat.SelectedIndex = d.Month - 1
        Nud_Jahr.Value = d.Year
        tb.BackColor = Color.Yellow
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Monat As Integer = com_Monat.SelectedIndex + 1
        If Art = "t" Then
            ' Year 2000 is a leap year, so 29 February survives; other overlong days clamp, e.g.
            ' 31 with April gives 30.
            datum = New Date(2000, Monat, Math.Min(com_Tag.SelectedIndex + 1, Date.DaysInMonth(2000, Monat)))
            tb.Text = datum.Day.ToString("00") & "." & datum.Month.ToString("00")
        Else
            ' Day is fixed at 1 in month-year mode.
            datum = New Date(CInt(Nud_Jahr.Value), Monat, 1)
            tb.Text = datum.Month.ToString("00") & "." & datum.Year.ToString("0000")
        End If
        tb.Tag = datum
        tb.BackColor = farbe
        tb.Focus()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Only the text is restored; Tag keeps its value.
        tb.Text = sDsave
        tb.BackColor = farbe
        tb.Focus()
        Me.Close()
    End Sub

End Class
