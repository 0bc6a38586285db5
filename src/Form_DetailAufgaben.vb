''' <summary>
''' Shows detail tasks as checkboxes stacked in FlowLayoutPanel1, each spanning the panel's width
''' and anchored left, right and top. Button1 calls NeueDetailAufgabeAnlegen, which asks for a label
''' with an InputBox. A label over 50 characters shows a message and asks again. An empty label,
''' which is also what a cancelled InputBox returns, leaves without adding anything.
''' DetailAufgabeLaden builds a checkbox with the same style settings.
''' </summary>
Public Class Form_DetailAufgaben

    Public Sub NeueDetailAufgabeAnlegen()

        Dim oChk1 As New CheckBox

        With oChk1
            .AutoSize = False
            .Width = FlowLayoutPanel1.Width
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            .Font = New Font(New FontFamily("Arial"), 10, FontStyle.Regular)
            .Cursor = Cursors.Hand
        End With

LblAnfang:
        Dim Bez As String = InputBox("Bezeichnung")
        If Bez.Length > 50 Then
            MessageBox.Show("Maximal 50 Stellen")
            GoTo LblAnfang
        End If

        If Bez = "" Then Exit Sub

        oChk1.Text = Bez
        FlowLayoutPanel1.Controls.Add(oChk1)

    End Sub
    Public Sub DetailAufgabeLaden(ByVal ID As Guid)

        Dim oChk1 As New CheckBox
        Dim b As String

        With oChk1
            .AutoSize = False
            .Width = FlowLayoutPanel1.Width
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            .Font = New Font(New FontFamily("Arial"), 10, FontStyle.Regular)
            .Cursor = Cursors.Hand
        End With

        b = ""

        oChk1.Text = b
        FlowLayoutPanel1.Controls.Add(oChk1)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        NeueDetailAufgabeAnlegen()
    End Sub

    Private Sub Form_DetailAufgaben_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
