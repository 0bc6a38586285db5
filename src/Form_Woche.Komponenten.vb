<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Woche
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components container
        ' throws, so the window handle is still released.
        Try
            ' Managed components are disposed only on an explicit Dispose call (disposing True),
            ' never from the finalizer path. The Nothing check covers a form whose container was
            ' never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must stay last so the components are released before the form tears down its
            ' own handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Private dv_TAG As DataView

    ''' <summary>
    ''' Declared without WithEvents, so Handles clauses cannot bind to events raised by this form.
    ''' </summary>
    Private StartForm As Form_Main

End Class
