''' <summary>
''' Fehlermeldungen anzeigen und in die Fehlerdatei error.log im Datenbankordner schreiben.
''' </summary>
Module class_Fehler

    ''' <summary>
    ''' Passes an empty context text, so the log line starts with " | ".
    ''' </summary>
    Public Sub Fehler(ByVal ex As Exception)
        Fehler(ex, "")
    End Sub

    Public Sub Fehler(ByVal ex As Exception, ByVal Text As String)
        ' The log gets the full exception text with stack trace, while the box shows only
        ' ex.Message and the caller's text.
        SchreibeInFehlerdatei(Text & " | " & ex.ToString)
        MessageBox.Show(ex.Message & vbNewLine & vbNewLine & Text, "Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub Fehler(ByVal Text As String)
        SchreibeInFehlerdatei(Text)
        MessageBox.Show(Text, "Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub SchreibeInFehlerdatei(ByVal Text As String)
        Try
            Dim Pfad As String = oDB.Get_DBPfad
            ' Without a database path, the log goes to the parent of the user's application data
            ' folder.
            If Pfad = "" Then Pfad = New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).Parent.FullName
            ' Each entry is one appended line with the timestamp first, and any failure is
            ' swallowed.
            IO.File.AppendAllText(IO.Path.Combine(Pfad, "error.log"), Now.ToString & " " & Text & vbNewLine)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Zeigt den Hinweis "Feld: Text" unter dem Control, das den Fehler enthält.
    ''' </summary>
    Public Sub Validierungsfehler(ByVal ctrl As Control, ByVal Nr As Byte, ByVal Feld As String, ByVal Text As String)
        ' The faulty control gets focus before the hint is created for it.
        ctrl.Focus()
        Dim Hinweis As New Form_Validierungsfehler
        Hinweis.Create(Feld & ": " & Text, ctrl)
    End Sub

End Module
