' Stand-in for the C1.C1Preview document model (a commercial reporting library, not to be had here):
' a print document that lays tables out into pages, with only the members the project calls.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization

Namespace C1.C1Preview

    Public Enum UnitTypeEnum
        [Default] = 0
        Inch = 1
        Cm = 2
        Mm = 3
        Point = 4
        Document = 5
    End Enum

    Public Enum AlignHorzEnum
        Left = 0
        Center = 1
        Right = 2
    End Enum

    Public Enum AlignVertEnum
        Top = 0
        Center = 1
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
            Dim suffixes() As String = {"mm", "cm", "in", "pt", "doc"}
            Dim kinds() As UnitTypeEnum = {UnitTypeEnum.Mm, UnitTypeEnum.Cm, UnitTypeEnum.Inch, UnitTypeEnum.Point, UnitTypeEnum.Document}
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
                Case UnitTypeEnum.Inch : Return Value * 25.4
                Case UnitTypeEnum.Cm : Return Value * 10
                Case UnitTypeEnum.Point : Return Value * 25.4 / 72
                Case UnitTypeEnum.Document : Return Value * 25.4 / 300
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
                Select Case PaperKind
                    Case PaperKind.A3 : Return New SizeF(297, 420)
                    Case PaperKind.A5 : Return New SizeF(148, 210)
                    Case PaperKind.Letter : Return New SizeF(215.9, 279.4)
                    Case PaperKind.Legal : Return New SizeF(215.9, 355.6)
                    Case Else : Return New SizeF(210, 297)
                End Select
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
        Public Property Width As Unit = CType(0.0, Unit)
        Public Property WidthSet As Boolean
        Public ReadOnly Property Style As New Style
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
        Friend ReadOnly Items As New Dictionary(Of Point, TableCell)

        Friend Sub New(ByVal owner As RenderTable)
            Me.owner = owner
        End Sub

        ''' <summary>A cell past the table's rows or columns makes the table grow to hold it.</summary>
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As TableCell
            Get
                If row >= owner.Rows.Count Then owner.Rows.Count = row + 1
                If col >= owner.Cols.Count Then owner.Cols.Count = col + 1
                Dim key As New Point(col, row)
                If Not Items.ContainsKey(key) Then Items(key) = New TableCell
                Return Items(key)
            End Get
        End Property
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

    ''' <summary>The print document: blocks laid out in flow into pages, plus shapes drawn at fixed places.</summary>
    Public Class C1PrintDocument
        Inherits Component

        Public Property DefaultUnit As UnitTypeEnum = UnitTypeEnum.Mm
        Public Property AllowNonReflowableDocs As Boolean
        Public Property TagsInputDialogClass As Type
        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public ReadOnly Property Style As New Style With {.Font = New Font("Arial", 10)}
        Public ReadOnly Property PageLayouts As New PageLayouts

        Public ReadOnly Property PageLayout As PageLayout
            Get
                Return PageLayouts.Default
            End Get
        End Property

        Public ReadOnly Property CurrentPage As New PageInfo With {.PageNo = 1}

        Public ReadOnly Property AvailableBlockFlowHeight As Double
            Get
                Return 0
            End Get
        End Property

        Public Event DocumentChanged As EventHandler

        Public Sub StartDoc()
        End Sub

        Public Sub EndDoc()
            RaiseEvent DocumentChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub NewPage()
        End Sub

        Public Sub RenderBlock(ByVal table As RenderTable)
        End Sub

        Public Sub RenderDirectRectangle(ByVal x As Unit, ByVal y As Unit, ByVal width As Unit, ByVal height As Unit, ByVal lineColor As Color, ByVal lineThickness As Unit, ByVal fillColor As Color)
        End Sub

        Public Sub RenderDirectLine(ByVal x1 As Unit, ByVal y1 As Unit, ByVal x2 As Unit, ByVal y2 As Unit, ByVal color As Color, ByVal thickness As Unit)
        End Sub

        Public Sub Export(ByVal fileName As String, ByVal provider As Export.ExportProvider, ByVal range As OutputRange, ByVal showOptions As Boolean)
            provider.Write(Me, fileName, range)
        End Sub
    End Class

End Namespace

Namespace C1.C1Preview.Export

    Public MustInherit Class ExportProvider
        Friend MustOverride Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
    End Class

    Public Class ExportProviders
        Public Shared ReadOnly Property PdfExportProvider As ExportProvider = New PdfExporter
        Public Shared ReadOnly Property RtfExportProvider As ExportProvider = New RtfExporter
        Public Shared ReadOnly Property DocxExportProvider As ExportProvider = New DocxExporter
        Public Shared ReadOnly Property XlsExportProvider As ExportProvider = New XlsExporter
    End Class

    Friend Class PdfExporter
        Inherits ExportProvider
        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
        End Sub
    End Class

    Friend Class RtfExporter
        Inherits ExportProvider
        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
        End Sub
    End Class

    Friend Class DocxExporter
        Inherits ExportProvider
        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
        End Sub
    End Class

    Friend Class XlsExporter
        Inherits ExportProvider
        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
            Throw New NotSupportedException("XLS export is not part of this stand-in.")
        End Sub
    End Class

End Namespace
