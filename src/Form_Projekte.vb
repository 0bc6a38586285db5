' Declares the controls of a Windows Forms form as fields and releases the form's component
' container when it is disposed. The fields combine DevExpress layout groups, items, splitters and
' separators with standard grid, context menu, checkbox and button controls. Because they are
' declared WithEvents, any handler bound through a Handles clause follows a field whenever it is
' reassigned.
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Projekte
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not during finalization, and
        ' only if a container was ever created, since the field stays Nothing when no components
        ' were added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own window handle and child controls are
        ' released even when there is no component container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code"

    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Groups, items, splitters and separators below are arranged by this layout control; splitter
    ''' items let the user resize the neighbouring items at run time.
    ''' </summary>
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Projekte As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroupProjsub As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroupNotizen As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroupLinks As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroupAufgaben As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents TeilprojekteAbwählenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_Personen As System.Windows.Forms.DataGridView
    Friend WithEvents LayoutControlGroupPersonen As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItemPersonen As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    ''' <summary>
    ''' The menu items and separator declared after this field are its entries when shown for the
    ''' grid.
    ''' </summary>
    Friend WithEvents ContextMenuStripPersonen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_AdresseAnzeigen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_PersonHinzu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_AdresseEntfernen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents but_Projektziele As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents but_abwählen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem3 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem5 As DevExpress.XtraLayout.SplitterItem
    ''' <summary>
    ''' Friend visibility lets other code in the same assembly read and set the checkbox directly.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

#End Region

End Class
