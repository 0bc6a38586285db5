''' <summary>
''' Holds two texts and a number as one list item. cListen binds combo boxes to it, with Text1 as
''' the displayed text and iZahl as the value. ToString returns the first text, so a list that is
''' not bound shows that text as well.
''' </summary>
Friend Class cSSI

    Private _s1 As String
    Private _s2 As String
    Private _i As Integer

    Friend Sub New(ByVal T1 As String, ByVal T2 As String, ByVal i As Integer)
        _s1 = T1
        _s2 = T2
        _i = i


    End Sub

    Friend Property Text1() As String
        Get
            Return _s1
        End Get
        Set(ByVal Value As String)
            _s1 = Value
        End Set
    End Property


    Friend Property Text2() As String
        Get
            Return _s2
        End Get
        Set(ByVal Value As String)
            _s2 = Value
        End Set
    End Property

    Friend Property iZahl() As Integer
        Get
            Return _i
        End Get
        Set(ByVal Value As Integer)
            _i = Value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _s1
    End Function

End Class
