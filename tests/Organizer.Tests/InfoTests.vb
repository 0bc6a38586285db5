''' <summary>
''' PC- und Programm-Daten (Form_Computer) und Info über den Organizer (Form_ueber1).
''' </summary>
Public Class InfoTests

    <Fact>
    Public Sub PCDatenBerichtUndKopieInDieZwischenablage()
        NeueDatenbank()
        Dim Version As String = GetType(Form_Computer).Assembly.GetName.Version.ToString
        Using f As New Form_Computer
            f.Show()
            ' Polls up to 300 times with 50 ms pauses, about 15 seconds, until TextBox1 ends with
            ' the "Ende" line; DoEvents lets the form's pending messages run so the report can
            ' keep filling in between checks.
            For i As Integer = 1 To 300
                If f.TextBox1.Text.EndsWith("Ende" & vbCrLf) Then Exit For
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Next
            Dim Bericht As String = f.TextBox1.Text
            For Each Zeile As String In {"Betriebssystem:", "Culture:  de-DE", "User: " & Environment.UserName,
                                         "Bildschirmauflösung: ", "Programm: Organizer", "Programm-Version:  " & Version,
                                         "DB: " & oDB.Get_DBPfadDatei, "DB_Version: 6", "Lizenziert für: Testversion",
                                         "Dateien in ", "wkorg.mdb - ", "ERROR.LOG"}
                Assert.Contains(Zeile, Bericht)
            Next
            ' After the report is complete, the waiting label must be hidden again.
            Assert.False(f.lbl_warten.Visible)

            f.but_ZwiAblage.PerformClick()
            ' The clipboard must hold exactly the same text as the finished report, not a partial
            ' or reformatted copy.
            Assert.Equal(Bericht, Clipboard.GetText)
        End Using
    End Sub

    <Fact>
    Public Sub InfoZeigtVersionUndLizenzUndFuehrtZurHomepage()
        Using f As New Form_ueber1
            f.Show()
            Assert.Equal(GetType(Form_ueber1).Assembly.GetName.Version.ToString, f.lbl_FullVersion.Text)
            Assert.Equal("Testversion", f.lbl_Name.Text)
            ' Der Klick auf den Link kommt als LinkClicked an
            Dim Klick As Reflection.MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' The protected OnLinkClicked is called by reflection to raise LinkClicked as a real
            ' click would; AnDenDesktop returns what the handler passes on, and the empty message
            ' list shows that no dialog came up.
            Using d As New Dialoge
                d.Meldung(DialogResult.OK)
                Assert.Equal("http://www.elrador.de", AnDenDesktop(Sub() Klick.Invoke(f.LinkLabel_url, {New LinkLabelLinkClickedEventArgs(f.LinkLabel_url.Links(0))})))
                Assert.Empty(d.Meldungen)
            End Using
        End Using
    End Sub

End Class
