' Stand-in for the DevExpress report engine (DevExpress.XtraReports, with the DevExpress.XtraPrinting
' types its designer code sets). Written from the callers in XtraReport.vb and Class_Reports only.
' It is a plain renderer: FromFile reads a layout (.repx) in this stand-in's own XML, names the
' report class to make, a title and the fields to print, and ExportToPdf writes a PDF with the title
' and one entry per row of the DataSource, its fields in the layout's order.
'
' The .repx format:
'   <Report Class="Organizer.XtraReport" Title="Terminliste">
'     <Field Name="dat_Datum" Caption="Datum" Width="12" Format="dd.MM.yyyy" />
'     <Field Name="txt_Text" Caption="Text" />
'     <Field Name="txt_Memo" NewLine="true" />
'   </Report>
' Class: the report class FromFile returns (found by its full name among the loaded assemblies).
' Title: printed at the top of every page.
' Field: Name = column of the DataSource (a column the source lacks prints empty);
'   Caption = column heading (a heading line is printed when any field has one);
'   Width = column width in characters (the value is cut or filled to it), no Width = the value as
'   it is, wrapped at the right margin; Format = .NET format for dates and numbers, or for Yes/No
'   values "text for true;text for false"; Rtf="true" prints RTF text as plain text;
'   NewLine="true" starts a new line for the field. A layout with NewLine fields prints each row as
'   a block followed by an empty line and leaves out the block's empty lines.
' The text is set in Courier (Courier-Bold for headings), so columns line up.

Namespace Global.DevExpress.XtraPrinting

    Public Enum TextAlignment
        TopLeft
    End Enum

    Public Structure PaddingInfo
        Public Left As Integer
        Public Right As Integer
        Public Top As Integer
        Public Bottom As Integer
        Public Dpi As Single

        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer, ByVal dpi As Single)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
            Me.Dpi = dpi
        End Sub
    End Structure

End Namespace

Namespace Global.DevExpress.XtraReports

    Public Enum ScriptLanguage
        VisualBasic
    End Enum

End Namespace

Namespace Global.DevExpress.XtraReports.UI

    Public Enum ReportUnit
        TenthsOfAMillimeter
    End Enum

    ''' <summary>Report bands; their settings are kept, the layout file decides what is printed.</summary>
    Public MustInherit Class Band
        Inherits System.ComponentModel.Component

        Public Property Dpi As Single
        Public Property Height As Integer
        Public Property Name As String = ""
        Public Property Padding As DevExpress.XtraPrinting.PaddingInfo
        Public Property TextAlignment As DevExpress.XtraPrinting.TextAlignment
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class XtraReport
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private Const FontSize As Double = 9
        Private Const Leading As Double = 11
        Private Const TitleSize As Double = 14

        Public ReadOnly Property Bands As New List(Of Band)
        Public Property Dpi As Single
        Public Property Margins As New System.Drawing.Printing.Margins(254, 254, 254, 254)
        Public Property PageHeight As Integer = 2969
        Public Property PageWidth As Integer = 2101
        Public Property PaperKind As System.Drawing.Printing.PaperKind
        Public Property ReportUnit As ReportUnit
        Public Property ScriptLanguage As DevExpress.XtraReports.ScriptLanguage
        Public Property Version As String = ""
        ''' <summary>Row filter (DataView.RowFilter syntax) applied on top of the source's own.</summary>
        Public Property FilterString As String = ""
        ''' <summary>A DataView or a DataTable.</summary>
        Public Property DataSource As Object

        Private title As String = ""
        Private fields As New List(Of ReportField)

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Reads the layout file and returns a new instance of the report class it names, found in
        ''' the calling assembly, the entry assembly or any other loaded one. loadState is not used.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Public Shared Function FromFile(ByVal path As String, ByVal loadState As Boolean) As XtraReport
            Dim doc As New System.Xml.XmlDocument
            doc.Load(path)
            Dim root As System.Xml.XmlElement = doc.DocumentElement
            Dim className As String = root.GetAttribute("Class")

            Dim assemblies As New List(Of System.Reflection.Assembly)
            assemblies.Add(System.Reflection.Assembly.GetCallingAssembly())
            If System.Reflection.Assembly.GetEntryAssembly() IsNot Nothing Then assemblies.Add(System.Reflection.Assembly.GetEntryAssembly())
            assemblies.AddRange(AppDomain.CurrentDomain.GetAssemblies())
            Dim reportType As Type = Nothing
            For Each asm As System.Reflection.Assembly In assemblies
                reportType = asm.GetType(className, False)
                If reportType IsNot Nothing AndAlso GetType(XtraReport).IsAssignableFrom(reportType) Then Exit For
                reportType = Nothing
            Next
            If reportType Is Nothing Then Throw New TypeLoadException("Berichtsklasse '" & className & "' aus " & path & " nicht gefunden.")

            Dim rpt As XtraReport = DirectCast(Activator.CreateInstance(reportType), XtraReport)
            rpt.title = root.GetAttribute("Title")
            For Each el As System.Xml.XmlElement In root.GetElementsByTagName("Field")
                Dim f As New ReportField
                f.Name = el.GetAttribute("Name")
                f.Caption = el.GetAttribute("Caption")
                If el.HasAttribute("Width") Then f.Width = Integer.Parse(el.GetAttribute("Width"))
                f.Format = el.GetAttribute("Format")
                f.Rtf = el.GetAttribute("Rtf") = "true"
                f.NewLine = el.GetAttribute("NewLine") = "true"
                rpt.fields.Add(f)
            Next
            Return rpt
        End Function

        Public Sub ShowDesignerDialog()
            MessageBox.Show("Ein Berichts-Designer ist in dieser Programmversion nicht vorhanden.", "Designer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>Writes the report as a PDF file: the title, the heading line and the rows.</summary>
        Public Sub ExportToPdf(ByVal path As String)
            Dim toPoints As Double = 72.0 / 254.0
            Dim pageW As Double = PageWidth * toPoints
            Dim pageH As Double = PageHeight * toPoints
            Dim left As Double = Margins.Left * toPoints
            Dim top As Double = pageH - Margins.Top * toPoints
            Dim bottom As Double = Margins.Bottom * toPoints
            Dim chars As Integer = Math.Max(20, CInt(Math.Floor((pageW - left - Margins.Right * toPoints) / (0.6 * FontSize))))

            Dim block As Boolean = fields.Exists(Function(f) f.NewLine)
            Dim header As New List(Of String)
            If fields.Exists(Function(f) f.Caption <> "") Then
                Dim captions As New List(Of String)
                For Each f As ReportField In fields
                    captions.Add(f.Caption)
                Next
                header = Wrap(RowLines(captions, True), chars)
            End If

            Dim body As New List(Of String)
            Dim view As DataView = SourceView()
            If view IsNot Nothing Then
                For Each drv As DataRowView In view
                    Dim values As New List(Of String)
                    For Each f As ReportField In fields
                        Dim v As Object = Nothing
                        If view.Table.Columns.Contains(f.Name) Then v = drv(f.Name)
                        values.Add(FormatValue(v, f))
                    Next
                    body.AddRange(Wrap(RowLines(values, block), chars))
                    If block Then body.Add("")
                Next
            End If

            ' Pages: title and heading on each, then as many lines as fit.
            Dim firstLine As Double = top - TitleSize - 8 - header.Count * Leading - If(header.Count > 0, 4, 0) - FontSize
            Dim perPage As Integer = Math.Max(1, CInt(Math.Floor((firstLine - bottom) / Leading)) + 1)
            Dim pages As New List(Of String)
            Dim i As Integer = 0
            Do
                Dim sb As New System.Text.StringBuilder
                PdfText(sb, "F3", TitleSize, left, top - TitleSize, title)
                Dim y As Double = top - TitleSize - 8 - FontSize
                For Each h As String In header
                    PdfText(sb, "F2", FontSize, left, y, h)
                    y -= Leading
                Next
                y = firstLine
                Dim n As Integer = 0
                Do While i < body.Count AndAlso n < perPage
                    If body(i) <> "" Then PdfText(sb, "F1", FontSize, left, y, body(i))
                    y -= Leading
                    i += 1
                    n += 1
                Loop
                pages.Add(sb.ToString())
            Loop While i < body.Count
            PdfFile.Write(path, pageW, pageH, pages)
        End Sub

        Private Function SourceView() As DataView
            Dim view As DataView = Nothing
            If TypeOf DataSource Is DataView Then
                view = DirectCast(DataSource, DataView)
            ElseIf TypeOf DataSource Is DataTable Then
                view = DirectCast(DataSource, DataTable).DefaultView
            End If
            If view IsNot Nothing AndAlso FilterString <> "" Then
                Dim filter As String = FilterString
                If view.RowFilter <> "" Then filter = "(" & view.RowFilter & ") AND (" & FilterString & ")"
                view = New DataView(view.Table, filter, view.Sort, view.RowStateFilter)
            End If
            Return view
        End Function

        Private Shared Function FormatValue(ByVal v As Object, ByVal f As ReportField) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim s As String
            If TypeOf v Is Boolean AndAlso f.Format <> "" Then
                Dim parts() As String = f.Format.Split(";"c)
                s = If(CBool(v), parts(0), If(parts.Length > 1, parts(1), ""))
            ElseIf f.Format <> "" AndAlso TypeOf v Is IFormattable Then
                s = DirectCast(v, IFormattable).ToString(f.Format, Globalization.CultureInfo.CurrentCulture)
            Else
                s = v.ToString()
            End If
            If f.Rtf AndAlso s.StartsWith("{\rtf") Then
                Using rtb As New RichTextBox
                    rtb.Rtf = s
                    s = rtb.Text
                End Using
            End If
            Return s.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbTab, " ")
        End Function

        ''' <summary>
        ''' Sets one row's values into lines: a field with a Width fills that many characters, one
        ''' without follows after two spaces; NewLine fields start a line. A value's own line breaks
        ''' continue at the column where the field began. Each line keeps the column its overflow
        ''' wraps to. dropEmpty leaves out the lines whose fields are all empty.
        ''' </summary>
        Private Function RowLines(ByVal values As List(Of String), ByVal dropEmpty As Boolean) As List(Of PrintLine)
            Dim lines As New List(Of PrintLine)
            Dim cur As New PrintLine
            For k As Integer = 0 To fields.Count - 1
                Dim f As ReportField = fields(k)
                If f.NewLine AndAlso k > 0 Then
                    lines.Add(cur)
                    cur = New PrintLine
                End If
                If cur.Text <> "" AndAlso Not cur.Text.EndsWith(" ") Then cur.Text &= "  "
                Dim start As Integer = cur.Text.Length
                cur.Indent = start
                If values(k) <> "" Then cur.Filled = True
                If f.Width > 0 Then
                    Dim s As String = values(k).Replace(vbLf, " ")
                    If s.Length >= f.Width Then s = s.Substring(0, Math.Max(0, f.Width - 1))
                    cur.Text &= s.PadRight(f.Width)
                Else
                    Dim parts() As String = values(k).Split(ControlChars.Lf)
                    cur.Text &= parts(0)
                    For p As Integer = 1 To parts.Length - 1
                        lines.Add(cur)
                        cur = New PrintLine With {.Text = New String(" "c, start) & parts(p), .Indent = start, .Filled = True}
                    Next
                End If
            Next
            lines.Add(cur)
            If dropEmpty Then lines.RemoveAll(Function(l) Not l.Filled)
            Return lines
        End Function

        ''' <summary>Breaks lines longer than the page width, at a space where there is one.</summary>
        Private Shared Function Wrap(ByVal lines As List(Of PrintLine), ByVal chars As Integer) As List(Of String)
            Dim result As New List(Of String)
            For Each l As PrintLine In lines
                Dim s As String = l.Text.TrimEnd()
                Dim indent As Integer = If(l.Indent <= chars - 20, l.Indent, 0)
                Do While s.Length > chars
                    Dim cut As Integer = s.LastIndexOf(" "c, chars)
                    If cut <= indent Then cut = chars
                    result.Add(s.Substring(0, cut).TrimEnd())
                    s = New String(" "c, indent) & s.Substring(cut).TrimStart()
                Loop
                result.Add(s)
            Next
            Return result
        End Function

        Private Shared Sub PdfText(ByVal sb As System.Text.StringBuilder, ByVal font As String, ByVal size As Double, ByVal x As Double, ByVal y As Double, ByVal text As String)
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            sb.Append("BT /").Append(font).Append(" ").Append(size.ToString("0.##", inv)).Append(" Tf ")
            sb.Append(x.ToString("0.##", inv)).Append(" ").Append(y.ToString("0.##", inv)).Append(" Td (")
            sb.Append(PdfFile.Escape(text)).Append(") Tj ET").Append(vbLf)
        End Sub

        Private Class PrintLine
            Public Text As String = ""
            Public Indent As Integer
            ''' <summary>False while every field on the line is empty.</summary>
            Public Filled As Boolean
        End Class

        Private Class ReportField
            Public Name As String
            Public Caption As String
            Public Width As Integer
            Public Format As String
            Public Rtf As Boolean
            Public NewLine As Boolean
        End Class
    End Class

    ''' <summary>
    ''' A minimal PDF 1.4 file: one content stream per page, the standard Type1 fonts Courier (F1),
    ''' Courier-Bold (F2) and Helvetica-Bold (F3) in WinAnsi encoding. Everything is written as
    ''' ASCII; other characters go into the strings as octal escapes.
    ''' </summary>
    Friend Class PdfFile

        ' The Unicode characters of Windows-1252 0x80 to 0x9F (-1 where the code page has none).
        Private Shared ReadOnly Ansi80 As Integer() = {&H20AC, -1, &H201A, &H192, &H201E, &H2026, &H2020, &H2021, &H2C6, &H2030, &H160, &H2039, &H152, -1, &H17D, -1,
            -1, &H2018, &H2019, &H201C, &H201D, &H2022, &H2013, &H2014, &H2DC, &H2122, &H161, &H203A, &H153, -1, &H17E, &H178}

        Friend Shared Function Escape(ByVal text As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In text
                Dim code As Integer = AscW(c)
                If code >= &HA0 AndAlso code <= &HFF Then
                    ' Latin-1 and WinAnsi agree here (umlauts, ß, °, §).
                ElseIf code < 32 OrElse code > 126 Then
                    Dim pos As Integer = Array.IndexOf(Ansi80, code)
                    code = If(pos >= 0, &H80 + pos, AscW("?"c))
                End If
                If code = AscW("("c) OrElse code = AscW(")"c) OrElse code = AscW("\"c) Then
                    sb.Append("\"c).Append(ChrW(code))
                ElseIf code > 126 Then
                    sb.Append("\"c).Append(Convert.ToString(code, 8).PadLeft(3, "0"c))
                Else
                    sb.Append(ChrW(code))
                End If
            Next
            Return sb.ToString()
        End Function

        Friend Shared Sub Write(ByVal path As String, ByVal width As Double, ByVal height As Double, ByVal pages As List(Of String))
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Dim objects As New List(Of String)
            Dim kids As New System.Text.StringBuilder
            For p As Integer = 0 To pages.Count - 1
                kids.Append(6 + 2 * p).Append(" 0 R ")
            Next
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & kids.ToString().TrimEnd() & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier-Bold /Encoding /WinAnsiEncoding >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To pages.Count - 1
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & width.ToString("0.##", inv) & " " & height.ToString("0.##", inv) & "]" &
                            " /Resources << /Font << /F1 3 0 R /F2 4 0 R /F3 5 0 R >> >> /Contents " & (7 + 2 * p) & " 0 R >>")
                objects.Add("<< /Length " & pages(p).Length & " >>" & vbLf & "stream" & vbLf & pages(p) & vbLf & "endstream")
            Next

            Dim sb As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For n As Integer = 0 To objects.Count - 1
                offsets.Add(sb.Length)
                sb.Append(n + 1).Append(" 0 obj" & vbLf).Append(objects(n)).Append(vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = sb.Length
            sb.Append("xref" & vbLf & "0 ").Append(objects.Count + 1).Append(vbLf)
            sb.Append("0000000000 65535 f " & vbLf)
            For Each o As Integer In offsets
                sb.Append(o.ToString("0000000000")).Append(" 00000 n " & vbLf)
            Next
            sb.Append("trailer" & vbLf & "<< /Size ").Append(objects.Count + 1).Append(" /Root 1 0 R >>" & vbLf)
            sb.Append("startxref" & vbLf).Append(xref).Append(vbLf & "%%EOF" & vbLf)
            System.IO.File.WriteAllBytes(path, System.Text.Encoding.ASCII.GetBytes(sb.ToString()))
        End Sub
    End Class

End Namespace
