' Stand-in for the C1.C1Preview document model (a commercial reporting library, not to be had here):
' a print document that lays tables out into pages, with only the members the project calls.

Namespace C1.C1Preview

    Public Enum UnitTypeEnum
        [Default] = 0
        Cm = 2
        Mm = 3
        Point = 4
    End Enum

    Public Enum AlignHorzEnum
        Left = 0
        Center = 1
        Right = 2
    End Enum

    Public Enum AlignVertEnum
        Top = 0
        Bottom = 2
    End Enum

    ''' <summary>A length: a value and its unit; Default means the document's DefaultUnit.</summary>
    Public Structure Unit
        Public ReadOnly Value As Double
        Public ReadOnly Units As UnitTypeEnum

        Public Sub New(ByVal value As Double, ByVal units As UnitTypeEnum)
            Me.Value = value
            Me.Units = units
        End Sub

        Public Sub New(ByVal s As String)
            s = s.Trim().ToLowerInvariant()
            Dim suffixes() As String = {"mm", "cm", "pt"}
            Dim kinds() As UnitTypeEnum = {UnitTypeEnum.Mm, UnitTypeEnum.Cm, UnitTypeEnum.Point}
            Units = UnitTypeEnum.Default
            For i = 0 To suffixes.Length - 1
                If s.EndsWith(suffixes(i)) Then
                    Units = kinds(i)
                    s = s.Substring(0, s.Length - suffixes(i).Length)
                    Exit For
                End If
            Next
            Value = Double.Parse(s, CultureInfo.InvariantCulture)
        End Sub

        ''' <summary>This length in millimetres; a Default unit is taken in the given default unit.</summary>
        Public Function ToMm(Optional ByVal defaultUnit As UnitTypeEnum = UnitTypeEnum.Mm) As Double
            Dim u = If(Units = UnitTypeEnum.Default, defaultUnit, Units)
            Select Case u
                Case UnitTypeEnum.Cm : Return Value * 10
                Case UnitTypeEnum.Point : Return Value * 25.4 / 72
                Case Else : Return Value
            End Select
        End Function

        Public Shared Widening Operator CType(ByVal s As String) As Unit
            Return New Unit(s)
        End Operator

        Public Shared Widening Operator CType(ByVal d As Double) As Unit
            Return New Unit(d, UnitTypeEnum.Default)
        End Operator

        ''' <summary>The length in millimetres as a number in the current culture, so CSng reads it back.</summary>
        Public Shared Widening Operator CType(ByVal u As Unit) As String
            Return u.ToMm().ToString()
        End Operator
    End Structure

    Public Class LineDef
        Public ReadOnly Width As Unit
        Public ReadOnly Color As Color

        Public Sub New()
            Me.New(CType("0.1mm", Unit), Color.Black)
        End Sub

        Public Sub New(ByVal width As Unit, ByVal color As Color)
            Me.Width = width
            Me.Color = color
        End Sub
    End Class

    Public Class Borders
        Public Property Top As LineDef
        Public Property Bottom As LineDef
        Public Property Left As LineDef
        Public Property Right As LineDef
    End Class

    Public Class GridLines
        Public Property Top As LineDef
    End Class

    ''' <summary>Style of a table, a column or a cell; unset values come from the enclosing style.</summary>
    Public Class Style
        Public Property Font As Font
        Public Property BackColor As Color = Color.Empty
        Public Property TextAlignHorz As AlignHorzEnum?
        Public Property TextAlignVert As AlignVertEnum?
        Public Property WordWrap As Boolean?
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property GridLines As New GridLines
    End Class

    Public Class C1PageSettings
        Public Property PaperKind As PaperKind = PaperKind.A4
        Public Property Landscape As Boolean
        Public Property LeftMargin As Unit = CType("25.4mm", Unit)
        Public Property RightMargin As Unit = CType("25.4mm", Unit)
        Public Property TopMargin As Unit = CType("25.4mm", Unit)
        Public Property BottomMargin As Unit = CType("25.4mm", Unit)

        Public Sub New()
        End Sub

        Public Sub New(ByVal paperKind As PaperKind, ByVal landscape As Boolean, ByVal leftMargin As Unit, ByVal rightMargin As Unit, ByVal topMargin As Unit, ByVal bottomMargin As Unit)
            Me.PaperKind = paperKind
            Me.Landscape = landscape
            Me.LeftMargin = leftMargin
            Me.RightMargin = rightMargin
            Me.TopMargin = topMargin
            Me.BottomMargin = bottomMargin
        End Sub

        ''' <summary>Paper width in millimetres (A4 portrait: 210).</summary>
        Public ReadOnly Property Width As Unit
            Get
                Return New Unit(If(Landscape, PaperMm.Height, PaperMm.Width), UnitTypeEnum.Mm)
            End Get
        End Property

        Public ReadOnly Property Height As Unit
            Get
                Return New Unit(If(Landscape, PaperMm.Width, PaperMm.Height), UnitTypeEnum.Mm)
            End Get
        End Property

        Private ReadOnly Property PaperMm As SizeF
            Get
                ' PaperKind and the printer's paper are ignored, so every page is 210 by 297 mm
                ' (297 by 210 in landscape), whereas the library sizes the page from the PaperKind
                ' it is given.
                Return New SizeF(210, 297) ' A4, the only paper the program uses
            End Get
        End Property
    End Class

    Public Class PageLayout
        Public Property PageSettings As New C1PageSettings
    End Class

    Public Class PageLayouts
        Public Property [Default] As New PageLayout
    End Class

    Public Class DocumentInfo
        Public Property Creator As String
    End Class

    Public Class PageInfo
        Public Property PageNo As Integer
    End Class

    Public Class OutputRange
        Public ReadOnly FromPage As Integer
        Public ReadOnly ToPage As Integer

        Public Shared ReadOnly Property All As OutputRange
            Get
                Return New OutputRange(1, Integer.MaxValue)
            End Get
        End Property

        Public Sub New(ByVal fromPage As Integer, ByVal toPage As Integer)
            Me.FromPage = fromPage
            Me.ToPage = toPage
        End Sub

        ''' <summary>"from,to", 1-based pages.</summary>
        Public Sub New(ByVal range As String)
            Dim parts = range.Split(","c, "-"c)
            FromPage = CInt(parts(0))
            ToPage = CInt(parts(parts.Length - 1))
        End Sub

        Public Function Contains(ByVal pageNo As Integer) As Boolean
            Return pageNo >= FromPage AndAlso pageNo <= ToPage
        End Function
    End Class

    Public Class TableCol
        Private _width As Unit

        ''' <summary>True once a width is given; a column without one takes the width left over.</summary>
        Friend Property WidthSet As Boolean
        Public ReadOnly Property Style As New Style

        Public Property Width As Unit
            Get
                Return _width
            End Get
            Set(ByVal value As Unit)
                _width = value
                WidthSet = True
            End Set
        End Property
    End Class

    Public Class TableCell
        Public Property Text As String = ""
        Public ReadOnly Property Style As New Style
        Public Property SpanCols As Integer = 1
    End Class

    Public Class TableCols
        Private ReadOnly items As New List(Of TableCol)

        Public Property Count As Integer
            Get
                Return items.Count
            End Get
            Set(ByVal value As Integer)
                While items.Count < value : items.Add(New TableCol) : End While
                If items.Count > value Then items.RemoveRange(value, items.Count - value)
            End Set
        End Property

        ''' <summary>An index past Count adds the columns up to it.</summary>
        Default Public ReadOnly Property Item(ByVal i As Integer) As TableCol
            Get
                If i >= items.Count Then Count = i + 1
                Return items(i)
            End Get
        End Property
    End Class

    Public Class TableRows
        Public Property Count As Integer
    End Class

    Public Class TableCells
        Private ReadOnly owner As RenderTable
        Private ReadOnly items As New Dictionary(Of Point, TableCell)

        Friend Sub New(ByVal owner As RenderTable)
            Me.owner = owner
        End Sub

        ''' <summary>A cell past the table's rows or columns makes the table grow to hold it.</summary>
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As TableCell
            Get
                If row >= owner.Rows.Count Then owner.Rows.Count = row + 1
                If col >= owner.Cols.Count Then owner.Cols.Count = col + 1
                Dim key As New Point(col, row)
                If Not items.ContainsKey(key) Then items(key) = New TableCell
                Return items(key)
            End Get
        End Property

        ''' <summary>The cell if it was ever touched, else Nothing (the table does not grow).</summary>
        Friend Function Find(ByVal row As Integer, ByVal col As Integer) As TableCell
            Dim c As TableCell = Nothing
            items.TryGetValue(New Point(col, row), c)
            Return c
        End Function
    End Class

    Public Class RenderTable
        Public ReadOnly Document As C1PrintDocument
        Public ReadOnly Property Rows As New TableRows
        Public ReadOnly Property Cols As New TableCols
        Public ReadOnly Property Cells As TableCells
        Public ReadOnly Property Style As New Style

        Public Sub New(ByVal doc As C1PrintDocument)
            Document = doc
            Cells = New TableCells(Me)
        End Sub
    End Class

    Friend Enum ItemKind
        Text
        Rectangle
        Line
    End Enum

    ''' <summary>One thing drawn on a page, in millimetres from the paper's top-left corner. A text
    ''' item is one line of text aligned in its box; a line runs from Box.Location to (Right, Bottom).</summary>
    Friend Class PageItem
        Public Kind As ItemKind
        Public Box As RectangleF
        Public Text As String
        Public Font As Font
        Public Align As AlignHorzEnum
        Public Color As Color
        Public Fill As Color
        Public LineWidth As Single
    End Class

    Friend Class DocPage
        Public ReadOnly Size As SizeF
        Public ReadOnly Items As New List(Of PageItem)

        Public Sub New(ByVal size As SizeF)
            Me.Size = size
        End Sub

        ''' <summary>Draws the items with the paper's top-left corner at o, k units of g per millimetre,
        ''' text at z times its size and lines at least minPen units wide.</summary>
        Friend Sub Paint(ByVal g As Graphics, ByVal o As PointF, ByVal k As Single, ByVal z As Single, ByVal minPen As Single)
            Dim fonts As New Dictionary(Of Font, Font)
            For Each it In Items
                Dim r As New RectangleF(o.X + it.Box.X * k, o.Y + it.Box.Y * k, it.Box.Width * k, it.Box.Height * k)
                Select Case it.Kind
                    Case ItemKind.Rectangle
                        If Not it.Fill.IsEmpty Then
                            Using b As New SolidBrush(it.Fill) : g.FillRectangle(b, r) : End Using
                        End If
                        If Not it.Color.IsEmpty AndAlso it.LineWidth > 0 Then
                            Using p As New Pen(it.Color, Math.Max(minPen, it.LineWidth * k)) : g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height) : End Using
                        End If
                    Case ItemKind.Line
                        Using p As New Pen(it.Color, Math.Max(minPen, it.LineWidth * k)) : g.DrawLine(p, r.Left, r.Top, r.Right, r.Bottom) : End Using
                    Case ItemKind.Text
                        If Not fonts.ContainsKey(it.Font) Then fonts(it.Font) = New Font(it.Font.FontFamily, Math.Max(0.5F, it.Font.SizeInPoints * z), it.Font.Style, GraphicsUnit.Point)
                        Using f As New StringFormat(Typographic) With {.FormatFlags = Typographic.FormatFlags Or StringFormatFlags.NoClip}, b As New SolidBrush(it.Color)
                            f.Alignment = If(it.Align = AlignHorzEnum.Right, StringAlignment.Far, If(it.Align = AlignHorzEnum.Center, StringAlignment.Center, StringAlignment.Near))
                            g.DrawString(it.Text, fonts(it.Font), b, r, f)
                        End Using
                End Select
            Next
            For Each f In fonts.Values : f.Dispose() : Next
        End Sub
    End Class

    ''' <summary>Text measuring shared by the layout and the painters (millimetres).</summary>
    Friend Module TextMeasure
        Private ReadOnly measurer As Graphics = Graphics.FromImage(New Bitmap(1, 1))
        Friend ReadOnly Typographic As StringFormat = New StringFormat(StringFormat.GenericTypographic) With {.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.MeasureTrailingSpaces}

        Friend Function TextWidth(ByVal s As String, ByVal f As Font) As Single
            Return measurer.MeasureString(s, f, PointF.Empty, Typographic).Width * 25.4F / measurer.DpiX
        End Function

        Friend Function LineHeight(ByVal f As Font) As Single
            Return f.GetHeight(96) * 25.4F / 96
        End Function

        ''' <summary>The text split at its line breaks and, when wrap is on, at the spaces that keep each line within width.</summary>
        Friend Function WrapText(ByVal text As String, ByVal f As Font, ByVal width As Single, ByVal wrap As Boolean) As List(Of String)
            Dim lines As New List(Of String)
            For Each para In If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                Dim words = para.Split(" "c)
                Dim cur = words(0)
                For i = 1 To words.Length - 1
                    Dim cand = cur & " " & words(i)
                    If wrap AndAlso cur.Trim() <> "" AndAlso TextWidth(cand.TrimEnd(), f) > width Then
                        lines.Add(cur)
                        cur = words(i)
                    Else
                        cur = cand
                    End If
                Next
                lines.Add(cur)
            Next
            Return lines
        End Function
    End Module

    ''' <summary>The print document: blocks laid out in flow into pages, plus shapes drawn at fixed places.</summary>
    Public Class C1PrintDocument
        Inherits Component

        Friend ReadOnly Pages As New List(Of DocPage)
        ''' <summary>Space between a cell's edges and its text, in millimetres.</summary>
        Private Const Pad As Single = 0.5
        Private flowY As Single

        Public Property DefaultUnit As UnitTypeEnum = UnitTypeEnum.Mm
        Public Property AllowNonReflowableDocs As Boolean
        Public Property TagsInputDialogClass As Type
        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public ReadOnly Property Style As New Style With {.Font = New Font("Arial", 10)}
        Public ReadOnly Property PageLayouts As New PageLayouts

        ''' <summary>Raised by EndDoc, so that the panes showing the document repaint.</summary>
        Friend Event DocumentChanged As EventHandler

        Public ReadOnly Property PageLayout As PageLayout
            Get
                Return PageLayouts.Default
            End Get
        End Property

        ''' <summary>The page the flow is on, numbered from 1.</summary>
        Public ReadOnly Property CurrentPage As PageInfo
            Get
                Return New PageInfo With {.PageNo = Math.Max(1, Pages.Count)}
            End Get
        End Property

        ''' <summary>Height left for blocks on the current page, in 1/300 inch.</summary>
        Public ReadOnly Property AvailableBlockFlowHeight As Double
            Get
                Dim ps = PageLayout.PageSettings
                Dim y = If(Pages.Count = 0, Mm(ps.TopMargin), flowY)
                Return (Mm(ps.Height) - Mm(ps.BottomMargin) - y) * 300 / 25.4
            End Get
        End Property

        Private Function Mm(ByVal u As Unit) As Single
            Return CSng(u.ToMm(DefaultUnit))
        End Function

        Private Sub AddPage()
            Dim ps = PageLayout.PageSettings
            Pages.Add(New DocPage(New SizeF(Mm(ps.Width), Mm(ps.Height))))
            flowY = Mm(ps.TopMargin)
        End Sub

        Private ReadOnly Property Page As DocPage
            Get
                If Pages.Count = 0 Then AddPage()
                Return Pages(Pages.Count - 1)
            End Get
        End Property

        Public Sub StartDoc()
            Pages.Clear()
            AddPage()
        End Sub

        Public Sub EndDoc()
            RaiseEvent DocumentChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub NewPage()
            AddPage()
        End Sub

        Private Sub AddLine(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal l As LineDef)
            Page.Items.Add(New PageItem With {.Kind = ItemKind.Line, .Box = RectangleF.FromLTRB(x1, y1, x2, y2), .Color = l.Color, .LineWidth = Mm(l.Width)})
        End Sub

        ''' <summary>Lays the table out row by row below the previous block; a row that does not fit
        ''' the page goes to a new one. Columns without a width share what the others leave of the
        ''' width between the margins; when the widths given exceed it, they are all narrowed to fit.</summary>
        Public Sub RenderBlock(ByVal table As RenderTable)
            Dim ps = PageLayout.PageSettings
            Dim left = Mm(ps.LeftMargin)
            Dim avail = Mm(ps.Width) - left - Mm(ps.RightMargin)
            Dim n = table.Cols.Count
            Dim w(n) As Single, x(n) As Single
            Dim fixedW As Single = 0, autoCols = 0
            For c = 0 To n - 1
                If table.Cols(c).WidthSet Then w(c) = Mm(table.Cols(c).Width) : fixedW += w(c) Else autoCols += 1
            Next
            For c = 0 To n - 1
                If fixedW > avail Then
                    w(c) = If(table.Cols(c).WidthSet, w(c) * avail / fixedW, 0)
                ElseIf Not table.Cols(c).WidthSet Then
                    w(c) = (avail - fixedW) / autoCols
                End If
                x(c + 1) = x(c) + w(c)
            Next
            Dim top = Mm(ps.TopMargin), bottom = Mm(ps.Height) - Mm(ps.BottomMargin)
            Dim first = True
            For r = 0 To table.Rows.Count - 1
                ' A row is a run of line slots: each cell's text, wrapped to the cell's width, fills
                ' the slots from the top, middle or bottom as it is aligned.
                Dim texts(n) As List(Of String), fonts(n) As Font, cellW(n) As Single, firstSlot(n) As Integer
                Dim slots = 0
                For c = 0 To n - 1
                    Dim cell = table.Cells.Find(r, c)
                    If cell Is Nothing Then Continue For
                    Dim col = table.Cols(c)
                    Dim last = Math.Min(n, c + Math.Max(1, cell.SpanCols))
                    cellW(c) = x(last) - x(c)
                    fonts(c) = If(cell.Style.Font, If(col.Style.Font, If(table.Style.Font, Style.Font)))
                    Dim wrap = If(cell.Style.WordWrap, If(col.Style.WordWrap, If(table.Style.WordWrap, True)))
                    texts(c) = WrapText(cell.Text, fonts(c), cellW(c) - 2 * Pad, wrap AndAlso cellW(c) > 2 * Pad)
                    slots = Math.Max(slots, texts(c).Count)
                    c = last - 1
                Next
                If slots = 0 Then Continue For
                Dim slotH(slots - 1) As Single
                For c = 0 To n - 1
                    If texts(c) Is Nothing Then Continue For
                    Dim cs = table.Cols(c).Style, cell = table.Cells.Find(r, c)
                    Select Case If(cell.Style.TextAlignVert, If(cs.TextAlignVert, If(table.Style.TextAlignVert, AlignVertEnum.Top)))
                        Case AlignVertEnum.Bottom : firstSlot(c) = slots - texts(c).Count
                    End Select
                    For i = 0 To texts(c).Count - 1
                        slotH(firstSlot(c) + i) = Math.Max(slotH(firstSlot(c) + i), LineHeight(fonts(c)))
                    Next
                Next
                ' A row that fits a page is kept whole; a taller one breaks between its lines.
                Dim whole = slotH.Sum() <= bottom - top
                If whole AndAlso flowY + slotH.Sum() > bottom AndAlso flowY > top + 0.01 Then AddPage()
                For j = 0 To slots - 1
                    If Not whole AndAlso flowY + slotH(j) > bottom AndAlso flowY > top + 0.01 Then AddPage()
                    If first AndAlso table.Style.GridLines.Top IsNot Nothing Then AddLine(left, flowY, left + x(n), flowY, table.Style.GridLines.Top)
                    first = False
                    For c = 0 To n - 1
                        If texts(c) Is Nothing Then Continue For
                        Dim cell = table.Cells.Find(r, c), cs = table.Cols(c).Style
                        Dim box As New RectangleF(left + x(c), flowY, cellW(c), slotH(j))
                        Dim back = If(cell.Style.BackColor.IsEmpty, cs.BackColor, cell.Style.BackColor)
                        If Not back.IsEmpty Then Page.Items.Add(New PageItem With {.Kind = ItemKind.Rectangle, .Box = box, .Fill = back, .Color = Color.Empty})
                        Dim i = j - firstSlot(c)
                        If i >= 0 AndAlso i < texts(c).Count AndAlso texts(c)(i).Trim() <> "" Then
                            Page.Items.Add(New PageItem With {.Kind = ItemKind.Text, .Box = New RectangleF(box.X + Pad, box.Y, box.Width - 2 * Pad, LineHeight(fonts(c))), .Text = texts(c)(i), .Font = fonts(c),
                                           .Align = If(cell.Style.TextAlignHorz, If(cs.TextAlignHorz, If(table.Style.TextAlignHorz, AlignHorzEnum.Left))), .Color = Color.Black})
                        End If
                        With cell.Style.Borders
                            If .Top IsNot Nothing AndAlso j = 0 Then AddLine(box.Left, box.Top, box.Right, box.Top, .Top)
                            If .Bottom IsNot Nothing AndAlso j = slots - 1 Then AddLine(box.Left, box.Bottom, box.Right, box.Bottom, .Bottom)
                            If .Left IsNot Nothing Then AddLine(box.Left, box.Top, box.Left, box.Bottom, .Left)
                            If .Right IsNot Nothing Then AddLine(box.Right, box.Top, box.Right, box.Bottom, .Right)
                        End With
                    Next
                    flowY += slotH(j)
                Next
            Next
        End Sub

        ''' <summary>A rectangle on the current page, placed from the paper's top-left corner.</summary>
        Public Sub RenderDirectRectangle(ByVal x As Unit, ByVal y As Unit, ByVal width As Unit, ByVal height As Unit, ByVal lineColor As Color, ByVal lineThickness As Unit, ByVal fillColor As Color)
            Page.Items.Add(New PageItem With {.Kind = ItemKind.Rectangle, .Box = New RectangleF(Mm(x), Mm(y), Mm(width), Mm(height)),
                           .Color = lineColor, .LineWidth = Mm(lineThickness), .Fill = fillColor})
        End Sub

        Public Sub RenderDirectLine(ByVal x1 As Unit, ByVal y1 As Unit, ByVal x2 As Unit, ByVal y2 As Unit, ByVal color As Color, ByVal thickness As Unit)
            AddLine(Mm(x1), Mm(y1), Mm(x2), Mm(y2), New LineDef(thickness, color))
        End Sub

        ''' <summary>Prints the laid-out pages, one sheet of paper each.</summary>
        Public Sub Print(ByVal settings As PrinterSettings)
            Dim n As Integer = 0
            Using pd As New PrintDocument With {.PrinterSettings = settings}
                AddHandler pd.PrintPage,
                    Sub(sender, e)
                        e.Graphics.PageUnit = GraphicsUnit.Pixel
                        Pages(n).Paint(e.Graphics, PointF.Empty, e.Graphics.DpiX / 25.4F, 1, 1)
                        n += 1
                        e.HasMorePages = n < Pages.Count
                    End Sub
                If Pages.Count > 0 Then pd.Print()
            End Using
        End Sub

        Public Sub Export(ByVal fileName As String, ByVal provider As Export.ExportProvider, ByVal range As OutputRange, ByVal showOptions As Boolean)
            ' showOptions is ignored, so no export options dialog appears; in the library, passing
            ' True shows that dialog before the file is written.
            provider.Write(Me, fileName, range)
        End Sub
    End Class

End Namespace
