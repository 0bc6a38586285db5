''' <summary>
''' Keeps the whole Listen table in memory and fills combo boxes with the rows of one category.
''' FuellenAusDB must run first, because it replaces DT with a fresh copy of the table.
''' ComboFuellen_Listen only reads that cached table, and it warns and returns if DT is still
''' Nothing. Errors are passed to class_Fehler.Fehler, and the shared oDB.Conn is closed if it is
''' still open.
''' </summary>
Public Class cListen
    Private DT As DataTable
    Private DA As OleDb.OleDbDataAdapter

    Public Sub FuellenAusDB()

        Try
            Dim DC As OleDb.OleDbCommand
            Dim SQL As String

            DT = New DataTable
            SQL = "SELECT * FROM Listen"

            DT.Clear()
            DC = New OleDb.OleDbCommand(SQL, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(DC)
            DA.Fill(DT)

            ' Fill leaves a connection open if it was open before the call, so this line closes it
            ' in that case.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            DA.Dispose()

        Catch ex As Exception
            class_Fehler.Fehler(ex, "cListen > FuellenAusDB")
        End Try

    End Sub

    Public Sub ComboFuellen_Listen(ByVal com As ComboBox, ByVal sKategorie As String, ByVal mitLeerzeile As Boolean)
        If DT Is Nothing Then
            MessageBox.Show("DataTable ist noch nicht initialisiert", "Fehler")
            Exit Sub
        End If

        Dim drA() As DataRow
        Dim dr As DataRow

        ' Single quotes are doubled for the filter syntax, so O'Neil becomes 'O''Neil'. The
        ' matching rows come back sorted by byt_Nr.
        drA = DT.Select("txt_Kategorie = '" & Replace(sKategorie, "'", "''") & "'", "byt_Nr")

        ' The binding is removed before Items.Clear, because the item list cannot be changed while
        ' a DataSource is set.
        If com.DataSource IsNot Nothing Then com.DataSource = Nothing
        If com.Items.Count > 0 Then com.Items.Clear()

        Dim istObjekt As Boolean
        ' The fourth letter of the control name picks the mode. A name such as cboiArt yields i
        ' and gets plain texts; any other name gets cSSI objects that carry the row id.
        Select Case Mid(com.Name, 4, 1).ToLower
            Case "i"
                istObjekt = False
            Case Else
                istObjekt = True
        End Select


        '--------------------------------------------


        If istObjekt Then

            Try
                If mitLeerzeile Then
                    com.Items.Add("")
                End If
                For Each dr In drA
                    If Not IsDBNull(dr) Then com.Items.Add(dr("txt_Text"))
                Next
                Try
                    If com.Items.Count > 0 Then com.SelectedIndex = 0
                Catch : End Try

            Catch ex As Exception
                class_Fehler.Fehler(ex, "cListen > ComboFuellen_Listen 2")
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try

        Else


            '--------------------------------------------

            Try

                Dim mAL As ArrayList = New ArrayList
                If mitLeerzeile Then
                    mAL.Add(New cSSI("", "", 0))
                End If
                For Each dr In drA
                    If Not IsDBNull(dr) Then
                        mAL.Add(New cSSI(CStr(dr("txt_Text")), "", System.Convert.ToInt32(dr("lon_IdentNr")) _
                            ))
                    End If
                Next
                Try
                    If com.Items.Count > 0 Then com.SelectedIndex = 0
                Catch : End Try
                ' Each item shows txt_Text, and its SelectedValue is lon_IdentNr. The optional
                ' blank entry has the value 0.
                com.DataSource = mAL
                com.DisplayMember = "Text1"
                com.ValueMember = "iZahl"

            Catch ex As Exception
                class_Fehler.Fehler(ex, "cListen > ComboFuellen_Listen 1")
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Returns Nothing until FuellenAusDB has run.
    ''' </summary>
    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

End Class
