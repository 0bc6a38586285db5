' Reports and toggles whether the running executable starts at user logon, through the per-user
' Run registry key with the product name as the value name.
Imports Microsoft.Win32
Friend Class clsAutoStart
    Private Reg As RegistryKey
    Private m_AutoStart As Boolean
    Public Property AutoStart() As Boolean
        Get
            ' CreateSubKey opens the key and creates it if it is absent, so reading does not fail
            ' when the key is missing.
            Reg = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            Dim StartUpKey As Object = Reg.GetValue(My.Application.Info.ProductName, "")
            Reg.Close()
            Dim ID As Integer
            ' A missing or empty value reads as off, and so does a path that differs from the
            ' current executable, such as after the program has moved.
            If Not StartUpKey Is Nothing AndAlso StartUpKey.ToString.Length <> 0 Then
                If StartUpKey.ToString = Application.ExecutablePath Then
                    ID = 0
                Else
                    ID = 1
                End If
            Else
                ID = 1
            End If
            Select Case ID
                Case 0
                    AutoStart = True
                Case Else
                    AutoStart = False
            End Select

        End Get
        Set(ByVal value As Boolean)
            If value Then
                Reg = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                Reg.SetValue(My.Application.Info.ProductName, Application.ExecutablePath)
            Else
                Reg = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                ' Turning the setting off writes an empty string instead of deleting the value,
                ' and the getter treats that as off.
                Reg.SetValue(My.Application.Info.ProductName, "")
            End If
            Reg.Close()
        End Set
    End Property
End Class
