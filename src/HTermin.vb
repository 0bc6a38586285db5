''' <summary>
''' Eine Terminerinnerung des Hauptfensters (Liste TAL in Form_Main).
''' </summary>
Public Class HTermin

    Private _TerminZeit As DateTime
    Private _Text As String
    Private _ID As Guid
    Private _ErinnereMichWieder As DateTime
    Private _EForm As Form_Erinnerung
    Public geloescht As Boolean = False

    ''' <summary>
    ''' Der Eintrag entsteht in der Minute vor dem Termin, die erste Erinnerung ist daher sofort fällig.
    ''' </summary>
    Public Sub New(ByVal TerminZeit As DateTime, ByVal Text As String, ByVal ID As Guid)
        _TerminZeit = TerminZeit
        _Text = Text
        _ID = ID
        _ErinnereMichWieder = TerminZeit.AddMinutes(-1)
    End Sub

    Public ReadOnly Property GetRemindme() As Boolean
        Get
            Return Now >= _ErinnereMichWieder
        End Get
    End Property

    Public Property ErinnereMichWieder() As DateTime
        Get
            Return _ErinnereMichWieder
        End Get
        Set(ByVal value As DateTime)
            _ErinnereMichWieder = value
        End Set
    End Property

    Public Property EForm() As Form_Erinnerung
        Get
            Return _EForm
        End Get
        Set(ByVal value As Form_Erinnerung)
            _EForm = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _TerminZeit.ToString("HH:mm") & "  " & _Text
    End Function

End Class
