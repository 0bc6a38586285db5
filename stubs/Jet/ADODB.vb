' Stand-in for ADODB (Microsoft ActiveX Data Objects), the Connection class that the program's
' database upgrade steps and Form_Computer use. It opens the SQLite file through the OleDb
' stand-in (stubs/Jet/OleDbConnection.vb), with the same Jet connection string.

Namespace Global.ADODB

    Public Class Connection

        Public Property ConnectionString() As String = ""

        Friend Verbindung As Global.System.Data.OleDb.OleDbConnection

        Public Sub Open()
            Dim c As New Global.System.Data.OleDb.OleDbConnection(ConnectionString)
            c.Open()
            Verbindung = c
        End Sub

        Public Sub Close()
            If Verbindung Is Nothing Then Exit Sub
            Verbindung.Close()
            Verbindung = Nothing
        End Sub

        ''' <summary>Version of the engine behind the stand-in.</summary>
        Public ReadOnly Property Version() As String
            Get
                Return "SQLite " & Global.Mono.Data.Sqlite.SqliteConnection.SQLiteVersion
            End Get
        End Property

    End Class

End Namespace
