' Stand-in for C1.Win.C1Preview (a commercial preview control, not to be had here): a panel that
' paints the pages of a C1PrintDocument, zooms and scrolls, with only the members the project calls.

Namespace C1.Win.C1Preview

    Public Enum ZoomModeEnum
        Custom = 0
        ActualSize = 1
        WholePage = 3
        FitToVisible = 4
    End Enum

    <Flags> Public Enum HideMarginsFlags
        None = 0
    End Enum

    <Flags> Public Enum ShowRulersFlags
        None = 0
    End Enum

    Public Enum PageLayoutEnum
        Continuous = 2
    End Enum

    Public Class PreviewCursors
        Public Property HandGrab As Cursor
        Public Property HandHover As Cursor
    End Class

    ''' <summary>Shows the laid-out pages of its Document, Cols pages a row, white paper on the pane's
    ''' background, at ZoomFactor (1 = 100 %, 96 pixels an inch) or fitted as ZoomMode asks.</summary>
    Public Class C1PreviewPane
        Inherits Panel
        Implements ISupportInitialize

        Private Const Gap As Single = 10
        Private _document As C1PrintDocument
        Private _zoom As Double = 1
        Private _zoomMode As ZoomModeEnum
        Private _cols As Integer = 1
        Private ReadOnly vbar As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False, .SmallChange = 40}
        Private ReadOnly hbar As New HScrollBar With {.Dock = DockStyle.Bottom, .Visible = False, .SmallChange = 40}

        ''' <summary>
        ''' HideMargins, ShowRulers and PageLayout are only stored here. Nothing in this stub reads
        ''' them, so the pages always paint with margins, without rulers and in the stub's own grid.
        ''' In the library's pane these properties change what is drawn.
        ''' </summary>
        Public Property HideMargins As HideMarginsFlags
        Public Property ShowRulers As ShowRulersFlags
        Public Property PageLayout As PageLayoutEnum
        ''' <summary>
        ''' HandleKeyboard is stored but never read, so this stub never moves or zooms from the
        ''' keyboard. In the library's pane, setting it lets the pane handle navigation keys itself.
        ''' </summary>
        Public Property HandleKeyboard As Boolean
        Public Property IntegrateExternalTools As Boolean
        ''' <summary>
        ''' These cursors are never assigned to the control, and the stub has no drag-to-pan. The
        ''' library's pane shows the hand cursors while the user drags a page.
        ''' </summary>
        Public ReadOnly Property PreviewCursors As New PreviewCursors

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Controls.Add(vbar)
            Controls.Add(hbar)
            AddHandler vbar.ValueChanged, Sub() Invalidate()
            AddHandler hbar.ValueChanged, Sub() Invalidate()
        End Sub

        Public Property Document As C1PrintDocument
            Get
                Return _document
            End Get
            Set(ByVal value As C1PrintDocument)
                If _document IsNot Nothing Then RemoveHandler _document.DocumentChanged, AddressOf OnDocumentChanged
                _document = value
                If _document IsNot Nothing Then AddHandler _document.DocumentChanged, AddressOf OnDocumentChanged
                Relayout()
            End Set
        End Property

        ''' <summary>The zoom in use (1 = 100 %); setting it switches to a custom zoom.</summary>
        Public Property ZoomFactor As Double
            Get
                Dim pw = PageSizePx()
                Dim fitW = (ClientSize.Width - (PerRow + 1) * Gap) / (PerRow * pw.Width)
                Dim fitH = (ClientSize.Height - 2 * Gap) / pw.Height
                Select Case _zoomMode
                    Case ZoomModeEnum.ActualSize : Return 1
                    Case ZoomModeEnum.WholePage, ZoomModeEnum.FitToVisible : Return Math.Max(0.05, Math.Min(fitW, fitH))
                    Case Else : Return _zoom
                End Select
            End Get
            Set(ByVal value As Double)
                _zoom = Math.Max(0.05, Math.Min(20, value))
                _zoomMode = ZoomModeEnum.Custom
                Relayout()
            End Set
        End Property

        Public Property ZoomMode As ZoomModeEnum
            Get
                Return _zoomMode
            End Get
            Set(ByVal value As ZoomModeEnum)
                _zoomMode = value
                Relayout()
            End Set
        End Property

        ''' <summary>Pages shown side by side in a row.</summary>
        Public Property Cols As Integer
            Get
                Return _cols
            End Get
            Set(ByVal value As Integer)
                _cols = Math.Max(1, value)
                Relayout()
            End Set
        End Property

        Private Sub OnDocumentChanged(ByVal sender As Object, ByVal e As EventArgs)
            Relayout()
        End Sub

        Private ReadOnly Property PageCount As Integer
            Get
                Return If(_document Is Nothing, 0, _document.Pages.Count)
            End Get
        End Property

        ''' <summary>Pages in a row: Cols, or fewer when the document has fewer.</summary>
        Private ReadOnly Property PerRow As Integer
            Get
                Return Math.Max(1, Math.Min(Cols, PageCount))
            End Get
        End Property

        ''' <summary>Size of the largest page in pixels at 100 % (A4 when there are none).</summary>
        Private Function PageSizePx() As SizeF
            Dim w As Single = 210, h As Single = 297
            If PageCount > 0 Then
                w = _document.Pages.Max(Function(p) p.Size.Width)
                h = _document.Pages.Max(Function(p) p.Size.Height)
            End If
            Return New SizeF(w * 96 / 25.4F, h * 96 / 25.4F)
        End Function

        Private Function ContentSize() As SizeF
            Dim z = ZoomFactor, p = PageSizePx()
            Dim rows = Math.Max(1, (PageCount + Cols - 1) \ Cols)
            Return New SizeF(CSng(PerRow * p.Width * z + (PerRow + 1) * Gap), CSng(rows * p.Height * z + (rows + 1) * Gap))
        End Function

        ''' <summary>Where page i's top-left corner is, in client pixels.</summary>
        Private Function PageOrigin(ByVal i As Integer) As PointF
            Dim z = ZoomFactor, p = PageSizePx(), c = ContentSize()
            Dim viewW = ClientSize.Width - If(vbar.Visible, vbar.Width, 0)
            Dim viewH = ClientSize.Height - If(hbar.Visible, hbar.Height, 0)
            Dim offX = If(c.Width <= viewW, (viewW - c.Width) / 2, -hbar.Value)
            Dim offY = If(c.Height <= viewH, 0, -vbar.Value)
            Return New PointF(CSng(offX + Gap + (i Mod Cols) * (p.Width * z + Gap)), CSng(offY + Gap + (i \ Cols) * (p.Height * z + Gap)))
        End Function

        ''' <summary>Shows the scroll bars the content needs, then repaints.</summary>
        Private Sub Relayout()
            Dim c = ContentSize()
            Dim needH = c.Width > ClientSize.Width, needV = c.Height > ClientSize.Height
            needV = needV OrElse (needH AndAlso c.Height > ClientSize.Height - hbar.Height)
            needH = needH OrElse (needV AndAlso c.Width > ClientSize.Width - vbar.Width)
            SetBar(vbar, needV, c.Height, ClientSize.Height - If(needH, hbar.Height, 0))
            SetBar(hbar, needH, c.Width, ClientSize.Width - If(needV, vbar.Width, 0))
            Invalidate()
        End Sub

        Private Shared Sub SetBar(ByVal bar As ScrollBar, ByVal show As Boolean, ByVal content As Single, ByVal view As Integer)
            bar.Visible = show
            If Not show Then bar.Value = 0 : Return
            bar.Maximum = CInt(content)
            bar.LargeChange = Math.Max(1, view)
            bar.Value = Math.Max(0, Math.Min(bar.Value, bar.Maximum - bar.LargeChange + 1))
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Relayout()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If PageCount = 0 Then Return
            Dim g = e.Graphics
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim z = ZoomFactor, k = CSng(z * 96 / 25.4)
            For i = 0 To PageCount - 1
                Dim pg = _document.Pages(i), o = PageOrigin(i)
                Dim paper As New RectangleF(o.X, o.Y, pg.Size.Width * k, pg.Size.Height * k)
                If Not paper.IntersectsWith(e.ClipRectangle) Then Continue For
                g.FillRectangle(Brushes.DimGray, paper.X + 3, paper.Y + 3, paper.Width, paper.Height)
                g.FillRectangle(Brushes.White, paper)
                g.SetClip(paper)
                pg.Paint(g, o, k, CSng(z), 1)
                g.ResetClip()
                g.DrawRectangle(Pens.Gray, paper.X, paper.Y, paper.Width, paper.Height)
            Next
        End Sub

        ''' <summary>Maps a client point to the 0-based page under it (the nearest one between pages)
        ''' and the point on that page, from its top-left corner, in pixels at 100 %.</summary>
        Public Function ClientToDocument(ByVal pt As Point, ByRef pageIndex As Integer, ByRef pagePoint As PointF) As Boolean
            pageIndex = -1
            pagePoint = PointF.Empty
            If PageCount = 0 Then Return False
            Dim z = ZoomFactor, p = PageSizePx(), o0 = PageOrigin(0)
            Dim col = CInt(Math.Floor((pt.X - o0.X + Gap / 2) / (p.Width * z + Gap)))
            Dim row = CInt(Math.Floor((pt.Y - o0.Y + Gap / 2) / (p.Height * z + Gap)))
            pageIndex = Math.Min(PageCount - 1, Math.Max(0, row) * Cols + Math.Max(0, Math.Min(Cols - 1, col)))
            Dim o = PageOrigin(pageIndex)
            pagePoint = New PointF(CSng((pt.X - o.X) / z), CSng((pt.Y - o.Y) / z))
            Dim size = _document.Pages(pageIndex).Size
            Return pagePoint.X >= 0 AndAlso pagePoint.Y >= 0 AndAlso pagePoint.X <= size.Width * 96 / 25.4 AndAlso pagePoint.Y <= size.Height * 96 / 25.4
        End Function

        ''' <summary>The wheel scrolls, unless Ctrl is down (the program zooms then); the event is raised either way.</summary>
        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If vbar.Visible AndAlso (ModifierKeys And Keys.Control) = 0 Then
                vbar.Value = Math.Max(0, Math.Min(vbar.Maximum - vbar.LargeChange + 1, vbar.Value - e.Delta * vbar.SmallChange \ 40))
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        ''' <summary>The wheel stays with the pane: Mono hands it to the parent form first, whose own
        ''' wheel handler would zoom a second time.</summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg <> &H20A Then MyBase.WndProc(m) : Return
            Dim p = PointToClient(MousePosition)
            OnMouseWheel(New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, BitConverter.ToInt16(BitConverter.GetBytes(m.WParam.ToInt64()), 2)))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>The program reads the DoubleClick argument as MouseEventArgs.</summary>
        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            If TypeOf e Is MouseEventArgs Then MyBase.OnDoubleClick(e) : Return
            Dim p = PointToClient(MousePosition)
            MyBase.OnDoubleClick(New MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
