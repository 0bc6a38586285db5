Imports System.Security.Principal
Public Class Class_User
    ''' <summary>
    ''' sUserInfo and UserName are filled only by DoUSER. Both properties call it on every read, so
    ''' they reflect the current Windows identity at that moment.
    ''' </summary>
    Private sUserInfo As String
    Private UserName As String
    Public ReadOnly Property Get_UserInfo() As String
        Get
            DoUSER()
            Return sUserInfo
        End Get
    End Property
    Public ReadOnly Property Get_UserName() As String
        Get
            DoUSER()
            Return UserName
        End Get
    End Property

    Public Enum USER_PRIV
        USER_PRIV_GUEST = 0
        USER_PRIV_USER = 1
        USER_PRIV_POWERUSER = 2
        USER_PRIV_ADMIN = 3
    End Enum

    Public Sub DoUSER()
        Dim sUser As String
        Dim sMachine As String
        Dim sPrivs As String
        Dim uPrivs As USER_PRIV

        Dim winPrincipal As WindowsPrincipal
        winPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent)

        sPrivs = ""
        With winPrincipal.Identity.Name
            sUser = .Substring(.IndexOf("\") + 1)
            sMachine = .Substring(0, Math.Max(.IndexOf("\"), 0))
        End With

        uPrivs = User_LogInState()
        Select Case uPrivs
            Case USER_PRIV.USER_PRIV_ADMIN
                sPrivs = "Administrator"
            Case USER_PRIV.USER_PRIV_GUEST
                sPrivs = "Gast"
            Case USER_PRIV.USER_PRIV_POWERUSER
                sPrivs = "PowerUser"
            Case USER_PRIV.USER_PRIV_USER
                sPrivs = "User"
        End Select

        sUserInfo = ""
        sUserInfo = sUserInfo & "Rechnername : " & sMachine & vbNewLine
        sUserInfo = sUserInfo & "Benutzername: " & sUser & vbNewLine
        sUserInfo = sUserInfo & "Rechte      : " & sPrivs & vbNewLine
        UserName = sUser
    End Sub

    Public Function User_LogInState() As USER_PRIV

        Dim winPrincipal As New WindowsPrincipal(WindowsIdentity.GetCurrent)
        Dim uPrivs As USER_PRIV

        ' Roles are tested from highest to lowest, so an administrator who is also in Users is
        ' reported as admin. If no role matches, uPrivs keeps its default 0, which is
        ' USER_PRIV_GUEST.
        If winPrincipal.IsInRole(WindowsBuiltInRole.Administrator) Then
            uPrivs = USER_PRIV.USER_PRIV_ADMIN
        ElseIf winPrincipal.IsInRole(WindowsBuiltInRole.PowerUser) Then
            uPrivs = USER_PRIV.USER_PRIV_POWERUSER
        ElseIf winPrincipal.IsInRole(WindowsBuiltInRole.User) Then
            uPrivs = USER_PRIV.USER_PRIV_USER
        ElseIf winPrincipal.IsInRole(WindowsBuiltInRole.Guest) Then
            uPrivs = USER_PRIV.USER_PRIV_GUEST
        Else
        End If

        Return uPrivs
    End Function
 
    Public Sub New()
    End Sub

End Class
