Imports System.IO
Imports System.Net

Public Class Form_UpdateDownload
    Public Fehler As Boolean = False
    Dim sURL As String
    Dim strFile As String
    ''' <summary>
    ''' Starts as "c", so if the dialog is closed without pressing OK, get_Result reports the cancel
    ''' value.
    ''' </summary>
    Dim Result As String = "c"

    Public ReadOnly Property get_Result() As String
        Get
            Return Result
        End Get
    End Property

    Public Sub New(ByVal sURL1 As String, ByVal strFile1 As String)


        ' Dieser Code ist für die Designerunterstützung erforderlich.
        InitializeComponent()

        sURL = sURL1
        strFile = strFile1

        ' Code nach InitializeComponent hinzufügen
        LabelVon.Text = sURL
        LabelIn.Text = strFile
        Me.Height = 232

    End Sub

    ''' <summary>
    ''' DoEvents lets the form paint before DownloadItem blocks the UI thread, and the form hides
    ''' itself once the download has finished or failed.
    ''' </summary>
    Private Sub Form_Download_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        System.Windows.Forms.Application.DoEvents()

        DownloadItem()
        Me.Hide()

    End Sub

    Private Sub DownloadItem()

        Dim reader As BinaryReader
        Dim writer As BinaryWriter
        Dim fileSize As Integer
        Dim byteBuffer(1024) As Byte
        Dim byteCount As Integer
        ProgressBar1.Value = 0

        Try

            Dim request As HttpWebRequest = CType(WebRequest.Create(sURL), HttpWebRequest)
            Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Using response
                ' A negative ContentLength means the size is unknown, so Maximum keeps its
                ' designer value and the bar may not move.
                If response.ContentLength >= 0 Then ProgressBar1.Maximum = CInt(response.ContentLength)
                Dim outputStream As New FileStream(strFile, FileMode.Create)
                Using outputStream
                    reader = New BinaryReader(response.GetResponseStream())
                    writer = New BinaryWriter(outputStream)

                    ' Each pass copies one chunk until Read returns 0. For example, a 2500-byte
                    ' body reads as 1024, 1024, 452 and then 0; the final zero-length write does
                    ' nothing.
                    Do
                        byteCount = reader.Read(byteBuffer, 0, 1024)
                        writer.Write(byteBuffer, 0, byteCount)
                        ' The guard stops Value from going past Maximum, which would throw when
                        ' the length is unknown or smaller than the data received.
                        If ProgressBar1.Value + byteCount <= ProgressBar1.Maximum Then ProgressBar1.Value += byteCount
                        ProgressBar1.Update()
                        System.Windows.Forms.Application.DoEvents()

                    Loop While byteCount <> 0

                    writer.Close()
                    reader.Close()
                    outputStream.Close()
                End Using
            End Using

        Catch ex As Exception
            ' Callers check Fehler after the form hides to learn that the download failed.
            Fehler = True
            MessageBox.Show("Fehler: " & vbCrLf & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Swaps to the second panel and shows the form modally; get_Result is meaningful only after
    ''' this call returns.
    ''' </summary>
    Public Sub Step2()
        Panel1.Visible = False
        Panel2.Top = 0
        Panel2.Left = 0
        LabelIn2.Text = strFile
        Panel2.Visible = True
        but_Abbrechen.Enabled = True
        But_OK.Enabled = True
        Me.Text = "Programmupdate"
        Me.ShowDialog()
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click
        Result = "ok"
        ' Hiding the form ends the modal ShowDialog from Step2.
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Hide()
    End Sub
End Class
