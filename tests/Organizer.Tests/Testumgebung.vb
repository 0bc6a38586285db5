<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gemeinsame Umgebung der Tests: ein eigener Benutzerordner (XDG_CONFIG_HOME), eine frisch aus der
''' Vorlage angelegte Datenbank über den Programmstart (DBank.ProgrammStart) und das Beantworten von Dialogen.
''' </summary>
Public Module Testumgebung

    Private Ordner As String = ""

    Public ReadOnly Property Benutzerordner As String
        Get
            If Ordner = "" Then
                Ordner = Path.Combine(Path.GetTempPath, "organizer-tests-" & Process.GetCurrentProcess.Id)
                Directory.CreateDirectory(Ordner)
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Ordner)
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            End If
            Return Ordner
        End Get
    End Property

    ''' <summary>Neue Datenbank aus der Vorlage, geöffnet wie beim Programmstart.</summary>
    Public Sub NeueDatenbank()
        Dim d As String = Benutzerordner
        oDB.Conn.Close()
        Dim Datei As String = Path.Combine(M_Prog.oDBank.StdDBpfad, "wkorg.mdb")
        If File.Exists(Datei) Then File.Delete(Datei)
        Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
        Assert.NotEqual("", M_Prog.oDBank.DBName)
        oDBTimer.Init(oDB.Get_DBDatei, oDB.Get_DBPfad, oDB.Get_wp)
        ' Freie Tage der Vorlage (Daten Zeile 22: Samstag und Sonntag), wie das Hauptfenster sie liest
        For i As Integer = 0 To 6 : FreieTage(i) = (i = 0 OrElse i = 6) : Next
    End Sub

    Public Function Wert(ByVal SQL As String) As Object
        Return Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
    End Function

    Public Sub Ausfuehren(ByVal SQL As String)
        Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn)
    End Sub

    ''' <summary>
    ''' Führt Aktion aus und gibt zurück, was das Programm dabei über xdg-open an den Desktop übergab (ein
    ''' xdg-open vorn im PATH schreibt sein Argument mit), je Aufruf eine Zeile; "" wenn nichts ankam.
    ''' </summary>
    Public Function AnDenDesktop(ByVal Aktion As Action, Optional ByVal Anzahl As Integer = 1) As String
        Dim Ordner As String = Path.Combine(Benutzerordner, "bin")
        Dim Datei As String = Path.Combine(Benutzerordner, "desktop.txt")
        Directory.CreateDirectory(Ordner)
        File.WriteAllText(Path.Combine(Ordner, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & Datei & "'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Ordner, "xdg-open") & """").WaitForExit()
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(Ordner) Then Environment.SetEnvironmentVariable("PATH", Ordner & ":" & Environment.GetEnvironmentVariable("PATH"))
        File.Delete(Datei)
        Aktion()
        For i As Integer = 1 To 100
            If File.Exists(Datei) AndAlso File.ReadAllLines(Datei).Length >= Anzahl Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(Datei), File.ReadAllText(Datei).Trim, "")
    End Function

    ''' <summary>Im Dateidialog von Mono (Bei("DialogForm", …)) den Dateinamen eintragen und bestätigen.</summary>
    Public Sub DateiEintragen(ByVal fd As Form, ByVal Datei As String)
        Alle(fd).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Datei
        CType(fd.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>Alle Controls unter p, in jeder Tiefe.</summary>
    Public Function Alle(ByVal p As Control) As IEnumerable(Of Control)
        Return p.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Alle(c)))
    End Function

    Public Function Anzahl(ByVal SQL As String) As Integer
        Return CInt(Wert("SELECT Count(*) FROM " & SQL))
    End Function

    ''' <summary>Ruft eine private Methode des Objekts auf, z.B. einen Ereignishandler.</summary>
    Public Function Handler(ByVal Ziel As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Ziel.GetType.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ziel, Args)
    End Function

    ''' <summary>Bundesland in Daten Zeile 21, auf Wunsch mit seinen Feiertagen in der Kalenderliste.</summary>
    Public Sub Bundesland(ByVal Name As String, Optional ByVal FeiertageEintragen As Boolean = False)
        Ausfuehren("UPDATE Daten SET txt_Text='" & Name & "' WHERE int_lfdNr=21")
        If FeiertageEintragen Then Call New Cls_Feiertage().DatenVollstNeuEinlesenBeiBundeslandAenderung()
    End Sub

End Module

''' <summary>
''' Beantwortet Dialoge, die der geprüfte Code öffnet: ein Timer auf dem Testthread sieht in den offenen
''' Fenstern nach und handelt, sobald das erwartete erscheint (in der Nachrichtenschleife des Dialogs).
''' </summary>
Public Class Dialoge
    Implements IDisposable

    Private WithEvents Uhr As New Timer With {.Interval = 100}
    Private Aufgaben As New List(Of Func(Of Form, Boolean))
    Public Meldungen As New List(Of String)
    Private Beantwortet As New List(Of Form)

    Public Sub New()
        Uhr.Start()
    End Sub

    ''' <summary>Handelt einmal am nächsten offenen Fenster vom Typ T.</summary>
    Public Function Bei(Of T As Form)(ByVal Aktion As Action(Of T)) As Dialoge
        Aufgaben.Add(Function(f As Form)
                         ' Erst nach dem Tick ausgeführt, damit der Timer in einem Dialog, den die Aktion öffnet, weiterläuft.
                         If TypeOf f Is T AndAlso f.Visible Then f.BeginInvoke(Sub() Aktion(CType(f, T))) : Return True
                         Return False
                     End Function)
        Return Me
    End Function

    ''' <summary>Handelt einmal am nächsten offenen Fenster, dessen Typ so heißt (Monos Dateidialog "DialogForm", InputBox "Form").</summary>
    Public Function Bei(ByVal Typname As String, ByVal Aktion As Action(Of Form)) As Dialoge
        Aufgaben.Add(Function(f As Form)
                         If f.GetType.Name <> Typname OrElse Not f.Visible Then Return False
                         Aktion(f) : Return True
                     End Function)
        Return Me
    End Function

    ''' <summary>Beantwortet die nächste MessageBox mit Antwort und merkt sich ihren Text.</summary>
    Public Function Meldung(ByVal Antwort As DialogResult) As Dialoge
        Aufgaben.Add(Function(f As Form)
                         If f.GetType.Name <> "MessageBoxForm" OrElse Not f.Visible Then Return False
                         Meldungen.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                         f.DialogResult = Antwort
                         Beantwortet.Add(f)
                         Return True
                     End Function)
        Return Me
    End Function

    Public ReadOnly Property Offen As Integer
        Get
            Return Aufgaben.Count
        End Get
    End Property

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Uhr.Tick
        ' Eine nicht erwartete MessageBox wird mit Abbrechen geschlossen und in Meldungen gemerkt: der Test scheitert, statt zu warten.
        If Aufgaben.Count = 0 AndAlso Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible) Then Meldung(DialogResult.Cancel)
        If Aufgaben.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If Aufgaben(0)(f) Then Aufgaben.RemoveAt(0) : Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Stop()
        Uhr.Dispose()
        ' Monos MessageBox bleibt nach dem Schließen im Besitz ihres Fensters. Ohne Dispose gibt sie erst
        ' ihr Finalizer frei und legt dabei das Fenster neu aus, dessen Schriften schon finalisiert sein
        ' können (GDI+-Fehler im Finalizer, beim Entladen der Testdomäne).
        For Each f As Form In Beantwortet
            f.Dispose()
        Next
    End Sub

End Class
