Imports System.Data.OleDb 'ermöglicht den Zugriff auf den OleDb-Namespace

Public Class Class_DBCmd


    ' Klasse für Zugriff auf Datenbanken
    ' die jeweiligen Programm-Klassen übergeben Anweisungen an die Klasse Class_DBCmd weiter;
    ' Diese löst die Anweisungen aus und übergibt die Ergebnisse.
    '

    Public Shared Function db_ExecuteNonQuery(ByVal ssQL As String, ByVal conn As OleDbConnection) As Integer
        ' manche Anweisungen etc, brauche eine Rückkehr ob erfolgreich ausgeführt wurde
        ' Insert, Update, Delete
        Dim OleDbCmd As New OleDbCommand(ssQL, conn)
        Dim iR As Integer
        '--- Verbindung zur Datenbank herstellen
        If Not conn.State = ConnectionState.Open Then conn.Open()
        ' Opens a closed connection and always closes it afterwards, even one the caller had
        ' opened. Returns the number of affected rows.
        Try
            iR = OleDbCmd.ExecuteNonQuery()
        Finally
            '--- Verbindung zur Datenbank schließen
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try
        Return iR
    End Function

    ''' <summary>
    ''' The transaction overloads neither open nor close. The connection of tr must already be open,
    ''' and commit or rollback stays with the caller.
    ''' </summary>
    Public Shared Function db_ExecuteNonQuery(ByVal ssQL As String, ByVal conn As OleDbConnection, ByVal tr As OleDbTransaction) As Integer
        ' manche Anweisungen etc, brauche eine Rückkehr ob erfolgreich ausgeführt wurde
        '
        ' Insert, Update, Delete
        Dim OleDbCmd As New OleDbCommand(ssQL, conn)
        Dim iR As Integer
        OleDbCmd.Transaction = tr
        iR = OleDbCmd.ExecuteNonQuery()
        Return iR

    End Function

    ''' <summary>
    ''' Returns the first column of the first row. It is Nothing both when no row matches and after
    ''' an error, which is only shown in a message box. A NULL field comes back as DBNull.
    ''' </summary>
    Public Shared Function DB_Scalar(ByVal sSQL As String, ByVal conn As OleDbConnection) As Object
        ' für eine Abfrage, welche genau ein Ergebnis liefert

        Dim oResult As Object = Nothing
        Dim oCmd As New OleDbCommand
        Try
            oCmd = New OleDbCommand(sSQL, conn)
            If Not conn.State = ConnectionState.Open Then conn.Open()
            oResult = oCmd.ExecuteScalar
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Es ist ein Fehler aufgetreten:", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

        Return oResult
    End Function

    Public Shared Function DB_Scalar(ByVal sSQL As String, ByVal conn As OleDbConnection, ByVal tr As OleDbTransaction) As Object
        ' für eine Abfrage, welche genau ein Ergebnis liefert

        Dim oResult As Object = Nothing
        Dim oCmd As New OleDbCommand
        oCmd = New OleDbCommand(sSQL, conn)
        ' OleDb rejects a command on a connection with a pending transaction unless the command
        ' carries that transaction.
        oCmd.Transaction = tr
        oResult = oCmd.ExecuteScalar
        Return oResult
    End Function

End Class
