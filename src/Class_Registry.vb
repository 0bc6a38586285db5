''' <summary>
''' Liest, schreibt und löscht Registry-Einträge
''' </summary>
Public Class Class_Registry
    ''' <summary>
    ''' The two constants form the key path Software\companyname\progname that every method here
    ''' opens under the chosen hive; Registry_Software_loeschen goes only to the companyname level
    ''' so it can remove the progname subkey beneath it.
    ''' </summary>
    Private Const companyname As String = "elrador"
    Private Const progname As String = "organizer"

    ''' <summary>
    ''' Reads one value of the program key. False for the flag selects CurrentUser and True selects
    ''' LocalMachine, because False compares equal to 0 and True does not. Returns Nothing both when
    ''' the key is missing and when the value name is missing, so callers cannot tell the two cases
    ''' apart.
    ''' </summary>
    Public Shared Function Aus_Registry_lesen(ByVal _0CurrentUser_1LocalMachine As Boolean, _
                                      ByVal skey As String) As Object
        ' ein einzelnen Wert aus der Registry lesen

        Dim SoftwarePath As Object = "Software\" & companyname & "\" & progname
        Dim mykey As Microsoft.Win32.RegistryKey
        If _0CurrentUser_1LocalMachine = 0 Then
            mykey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SoftwarePath)
        Else
            mykey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(SoftwarePath)
        End If

        If mykey Is Nothing Then
            Return Nothing
        End If

        Dim myReturnValue As Object = mykey.GetValue(skey)
        ' The key is closed before the result is checked, so it is released whether or not the
        ' value exists.
        mykey.Close()
        If myReturnValue Is Nothing Then
            Return Nothing
        End If
        Return myReturnValue

    End Function

    ''' <summary>
    ''' Opens the key writable and creates it if it does not yet exist, then creates or overwrites
    ''' the value. The inner Finally closes the key even when SetValue fails; any failure is passed
    ''' to class_Fehler.Fehler and not rethrown to the caller.
    ''' </summary>
    Public Shared Sub In_Registry_schreiben(ByVal _0CurrentUser_1LocalMachine As Boolean, _
                                    ByVal skey As String, _
                                    ByVal MyValue As Object)
        ' Den Key / Value in der Registry-Db anlegen / aktualisieren

        Try
            Dim SoftwarePath As Object = "Software\" & companyname & "\" & progname
            Dim mykey As Microsoft.Win32.RegistryKey
            If _0CurrentUser_1LocalMachine = 0 Then
                mykey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SoftwarePath, True)
            Else
                mykey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(SoftwarePath, True)
            End If

            If mykey Is Nothing Then
                If _0CurrentUser_1LocalMachine = 0 Then
                    mykey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(SoftwarePath)
                Else
                    mykey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(SoftwarePath)
                End If
            End If
            Try
                mykey.SetValue(skey, MyValue)
            Finally
                mykey.Close()
            End Try
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")

        End Try

    End Sub

    Public Shared Sub Registry_Eintrag_loeschen(ByVal _0CurrentUser_1LocalMachine As Boolean, _
                                         ByVal skey As String)
        ' löscht Registryeintrag
        Try
            Dim SoftwarePath As Object = "Software\" & companyname & "\" & progname
            Dim mykey As Microsoft.Win32.RegistryKey
            If _0CurrentUser_1LocalMachine = 0 Then
                mykey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SoftwarePath, True)
            Else
                mykey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(SoftwarePath, True)
            End If

            If mykey Is Nothing Then
                ' es existiert nichts in der Registry
                Exit Sub
            End If
            ' The False argument turns deleting a value that does not exist into a no-op instead
            ' of an error.
            mykey.DeleteValue(skey, False)
            mykey.Close()
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler beim Löschen des DB-Pfades in Registry. M_Prog > Registry_Eintrag_loeschen")
        End Try
    End Sub

    Public Shared Sub Registry_Software_loeschen(ByVal _0CurrentUser_1LocalMachine As Boolean)
        '  löscht den key progname
        Try
            Dim SoftwarePath As Object = "Software\" & companyname & "\"
            Dim mykey As Microsoft.Win32.RegistryKey
            If _0CurrentUser_1LocalMachine = 0 Then
                mykey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SoftwarePath, True)
            Else
                mykey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(SoftwarePath, True)
            End If

            If mykey Is Nothing Then
                ' es existiert nichts in der Registry
                Exit Sub
            End If
            ' Removes the whole progname key with all its values; DeleteSubKey throws when that
            ' key still has child subkeys, and that exception ends in the Catch below.
            mykey.DeleteSubKey(progname, False)
            mykey.Close()
        Catch ex As Exception
            class_Fehler.Fehler(ex, "Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")
        End Try

    End Sub

End Class
