''' <summary>
''' Fills WinForms ComboBoxes from lookup tables over the shared OleDb connection oDB.Conn, and
''' converts values between database and program form. Each fill method clears the box, runs one
''' query, opens and closes the shared connection itself, and passes errors caught during loading to
''' class_Fehler.Fehler instead of letting them propagate. For the Listen methods, the fourth
''' character of the box's name picks between binding cSSI objects through DataSource (text shown
''' from Text1, value from iZahl) and adding plain strings. DatumInSQL formats dates for SQL text,
''' AusDB turns DBNull into typed defaults, and VorN turns MinValue sentinels back into DBNull for
''' writing.
''' </summary>
Module Service


#Region "Combo füllen"
    ''' <summary>
    ''' Löscht den Inhalt der übergebenen ComboBox und
    ''' füllt sie mit dem Inhalt der Tabelle "Listen"
    ''' Ist die vierte Stelle des Namens der ComboBox ein "i",
    ''' wird sie über DataSource mit Text und Zahl gebunden
    ''' </summary>
    ''' <param name="com">Das zu füllende ComboBox</param>
    ''' <param name="sKategorie">Die gewünschte Kategorie</param>
    Public Sub ComboFuellen_Listen(ByVal com As ComboBox, ByVal sKategorie As String, _
                                   ByVal mitLeerzeile As Boolean)
        Dim sSQL As String = "SELECT txt_Text, lon_IdentNr FROM Listen " & _
         "WHERE txt_Kategorie = ? ORDER BY byt_Nr"
        Dim com1 As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        ' OleDb binds ? placeholders by position, so the parameter name is only a label; the
        ' category is trimmed so stray spaces from callers still match.
        com1.Parameters.AddWithValue("@Kategorie", Trim(sKategorie))
        Dim reader As OleDb.OleDbDataReader = Nothing

        ' DataSource must be released first, because WinForms does not allow Items to be modified
        ' while the box is data-bound.
        If com.DataSource IsNot Nothing Then com.DataSource = Nothing
        com.Items.Clear()

        Dim bDatenbank As Boolean
        ' Mid is 1-based, so a name such as "cboiArt" selects the bound mode; a name shorter than
        ' four characters yields an empty string and falls into the plain-text mode.
        If Mid(com.Name, 4, 1).ToLower = "i" Then
            bDatenbank = False
        Else
            bDatenbank = True
        End If

        If bDatenbank = False Then
            Try
                Dim arl As New ArrayList
                If mitLeerzeile = True Then
                    ' The optional blank entry carries value 0, so callers reading SelectedValue
                    ' see 0 for "nothing chosen".
                    arl.Add(New cSSI("", "", 0))
                End If
                oDB.Conn.Open()
                reader = com1.ExecuteReader()
                While reader.Read()
                    ' Column 0 is txt_Text; a row with null text still becomes an entry, blank
                    ' with value 0, so the positions of the list entries match the query rows.
                    If Not reader.IsDBNull(0) Then
                        arl.Add(New cSSI(CType(reader("txt_Text"), String), "", _
                                        Convert.ToInt64(reader("lon_IdentNr"))))
                    Else
                        arl.Add(New cSSI("", "", 0))
                    End If
                End While

                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
                ' Binding happens after the connection is closed; the ArrayList is the whole list
                ' source, so every later change must go through a new list.
                com.DataSource = arl
                com.DisplayMember = "Text1"
                com.ValueMember = "iZahl"
                If com.Items.Count > 0 Then
                    com.SelectedIndex = 0
                End If

            Catch exp As Exception
                Call class_Fehler.Fehler(exp, "Service > ListeInComboLaden")
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
            End Try
            ' The reader is closed after the Try, so it is released on both the success and the
            ' error path.
            If reader IsNot Nothing Then reader.Close()

        Else

            Try
                If mitLeerzeile = True Then
                    com.Items.Add("")
                End If
                oDB.Conn.Open()
                reader = com1.ExecuteReader()

                While reader.Read()
                    ' In the text-only mode, rows with null text are skipped rather than added as
                    ' blanks, unlike the bound mode.
                    If Not reader.IsDBNull(0) Then
                        com.Items.Add(reader("txt_Text"))
                    End If
                End While
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
                ' SelectedIndex = 0 throws on an empty list (no rows and no blank line); the empty
                ' Catch lets that case leave the box with no selection.
                Try
                    com.SelectedIndex = 0
                Catch ex As Exception
                End Try
            Catch exp As Exception
                Call class_Fehler.Fehler(exp, "Service > ListeInComboLaden")
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
            End Try
            If reader IsNot Nothing Then reader.Close()

        End If
    End Sub

    Public Sub ComboFuellen_ListenKategorie(ByVal com As ComboBox, ByVal sKategorie As String, _
                                   ByVal mitLeerzeile As Boolean)
        Dim sSQL As String = "SELECT txt_Text, lon_IdentNr " & _
                             "FROM Listenkategorie " & _
                             "WHERE txt_Kategorie = ? " & _
                             "ORDER BY byt_Nr"
        Dim com1 As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        com1.Parameters.AddWithValue("@Kategorie", Trim(sKategorie))
        Dim reader As OleDb.OleDbDataReader = Nothing
        If com.DataSource IsNot Nothing Then com.DataSource = Nothing
        com.Items.Clear()

        Dim bDatenbank As Boolean
        If Mid(com.Name, 4, 1).ToLower = "i" Then
            bDatenbank = False
        Else
            bDatenbank = True
        End If

        If bDatenbank = False Then
            Try
                oDB.Conn.Open()
                ' With CloseConnection, closing the reader also closes oDB.Conn, so the explicit
                ' state checks further down only catch what the reader did not close.
                reader = com1.ExecuteReader(CommandBehavior.CloseConnection)
                Dim arl As New ArrayList

                If mitLeerzeile = True Then
                    arl.Add(New cSSI("", "", 0))
                End If
                While reader.Read()
                    If Not reader.IsDBNull(0) Then
                        arl.Add(New cSSI(CType(reader("txt_Text"), String), "", _
                                        Convert.ToInt32(reader("lon_IdentNr"))))
                    Else
                        arl.Add(New cSSI("", "", 0))
                    End If
                End While
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If

                Try
                    com.SelectedIndex = 0
                Catch ex As Exception
                End Try

                com.DataSource = arl
                com.DisplayMember = "Text1"
                com.ValueMember = "iZahl"
            Catch exp As Exception
                Call class_Fehler.Fehler(exp, "Class_Fenster, ListeInComboLaden")
            End Try
            If reader IsNot Nothing Then reader.Close()
            ' Runs after the Try as well, so the shared connection is closed even when the query
            ' failed before the reader existed.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

        Else
            'Nur Text zurück erhalten
            Try
                If mitLeerzeile = True Then
                    com.Items.Add("")
                End If
                oDB.Conn.Open()
                reader = com1.ExecuteReader(CommandBehavior.CloseConnection)

                While reader.Read()
                    If Not reader.IsDBNull(0) Then
                        com.Items.Add(reader("txt_Text").ToString)
                    End If
                End While
                Try
                    com.SelectedIndex = 0
                Catch ex As Exception
                End Try
            Catch exp As Exception
                Call class_Fehler.Fehler(exp, "Class_Fenster, ListeInComboLaden")
            End Try
            If reader IsNot Nothing Then reader.Close()
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Always binds, whatever the name of the box; the shown text comes from Text1 and the value
    ''' from Text2, which holds the ID as a string.
    ''' </summary>
    Public Sub ComboFuellen_Bundeslaender(ByVal com As ComboBox)
        Dim sSQL As String = ""

        sSQL = " SELECT txt_Bundesland, ID"
        sSQL &= " FROM Bundeslaender "
        sSQL &= " ORDER BY txt_Bundesland"

        Dim com1 As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim arl As New ArrayList
        Try
            ' The connection is opened only if it is not already open, so a caller holding it open
            ' does not cause an error here; it is still closed at the end either way.
            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If
            reader = com1.ExecuteReader(CommandBehavior.CloseConnection)
            ' The leading blank entry always exists and its value is Guid.Empty as text, so
            ' SelectedValue is never empty text for the first entry; rows with a null name get an
            ' empty Text2 instead.
            arl.Add(New cSSI("", Guid.Empty.ToString, 0))
            While reader.Read()
                If Not reader.IsDBNull(0) Then
                    arl.Add(New cSSI(CType(reader("txt_Bundesland"), String), _
                                     reader("ID").ToString, 0))
                Else
                    arl.Add(New cSSI("", "", 0))
                End If
            End While
            Try
                com.SelectedIndex = 0
            Catch
            End Try
            com.DataSource = arl
            com.DisplayMember = "Text1"
            com.ValueMember = "Text2"
        Catch exp As Exception
            Call class_Fehler.Fehler(exp, "Service, " & "ComboFuellen_Bundeslaender")
        End Try
        If reader IsNot Nothing Then reader.Close()
        If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
    End Sub

    Public Sub ComboFuellen_Laender(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean)
        ' Rows are ordered first by Sort, then EU, then name; the numeric ISONum becomes the bound
        ' value.
        Dim sSQL As String = "SELECT ISONum, Land FROM Laender ORDER BY Sort, EU, Land"
        Dim com1 As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim reader As OleDb.OleDbDataReader = Nothing

        If com.DataSource IsNot Nothing Then com.DataSource = Nothing
        com.Items.Clear()

        ' This method supports only the bound mode; for any other name it shows a message and
        ' leaves the box cleared without querying.
        If Mid(com.Name, 4, 1).ToLower <> "i" Then
            MessageBox.Show("An 4. Stelle des übergebenen ComboBox ist kein 'i'")
        Else
            Try
                Dim arl As New ArrayList
                If mitLeerzeile = True Then
                    arl.Add(New cSSI("", "", 0))
                End If
                oDB.Conn.Open()
                reader = com1.ExecuteReader()
                While reader.Read()
                    If Not reader.IsDBNull(0) Then
                        arl.Add(New cSSI(CType(reader("Land"), String), "", _
                                        Convert.ToInt32(reader("ISONum"))))
                    Else
                        arl.Add(New cSSI("", "", 0))
                    End If
                End While

                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
                com.DataSource = arl
                com.DisplayMember = "Text1"
                com.ValueMember = "iZahl"
            Catch exp As Exception
                Call class_Fehler.Fehler(exp, "Service > ComboFuellen_Laender")
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
            End Try
            If reader IsNot Nothing Then reader.Close()
        End If
    End Sub

#End Region

#Region "Datum für SQL"
    ' ************************************
    ' Datum für SQL                                
    ' ************************************
    Public Function DatumInSQL(ByVal d As DateTime) As String

        ' zur Vorsicht alles immer im amerikanischen Datumsformat,
        ' denn das ist über alle Regionseinstellungen hinweg gültig.
        Dim cinf As New Globalization.CultureInfo("en-us")

        ' The "d" format under en-US gives M/d/yyyy, with month before day, and the value is
        ' wrapped in # delimiters as a date literal; the trailing space lets callers append the
        ' next SQL keyword directly.
        DatumInSQL = "#" & d.ToString("d", cinf) & "# "

    End Function

#End Region

#Region "Neu Behandlung der NULL-Werte 1.10.04"

    ''' <summary>
    ''' The members are numbered 1 to 5 in order (byte, int, long, double, text); AusDB compares its
    ''' Byte argument against these numbers.
    ''' </summary>
    Public Enum exp
        exp_byte = 1
        exp_int
        exp_long
        exp_doub
        exp_text
    End Enum

    ''' <summary>
    ''' Returns a boxed value of the requested kind, with DBNull mapped to 0, 0L, 0.0 or an empty
    ''' string; for example AusDB(DBNull.Value, exp.exp_long) gives 0L. Non-null values are
    ''' converted with CType, so an incompatible value throws.
    ''' </summary>
    Public Function AusDB(ByVal o As Object, ByVal art As Byte) As Object
        Select Case art
            Case exp.exp_byte
                If IsDBNull(o) Then
                    Return CByte(0)
                Else
                    Return CType(o, Byte)
                End If
            Case exp.exp_int
                If IsDBNull(o) Then
                    Return 0
                Else
                    Return CType(o, Int32)
                End If
            Case exp.exp_long
                If IsDBNull(o) Then
                    Return 0L
                Else
                    Return CType(o, Long)
                End If
            Case exp.exp_doub
                If IsDBNull(o) Then
                    Return 0.0R
                Else
                    Return CType(o, Double)
                End If
            Case exp.exp_text
                If IsDBNull(o) Then
                    Return ""
                Else
                    Return CType(o, String)
                End If
            ' Any art outside 1 to 5 returns the input unchanged, DBNull included.
            Case Else
                If IsDBNull(o) Then
                    Return o
                Else
                    Return o
                End If
        End Select
    End Function

    ''' <summary>
    ''' Works by the Visual Basic type name of the value: the minimum value of each numeric type
    ''' (for Byte the maximum, 255) and DateTime.MinValue stand for "no value" and become
    ''' DBNull.Value for writing, while other values pass through.
    ''' </summary>
    Public Function VorN(ByVal o As Object) As Object
        Select Case TypeName(o)
            Case "String"
                Return o.ToString
            Case "Integer"
                ' The comparison is late-bound on Object; an Integer of Integer.MinValue becomes
                ' DBNull, any other Integer is returned as is.
                If o = Integer.MinValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            Case "Byte"
                If o = Byte.MaxValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            Case "Double"
                If o = Double.MinValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            Case "Decimal"
                If o = Decimal.MinValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            Case "Long"
                If o = Long.MinValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            ' Booleans have no sentinel, so False is stored as False, never as null.
            Case "Boolean"
                Return o
            Case "Date"
                If o = DateTime.MinValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            Case "Single"
                If o = Single.MinValue Then
                    Return DBNull.Value
                Else
                    Return o
                End If
            Case "DBNull"
                Return o
            ' TypeName reports a null reference as "Nothing", which is mapped to DBNull so
            ' parameters never receive Nothing.
            Case "Nothing"
                Return DBNull.Value
            ' Types without their own case, such as Short or Guid, are returned unchanged, with no
            ' sentinel check.
            Case Else
                Return o
        End Select
    End Function

#End Region

End Module
