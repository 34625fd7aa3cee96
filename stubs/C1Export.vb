' Stand-in for the export providers of the C1.C1Preview document model (a commercial reporting
' library, not to be had here): they write the laid-out pages of a C1PrintDocument to a file.
' PDF goes through the PdfPig package with DejaVu Sans; RTF is plain RTF written here.

Namespace C1.C1Preview.Export

    Public MustInherit Class ExportProvider
        Friend MustOverride Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)

        ''' <summary>The laid-out pages within the range.</summary>
        Friend Shared Function PagesIn(ByVal doc As C1PrintDocument, ByVal range As OutputRange) As IEnumerable(Of DocPage)
            Return doc.Pages.Where(Function(p, i) range.Contains(i + 1))
        End Function
    End Class

    Public Class ExportProviders
        Public Shared ReadOnly Property PdfExportProvider As ExportProvider = New PdfExporter
        Public Shared ReadOnly Property RtfExportProvider As ExportProvider = New RtfExporter
        ''' <summary>No job reaches these two.</summary>
        Public Shared ReadOnly Property DocxExportProvider As ExportProvider = New NotSupportedExporter
        Public Shared ReadOnly Property XlsExportProvider As ExportProvider = New NotSupportedExporter
    End Class

    ''' <summary>One PDF page per laid-out page, every item at the same place.</summary>
    Friend Class PdfExporter
        Inherits ExportProvider

        Private Const FontDir As String = "/usr/share/fonts/truetype/dejavu/"
        Private Const PtPerMm As Double = 72 / 25.4

        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
            Using b As New PdfDocumentBuilder()
                ' Every text item is set in DejaVu Sans, regular or bold, whatever family its font
                ' names, and italic is dropped; the library's PDF export uses the fonts of the
                ' document itself.
                Dim regular = b.AddTrueTypeFont(File.ReadAllBytes(FontDir & "DejaVuSans.ttf"))
                Dim bold = b.AddTrueTypeFont(File.ReadAllBytes(FontDir & "DejaVuSans-Bold.ttf"))
                For Each pg In PagesIn(doc, range)
                    Dim pb = b.AddPage(pg.Size.Width * PtPerMm, pg.Size.Height * PtPerMm)
                    Dim pt = Function(x As Single, y As Single) New PdfPoint(x * PtPerMm, (pg.Size.Height - y) * PtPerMm)
                    ' The paper itself, so that no page is left without content.
                    pb.SetStrokeColor(255, 255, 255)
                    pb.SetTextAndFillColor(255, 255, 255)
                    pb.DrawRectangle(New PdfPoint(0, 0), pg.Size.Width * PtPerMm, pg.Size.Height * PtPerMm, 0.1, True)
                    For Each it In pg.Items
                        Select Case it.Kind
                            Case ItemKind.Rectangle
                                Dim r = it.Box
                                Dim stroke = If(it.Color.IsEmpty OrElse it.LineWidth = 0, it.Fill, it.Color)
                                pb.SetStrokeColor(stroke.R, stroke.G, stroke.B)
                                If Not it.Fill.IsEmpty Then pb.SetTextAndFillColor(it.Fill.R, it.Fill.G, it.Fill.B)
                                pb.DrawRectangle(pt(r.Left, r.Bottom), r.Width * PtPerMm, r.Height * PtPerMm, Math.Max(it.LineWidth, 0.01) * PtPerMm, Not it.Fill.IsEmpty)
                            Case ItemKind.Line
                                pb.SetStrokeColor(it.Color.R, it.Color.G, it.Color.B)
                                pb.DrawLine(pt(it.Box.Left, it.Box.Top), pt(it.Box.Right, it.Box.Bottom), it.LineWidth * PtPerMm)
                            Case ItemKind.Text
                                Dim f = If(it.Font.Bold, bold, regular)
                                Dim size = it.Font.SizeInPoints
                                Dim ff = it.Font.FontFamily
                                Dim ascent = size / PtPerMm * ff.GetCellAscent(it.Font.Style) / ff.GetEmHeight(it.Font.Style)
                                Dim origin = pt(it.Box.X, it.Box.Y + CSng(ascent))
                                Dim letters = pb.MeasureText(it.Text, size, origin, f)
                                Dim w = If(letters.Count = 0, 0, letters(letters.Count - 1).EndBaseLine.X - origin.X)
                                Dim dx = If(it.Align = AlignHorzEnum.Right, it.Box.Width * PtPerMm - w, If(it.Align = AlignHorzEnum.Center, (it.Box.Width * PtPerMm - w) / 2, 0))
                                pb.SetTextAndFillColor(it.Color.R, it.Color.G, it.Color.B)
                                pb.AddText(it.Text, size, New PdfPoint(origin.X + dx, origin.Y), f)
                        End Select
                    Next
                Next
                File.WriteAllBytes(fileName, b.Build())
            End Using
        End Sub
    End Class

    ''' <summary>Plain RTF: the text of each laid-out line, its pieces placed by tab stops (right
    ''' tabs for right-aligned amounts), bold kept, a page break between pages.</summary>
    Friend Class RtfExporter
        Inherits ExportProvider

        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
            Dim texts = PagesIn(doc, range).Select(Function(p) p.Items.Where(Function(i) i.Kind = ItemKind.Text).ToList()).ToList()
            Dim minX = texts.SelectMany(Function(t) t).Select(Function(i) i.Box.X).DefaultIfEmpty(0).Min()
            Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fswiss Arial;}}\paperw11906\paperh16838\margl1134\margr1134\margt1134\margb1134\fs20" & vbCrLf)
            Dim twips = Function(mm As Single) CInt((mm - minX) * 1440 / 25.4)
            For p = 0 To texts.Count - 1
                If p > 0 Then sb.Append("\page" & vbCrLf)
                Dim lastBottom As Single = -1
                For Each line In texts(p).GroupBy(Function(i) Math.Round(i.Box.Y, 1)).OrderBy(Function(g) g.Key)
                    ' Blank lines where the page leaves a gap of a line or more.
                    Dim lh = line.First().Box.Height
                    Dim blanks = If(lastBottom < 0, 0, CInt(Math.Floor((line.First().Box.Y - lastBottom) / lh + 0.2)))
                    For gap = 1 To blanks
                        sb.Append("\par" & vbCrLf)
                    Next
                    lastBottom = line.First().Box.Bottom
                    Dim tabs As New StringBuilder, body As New StringBuilder
                    For Each it In line.OrderBy(Function(i) i.Box.X)
                        Dim stopMm = it.Box.X
                        If it.Align = AlignHorzEnum.Right Then tabs.Append("\tqr") : stopMm = it.Box.Right
                        If it.Align = AlignHorzEnum.Center Then tabs.Append("\tqc") : stopMm = it.Box.X + it.Box.Width / 2
                        If twips(stopMm) > 0 Then tabs.Append("\tx" & twips(stopMm)) : body.Append("\tab ")
                        body.Append(If(it.Font.Bold, "{\b ", "{") & Escape(it.Text) & "}")
                    Next
                    sb.Append("\pard" & tabs.ToString() & " " & body.ToString() & "\par" & vbCrLf)
                Next
            Next
            sb.Append("}")
            File.WriteAllText(fileName, sb.ToString(), Encoding.ASCII)
        End Sub

        Private Shared Function Escape(ByVal s As String) As String
            Dim sb As New StringBuilder
            For Each ch In s
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(ch)
                    Case ChrW(0) To ChrW(127) : sb.Append(ch)
                    Case Else : sb.Append("\u" & CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?")
                End Select
            Next
            Return sb.ToString()
        End Function
    End Class

    Friend Class NotSupportedExporter
        Inherits ExportProvider
        ''' <summary>
        ''' Any job sent here fails with NotSupportedException, whereas the library writes DOCX and
        ''' XLS files through these providers.
        ''' </summary>
        Friend Overrides Sub Write(ByVal doc As C1PrintDocument, ByVal fileName As String, ByVal range As OutputRange)
            Throw New NotSupportedException("This export is not part of this stand-in.")
        End Sub
    End Class

End Namespace
