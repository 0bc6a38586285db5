' Stand-in for JRO (Microsoft Jet and Replication Objects), the COM class JRO.JetEngine that the
' program makes with CreateObject("JRO.JetEngine") to compact a Jet database. Here the database is
' an SQLite file (see OleDbConnection.vb), compacted with VACUUM INTO.

Namespace Global.JRO

    <Runtime.InteropServices.ProgId("JRO.JetEngine")>
    Public Class JetEngine

        ''' <summary>
        ''' Writes a compacted copy of the source database to the target file, which must not exist
        ''' yet. The copy carries the password of the target connection string (none when empty).
        ''' </summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim sZiel As String = Global.System.Data.OleDb.OleDbConnection.Datei(Destconnection)
            If IO.File.Exists(sZiel) Then
                Throw New Global.System.Data.OleDb.OleDbException("Die Datenbank '" & sZiel & "' existiert bereits.")
            End If
            Using quelle As New Global.System.Data.OleDb.OleDbConnection(SourceConnection)
                quelle.Open()
                Using cmd As New Global.Mono.Data.Sqlite.SqliteCommand("VACUUM INTO @ziel", quelle.Sqlite)
                    cmd.Parameters.AddWithValue("@ziel", sZiel)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Using ziel As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & sZiel)
                ziel.Open()
                Global.System.Data.OleDb.OleDbConnection.KennwortSchreiben(ziel, Global.System.Data.OleDb.OleDbConnection.Teil(Destconnection, "Jet OLEDB:Database Password"))
            End Using
        End Sub

    End Class

End Namespace
