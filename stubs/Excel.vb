' Stand-in for Microsoft Excel's automation object ("Excel.Application", made by CreateObject and
' used late-bound). Written from the callers: the address exports in Class_Reports and the year
' calendar export in Form_Jahr. It keeps what is written to the cells (values, bold, interior
' colour index); column widths, borders, alignment, window and page settings are taken and kept
' without effect. Once the application is visible, each sheet of each workbook is saved as a
' tab-separated text file (UTF-8) in the temp folder, Organizer_<sheet>_<time>.txt, and the formats as
' Organizer_<sheet>_<time>_Format.txt (one line per formatted cell: address, "fett" for bold, the
' colour index). The files are written again a moment after the last change, so they hold the
' finished sheet.

Namespace Global.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application

        Private ReadOnly books As New List(Of Workbook)
        Private _visible As Boolean
        Private saveTimer As System.Threading.Timer
        ''' <summary>Keeps an application (and its timer) alive until its pending save is done.</summary>
        Private Shared ReadOnly pending As New List(Of Application)
        Friend ReadOnly Lock As New Object

        Public ReadOnly Property Workbooks As New WorkbookList(Me)
        Public ReadOnly Property ActiveWindow As New Window

        ''' <summary>
        ''' Excel returns the sheet that is active in the active window. This stub always gives the
        ''' first sheet of the workbook added last.
        ''' </summary>
        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                If books.Count = 0 Then Return Nothing
                Return books(books.Count - 1).Sheets(0)
            End Get
        End Property

        ''' <summary>
        ''' In Excel this shows or hides the application window. Here no window appears: setting it
        ''' only starts the delayed saving to text files.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Friend Sub AddBook(ByVal book As Workbook)
            books.Add(book)
        End Sub

        ''' <summary>Called on every change: saves half a second after the last one, when visible.</summary>
        Friend Sub Changed()
            If Not _visible Then Return
            SyncLock Lock
                If saveTimer Is Nothing Then saveTimer = New System.Threading.Timer(AddressOf SaveAll)
                saveTimer.Change(500, System.Threading.Timeout.Infinite)
            End SyncLock
            SyncLock pending
                If Not pending.Contains(Me) Then pending.Add(Me)
            End SyncLock
        End Sub

        Private Sub SaveAll(ByVal state As Object)
            ' Runs on a pool thread: a failed write must not end the program.
            Try
                SyncLock Lock
                    For Each book As Workbook In books
                        For Each sh As Worksheet In book.Sheets
                            sh.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Organizer_" & sh.Name & "_" & book.Stamp))
                        Next
                    Next
                End SyncLock
            Catch ex As Exception
                Trace.WriteLine("Excel-Ersatz: " & ex.Message)
            End Try
            SyncLock pending
                pending.Remove(Me)
            End SyncLock
        End Sub
    End Class

    Public Class WorkbookList
        Private ReadOnly app As Application

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        ''' <summary>A new workbook with one empty sheet "Tabelle1"; it becomes the active one.</summary>
        Public Function Add() As Workbook
            Dim book As New Workbook(app)
            app.AddBook(book)
            app.Changed()
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Sheets As New List(Of Worksheet)
        ''' <summary>Creation time, part of the file names.</summary>
        Friend ReadOnly Stamp As String = DateTime.Now.ToString("yyyyMMdd_HHmmss_fff")

        Friend Sub New(ByVal app As Application)
            Sheets.Add(New Worksheet(app, "Tabelle1"))
        End Sub
    End Class

    Public Class Window
        Public Property DisplayGridlines As Boolean = True
        Public Property Zoom As Object = 100
    End Class

    Public Class Worksheet
        Friend ReadOnly App As Application
        Friend ReadOnly Name As String
        Friend ReadOnly Data As New Dictionary(Of Long, CellData)

        Friend Sub New(ByVal app As Application, ByVal name As String)
            Me.App = app
            Me.Name = name
        End Sub

        Public ReadOnly Property PageSetup As New PageSetup

        Public Function Cells(ByVal row As Integer, ByVal column As Integer) As Range
            Return New Range(Me, row, column, row, column)
        End Function

        ''' <summary>A range by address, "A1" or "A1:X32".</summary>
        Public Function Range(ByVal address As String) As Range
            ' Excel also accepts forms such as "A:A", "1:1" or comma-separated areas. Here each
            ' part is read as letters followed by a row number, so those forms are misread or make
            ' Integer.Parse throw.
            Dim parts() As String = address.Split(":"c)
            Dim a As Point = ParseAddress(parts(0))
            Dim b As Point = ParseAddress(parts(parts.Length - 1))
            Return New Range(Me, a.Y, a.X, b.Y, b.X)
        End Function

        ''' <summary>
        ''' Excel's Columns also takes a column letter such as "B", but this stub takes only a
        ''' number.
        ''' </summary>
        Public Function Columns(ByVal column As Integer) As Range
            Return New Range(Me, 1, column, 1048576, column)
        End Function

        Public Function Rows(ByVal row As Integer) As Range
            Return New Range(Me, row, 1, row, 16384)
        End Function

        Friend Function Cell(ByVal row As Integer, ByVal column As Integer) As CellData
            Dim key As Long = CLng(row) * 100000L + column
            Dim c As CellData = Nothing
            SyncLock App.Lock
                If Not Data.TryGetValue(key, c) Then
                    c = New CellData With {.Row = row, .Column = column}
                    Data(key) = c
                End If
            End SyncLock
            Return c
        End Function

        Private Shared Function ParseAddress(ByVal a As String) As Point
            Dim col As Integer = 0
            Dim i As Integer = 0
            a = a.Replace("$", "").ToUpperInvariant()
            Do While i < a.Length AndAlso Char.IsLetter(a(i))
                col = col * 26 + (AscW(a(i)) - AscW("A"c) + 1)
                i += 1
            Loop
            Return New Point(col, Integer.Parse(a.Substring(i)))
        End Function

        Friend Shared Function ColumnName(ByVal column As Integer) As String
            Dim s As String = ""
            Do While column > 0
                s = ChrW(AscW("A"c) + (column - 1) Mod 26) & s
                column = (column - 1) \ 26
            Loop
            Return s
        End Function

        ''' <summary>Writes &lt;baseName&gt;.txt (values) and &lt;baseName&gt;_Format.txt (bold, colour index).</summary>
        Friend Sub Save(ByVal baseName As String)
            Dim maxRow As Integer = 0
            Dim maxCol As Integer = 0
            For Each c As CellData In Data.Values
                If c.Value IsNot Nothing Then
                    maxRow = Math.Max(maxRow, c.Row)
                    maxCol = Math.Max(maxCol, c.Column)
                End If
            Next
            Dim text As New System.Text.StringBuilder
            For r As Integer = 1 To maxRow
                Dim cols(maxCol - 1) As String
                For c As Integer = 1 To maxCol
                    Dim cd As CellData = Nothing
                    If Data.TryGetValue(CLng(r) * 100000L + c, cd) AndAlso cd.Value IsNot Nothing Then
                        cols(c - 1) = Convert.ToString(cd.Value).Replace(vbTab, " ").Replace(vbCrLf, " ").Replace(vbLf, " ")
                    End If
                Next
                text.Append(String.Join(vbTab, cols)).Append(vbCrLf)
            Next
            System.IO.File.WriteAllText(baseName & ".txt", text.ToString(), New System.Text.UTF8Encoding(False))

            Dim formats As New System.Text.StringBuilder("Zelle" & vbTab & "Fett" & vbTab & "Farbindex" & vbCrLf)
            Dim list As New List(Of CellData)(Data.Values)
            list.Sort(Function(x, y) If(x.Row <> y.Row, x.Row.CompareTo(y.Row), x.Column.CompareTo(y.Column)))
            For Each c As CellData In list
                If c.Bold OrElse c.ColorIndex IsNot Nothing Then
                    formats.Append(ColumnName(c.Column)).Append(c.Row).Append(vbTab).Append(If(c.Bold, "fett", "")).Append(vbTab)
                    formats.Append(If(c.ColorIndex Is Nothing, "", Convert.ToString(c.ColorIndex))).Append(vbCrLf)
                End If
            Next
            System.IO.File.WriteAllText(baseName & "_Format.txt", formats.ToString(), New System.Text.UTF8Encoding(False))
        End Sub
    End Class

    Friend Class CellData
        Public Row As Integer
        Public Column As Integer
        Public Value As Object
        Public Bold As Boolean
        Public ColorIndex As Object
    End Class

    ''' <summary>
    ''' A block of cells. Value, Font.Bold and Interior.ColorIndex are written to every cell of the
    ''' block and read from its first cell; the other settings are kept on the range only.
    ''' </summary>
    Public Class Range
        Private ReadOnly sheet As Worksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.sheet = sheet
            Me.Row1 = row1
            Me.Col1 = col1
            Me.Row2 = row2
            Me.Col2 = col2
        End Sub

        Public ReadOnly Property Font As New Font(Me)
        Public ReadOnly Property Interior As New Interior(Me)
        Public Property ColumnWidth As Object
        Public Property RowHeight As Object
        Public Property VerticalAlignment As Object
        Public Property HorizontalAlignment As Object

        Public ReadOnly Property EntireColumn As Range
            Get
                Return sheet.Columns(Col1)
            End Get
        End Property

        ''' <summary>
        ''' Excel hides the column or row when this is set. Here the value is only stored on this
        ''' Range object.
        ''' </summary>
        Public Property Hidden As Boolean

        ''' <summary>
        ''' Excel applies the border to the range. Here each call returns a new Border, and its
        ''' settings are dropped.
        ''' </summary>
        Public Function Borders(ByVal index As Integer) As Border
            Return New Border
        End Function

        ''' <summary>
        ''' For a block of several cells, Excel's Value returns a two-dimensional array. This stub
        ''' returns only the top-left cell's value.
        ''' </summary>
        Public Property Value As Object
            Get
                Return sheet.Cell(Row1, Col1).Value
            End Get
            Set(ByVal v As Object)
                ForEachCell(Sub(c) c.Value = v)
            End Set
        End Property

        Friend Sub ForEachCell(ByVal action As Action(Of CellData))
            SyncLock sheet.App.Lock
                For r As Integer = Row1 To Row2
                    For c As Integer = Col1 To Col2
                        action(sheet.Cell(r, c))
                    Next
                Next
            End SyncLock
            sheet.App.Changed()
        End Sub

        Friend ReadOnly Property First As CellData
            Get
                Return sheet.Cell(Row1, Col1)
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly range As Range

        Friend Sub New(ByVal range As Range)
            Me.range = range
        End Sub

        ''' <summary>
        ''' Excel returns Null when the cells of the block differ. This stub reports the first
        ''' cell's setting.
        ''' </summary>
        Public Property Bold As Boolean
            Get
                Return range.First.Bold
            End Get
            Set(ByVal value As Boolean)
                range.ForEachCell(Sub(c) c.Bold = value)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly range As Range

        Friend Sub New(ByVal range As Range)
            Me.range = range
        End Sub

        Public Property Pattern As Object
        Public Property PatternColorIndex As Object

        ''' <summary>
        ''' As with Font.Bold, Excel gives Null for mixed colour indexes, where this stub gives the
        ''' first cell's.
        ''' </summary>
        Public Property ColorIndex As Object
            Get
                Return range.First.ColorIndex
            End Get
            Set(ByVal value As Object)
                range.ForEachCell(Sub(c) c.ColorIndex = value)
            End Set
        End Property
    End Class

    Public Class Border
        Public Property LineStyle As Object
        Public Property Weight As Object
        Public Property ColorIndex As Object
    End Class

    ''' <summary>Print settings of a sheet; kept, not used.</summary>
    Public Class PageSetup
        Public Property PrintTitleRows As String
        Public Property PrintTitleColumns As String
        Public Property PrintArea As String
        Public Property LeftHeader As String
        Public Property CenterHeader As String
        Public Property RightHeader As String
        Public Property LeftFooter As String
        Public Property CenterFooter As String
        Public Property RightFooter As String
        Public Property PrintHeadings As Boolean
        Public Property PrintGridlines As Boolean
        Public Property CenterHorizontally As Boolean
        Public Property CenterVertically As Boolean
        Public Property Orientation As Integer
        Public Property Draft As Boolean
        Public Property BlackAndWhite As Boolean
        Public Property Zoom As Object
        Public Property FitToPagesWide As Object
        Public Property FitToPagesTall As Object
    End Class

End Namespace
