''' <summary>
''' Declares the form class; it has no code of its own.
''' </summary>
Public Class Form_Dummy

End Class
