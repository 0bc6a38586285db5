Public Class Validierung
    Private _TabCon As TabControl 'Definiert ein Tab-Control, für den automatischen Wechsel zu TabPage
    Public Property TabCon() As TabControl
        Get
            Return _TabCon
        End Get
        Set(ByVal Value As TabControl)
            _TabCon = Value
        End Set
    End Property
    Private _TabPageNr As Byte 'Definiert die Nr der Tabpage, für den automatischen Wechsel zu TabPage
    Public Property TabPageNr() As Byte
        Get
            Return _TabPageNr
        End Get
        Set(ByVal Value As Byte)
            _TabPageNr = Value
        End Set
    End Property
    Private MyTooltip As New ToolTip
    ''' <summary>
    ''' Überprüft, ob der Wert des Control eine Ganzzahl umfasst und innerhalb der angegebenen Schranken Min und Max liegt.
    ''' Wenn bolMussFeld=True, muss der Wert dem vorgegebenen Datentyp entsprechen. Ansonsten wird getestet, ob der Wert 
    ''' nicht dem vorgegebenen Datentyp entspricht (für NULL-Wert) und somit akzeptiert wird. 
    ''' </summary>
    ''' <param name="MyControl">Control, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob der Eintrag im Control erforderlich ist oder ob der Null-Wert akzeptiert wird</param>
    ''' <param name="OPosUndNeg_1NurPosMitNull_2NurPosOhneNull">0=Negativ- und positive Zahlen akzeptiert, 1=nur positive Zahlen und Null akzeptiert, 2=nur positive Zahlen ohne 0 akzeptiert</param>
    ''' <param name="Min">Der Minimalwert, der eingegeben werden darf</param>
    ''' <param name="Max">Der Maximalwert, der eingegeben werden darf</param>
    ''' <returns>Gibt den Fehlerstring zurück oder Fehler.</returns>
    Public Function Pruefe_GanzZahl(ByVal MyControl As Control, ByVal bolMussfeld As Boolean, ByVal OPosUndNeg_1NurPosMitNull_2NurPosOhneNull As Byte, ByVal Min As Long, ByVal Max As Long) As String
        Dim sFehlerString As String = ""
        Dim TypStelle4 As String
        Dim bytTag As Byte
        Dim intTag As Integer
        Dim lngTag As Long
        Dim longTAgVergleich As Long
        Pruefe_GanzZahl = "Fehler"
        Try
            If Not IsNumeric(MyControl.Tag) Then '-> nicht numerisch (=>Validierungsfehler)
                sFehlerString = "Eingabe ist nicht numerisch (bzw. leer)"
                GoTo Fehlermeldung
            Else ' ist numerisch
                Try
                    TypStelle4 = Mid(MyControl.Name, 4, 1).ToLower
                    Select Case TypStelle4
                        Case "b"
                            bytTag = Convert.ToByte(MyControl.Tag)
                            MyControl.Tag = bytTag
                            longTAgVergleich = bytTag
                        Case "i"
                            intTag = Convert.ToInt32(MyControl.Tag)
                            MyControl.Tag = intTag
                            longTAgVergleich = intTag
                        Case "l"
                            lngTag = Convert.ToInt64(MyControl.Tag)
                            MyControl.Tag = lngTag
                            longTAgVergleich = lngTag
                        Case Else
                            sFehlerString = "Ganzzahl-Format kann nicht aus 4. Stelle des Control-Namens gelesen werden"
                            GoTo Fehlermeldung
                    End Select
                Catch ex As Exception
                    sFehlerString = "Eingabe entspricht nicht dem vorgegebenen Format"
                    GoTo Fehlermeldung
                End Try
                If bolMussfeld = True Then
                    Select Case TypStelle4
                        Case "b"
                            If longTAgVergleich = 255 Then
                                sFehlerString = "Eingabe ist erforderlich"
                                GoTo Fehlermeldung
                            End If
                        Case "i"
                            If longTAgVergleich = -2147483648 Then
                                sFehlerString = "Eingabe ist erforderlich"
                                GoTo Fehlermeldung
                            End If
                        Case "l"
                            If longTAgVergleich = Int64.MinValue Then
                                sFehlerString = "Eingabe ist erforderlich"
                                GoTo Fehlermeldung
                            End If
                    End Select
                ElseIf bolMussfeld = False Then
                    Select Case TypStelle4
                        Case "b"
                            If longTAgVergleich = 255 Then GoTo ErfolgsMeldung
                        Case "i"
                            If longTAgVergleich = -2147483648 Then GoTo ErfolgsMeldung
                        Case "l"
                            If longTAgVergleich = Int64.MinValue Then GoTo ErfolgsMeldung
                    End Select
                End If
                If Min <> Max Then
                    If longTAgVergleich < Min Then
                        sFehlerString = "Eingabewert ist kleiner als " & Min.ToString
                        GoTo Fehlermeldung
                    ElseIf longTAgVergleich > Max Then
                        sFehlerString = "Eingabewert ist größer als " & Max.ToString
                        GoTo Fehlermeldung
                    End If
                End If
                Select Case OPosUndNeg_1NurPosMitNull_2NurPosOhneNull
                    Case 0
                        'wird nicht geprüft
                    Case 1
                        If longTAgVergleich < 0 Then
                            sFehlerString = "Negative Werte sind nicht möglich."
                            GoTo Fehlermeldung
                        End If
                    Case 2
                        If longTAgVergleich <= 0 Then
                            sFehlerString = "Eingabewert muss grösser als 0 sein."
                            GoTo Fehlermeldung
                        End If
                    Case Else
                        sFehlerString = "Übergebener Parameter hat ungültigen Wert: " & OPosUndNeg_1NurPosMitNull_2NurPosOhneNull.ToString
                        GoTo Fehlermeldung
                End Select
            End If
ErfolgsMeldung:
            Pruefe_GanzZahl = ""
            Exit Function
        Catch ex As Exception
            Fehler(ex)
            MyControl.Tag = Double.MinValue
            Exit Function
        End Try
Fehlermeldung:
        Pruefe_GanzZahl = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            DirectCast(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = FehlerHinweis
        MyTooltip.Show(sFehlerString, MyControl, 1)
        MyTooltip.Show(sFehlerString, MyControl, 4000)
    End Function
    ''' <summary>
    ''' Überprüft, ob der Wert des Control eine Dezimalzahl umfasst und innerhalb der angegebenen Schranken Min und Max liegt.
    ''' Wenn bolMussFeld=True, muss der Wert dem vorgegebenen Datentyp entsprechen. Ansonsten wird getestet, ob der Wert 
    ''' nicht dem vorgegebenen Datentyp entspricht (für NULL-Wert) und somit akzeptiert wird. 
    ''' </summary>
    ''' <param name="MyControl">Control, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob der Eintrag im Control erforderlich ist oder ob der Null-Wert akzeptiert wird</param>
    ''' <param name="OPosUndNeg_1PosMitNull_2PosOhneNull">0=Negativ- und positive Zahlen akzeptiert, 1=nur positive Zahlen und Null akzeptiert, 2=nur positive Zahlen ohne 0 akzeptiert</param>
    ''' <param name="decMin">Der Minimalwert, der eingegeben werden darf</param>
    ''' <param name="decMax">Der Maximalwert, der eingegeben werden darf</param>
    Public Function Pruefe_Betrag(ByVal MyControl As Control, ByVal bolMussfeld As Boolean, ByVal OPosUndNeg_1PosMitNull_2PosOhneNull As Byte, ByVal decMin As Double, ByVal decMax As Double) As String
        Dim sFehlerString As String = ""
        Dim decTag As Double
        Pruefe_Betrag = "Fehler"
        Try
            If Mid(MyControl.Name, 4, 1).ToLower <> "w" Then
                sFehlerString = "Control ist nicht als Währungsformat gekennzeichnet (4.Stelle des Ctrl.-Name = ""w"")"
                GoTo Fehlermeldung
            Else
                If Not IsNumeric(MyControl.Tag) Then '-> nicht numerisch (=>Validierungsfehler)
                    sFehlerString = "Eingabe ist nicht numerisch (bzw. leer)"
                    GoTo Fehlermeldung
                Else ' ist numerisch
                    Try
                        decTag = Convert.ToDouble(MyControl.Tag)
                        MyControl.Tag = decTag
                    Catch ex As Exception
                        sFehlerString = "Eingabe ist nicht numerisch"
                        GoTo Fehlermeldung
                    End Try
                    If decTag = Double.MinValue AndAlso bolMussfeld = True Then
                        sFehlerString = "Eingabe ist erforderlich"
                        GoTo Fehlermeldung
                    ElseIf decTag = Double.MinValue AndAlso bolMussfeld = False Then
                        GoTo ErfolgsMeldung
                    End If
                    If decMin = decMax Then
                        'No check desired
                    ElseIf decTag < decMin Then
                        sFehlerString = "Eingabewert ist kleiner als " & decMin.ToString
                        GoTo Fehlermeldung
                    ElseIf decTag > decMax Then
                        sFehlerString = "Eingabewert ist größer als " & decMax.ToString
                        GoTo Fehlermeldung
                    End If
                    Select Case OPosUndNeg_1PosMitNull_2PosOhneNull
                        Case 0
                            'wird nicht geprüft
                        Case 1
                            If decTag < 0 Then
                                sFehlerString = "Negative Werte sind nicht möglich."
                                GoTo Fehlermeldung
                            End If
                        Case 2
                            If decTag <= 0 Then
                                sFehlerString = "Eingabewert muss grösser 0 sein."
                                GoTo Fehlermeldung
                            End If
                        Case Else
                            sFehlerString = "Übergebener Parameter hat ungültigen Wert: " & OPosUndNeg_1PosMitNull_2PosOhneNull.ToString
                            GoTo Fehlermeldung
                    End Select
                    GoTo ErfolgsMeldung
                End If
            End If
ErfolgsMeldung:
            Pruefe_Betrag = ""
            Exit Function
        Catch ex As Exception
            Fehler(ex)
            MyControl.Tag = Double.MinValue
            Exit Function
        End Try
Fehlermeldung:
        Pruefe_Betrag = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            DirectCast(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = "Falsche Eingabe"
        MyTooltip.Show(sFehlerString, MyControl, 1)
        MyTooltip.Show(sFehlerString, MyControl, 4000)
    End Function

    ''' <summary>
    ''' Überprüft, ob der Wert des Control eine Double-Zahl umfasst und innerhalb der angegebenen Schranken Min und Max liegt.
    ''' Wenn bolMussFeld=True, muss der Wert dem vorgegebenen Datentyp entsprechen. Ansonsten wird getestet, ob der Wert 
    ''' nicht dem vorgegebenen Datentyp entspricht (für NULL-Wert) und somit akzeptiert wird. 
    ''' </summary>
    ''' <param name="MyControl">Control, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob der Eintrag im Control erforderlich ist oder ob der Null-Wert akzeptiert wird</param>
    ''' <param name="OPosUndNeg_1NurPosMitNull_2NurPosOhneNull">0=Negativ- und positive Zahlen akzeptiert, 1=nur positive Zahlen und Null akzeptiert, 2=nur positive Zahlen ohne 0 akzeptiert</param>
    ''' <param name="decMin">Der Minimalwert, der eingegeben werden darf</param>
    ''' <param name="decMax">Der Maximalwert, der eingegeben werden darf</param>
    Public Function Pruefe_DoubleZahl(ByVal MyControl As Control, ByVal bolMussfeld As Boolean, ByVal OPosUndNeg_1NurPosMitNull_2NurPosOhneNull As Byte, ByVal decMin As Double, ByVal decMax As Double) As String
        Dim sFehlerString As String = ""
        Dim decTag As Double
        Pruefe_DoubleZahl = "Fehler"
        Try
            If Mid(MyControl.Name, 4, 1).ToLower <> "p" Then
                sFehlerString = "Control ist nicht als Prozentformat gekennzeichnet (4.Stelle des Ctrl.-Name)"
                GoTo Fehlermeldung
            Else
                If Not IsNumeric(MyControl.Tag) Then '-> nicht numerisch (=>Validierungsfehler)
                    sFehlerString = "Eingabe ist nicht numerisch (bzw. leer)"
                    GoTo Fehlermeldung
                Else ' ist numerisch
                    Try
                        decTag = Convert.ToDouble(MyControl.Tag)
                        MyControl.Tag = decTag
                    Catch ex As Exception
                        sFehlerString = "Eingabe ist nicht numerisch"
                        GoTo Fehlermeldung
                    End Try
                    If decTag = Double.MinValue AndAlso bolMussfeld = True Then
                        sFehlerString = "Eingabe ist erforderlich"
                        GoTo Fehlermeldung
                    ElseIf decTag = Double.MinValue AndAlso bolMussfeld = False Then
                        GoTo ErfolgsMeldung
                    End If
                    If decMin = decMax Then
                        'No check desired
                    ElseIf decTag < decMin Then
                        sFehlerString = "Eingabewert ist kleiner als " & decMin.ToString
                        GoTo Fehlermeldung
                    ElseIf decTag > decMax Then
                        sFehlerString = "Eingabewert ist größer als " & decMax.ToString
                        GoTo Fehlermeldung
                    End If
                    Select Case OPosUndNeg_1NurPosMitNull_2NurPosOhneNull
                        Case 0
                            'wird nicht geprüft
                        Case 1
                            If decTag < 0 Then
                                sFehlerString = "Negative Werte sind nicht möglich."
                                GoTo Fehlermeldung
                            End If
                        Case 2
                            If decTag <= 0 Then
                                sFehlerString = "Eingabewert muss grösser 0 sein."
                                GoTo Fehlermeldung
                            End If
                        Case Else
                            sFehlerString = "Übergebener Parameter hat ungültigen Wert: " & OPosUndNeg_1NurPosMitNull_2NurPosOhneNull.ToString
                            GoTo Fehlermeldung
                    End Select
                    GoTo ErfolgsMeldung
                End If
            End If
ErfolgsMeldung:
            Pruefe_DoubleZahl = ""
            Exit Function
        Catch ex As Exception
            Fehler(ex)
            MyControl.Tag = Double.MinValue
            Exit Function
        End Try
Fehlermeldung:
        Pruefe_DoubleZahl = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            DirectCast(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = sFehlerString
        MyTooltip.Show(FehlerHinweis, MyControl, 1)
        MyTooltip.Show(FehlerHinweis, MyControl, 4000)
    End Function
    ''' <summary>
    ''' Überprüft, ob der Tag der Textbox ein Datum umfasst und innerhalb der angegebenen Schranken Min und Max liegt.
    ''' Wenn bolMussFeld=True, muss der Wert dem vorgegebenen Datentyp entsprechen. Ansonsten wird getestet, ob der Wert 
    ''' nicht dem vorgegebenen Datentyp entspricht (für NULL-Wert) und somit akzeptiert wird. 
    ''' </summary>
    ''' <param name="MyTextbox">Textbox, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob der Eintrag im Control erforderlich ist oder ob der Null-Wert akzeptiert wird</param>
    ''' <param name="datMin">Der erforderliche Minimalwert</param>
    ''' <param name="datMax">Der maximal zulässige Wert</param>
    ''' <returns>Gibt den Fehlerstring zurück oder ""</returns>
    Public Function Pruefe_Datum(ByVal MyTextbox As TextBox, ByVal bolMussfeld As Boolean, ByVal datMin As Date, ByVal datMax As Date) As String
        Dim sFehlerString As String = ""
        Pruefe_Datum = "Fehler"
        Try
            If Mid(MyTextbox.Name, 4, 1).ToLower() <> "d" Then
                sFehlerString = "Control ist nicht als Datumsformat gekennzeichnet (4.Stelle des Ctrl.-Namens  = ""d"")"
                GoTo Fehlermeldung
            End If
            If Not IsDate(MyTextbox.Tag) Then
                sFehlerString = "Falsche Eingabe (ggf. Programmierfehler, kein Datum im Tag der Textbox)"
                GoTo Fehlermeldung
            End If
            If MyTextbox.Tag = Date.MinValue AndAlso bolMussfeld Then
                sFehlerString = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            ElseIf MyTextbox.Tag = Date.MinValue AndAlso Not bolMussfeld Then
                'No check should be executed
            ElseIf datMin = datMax Then
                'No check desired
            ElseIf MyTextbox.Tag < datMin Then
                sFehlerString = " ist vor dem " & datMin.ToString("d")
                GoTo Fehlermeldung
            ElseIf MyTextbox.Tag > datMax Then
                sFehlerString = " ist nach dem " & datMax.ToString("d")
                GoTo Fehlermeldung
            End If
            Pruefe_Datum = ""
            Exit Function
        Catch ex As Exception
            Fehler(ex)
            MyTextbox.Tag = Date.MinValue
            Exit Function
        End Try
Fehlermeldung:
        Pruefe_Datum = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        If Len(sFehlerString) > 30 Then
            MyTextbox.Focus()
            MyTextbox.SelectAll()
            Dim Hinweis As New Form_Validierungsfehler
            Hinweis.Create(sFehlerString, MyTextbox)
        Else
            MyTextbox.Focus()
            MyTextbox.SelectAll()
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = sFehlerString
            MyTooltip.Show(FehlerHinweis, MyTextbox, 1)
            MyTooltip.Show(FehlerHinweis, MyTextbox, 4000)
        End If
    End Function
    ''' <summary>
    ''' Überprüft, ob der Tag der Textbox ein Datum umfasst.
    ''' Wenn bolMussFeld=True, muss der Wert dem vorgegebenen Datentyp entsprechen. Ansonsten wird getestet, ob der Wert 
    ''' nicht dem vorgegebenen Datentyp entspricht (für NULL-Wert) und somit akzeptiert wird. 
    ''' </summary>
    ''' <param name="MyTextbox">Textbox, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob der Eintrag im Control erforderlich ist oder ob der Null-Wert akzeptiert wird</param>
    ''' <returns>Gibt den Fehlerstring zurück oder ""</returns>
    Public Function Pruefe_TTMMJJJJ(ByVal MyTextbox As TextBox, ByVal bolMussfeld As Boolean) As String
        Dim sFehlerString As String = ""
        Pruefe_TTMMJJJJ = "Fehler"
        Try
            If Mid(MyTextbox.Name, 4, 1).ToLower() <> "t" And Mid(MyTextbox.Name, 4, 1).ToLower() <> "m" Then
                sFehlerString = "Control ist nicht als TT.MM oder MM.JJJJ -Format gekennzeichnet (4.Stelle des Ctrl.-Namens = ""t"" oder ""m"")"
                GoTo Fehlermeldung
            End If
            If Not IsDate(MyTextbox.Tag) Then
                sFehlerString = "Falsche Eingabe (ggf. Programmierfehler, kein Datum im Tag der Textbox)"
                GoTo Fehlermeldung
            End If
            If MyTextbox.Tag = Date.MinValue AndAlso bolMussfeld Then
                sFehlerString = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If
            Pruefe_TTMMJJJJ = ""
            Exit Function
        Catch ex As Exception
            Fehler(ex)
            MyTextbox.Tag = Date.MinValue
            Exit Function
        End Try
Fehlermeldung:
        Pruefe_TTMMJJJJ = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        If Len(sFehlerString) > 30 Then
            MyTextbox.Focus()
            MyTextbox.SelectAll()
            Dim Hinweis As New Form_Validierungsfehler
            Hinweis.Create(sFehlerString, MyTextbox)
        Else
            MyTextbox.Focus()
            MyTextbox.SelectAll()
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = sFehlerString
            MyTooltip.Show(FehlerHinweis, MyTextbox, 1)
            MyTooltip.Show(FehlerHinweis, MyTextbox, 4000)
        End If
    End Function
    Private Const FehlerHinweis As String = "Bitte überprüfen Sie Ihre Eingabe"
    ''' <summary>
    ''' Überprüft, ob der Text des Control die vorgesehene Anzahl umfasst und ob er nicht lehr ist. 
    ''' Wenn bolMussFeld=True, muss der Wert dem vorgegebenen Datentyp entsprechen. Ansonsten wird getestet, ob der Wert 
    ''' nicht dem vorgegebenen Datentyp entspricht (für NULL-Wert) und somit akzeptiert wird.
    ''' Wenn textMinLaenge und textMaxLaenge beide = 0 ist, wird keine Längenprüfung durchgeführt.
    ''' </summary>
    ''' <param name="MyControl">Control, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob der Eintrag im Control erforderlich ist oder ob der Null-Wert akzeptiert wird</param>
    ''' <returns>Gibt den Fehlerstring zurück oder ""</returns>
    Public Function Pruefe_Text(ByVal MyControl As Control, ByVal bolMussfeld As Boolean, ByVal textMinLaenge As Integer, ByVal textMaxLaenge As Integer) As String
        Dim sFehlerString As String = ""
        Pruefe_Text = "Fehler"
        Try
            If Mid(MyControl.Name, 4, 1).ToLower() <> "_" And Mid(MyControl.Name, 4, 1).ToLower() <> "t" And Mid(MyControl.Name, 4, 1).ToLower() <> "s" Then
                sFehlerString = "Control ist nicht als Textformat gekennzeichnet (4.Stelle des Ctrl.-Namens  = ""_,s,t"")"
                GoTo Fehlermeldung
            Else
                Try
                    MyControl.Tag = MyControl.Tag.ToString()
                    If Trim(MyControl.Tag) = "" Then MyControl.Tag = ""
                Catch ex As Exception
                    sFehlerString = "Kein Textformat im Tag des Steuerelementes: " & MyControl.Name
                    GoTo Fehlermeldung
                End Try
                If MyControl.Tag = "" AndAlso bolMussfeld Then
                    sFehlerString = "Eingabe ist erforderlich"
                    GoTo Fehlermeldung
                ElseIf MyControl.Tag = "" AndAlso Not bolMussfeld Then
                    'No check should be executed
                ElseIf textMaxLaenge = 0 AndAlso textMinLaenge = 0 Then
                    'No check desired
                ElseIf Len(MyControl.Tag) > textMaxLaenge Then
                    sFehlerString = "maximal " & textMaxLaenge.ToString & " Stellen möglich"
                    GoTo Fehlermeldung
                ElseIf Len(MyControl.Tag) < textMinLaenge Then
                    sFehlerString = "mindestens " & textMinLaenge.ToString & " Stellen erforderlich"
                    GoTo Fehlermeldung
                End If
            End If
            Pruefe_Text = ""
            Exit Function
        Catch ex As Exception
            Fehler(ex)
            MyControl.Tag = ""
            Exit Function
        End Try
Fehlermeldung:
        Pruefe_Text = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        MyControl.Focus()
        If TypeOf MyControl Is TextBox Then DirectCast(MyControl, TextBox).SelectAll()
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = sFehlerString
        MyTooltip.Show(FehlerHinweis, MyControl, 1)
        MyTooltip.Show(FehlerHinweis, MyControl, 4000)
    End Function
    ''' <summary>
    ''' Überprüft, ob eine Auswahl in der angegebene Combobox getroffen wurde. 
    ''' </summary>
    ''' <param name="MyControl">ComboBox, dessen Eingabe überprüft wird</param>
    ''' <param name="bolMussfeld">Abfrage, ob ein Auswahl in der Combobox erforderlich ist oder ob kein Eintrag akzeptiert wird</param>
    ''' <returns>Gibt den Fehlerstring zurück oder ""</returns>
    Public Function Pruefe_comi(ByVal MyControl As Control, ByVal bolMussfeld As Boolean) As String
        Dim sFehlerString As String = ""
        Pruefe_comi = "Fehler"
        Try
            If Not TypeOf MyControl Is ComboBox Then
                sFehlerString = "Control ist keine ComboBox"
                GoTo Fehlermeldung
            End If
            If Mid(MyControl.Name, 4, 1).ToLower() <> "i" Then
                sFehlerString = "Eingabe entspricht nicht dem vorgegebenen Format ""i"" "
                GoTo Fehlermeldung
            End If
            If Not IsNumeric(MyControl.Tag) Then
                sFehlerString = "Ergebnis ist nicht numerisch"
                GoTo Fehlermeldung
            End If
        Catch ex As Exception
            Fehler(ex)
        End Try
        If bolMussfeld Then
            Try
                If MyControl.Tag = 0 Then
                    sFehlerString = "Eingabe ist erforderlich"
                    GoTo Fehlermeldung
                End If
            Catch ex As Exception
                sFehlerString = "Formatfehler im Tag des Controls bei Prüfung auf 0"
                GoTo Fehlermeldung
            End Try
        End If
        Pruefe_comi = ""
        Exit Function
Fehlermeldung:
        Pruefe_comi = sFehlerString
        If Not _TabCon Is Nothing Then
            _TabCon.SelectedIndex = _TabPageNr
        End If
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            DirectCast(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = sFehlerString
        MyTooltip.Show(FehlerHinweis, MyControl, 1)
        MyTooltip.Show(FehlerHinweis, MyControl, 4000)
    End Function

End Class
