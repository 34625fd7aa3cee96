' Stand-in for C1.Win.C1FlexGrid (a commercial grid control, not to be had here): a grid of values
' whose rows the user can reorder, with only the members the project calls.
Namespace C1.Win.C1FlexGrid

    Public Enum TextAlignEnum
        LeftCenter = 1
        CenterCenter = 4
        RightCenter = 7
    End Enum

    Public Class CellStyle
        Public Property Font As Font
        Public Property BackColor As Color = Color.Empty
        Public Property TextAlign As TextAlignEnum = TextAlignEnum.LeftCenter
        Public Property WordWrap As Boolean
    End Class

    Public Class Row
        Public Property Height As Integer = 20
        Public ReadOnly Property StyleDisplay As New CellStyle
    End Class

    Public Class Column
        Public Property Width As Integer = 80
        Public Property Format As String = ""
        Public Property AllowSorting As Boolean
        Public Property Visible As Boolean = True
        Public ReadOnly Property StyleDisplay As New CellStyle
    End Class

    Public Class GridList(Of T As New)
        Private ReadOnly items As New List(Of T)

        Public Property Count As Integer
            Get
                Return items.Count
            End Get
            Set(ByVal value As Integer)
                While items.Count < value : items.Add(New T) : End While
                If items.Count > value Then items.RemoveRange(value, items.Count - value)
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As T
            Get
                Return items(i)
            End Get
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits Control

        Private ReadOnly cells As New Dictionary(Of Point, Object)
        Public ReadOnly Property Rows As New GridList(Of Row)
        Public ReadOnly Property Cols As New GridList(Of Column)

        Public Sub Clear()
            cells.Clear()
            Invalidate()
        End Sub

        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Dim v As Object = Nothing
                cells.TryGetValue(New Point(col, row), v)
                Return v
            End Get
            Set(ByVal value As Object)
                cells(New Point(col, row)) = value
                Invalidate()
            End Set
        End Property
    End Class

End Namespace
