''' <summary>
''' Lesen und Schreiben von INI-Dateien wie GetPrivateProfileString/WritePrivateProfileString:
''' Sektion und Schlüssel ohne Beachtung der Groß-/Kleinschreibung, fehlende Datei oder Schlüssel ergeben den Vorgabewert.
''' </summary>
Public Class Class_Datei

    ''' <summary>
    ''' Scans the file top to bottom. A header line switches inSektion on only when its name matches
    ''' Sektion, ignoring case. The first matching key inside it returns the trimmed text after the
    ''' first "=", so the line "a = b=c" gives "b=c". A later header with the same name switches the
    ''' search on again.
    ''' </summary>
    Public Function INIRead(ByVal Datei As String, ByVal Sektion As String, ByVal Schluessel As String, ByVal Vorgabe As String) As String
        If Not IO.File.Exists(Datei) Then Return Vorgabe
        Dim inSektion As Boolean = False
        For Each Zeile As String In IO.File.ReadAllLines(Datei)
            Dim z As String = Zeile.Trim
            If z.StartsWith("[") AndAlso z.EndsWith("]") Then
                ' Brackets are stripped and the name trimmed, so "[ Farben ]" matches Sektion
                ' "farben".
                inSektion = String.Equals(z.Substring(1, z.Length - 2).Trim, Sektion, StringComparison.OrdinalIgnoreCase)
            ElseIf inSektion AndAlso z.Contains("=") Then
                If String.Equals(z.Substring(0, z.IndexOf("=")).Trim, Schluessel, StringComparison.OrdinalIgnoreCase) Then
                    Return z.Substring(z.IndexOf("=") + 1).Trim
                End If
            End If
        Next
        Return Vorgabe
    End Function

    ''' <summary>
    ''' Replaces the first matching key of the first matching section. Otherwise the new line goes
    ''' right after the section's last key line, or into a new section at the end. Example: for
    ''' "[A]","x=1","","[B]", writing A/y inserts at index 2, after "x=1". Every write rewrites the
    ''' whole file.
    ''' </summary>
    Public Sub INIWrite(ByVal Datei As String, ByVal Sektion As String, ByVal Schluessel As String, ByVal Wert As String)
        Dim Zeilen As New List(Of String)
        If IO.File.Exists(Datei) Then Zeilen.AddRange(IO.File.ReadAllLines(Datei))
        Dim iSektion As Integer = -1
        Dim iEinfuegen As Integer = -1
        For i As Integer = 0 To Zeilen.Count - 1
            Dim z As String = Zeilen(i).Trim
            If z.StartsWith("[") AndAlso z.EndsWith("]") Then
                ' The next header after the matching section ends the search, so only its first
                ' occurrence is changed.
                If iSektion >= 0 Then Exit For
                If String.Equals(z.Substring(1, z.Length - 2).Trim, Sektion, StringComparison.OrdinalIgnoreCase) Then iSektion = i : iEinfuegen = i + 1
            ElseIf iSektion >= 0 AndAlso z.Contains("=") Then
                If String.Equals(z.Substring(0, z.IndexOf("=")).Trim, Schluessel, StringComparison.OrdinalIgnoreCase) Then
                    Zeilen(i) = Schluessel & "=" & Wert
                    IO.File.WriteAllLines(Datei, Zeilen)
                    Exit Sub
                End If
                iEinfuegen = i + 1
            End If
        Next
        ' A missing file or section gets a new header, with the key directly below it.
        If iSektion < 0 Then
            Zeilen.Add("[" & Sektion & "]")
            iEinfuegen = Zeilen.Count
        End If
        Zeilen.Insert(iEinfuegen, Schluessel & "=" & Wert)
        IO.File.WriteAllLines(Datei, Zeilen)
    End Sub

End Class
