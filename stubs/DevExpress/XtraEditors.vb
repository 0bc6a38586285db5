' Stand-in for the DevExpress editors (DevExpress.XtraEditors): the plain button of Form_Projekte.
' Form_Projekte.Projektliste.vb imports DevExpress.XtraEditors.Controls, so that namespace exists too.

Namespace Global.DevExpress.XtraEditors

    ''' <summary>A Windows Forms button; the style controller is only kept.</summary>
    Public Class SimpleButton
        Inherits Button

        Public Property StyleController As Object
    End Class

End Namespace

Namespace Global.DevExpress.XtraEditors.Controls

    ''' <summary>Makes the namespace exist for the import; nothing of it is used.</summary>
    Friend Module NamespaceMarker
    End Module

End Namespace
