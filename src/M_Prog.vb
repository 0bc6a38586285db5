''' <summary>
''' Globale Objekte, Werte und Hilfsroutinen des Programms.
''' </summary>
Module M_Prog

    '--- Datenbank: oDB für das Programm, oDBTimer als zweite Verbindung für den Termin-Timer
    Public oDB As New Class_DB_Access
    Public oDBTimer As New Class_DB_Access
    Friend oDBank As New DBank

    Public fMain As Form_Main

    ' Der in Tag-, Wochen- und Jahresansicht angezeigte Tag
    Public AktDatum As Date = Today

    ' Freie Wochentage, Index = DayOfWeek (0 = Sonntag), aus Daten int_lfdNr=22
    Public FreieTage(6) As Boolean

    '--- Farben der Tage (Excel-Export in Form_Jahr ordnet die Farben zurück, daher alle verschieden)
    Public colorStd As Color = Color.WhiteSmoke
    Public colorSaSo As Color = Color.FromArgb(204, 255, 204)
    Public colorFeiertag As Color = Color.FromArgb(128, 255, 128)
    Public colorUrlaub As Color = Color.FromArgb(51, 204, 204)
    Public colorFerien As Color = Color.FromArgb(255, 0, 255)

    Public Const PRNr As String = "organizer"
    Public HilfePfad As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "wkorganizer.chm")
    Public Entwicklung As Boolean = False
    Public Funktion As String = ""

    Public Enum PrFunc
        std = 0
    End Enum

    Public Enum HauptfensterStartPosition1 As SByte
        LetztePos = 1
        Maximiert = 2
        Normal = 3
    End Enum
    Public HauptfensterStartPosition As HauptfensterStartPosition1 = HauptfensterStartPosition1.Normal

    ''' <summary>
    ''' Farbverlauf als Hintergrundbild; Stretch hält ihn bei jeder Größe, ein neuer Aufruf ersetzt ihn.
    ''' </summary>
    Public Sub SetGradientToPanel(ByRef p As Panel, ByVal Farbe1 As Color, ByVal Farbe2 As Color, ByVal Winkel As Integer)
        GradientSetzen(p, Farbe1, Farbe2, Winkel)
    End Sub

    Public Sub SetGradientToLabel(ByRef l As Label, ByVal Farbe1 As Color, ByVal Farbe2 As Color, ByVal Winkel As Integer)
        GradientSetzen(l, Farbe1, Farbe2, Winkel)
    End Sub

    Private Sub GradientSetzen(ByVal c As Control, ByVal Farbe1 As Color, ByVal Farbe2 As Color, ByVal Winkel As Integer)
        Dim r As New Rectangle(0, 0, Math.Max(c.Width, 1), Math.Max(c.Height, 1))
        Dim bmp As New Bitmap(r.Width, r.Height)
        Using g As Graphics = Graphics.FromImage(bmp), br As New Drawing2D.LinearGradientBrush(r, Farbe1, Farbe2, Winkel)
            g.FillRectangle(br, r)
        End Using
        c.BackgroundImage = bmp
        c.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    ''' <summary>
    ''' Wecker-/Erinnerungston; ohne Soundgerät geschieht nichts.
    ''' </summary>
    Public Sub WeckSound()
        Try
            Media.SystemSounds.Exclamation.Play()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Process.Start einer Adresse (http, mailto) oder Datei. Mono startet unter Linux dafür das
    ''' Desktop-Programm xdg-open nicht selbst (es versucht nur, das Ziel als Programm auszuführen).
    ''' </summary>
    Public Sub Starten(ByVal Ziel As String)
        Try
            Process.Start(Ziel)
        Catch ex As ComponentModel.Win32Exception When Environment.OSVersion.Platform = PlatformID.Unix
            Process.Start("xdg-open", """" & Ziel & """")
        End Try
    End Sub

    ''' <summary>
    ''' Gibt der Zeile einen eigenen Stil, bevor eine Zeilenfarbe gesetzt wird: unter Mono teilen die aus
    ''' der RowTemplate geklonten Zeilen deren Style-Objekt, die Farbe ginge sonst auf andere Zeilen über.
    ''' </summary>
    Public Sub EigenerZeilenstil(ByVal DGV As DataGridView, ByVal Zeile As Integer)
        If DGV.Rows(Zeile).DefaultCellStyle Is DGV.RowTemplate.DefaultCellStyle Then
            DGV.Rows(Zeile).DefaultCellStyle = DGV.RowTemplate.DefaultCellStyle.Clone
            DGV.InvalidateRow(Zeile)
        End If
    End Sub

End Module
