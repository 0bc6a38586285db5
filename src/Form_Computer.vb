' Builds a plain-text diagnostic report about the machine, operating system, user, program,
' license state, database location and directory contents, and shows it in one text box that can
' be copied to the clipboard. The first activation of the form starts Daten_Ermitteln, which
' appends the sections in a fixed order. Most sections come from private helper functions that
' return a ready-formatted string and return the exception message as the text when they fail.
' Laufwerk reads the shared field exepfad, so Daten_Ermitteln has to set that field before it
' calls Laufwerk.
Imports System.IO
Imports System
Imports System.Data.OleDb
Imports System.Management
Imports ADODB
Public Class Form_Computer
    ''' <summary>
    ''' Stays True until the first Activated or Shown event, then is cleared so the report is built
    ''' only once for each instance of the form.
    ''' </summary>
    Dim flag_start As Boolean = True
    ''' <summary>
    ''' Directory of the executable, always ending in a backslash once Daten_Ermitteln has set it.
    ''' Laufwerk takes the drive from it, and it is compared with the data directory.
    ''' </summary>
    Dim exepfad As String
    ''' <summary>
    ''' Activated fires every time the dialog regains focus; flag_start limits data collection to
    ''' the first activation (or to Shown, where no window manager activates the dialog). DoEvents
    ''' lets the form and the "Bitte warten" label paint before the slow WMI queries block the UI thread.
    ''' </summary>
    Private Sub Form_Computer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown
        If flag_start = False Then
            Exit Sub
        End If
        flag_start = False
        Application.DoEvents()

        Call Daten_Ermitteln()

    End Sub

    Private Sub Daten_Ermitteln()
        ' With Resume Next, any statement that raises an error is skipped and the next one runs.
        ' For example, a missing error.log only leaves its contents out. The remaining sections
        ' still appear, and the cursor and label at the end are still reset.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        lbl_warten.Visible = True
        TextBox1.Text = ""

        TextBox1.Text &= PC() & vbCrLf
        ' Lets the text box repaint with the computer section before the processor query blocks
        ' the UI thread again.
        Application.DoEvents()
        TextBox1.Text &= vbCrLf & Prozessor() & vbCrLf & vbCrLf
        TextBox1.Text &= "Betriebssystem: " & vbCrLf
        TextBox1.Text &= " " & Betriebssystem() & vbCrLf
        TextBox1.Text &= " OSFullName:  " & My.Computer.Info.OSFullName & vbCrLf
        TextBox1.Text &= " OSVersion:  " & My.Computer.Info.OSVersion.ToString & vbCrLf
        TextBox1.Text &= vbCrLf
        TextBox1.Text &= "Culture:  " & My.Application.Culture.Name.ToString() & vbCrLf
        TextBox1.Text &= "User: " & System.Environment.UserName & vbCrLf
        Dim uc As New Class_User
        uc.DoUSER()
        TextBox1.Text &= uc.Get_UserInfo
        uc = Nothing
        TextBox1.Text &= "Bildschirmauflösung: " & Bildschirmaufloesung() & " Pixel" & vbCrLf
        TextBox1.Text &= ADOV() & vbCrLf

        ' This has to run before Laufwerk. For example, the directory "C:\Programme\App" becomes
        ' "C:\Programme\App\", and Laufwerk takes "C:" from it.
        exepfad = Application.ExecutablePath
        exepfad = System.IO.Path.GetDirectoryName(exepfad)
        If Strings.Right(exepfad, 1) <> "\" Then
            exepfad = exepfad & "\"
        End If
        TextBox1.Text &= vbCrLf & Laufwerk() & vbCrLf & vbCrLf
        Dim s As String

        s = "PROGRAMM-INFORMTIONEN:" & vbCrLf & vbCrLf
        s = s & "Programm: " & My.Application.Info.ProductName & vbCrLf
        s = s & "Programm-Version:  " & My.Application.Info.Version.ToString & vbCrLf
        s = s & "Anwendungsverzeichnis:  " & My.Application.Info.DirectoryPath & vbCrLf
        s = s & "Aktuelles Verzeichnis:  " & My.Computer.FileSystem.CurrentDirectory & vbCrLf
        s = s & "UserAnwendungsverzeichnis:  " & System.Windows.Forms.Application.UserAppDataPath & vbCrLf
        s = s & "VolumeID: " & Lizenz.sevLock_VolumeID("c") & vbCrLf
        s = s & "DB: " & M_Prog.oDB.Get_DBPfadDatei & vbCrLf
        s = s & "DB_Version: " & M_Prog.oDB.Get_Version.ToString & vbCrLf

        ' A return value of 0 selects the test-version text. Any other value prints the stored
        ' user name instead.
        If Lizenz.sevLock_IsRegistered() = 0 Then
            s = s & "Lizenziert für: Testversion" & vbCrLf
        Else
            s = s & "Lizenziert für  " & _
                        Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName) & vbCrLf
        End If


        TextBox1.Text &= s & vbCrLf


        TextBox1.Text &= "VERZEICHNIS-INHALTE:" & vbCrLf

        Dim oDir As New IO.DirectoryInfo(exepfad)
        Dim oFile As IO.FileInfo
        TextBox1.Text &= vbCrLf & "Dateien in " & exepfad & vbCrLf
        ' Each file is listed with its name, its size in bytes and its creation time.
        For Each oFile In oDir.GetFiles
            TextBox1.Text &= "  " & oFile.Name & " - " & oFile.Length.ToString & " bytes - " & oFile.CreationTime.ToLocalTime.ToString & vbCrLf
        Next
        ' Datendatei 

        Dim ds As String
        ' GetDirectoryName returns the folder without a trailing separator, so the backslash is
        ' added below before the comparison.
        ds = System.IO.Path.GetDirectoryName(M_Prog.oDB.Get_DBPfadDatei)
        Dim ddir As New IO.DirectoryInfo(ds) 'Daten


        If Strings.Right(exepfad, 1) <> "\" Then
            exepfad = exepfad & "\"
        End If
        If Strings.Right(ds, 1) <> "\" Then
            ds = ds & "\"
        End If
        ' This is an exact string comparison, and both sides end in a backslash, so "C:\App" and
        ' "C:\App\" count as the same folder. The data folder is listed only when it differs from
        ' the program folder, so no file list appears twice.
        If ds <> exepfad Then
            'Datenverzeichnis
            TextBox1.Text &= vbCrLf & "Dateien in " & ds & vbCrLf
            For Each oFile In ddir.GetFiles
                TextBox1.Text &= "  " & oFile.Name & " - " & oFile.Length.ToString & " bytes - " & oFile.CreationTime.ToLocalTime.ToString & vbCrLf
            Next
        End If
        TextBox1.Text &= "ENDE"

        TextBox1.Text &= vbCrLf & vbCrLf & "ERROR.LOG"
        ' The log is read from the data directory. If it is missing, the error is skipped and only
        ' the two headings remain.
        TextBox1.Text &= My.Computer.FileSystem.ReadAllText(System.IO.Path.Combine(ds, "error.log"))
        TextBox1.Text &= "ENDE ERROR.LOG" & vbCrLf & vbCrLf

        ' FileInfo does not throw for a missing file. Exists then reports False, and the time
        ' properties return a fixed default date instead of failing.
        Dim olSL As New IO.FileInfo( _
                  System.IO.Path.Combine(Environment.SystemDirectory, "sevlock.dll"))
        TextBox1.Text &= "SL Exists: " & olSL.Exists.ToString & vbCrLf
        TextBox1.Text &= olSL.FullName() & vbCrLf
        TextBox1.Text &= "CreationTime: " & olSL.CreationTime.ToLongDateString & vbCrLf
        TextBox1.Text &= "LastWriteTime: " & olSL.LastWriteTime.ToLongDateString & vbCrLf
        TextBox1.Text &= "LastAccessTime: " & olSL.LastAccessTime.ToLongDateString & vbCrLf

        TextBox1.Text &= "Attribute: " & olSL.Attributes.ToString & vbCrLf

        TextBox1.Text &= "Ende" & vbCrLf


        ' These lines run even after earlier failures, because Resume Next is in effect.
        Me.Cursor = Cursors.Default
        lbl_warten.Visible = False
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Maps Platform and Major/Minor version to a name. For example, Win32NT with version 5.1 gives
    ''' "Windows XP". Combinations not covered here, such as 6.1, fall through to "unbekannte
    ''' Windows-Version". The revision and the full OSVersion text are always appended after the
    ''' name.
    ''' </summary>
    Private Function Betriebssystem() As String
        Dim strSystemVersion As String = ""
        Try
            Dim objOSInfo As System.OperatingSystem
            objOSInfo = System.Environment.OSVersion

            With objOSInfo
                If .Platform = PlatformID.Win32Windows Then
                    ' Find Minor Version of Windows: '10' for 98, and '90' for Me.
                    If .Version.Minor = 10 Then
                        strSystemVersion = "Windows 98"
                    End If
                    If .Version.Minor = 90 Then
                        strSystemVersion = "Windows Me"
                    End If
                End If
                If .Platform = PlatformID.Win32NT Then
                    ' Find Major Version of Windows: '4' for NT, '5' for 2000 and XP '6' for Vista.
                    If .Version.Major = 4 Then
                        strSystemVersion = "Windows NT 4.0"
                    End If
                    If .Version.Major = 5 Then
                        Select Case .Version.Minor
                            Case 0
                                strSystemVersion = "Windows 2000"
                            Case 1
                                strSystemVersion = "Windows XP"
                            Case 2
                                strSystemVersion = "Windows Server 2003"
                        End Select
                    End If
                    If .Version.Major = 6 Then
                        If .Version.Minor = 0 Then
                            strSystemVersion = "Windows Vista"
                        End If
                    End If
                End If

                If strSystemVersion = "" Then
                    strSystemVersion = "unbekannte Windows-Version"
                End If
                strSystemVersion &= ", Revision " & .Version.Revision.ToString
                strSystemVersion &= vbCrLf & " " & .ToString()
                Return strSystemVersion
            End With

        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Return inside the loop means only the first processor instance is reported. When the query
    ''' yields no instances, the loop never runs and an empty string is returned. The clock speeds
    ''' are the WMI values in MHz, converted to UInt64 for printing.
    ''' </summary>
    Private Function Prozessor() As String
        Dim s As String = ""
        Dim info As ManagementObject
        Try
            Dim query As New ObjectQuery("SELECT * FROM Win32_Processor")
            Dim search As New ManagementObjectSearcher(query)
            For Each info In search.Get()
                s = "Prozessor:" & vbCrLf
                s += "  Name: " & info("Name") + vbCrLf
                s += "  Beschreibung: " & info("Description") + vbCrLf
                s += "  Taktrate: " & _
                    Convert.ToUInt64(info("CurrentClockSpeed")).ToString() + "  "
                s += "  Max. Taktrate: " & _
                    Convert.ToUInt64(info("MaxClockSpeed")).ToString() + vbCrLf
                s += "  Hersteller: " & info("Manufacturer")
                Return s
            Next
        Catch ex As Exception
            Return ex.Message
        End Try
        Return s
    End Function
    ''' <summary>
    ''' Queries Win32_ComputerSystem for manufacturer, model, name and total physical memory in
    ''' bytes.
    ''' </summary>
    Private Function PC() As String
        Try
            Dim s As String = ""
            Dim baseClass As New ManagementClass("Win32_ComputerSystem")
            Dim baseObjectCollection As ManagementObjectCollection = _
            baseClass.GetInstances()
            Dim instance As ManagementObject = Nothing
            ' The loop only picks up the first instance. If the collection is empty, instance
            ' stays Nothing, the property access below throws, and the exception message becomes
            ' the result.
            For Each instance In baseObjectCollection
                Exit For
            Next
            s += "Manufacturer: " + instance.Properties("Manufacturer").Value + vbCrLf
            s += "Modell: " + instance.Properties("Model").Value + vbCrLf
            s += "Name: " & instance.Properties("Name").Value + vbCrLf

            s += "Gesamter pysikalischer Arbeitsspeicher: " & _
            instance.Properties("TotalPhysicalMemory").Value.ToString & " Byte"
            Return s
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Builds a WMI object path from the first two characters of exepfad. For example, "C:\App\"
    ''' gives Win32_LogicalDisk.DeviceID="C:". If the program runs from a UNC path, those characters
    ''' are "\\", no disk object can be bound, and the exception message is returned.
    ''' </summary>
    Private Function Laufwerk() As String
        Try
            Dim s As String = ""
            Dim drive As String
            Dim disk As ManagementObject
            drive = Strings.Left(exepfad, 2)
            disk = New ManagementObject("Win32_LogicalDisk.DeviceID=""" & drive & """")
            s += "Laufwerk:"
            s += "  Caption: " + CStr(disk.GetPropertyValue("Caption")) + vbCrLf
            s += "  VolumeSerialNumber: " + CStr(disk.GetPropertyValue("VolumeSerialNumber")) + vbCrLf
            s += "  Description: " + CStr(disk.GetPropertyValue("Description")) + vbCrLf
            s += "  SystemName: " + CStr(disk.GetPropertyValue("SystemName")) + vbCrLf
            s += "  Free Space: " + disk.GetPropertyValue("FreeSpace").ToString() + vbCrLf

            s += "  DriveType: " & CUInt(disk.GetPropertyValue("DriveType")).ToString & " = "
            ' Translates the numeric DriveType into German text. A value outside 0 to 6 leaves
            ' nothing after the " = ".
            Select Case disk.GetPropertyValue("DriveType").ToString
                Case "0"
                    s += "unbekannt"
                Case "1"
                    s += "Datenträger ohne Wurzelverzeichnis"
                Case "2"
                    s += "Diskette (o.anderer nicht fest angeschl. Datenträger)"
                Case "3"
                    s += "lokale (Fest-)Platte"
                Case "4"
                    s += "Netzwerkverzeichnis"
                Case "5"
                    s += "CD/DVD-Laufwerk"
                Case "6"
                    s += "RAM-Disk"
            End Select
            s += vbCrLf
            s += "  FileSystem: " + CStr(disk.GetPropertyValue("FileSystem"))

            Return s
        Catch ex As Exception
            Return ex.Message
        End Try


    End Function
    ''' <summary>
    ''' A Connection object is created only to read the installed ADO version. If the COM component
    ''' cannot be created, the exception message is shown after the label instead.
    ''' </summary>
    Private Function ADOV() As String
        Try
            Dim ADOVersion As New ADODB.Connection
            Return "ADO-Version: " & ADOVersion.Version.ToString
        Catch ex As Exception
            Return "ADO-Version: " & ex.Message
        End Try
    End Function
    Private Function Bildschirmaufloesung() As String
        ' Reports the full bounds of the primary screen only. Other monitors are not included.
        Return Screen.PrimaryScreen.Bounds.Width.ToString & " x " & Screen.PrimaryScreen.Bounds.Height.ToString
    End Function

    Private Sub but_ZwiAblage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ZwiAblage.Click
        ' Copies the whole report as it currently stands. A confirmation text and the value 1 are
        ' then passed to Form_Kurzhinweis.Aufruf.
        Clipboard.SetDataObject(TextBox1.Text)
        Dim fkh As New Form_Kurzhinweis
        fkh.Aufruf("Text wurde in die Zwischenablage kopiert", 1)
    End Sub

    Private Sub but_EMAIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim message As String = TextBox1.Text

        ' Puts the report into the body of a mailto URI and lets the shell open it with the
        ' default mail handler.
        System.Diagnostics.Process.Start("mailto:info@support.example?Subject=Fehlermeldung&Body=" & message)
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub

End Class
