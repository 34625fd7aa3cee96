' Stand-in for C1.Win.C1FlexGrid (a commercial grid control, not to be had here): a grid of values
' whose rows the user can reorder, with only the members the project calls. Row 0 is the header:
' clicking it sorts the other rows by a column that allows sorting; dragging a row moves it.
Namespace C1.Win.C1FlexGrid

    Public Enum TextAlignEnum
        LeftCenter = 1
        CenterCenter = 4
        RightCenter = 7
    End Enum

    Public Class CellStyle
        Private _align As TextAlignEnum?
        Public Property Font As Font
        Public Property BackColor As Color = Color.Empty
        Public Property WordWrap As Boolean

        Public Property TextAlign As TextAlignEnum
            Get
                Return If(_align, TextAlignEnum.LeftCenter)
            End Get
            Set(ByVal value As TextAlignEnum)
                _align = value
            End Set
        End Property

        Friend ReadOnly Property AlignSet As Boolean
            Get
                Return _align.HasValue
            End Get
        End Property
    End Class

    Public Class Row
        Public Property Height As Integer = 20
        Public ReadOnly Property StyleDisplay As New CellStyle
        Friend ReadOnly Values As New Dictionary(Of Integer, Object)
    End Class

    Public Class Column
        Public Property Width As Integer = 80
        Public Property Format As String = ""
        Public Property AllowSorting As Boolean
        Public Property Visible As Boolean = True
        Public ReadOnly Property StyleDisplay As New CellStyle
    End Class

    Public Class GridList(Of T As New)
        Friend ReadOnly Items As New List(Of T)

        Public Property Count As Integer
            Get
                Return Items.Count
            End Get
            Set(ByVal value As Integer)
                While Items.Count < value : Items.Add(New T) : End While
                If Items.Count > value Then Items.RemoveRange(value, Items.Count - value)
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As T
            Get
                Return Items(i)
            End Get
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits Panel

        Public ReadOnly Property Rows As New GridList(Of Row)
        Public ReadOnly Property Cols As New GridList(Of Column)
        Private dragFrom As Integer = -1, dropAt As Integer = -1
        Private sortCol As Integer = -1, sortDown As Boolean

        Public Sub New()
            DoubleBuffered = True
            AutoScroll = True
            BackColor = SystemColors.AppWorkspace
        End Sub

        Public Sub Clear()
            Rows.Count = 0
            Cols.Count = 0
            Invalidate()
        End Sub

        ''' <summary>The value as stored; Nothing for an empty cell.</summary>
        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return If(row < Rows.Count, ValueOf(Rows(row), col), Nothing)
            End Get
            Set(ByVal value As Object)
                Rows(row).Values(col) = value
                Invalidate()
            End Set
        End Property

        Private Shared Function ValueOf(ByVal row As Row, ByVal col As Integer) As Object
            Dim v As Object = Nothing
            row.Values.TryGetValue(col, v)
            Return v
        End Function

        Private Function Shown(ByVal row As Integer, ByVal col As Integer) As String
            Dim v = Item(row, col)
            If TypeOf v Is IFormattable AndAlso Cols(col).Format <> "" Then Return DirectCast(v, IFormattable).ToString(Cols(col).Format, Nothing)
            Return If(v Is Nothing, "", v.ToString())
        End Function

        ''' <summary>Row and column under a client point (-1 when none).</summary>
        Private Function HitTest(ByVal p As Point, ByRef col As Integer) As Integer
            p.Offset(-AutoScrollPosition.X, -AutoScrollPosition.Y)
            col = -1
            Dim x = 0
            For c = 0 To Cols.Count - 1
                If Not Cols(c).Visible Then Continue For
                If p.X >= x AndAlso p.X < x + Cols(c).Width Then col = c
                x += Cols(c).Width
            Next
            Dim y = 0
            For r = 0 To Rows.Count - 1
                If p.Y >= y AndAlso p.Y < y + Rows(r).Height Then Return r
                y += Rows(r).Height
            Next
            Return -1
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim widths = Cols.Items.Where(Function(c) c.Visible).Sum(Function(c) c.Width)
            AutoScrollMinSize = New Size(widths, Rows.Items.Sum(Function(r) r.Height))
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            Dim y = 0
            For r = 0 To Rows.Count - 1
                Dim row = Rows(r), x = 0
                ' Every column is drawn as a data column here, column 0 included, while the
                ' library grid by default keeps column 0 as a fixed header column.
                For c = 0 To Cols.Count - 1
                    Dim col = Cols(c)
                    If Not col.Visible Then Continue For
                    Dim rect As New Rectangle(x, y, col.Width, row.Height)
                    Dim back = If(Not row.StyleDisplay.BackColor.IsEmpty, row.StyleDisplay.BackColor, If(col.StyleDisplay.BackColor.IsEmpty, Color.White, col.StyleDisplay.BackColor))
                    If r = dragFrom Then back = SystemColors.Highlight
                    Using b As New SolidBrush(back) : g.FillRectangle(b, rect) : End Using
                    g.DrawRectangle(Pens.Silver, rect)
                    Dim v = Item(r, c)
                    Dim align = If(col.StyleDisplay.AlignSet, col.StyleDisplay.TextAlign, If(row.StyleDisplay.AlignSet, row.StyleDisplay.TextAlign,
                                   If(TypeOf v Is String OrElse v Is Nothing, TextAlignEnum.LeftCenter, TextAlignEnum.RightCenter)))
                    Using f As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                        f.Alignment = If(align = TextAlignEnum.RightCenter, StringAlignment.Far, If(align = TextAlignEnum.CenterCenter, StringAlignment.Center, StringAlignment.Near))
                        If Not (col.StyleDisplay.WordWrap OrElse row.StyleDisplay.WordWrap) Then f.FormatFlags = StringFormatFlags.NoWrap
                        rect.Inflate(-3, -2)
                        g.DrawString(Shown(r, c), If(row.StyleDisplay.Font, If(col.StyleDisplay.Font, Font)), Brushes.Black, rect, f)
                    End Using
                    x += col.Width
                Next
                If r = dropAt AndAlso dragFrom >= 0 AndAlso dropAt <> dragFrom Then
                    Dim lineY = If(dropAt > dragFrom, y + row.Height, y)
                    g.FillRectangle(Brushes.Red, 0, lineY - 2, x, 4)
                End If
                y += row.Height
            Next
        End Sub

        ''' <summary>A data row pressed starts a drag; on the header, a sortable column sorts.</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim c As Integer, r = HitTest(e.Location, c)
            If r >= 1 Then
                dragFrom = r
                dropAt = r
            ElseIf r = 0 AndAlso c >= 0 AndAlso Cols(c).AllowSorting Then
                sortDown = (sortCol = c) AndAlso Not sortDown
                sortCol = c
                Dim cmp = Comparer(Of Object).Create(
                    Function(a, b) If(a IsNot Nothing AndAlso b IsNot Nothing AndAlso a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable,
                                      DirectCast(a, IComparable).CompareTo(b), String.Compare(If(a, "").ToString(), If(b, "").ToString())))
                Dim data = Rows.Items.Skip(1).ToList()
                Dim sorted = If(sortDown, data.OrderByDescending(Function(x) ValueOf(x, c), cmp), data.OrderBy(Function(x) ValueOf(x, c), cmp)).ToList()
                Rows.Items.RemoveRange(1, data.Count)
                Rows.Items.AddRange(sorted)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragFrom < 0 Then Return
            Dim c As Integer, r = HitTest(e.Location, c)
            If r >= 1 AndAlso r <> dropAt Then dropAt = r : Invalidate()
        End Sub

        ''' <summary>Releasing a dragged row on another data row moves it there.</summary>
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If dragFrom >= 1 AndAlso dropAt >= 1 AndAlso dropAt <> dragFrom Then
                Dim moved = Rows(dragFrom)
                Rows.Items.RemoveAt(dragFrom)
                Rows.Items.Insert(dropAt, moved)
            End If
            dragFrom = -1
            dropAt = -1
            Invalidate()
        End Sub
    End Class

End Namespace
