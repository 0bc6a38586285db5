''' <summary>
''' Holds one calendar day read from a data row: its date, the vacation, school holiday and public
''' holiday flags, an optional holiday name and an optional vacation ID. All values are set once in
''' the constructor and exposed only through read-only properties. Display helpers derive the day
''' number, short weekday and holiday names, and a note text from these stored values. Whether the
''' weekday counts as free comes from FreieTage, indexed by the date's DayOfWeek.
''' </summary>
Friend Class MyTag
    Private _Datum As Date
    Private _Urlaub As Boolean
    Private _Ferien As Boolean
    Private _Feiertag As Boolean
    Private _sFeiertag As String = ""
    Private _sWoTag As String
    Private _FreierWoTag As Boolean
    Private _heute As Boolean = False
    Private _IDUrlaub As Guid

    Friend ReadOnly Property toMYDayString() As String
        Get
            Return _Datum.Day.ToString
        End Get
    End Property

    ''' <summary>
    ''' Builds an optional first line (HEUTE marker, holiday name, Urlaub/Ferien) and always a
    ''' long-date line; e.g. today, "Neujahr" and vacation give "     HEUTE      Neujahr Urlaub", a
    ''' newline, then the date.
    ''' </summary>
    Friend ReadOnly Property toMYNotizText() As String
        Get
            Dim sRetval As String = ""
            If _heute Then sRetval = "     HEUTE "
            Dim s As String = ""
            If _sFeiertag <> "" Then s = _sFeiertag
            If _Urlaub Then s &= " Urlaub"
            If _Ferien Then s &= " Ferien"
            If Trim(s) <> "" Then sRetval &= "     " & Trim(s)
            ' The line break is added only when the first line has content, so an ordinary day
            ' yields just the date line.
            If Trim(sRetval) <> "" Then sRetval &= vbNewLine
            sRetval &= "     " & _Datum.ToLongDateString
            Return sRetval
        End Get
    End Property

    Friend ReadOnly Property Tag() As Byte
        Get
            Return CByte(_Datum.Day)
        End Get
    End Property
    Friend ReadOnly Property Monat() As Byte
        Get
            Return CByte(_Datum.Month)
        End Get
    End Property

    Friend ReadOnly Property Ferien() As Boolean
        Get
            Return _Ferien
        End Get
    End Property

    Friend ReadOnly Property swotag() As String
        Get
            Return _sWoTag
        End Get
    End Property
    Friend ReadOnly Property Feiertag() As Boolean
        Get
            Return _Feiertag
        End Get
    End Property
    Friend ReadOnly Property FreierWoTag() As Boolean
        Get
            Return _FreierWoTag
        End Get
    End Property
    ''' <summary>
    ''' Without an As clause this property is typed Object, so callers receive a boxed Boolean.
    ''' </summary>
    Friend ReadOnly Property Urlaub()
        Get
            Return _Urlaub
        End Get
    End Property
    Friend ReadOnly Property Heute() As Boolean
        Get
            Return _heute
        End Get
    End Property
    Friend ReadOnly Property Datum() As Date
        Get
            Return _Datum
        End Get
    End Property
    Friend ReadOnly Property sFTKurz(ByVal laenge As Byte) As String
        Get
            ' Left returns the whole name when it is shorter than laenge, and an empty string when
            ' there is no holiday name.
            Return Left(_sFeiertag, laenge)
        End Get
    End Property
    Friend ReadOnly Property sWoTagKurz() As String
        Get
            Return Left(_sWoTag, 2)
        End Get
    End Property
    Friend ReadOnly Property Get_IDUrlaub() As Guid
        Get
            Return _IDUrlaub
        End Get
    End Property

    Friend Sub New(ByVal dr As DataRow)
        _Datum = CDate(dr.Item("dat_Datum"))
        ' "ddd" yields the abbreviated weekday name of the current culture.
        _sWoTag = _Datum.ToString("ddd")
        ' These three columns must not be DBNull, since CBool raises an exception for it; only
        ' txt_Feiertag and ID__Urlaub are checked for nulls.
        _Urlaub = CBool(dr.Item("jn__Urlaub"))
        _Ferien = CBool(dr.Item("jn__Ferien"))
        _Feiertag = CBool(dr.Item("jn__ArbeitsfreierFT"))

        If Not IsDBNull(dr.Item("txt_Feiertag")) Then _sFeiertag = CStr(dr.Item("txt_Feiertag"))
        _FreierWoTag = FreieTage(_Datum.DayOfWeek)
        ' Only the date part of _Datum is compared, so a time component does not clear the today
        ' flag.
        _heute = (Date.Today = _Datum.Date)
        If Not IsDBNull(dr.Item("ID__Urlaub")) Then
            _IDUrlaub = CType(dr.Item("ID__Urlaub"), Guid)
        Else
            ' Guid.Empty marks a row whose ID__Urlaub is null.
            _IDUrlaub = Guid.Empty
        End If
    End Sub

End Class
