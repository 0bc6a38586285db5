''' <summary>
''' Creates a database from the template through the program start. It checks the file, schema
''' version 6 and the two-part text in row 27. It then changes row 21, starts again and expects the
''' same file and the changed value.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ErsterStartLegtDatenbankAnUndZweiterStartNutztSie()
        NeueDatenbank()
        Dim Datei As String = oDB.Get_DBPfadDatei
        Assert.True(File.Exists(Datei))
        Assert.Equal(6, oDB.Get_Version)
        ' Die Testversion ist an den Benutzer gebunden
        Assert.Equal(1, CInt(Wert("SELECT lon_Zahl From Daten WHERE int_lfdNr=27")))
        Assert.Equal(2, CStr(Wert("SELECT txt_Text From Daten WHERE int_lfdNr=27")).Split("|"c).Length)

        Ausfuehren("UPDATE Daten SET txt_Text='Bayern' WHERE int_lfdNr=21")
        Assert.Equal(0, M_Prog.oDBank.ProgrammStart(Nothing))
        Assert.Equal(Datei, oDB.Get_DBPfadDatei)
        Assert.Equal("Bayern", Wert("SELECT txt_Text From Daten WHERE int_lfdNr=21"))
    End Sub

End Class
