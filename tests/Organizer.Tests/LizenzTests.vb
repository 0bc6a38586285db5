''' <summary>
''' Registrierung, Verlängerung und Homepage der Testversion; Zugangskennwort und Datenbank-Update beim Start.
''' </summary>
Public Class LizenzTests

    <Fact>
    Public Sub EingefuegterSchluesselWirdAbgelehnt()
        ' A key is placed on the clipboard and pasted into the field. Registering with it fails
        ' with a message, clears the field and leaves the dialog's result at "c".
        Clipboard.SetText("PRO-7777-8888-9999-AAAA")
        Dim f As New Form_Registrierungsdialog(PRNr)
        f.Show()
        f.txt_Name.Text = "Muster"
        f.but_Paste.PerformClick()
        Assert.Equal("PRO-7777-8888-9999-AAAA", f.txt_FC.Text)
        Using d As New Dialoge
            d.Meldung(DialogResult.OK)
            f.but_Registrieren.PerformClick()
            Assert.StartsWith("Die Registrierung war nicht erfolgreich", d.Meldungen(0))
        End Using
        Assert.Equal("", f.txt_FC.Text)
        Assert.Equal("c", f.Get_Result)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SchluesselDateiWirdAbgelehnt()
        ' A key file is written to the user folder and picked through the file dialog. Reading it
        ' reports the invalid-file error, and the result stays "c".
        Dim Datei As String = Path.Combine(Benutzerordner, "organizer.key")
        File.WriteAllText(Datei, "KEY 1234")
        Dim f As New Form_Registrierungsdialog(PRNr)
        f.Show()
        Using d As New Dialoge
            d.Bei("DialogForm", Sub(fd) DateiEintragen(fd, Datei)).Meldung(DialogResult.OK)
            f.but_RegDatEinlesen.PerformClick()
            Assert.Equal("Fehler beim Einlesen der Key-Datei!" & vbCrLf & "Fehler: ErrorCode_InvalidFile", d.Meldungen(0))
        End Using
        Assert.Equal("c", f.Get_Result)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub VerlaengerungFragtNachDemBegriffUndLehntEinenGetipptenAb()
        Dim Text As String = "", Knopf As Boolean
        Using d As New Dialoge
            ' BeginInvoke: die InputBox öffnet nach dem Zug des Timers, der sonst in ihr stehen bliebe
            d.Bei(Of Form_RegisterierungsFrage)(Sub(f) f.BeginInvoke(New MethodInvoker(AddressOf f.But_Verlaengerung.PerformClick)))
            ' The input box is matched by the plain form name. Its prompt is captured, the term is
            ' typed, and the box is closed with OK.
            d.Bei("Form", Sub(ib)
                              Text = ib.Controls.OfType(Of Label).First.Text
                              ib.Controls.OfType(Of TextBox).First.Text = "verlaengern"
                              ib.DialogResult = DialogResult.OK
                          End Sub)
            ' When the question dialog shows again, the extension button must still be visible;
            ' "beenden" then closes it.
            d.Bei(Of Form_RegisterierungsFrage)(Sub(f)
                                                    Knopf = f.But_Verlaengerung.Visible
                                                    f.but_beenden.PerformClick()
                                                End Sub)
            Dim Frage As New Form_RegisterierungsFrage
            Frage.Aufruf(1, "")
            ' No registered handler is left over, and no message appeared.
            Assert.Equal(0, d.Offen)
            Assert.Empty(d.Meldungen)
        End Using
        Assert.Equal("Bitte erfassen Sie den Begriff", Text)
        Assert.True(Knopf)
    End Sub

    <Fact>
    Public Sub HomepageGehtAnDenDesktop()
        ' The homepage button's address is captured through AnDenDesktop instead of being opened.
        Dim Adresse As String = AnDenDesktop(Sub()
                                                 Using d As New Dialoge
                                                     d.Bei(Of Form_RegisterierungsFrage)(Sub(f)
                                                                                             f.but_Homepage.PerformClick()
                                                                                             f.but_beenden.PerformClick()
                                                                                         End Sub)
                                                     Dim Frage As New Form_RegisterierungsFrage
                                                     Frage.Aufruf(0, "Bisher getestet an 1 Tag(en).")
                                                 End Using
                                             End Sub)
        Assert.Equal("http://www.elrador.example/organizer.html", Adresse)
    End Sub

    <Fact>
    Public Sub ZugangskennwortWirdBeimStartErfragtBisEsStimmt()
        NeueDatenbank()
        ' The database is first given the password "geheim".
        Assert.True(oDB.RepairAndCompactDatabase(False, 1, "geheim"))
        Using d As New Dialoge
            d.Bei(Of Form_PW)(Sub(f)
                                  ' A wrong password brings a message and the password dialog
                                  ' again. The second answer opens the database, the start returns
                                  ' 0, and version 6 is read.
                                  f.txt_Password.Text = "falsch"
                                  f.but_OK.PerformClick()
                              End Sub).Meldung(DialogResult.OK)
            d.Bei(Of Form_PW)(Sub(f)
                                  f.txt_Password.Text = "geheim"
                                  f.but_OK.PerformClick()
                              End Sub)
            Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
            Assert.Equal(New String() {"falsches Kennwort"}, d.Meldungen)
            Assert.Equal(0, d.Offen)
        End Using
        Assert.Equal("wkorg.mdb", M_Prog.oDBank.DBName)
        Assert.Equal(6, oDB.Get_Version)

        ' Ohne Kennwort öffnet der nächste Start, ohne zu fragen
        Assert.True(oDB.RepairAndCompactDatabase(False, 2, ">18c"))
        Using d As New Dialoge
            d.Bei(Of Form_PW)(Sub(f) f.but_Abbrechen.PerformClick())
            Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
            ' Offen stays 1 because the registered Cancel handler is never used.
            Assert.Equal(1, d.Offen)
        End Using
        Assert.Equal("wkorg.mdb", M_Prog.oDBank.DBName)
    End Sub

    <Fact>
    Public Sub AbbrechenDerKennwortabfrageBeendetDenStart()
        NeueDatenbank()
        Assert.True(oDB.RepairAndCompactDatabase(False, 1, "geheim"))
        Using d As New Dialoge
            d.Bei(Of Form_PW)(Sub(f) f.but_Abbrechen.PerformClick())
            Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
            ' Cancel uses up the only handler, and the start still returns 0.
            Assert.Equal(0, d.Offen)
        End Using
        ' Form_Main endet bei leerem DBName
        Assert.Equal("", M_Prog.oDBank.DBName)
    End Sub

    <Fact>
    Public Sub NeuesKennwortVerlangtZweiGleicheNichtLeereEingaben()
        Dim f As New Form_PW2
        f.Show()
        Using d As New Dialoge
            d.Meldung(DialogResult.OK).Meldung(DialogResult.OK)
            ' Differing entries are rejected and both fields cleared. Blank-only entries are
            ' rejected as empty. Result stays "c" until two equal non-blank entries give "ok" and
            ' hide the form.
            f.txt_PW1.Text = "abc" : f.txt_PW2.Text = "abd"
            f.but_OK.PerformClick()
            Assert.Equal("", f.txt_PW1.Text & f.txt_PW2.Text)
            f.txt_PW1.Text = "  " : f.txt_PW2.Text = "  "
            f.but_OK.PerformClick()
            Assert.StartsWith("Die Eingaben stimmen nicht überein.", d.Meldungen(0))
            Assert.StartsWith("Leere Passwörter", d.Meldungen(1))
        End Using
        Assert.Equal("c", f.Result)
        f.txt_PW1.Text = "geheim" : f.txt_PW2.Text = "geheim"
        f.but_OK.PerformClick()
        Assert.Equal("ok", f.Result)
        Assert.False(f.Visible)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Abbrechen beendet das Programm mit End; das läuft daher in einem eigenen Prozess, der nur diesen
    ''' Test ausführt (Umgebungsvariable ORGANIZER_KINDPROZESS), auf der Datenbank des Elternprozesses.
    ''' </summary>
    <Fact>
    Public Sub AbbrechenDesDatenbankUpdatesBeimStartBeendetDasProgramm()
        ' In the child process a Cancel answer is queued and the start is expected to end the
        ' process. Reaching the next line means it returned, which fails the test.
        If Environment.GetEnvironmentVariable("ORGANIZER_KINDPROZESS") = "1" Then
            Using d As New Dialoge
                d.Meldung(DialogResult.Cancel)
                M_Prog.oDBank.ProgrammStart(Nothing)
            End Using
            Assert.True(False, "Der Start lief nach Abbrechen weiter")
        End If

        NeueDatenbank()
        ' Sets the version read by Get_Version to 3, and counts the existing backup files
        ' beforehand.
        Ausfuehren("UPDATE Daten SET lon_Zahl=3 WHERE int_lfdNr=17")
        Dim Sicherungen As Integer = Directory.GetFiles(oDB.Get_DBPfad, "wkorg_Version*").Length
        Dim Runner As String = Environment.GetCommandLineArgs()(0)
        ' Reruns only this test under mono with the same runner and assembly. The environment
        ' variable switches that run into the child branch.
        Dim si As New ProcessStartInfo("mono", """" & Runner & """ """ & GetType(LizenzTests).Assembly.Location &
                                       """ -method Organizer.Tests.LizenzTests.AbbrechenDesDatenbankUpdatesBeimStartBeendetDasProgramm -noshadow")
        si.UseShellExecute = False
        si.RedirectStandardOutput = True
        si.EnvironmentVariables("ORGANIZER_KINDPROZESS") = "1"
        Using p As Process = Process.Start(si)
            ' The child gets 60 seconds before it is killed.
            If Not p.WaitForExit(60000) Then p.Kill() : p.WaitForExit()
            Dim Ausgabe As String = p.StandardOutput.ReadToEnd
            ' End bricht den Lauf ohne Zusammenfassung mit 0 ab
            Assert.True(p.ExitCode = 0 AndAlso Not Ausgabe.Contains("Total:"), Ausgabe)
        End Using
        ' After the cancelled update the version is still 3, and no backup file was added.
        Assert.Equal(3, oDB.Get_Version)
        Assert.Equal(Sicherungen, Directory.GetFiles(oDB.Get_DBPfad, "wkorg_Version*").Length)
    End Sub

End Class
