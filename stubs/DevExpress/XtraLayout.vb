' Stand-in for the DevExpress layout control (DevExpress.XtraLayout, with DevExpress.Utils and the
' appearance and look-and-feel settings it takes). Written from the callers in Form_Projekte only.
' It really lays out: each LayoutControlItem's Control sits in the item's bounds, the groups of a
' column share its height as the control is resized, a collapsed group (Expanded = False) keeps
' only its caption bar and hides its controls, and the caption's expand button toggles it.
' Appearance, LookAndFeel and the caption/text settings of the items are kept but not used.

Namespace Global.DevExpress.Utils

    Public Enum Locations
        Top
        Left
    End Enum

    Public Enum GroupElementLocation
        [Default]
        AfterText
    End Enum

    ''' <summary>Appearance settings; set by the designer only.</summary>
    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

End Namespace

Namespace Global.DevExpress.LookAndFeel

    ''' <summary>Skin settings; set by the designers only, nothing is drawn from them.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    ''' <summary>The application-wide skin component of Form_Main.</summary>
    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

End Namespace

Namespace Global.DevExpress.XtraLayout.Utils

    Public Structure Padding
        Public Left As Integer
        Public Right As Integer
        Public Top As Integer
        Public Bottom As Integer

        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure

End Namespace

Namespace Global.DevExpress.XtraLayout

    Public Class LayoutAppearance
        Public ReadOnly Property DisabledLayoutGroupCaption As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property DisabledLayoutItem As New DevExpress.Utils.AppearanceObject
    End Class

    ''' <summary>
    ''' The container control. It places the items of its Root group in its client area and draws the
    ''' group frames, captions, expand buttons and separators.
    ''' </summary>
    Public Class LayoutControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Friend Const CaptionHeight As Integer = 21
        Private Const RootMargin As Integer = 2

        Private _root As LayoutControlGroup
        Private initialising As Boolean
        Private arranging As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property AllowCustomizationMenu As Boolean = True
        Public ReadOnly Property Appearance As New LayoutAppearance
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(ByVal value As LayoutControlGroup)
                _root = value
                If value IsNot Nothing Then value.Owner = Me
                RelayoutNow()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            initialising = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            initialising = False
            RelayoutNow()
        End Sub

        Friend Sub RelayoutNow()
            If initialising OrElse _root Is Nothing Then Return
            Arrange()
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If Not initialising AndAlso _root IsNot Nothing Then Arrange()
        End Sub

        Private Sub Arrange()
            If arranging Then Return
            arranging = True
            Try
                Dim area As New Rectangle(RootMargin, RootMargin, Math.Max(0, ClientSize.Width - 2 * RootMargin), Math.Max(0, ClientSize.Height - 2 * RootMargin))
                _root.Bounds = area
                _root.ArrangeContent(area, True)
                Using f As New Font(Font, FontStyle.Bold)
                    PlaceButtons(_root, f)
                End Using
            Finally
                arranging = False
            End Try
        End Sub

        ''' <summary>Puts each expand button after its caption text or at the caption's right end.</summary>
        Private Sub PlaceButtons(ByVal grp As LayoutControlGroup, ByVal captionFont As Font)
            For Each it As BaseLayoutItem In grp.Items
                Dim g As LayoutControlGroup = TryCast(it, LayoutControlGroup)
                If g Is Nothing Then Continue For
                Dim r As Rectangle = g.Bounds
                Dim x As Integer = r.Right - 17
                If g.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText Then
                    x = Math.Min(r.X + 6 + TextRenderer.MeasureText(g.Text, captionFont).Width + 4, x)
                End If
                g.ButtonBounds = New Rectangle(x, r.Y + (CaptionHeight - 11) \ 2, 11, 11)
                PlaceButtons(g, captionFont)
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _root IsNot Nothing Then PaintGroup(e.Graphics, _root, True)
        End Sub

        Private Sub PaintGroup(ByVal g As Graphics, ByVal grp As LayoutControlGroup, ByVal isRoot As Boolean)
            If Not isRoot AndAlso grp.TextVisible Then
                Dim r As Rectangle = grp.Bounds
                Dim cap As New Rectangle(r.X, r.Y, r.Width, Math.Min(CaptionHeight, r.Height))
                Using b As New SolidBrush(ControlPaint.Light(BackColor, 0.5F))
                    g.FillRectangle(b, cap)
                End Using
                Using p As New Pen(ControlPaint.Dark(BackColor, 0.1F))
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                    g.DrawLine(p, cap.Left, cap.Bottom - 1, cap.Right - 1, cap.Bottom - 1)
                End Using
                Using f As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(g, grp.Text, f, New Rectangle(cap.X + 6, cap.Y, Math.Max(0, cap.Width - 12), cap.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                End Using
                If grp.ExpandButtonVisible Then DrawExpandButton(g, grp.ButtonBounds, grp.Expanded)
            End If
            If Not grp.Expanded Then Return
            For Each it As BaseLayoutItem In grp.Items
                If TypeOf it Is LayoutControlGroup Then
                    PaintGroup(g, DirectCast(it, LayoutControlGroup), False)
                ElseIf TypeOf it Is SimpleSeparator Then
                    Dim r As Rectangle = it.Bounds
                    Using p As New Pen(ControlPaint.Dark(BackColor, 0.1F))
                        If r.Width >= r.Height Then
                            g.DrawLine(p, r.Left, r.Top + r.Height \ 2, r.Right - 1, r.Top + r.Height \ 2)
                        Else
                            g.DrawLine(p, r.Left + r.Width \ 2, r.Top, r.Left + r.Width \ 2, r.Bottom - 1)
                        End If
                    End Using
                End If
            Next
        End Sub

        ''' <summary>A small box with a minus (expanded) or a plus (collapsed).</summary>
        Private Sub DrawExpandButton(ByVal g As Graphics, ByVal r As Rectangle, ByVal expanded As Boolean)
            g.FillRectangle(Brushes.White, r)
            Using p As New Pen(ForeColor)
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                Dim cx As Integer = r.X + r.Width \ 2
                Dim cy As Integer = r.Y + r.Height \ 2
                g.DrawLine(p, r.X + 2, cy, r.Right - 3, cy)
                If Not expanded Then g.DrawLine(p, cx, r.Y + 2, cx, r.Bottom - 3)
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse _root Is Nothing Then Return
            Dim hit As LayoutControlGroup = FindButton(_root, e.Location)
            If hit IsNot Nothing Then hit.Expanded = Not hit.Expanded
        End Sub

        Private Function FindButton(ByVal grp As LayoutControlGroup, ByVal pt As Point) As LayoutControlGroup
            If grp.ExpandButtonVisible AndAlso grp.ButtonBounds.Contains(pt) Then Return grp
            If Not grp.Expanded Then Return Nothing
            For Each it As BaseLayoutItem In grp.Items
                If TypeOf it Is LayoutControlGroup Then
                    Dim hit As LayoutControlGroup = FindButton(DirectCast(it, LayoutControlGroup), pt)
                    If hit IsNot Nothing Then Return hit
                End If
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Common part of groups, control items, splitters and separators.</summary>
    Public MustInherit Class BaseLayoutItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property CustomizationFormText As String = ""
        ''' <summary>Designer position, relative to the content of the parent group.</summary>
        Public Property Location As Point
        ''' <summary>Designer size; the actual size follows the control's size.</summary>
        Public Property Size As Size
        Public Property Name As String = ""
        Public Property Text As String = ""

        ''' <summary>Where the item is now, in the layout control's client coordinates.</summary>
        Friend Bounds As Rectangle
        Friend Parent As LayoutControlGroup

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>True when the item takes a share of the spare height of its column.</summary>
        Friend Overridable ReadOnly Property Stretches As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>The height the item keeps when it does not stretch.</summary>
        Friend Overridable ReadOnly Property FixedHeight As Integer
            Get
                Return Size.Height
            End Get
        End Property

        ''' <summary>Items that define the columns of their group (groups and control items).</summary>
        Friend Overridable ReadOnly Property FormsColumn As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Places the item's content (controls, nested items) in its bounds.</summary>
        Friend Overridable Sub Place(ByVal r As Rectangle, ByVal visible As Boolean)
            Bounds = r
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
        Public Property Padding As New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Public Property TextLocation As DevExpress.Utils.Locations
        Public Property TextSize As Size
        Public Property TextToControlDistance As Integer
        Public Property TextVisible As Boolean = True

        ''' <summary>A button keeps its height; any other control grows with its column.</summary>
        Friend Overrides ReadOnly Property Stretches As Boolean
            Get
                Return Control IsNot Nothing AndAlso Not TypeOf Control Is ButtonBase
            End Get
        End Property

        Friend Overrides ReadOnly Property FormsColumn As Boolean
            Get
                Return Control IsNot Nothing
            End Get
        End Property

        Friend Overrides Sub Place(ByVal r As Rectangle, ByVal visible As Boolean)
            Bounds = r
            If Control Is Nothing Then Return
            If visible Then
                Control.Bounds = New Rectangle(r.X + Padding.Left, r.Y + Padding.Top, Math.Max(0, r.Width - Padding.Left - Padding.Right), Math.Max(0, r.Height - Padding.Top - Padding.Bottom))
            End If
            Control.Visible = visible
        End Sub
    End Class

    Public Class SplitterItem
        Inherits BaseLayoutItem
    End Class

    Public Class SimpleSeparator
        Inherits BaseLayoutItem
    End Class

    ''' <summary>The list behind LayoutControlGroup.Items; adding an item makes the group its parent.</summary>
    Public Class LayoutGroupItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseLayoutItem)

        Private ReadOnly owner As LayoutControlGroup

        Friend Sub New(ByVal owner As LayoutControlGroup)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal items As BaseLayoutItem())
            For Each it As BaseLayoutItem In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseLayoutItem)
            item.Parent = owner
            MyBase.InsertItem(index, item)
            owner.Relayout()
        End Sub
    End Class

    ''' <summary>
    ''' A group: a caption bar (when TextVisible) above a frame holding its items. The items'
    ''' designer positions are split into columns (by the horizontal extent of the nested groups
    ''' and control items) and, within a column, into rows by their top edge. The columns share
    ''' the width in the proportion of the designer widths; the gaps between them keep their width.
    ''' In each column the rows that stretch (expanded groups, control items other than buttons)
    ''' share the height left over by the others in the proportion of their designer heights.
    ''' </summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Private Const Frame As Integer = 3

        Private _expanded As Boolean = True

        Friend Owner As LayoutControl
        Friend ButtonBounds As Rectangle

        Public Sub New()
            _items = New LayoutGroupItemCollection(Me)
        End Sub

        Private ReadOnly _items As LayoutGroupItemCollection
        Public ReadOnly Property Items As LayoutGroupItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property ExpandButtonVisible As Boolean
        Public Property ExpandButtonLocation As DevExpress.Utils.GroupElementLocation
        Public ReadOnly Property AppearanceItemCaption As New DevExpress.Utils.AppearanceObject
        Public Property Spacing As DevExpress.XtraLayout.Utils.Padding
        Public Property TextVisible As Boolean = True

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(ByVal value As Boolean)
                If value = _expanded Then Return
                _expanded = value
                Relayout()
            End Set
        End Property

        Friend Sub Relayout()
            Dim g As LayoutControlGroup = Me
            Do While g.Parent IsNot Nothing
                g = g.Parent
            Loop
            If g.Owner IsNot Nothing Then g.Owner.RelayoutNow()
        End Sub

        Friend Overrides ReadOnly Property Stretches As Boolean
            Get
                Return _expanded
            End Get
        End Property

        Friend Overrides ReadOnly Property FixedHeight As Integer
            Get
                If _expanded Then Return Size.Height
                Return If(TextVisible, LayoutControl.CaptionHeight, 2 * Frame)
            End Get
        End Property

        Friend Overrides ReadOnly Property FormsColumn As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overrides Sub Place(ByVal r As Rectangle, ByVal visible As Boolean)
            Bounds = r
            Dim top As Integer = If(TextVisible, LayoutControl.CaptionHeight, Frame)
            Dim inner As New Rectangle(r.X + Frame, r.Y + top, Math.Max(0, r.Width - 2 * Frame), Math.Max(0, r.Height - top - Frame))
            ArrangeContent(inner, visible AndAlso _expanded)
        End Sub

        ''' <summary>Lays the items out in the given area (the group's content area).</summary>
        Friend Sub ArrangeContent(ByVal area As Rectangle, ByVal visible As Boolean)
            If _items.Count = 0 Then Return
            Dim designW As Integer = 0
            Dim designH As Integer = 0
            For Each it As BaseLayoutItem In _items
                designW = Math.Max(designW, it.Location.X + it.Size.Width)
                designH = Math.Max(designH, it.Location.Y + it.Size.Height)
            Next

            ' Columns: the merged horizontal extents of the items that form columns.
            Dim cols As New List(Of Integer())
            For Each it As BaseLayoutItem In _items
                If it.FormsColumn Then cols.Add(New Integer() {it.Location.X, it.Location.X + it.Size.Width})
            Next
            If cols.Count = 0 Then cols.Add(New Integer() {0, designW})
            cols.Sort(Function(a, b) a(0).CompareTo(b(0)))
            Dim merged As New List(Of Integer())
            For Each c As Integer() In cols
                If merged.Count > 0 AndAlso c(0) < merged(merged.Count - 1)(1) Then
                    merged(merged.Count - 1)(1) = Math.Max(merged(merged.Count - 1)(1), c(1))
                Else
                    merged.Add(New Integer() {c(0), c(1)})
                End If
            Next

            ' Horizontal map: the columns scale, the gaps between and around them keep their width.
            Dim colWidth As Integer = 0
            For Each c As Integer() In merged
                colWidth += c(1) - c(0)
            Next
            Dim factor As Double = 1
            If colWidth > 0 Then factor = Math.Max(0, area.Width - (designW - colWidth)) / colWidth
            Dim mapX = Function(x As Integer) As Integer
                           Dim pos As Double = 0
                           Dim last As Integer = 0
                           For Each c As Integer() In merged
                               If x <= c(0) Then Return area.X + CInt(pos + x - last)
                               pos += c(0) - last
                               If x <= c(1) Then Return area.X + CInt(pos + (x - c(0)) * factor)
                               pos += (c(1) - c(0)) * factor
                               last = c(1)
                           Next
                           Return area.X + CInt(pos + x - last)
                       End Function

            ' Each column stacks its rows; items outside every column scale with the area.
            Dim done As New HashSet(Of BaseLayoutItem)
            For Each c As Integer() In merged
                Dim members As New List(Of BaseLayoutItem)
                For Each it As BaseLayoutItem In _items
                    Dim centre As Integer = it.Location.X + it.Size.Width \ 2
                    If centre >= c(0) AndAlso centre < c(1) Then members.Add(it) : done.Add(it)
                Next
                StackColumn(members, area, designH, mapX, visible)
            Next
            For Each it As BaseLayoutItem In _items
                If Not done.Contains(it) Then
                    Dim yScale As Double = If(designH > 0, area.Height / designH, 1)
                    Dim x1 As Integer = mapX(it.Location.X)
                    it.Place(New Rectangle(x1, area.Y + CInt(it.Location.Y * yScale), mapX(it.Location.X + it.Size.Width) - x1, CInt(it.Size.Height * yScale)), visible)
                End If
            Next
        End Sub

        Private Sub StackColumn(ByVal members As List(Of BaseLayoutItem), ByVal area As Rectangle, ByVal designH As Integer, ByVal mapX As Func(Of Integer, Integer), ByVal visible As Boolean)
            If members.Count = 0 Then Return
            ' Rows: items with the same designer top.
            Dim tops As New SortedSet(Of Integer)
            For Each it As BaseLayoutItem In members
                tops.Add(it.Location.Y)
            Next
            Dim rows As New List(Of List(Of BaseLayoutItem))
            For Each t As Integer In tops
                rows.Add(members.FindAll(Function(it) it.Location.Y = t))
            Next

            ' Room left for the stretching rows after the fixed rows and the gaps between rows.
            Dim stretchDesign As Integer = 0
            Dim fixedSum As Integer = tops.Min
            Dim prevBottom As Integer = tops.Min
            For Each row As List(Of BaseLayoutItem) In rows
                Dim rowTop As Integer = row(0).Location.Y
                fixedSum += Math.Max(0, rowTop - prevBottom)
                Dim h As Integer = 0
                For Each it As BaseLayoutItem In row
                    h = Math.Max(h, it.Size.Height)
                Next
                prevBottom = rowTop + h
                If row.Exists(Function(it) it.Stretches) Then
                    stretchDesign += h
                Else
                    fixedSum += RowFixedHeight(row)
                End If
            Next
            Dim spare As Double = Math.Max(0, area.Height - fixedSum)

            Dim y As Double = area.Y + tops.Min
            prevBottom = tops.Min
            For Each row As List(Of BaseLayoutItem) In rows
                Dim rowTop As Integer = row(0).Location.Y
                y += Math.Max(0, rowTop - prevBottom)
                Dim designRowH As Integer = 0
                For Each it As BaseLayoutItem In row
                    designRowH = Math.Max(designRowH, it.Size.Height)
                Next
                prevBottom = rowTop + designRowH
                Dim rowH As Double
                If row.Exists(Function(it) it.Stretches) Then
                    rowH = If(stretchDesign > 0, spare * designRowH / stretchDesign, 0)
                Else
                    rowH = RowFixedHeight(row)
                End If
                Dim y1 As Integer = CInt(y)
                Dim y2 As Integer = CInt(y + rowH)
                For Each it As BaseLayoutItem In row
                    Dim h As Integer = If(it.Stretches, y2 - y1, it.FixedHeight)
                    Dim x1 As Integer = mapX(it.Location.X)
                    it.Place(New Rectangle(x1, y1, mapX(it.Location.X + it.Size.Width) - x1, h), visible)
                Next
                y += rowH
            Next
        End Sub

        Private Shared Function RowFixedHeight(ByVal row As List(Of BaseLayoutItem)) As Integer
            Dim h As Integer = 0
            For Each it As BaseLayoutItem In row
                h = Math.Max(h, it.FixedHeight)
            Next
            Return h
        End Function
    End Class

End Namespace
