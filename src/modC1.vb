''' <summary>
''' Lays out tariff and print pages with the C1 preview engine, or, when dove is POSPONTE, hands
''' rows to the RTF_ routines. A caller starts with OpenDoc, adds rows, tables and markers, breaks
''' pages with NewPage and finishes with CloseDoc. The dove code picks frmPrint.foglio for POSPRINT
''' and frmTarifa.foglio for every other code. OpenDoc and each DrawRow outside POSPONTE apply A4
''' paper and the left margin and store that margin in margine_sinistro, while the shared counter
''' inizio is reset by OpenDoc and NewPage and advanced by DrawRow. The two Y fields hold the free
''' block-flow height at the start of the document and after the latest row, and the marker routines
''' store where each marker landed in the clsLavoro they are given.
''' </summary>
Module modC1
    ''' <summary>
    ''' Free block-flow height read once, right after OpenDoc starts the document; DrawRow leaves it
    ''' unchanged, so it serves as the full-page reference.
    ''' </summary>
    Public Y_foglio_disponibile As Integer
    ''' <summary>
    ''' Free height left after the last row DrawRow rendered; OpenDoc starts it equal to
    ''' Y_foglio_disponibile.
    ''' </summary>
    Public Y_foglio_attuale As Integer

    ''' <summary>
    ''' Does nothing for POSPONTE; otherwise it applies the page settings and starts the document
    ''' that CloseDoc later ends with EndDoc, and land chooses landscape.
    ''' </summary>
    Public Sub OpenDoc(ByVal dove As Integer, ByVal land As Boolean)
        Dim pd As C1.C1Preview.C1PrintDocument
        Dim i As Integer
        Dim ps As C1.C1Preview.C1PageSettings
        Dim u As C1.C1Preview.Unit

        If dove = POSPONTE Then Exit Sub

        'POSCORRI,POSTARIFA,POSPRINT,POSWORD
        pd = frmTarifa.foglio
        Select Case dove
            Case POSTARIFA
            Case POSPRINT
                pd = frmPrint.foglio
            Case POSCORRI
            Case Else

        End Select

        pd.DefaultUnit = CType(3, C1.C1Preview.UnitTypeEnum)

        pd.AllowNonReflowableDocs = True
        ps = pd.PageLayout.PageSettings
        ps.PaperKind = Printing.PaperKind.A4
        ps.Landscape = land
        ' Paper (POSWORD, POSPRINT) gets a 25.4mm left margin; the sheet starts at zero, its first
        ' column standing for the margin.
        If dove = POSWORD Or dove = POSPRINT Then 'bordo sinistro transfer word e stampa
            ps.LeftMargin = CType("25.4mm", C1.C1Preview.Unit)
        Else
            ps.LeftMargin = CType("0", C1.C1Preview.Unit)
        End If

        ' DrawRow reads margine_sinistro when it sizes the POSTARIFA text column.
        margine_sinistro = ps.LeftMargin
        ps = Nothing

        Try
            ' Any exception from StartDoc is swallowed, so the heights read below reflect whatever
            ' state the document is left in.
            pd.StartDoc() ' workaround possibile bug on first page size
        Catch
        End Try
        'qui ricalcolo la y disponibile inaiziale
        inizio = 0

        ' Read after StartDoc, so it reflects the paper, orientation and margin set above.
        Y_foglio_disponibile = pd.AvailableBlockFlowHeight
        Y_foglio_attuale = Y_foglio_disponibile

    End Sub


    ''' <summary>
    ''' Ends the document opened by OpenDoc. POSPONTE returns at once, and POSCORRI only restores
    ''' the default cursor on frmPrint without ending any document; every error, including one from
    ''' EndDoc, is swallowed.
    ''' </summary>
    Public Sub CloseDoc(ByVal dove As Integer)
        Dim pd As C1.C1Preview.C1PrintDocument
        Dim i As Integer
        Try
            If dove = POSPONTE Then Exit Sub

            pd = frmTarifa.foglio
            Select Case dove
                Case POSTARIFA
                Case POSPRINT
                    pd = frmPrint.foglio
                Case POSCORRI
                    frmPrint.Cursor = Cursors.Default
                    Exit Sub
                Case Else
            End Select
            pd.EndDoc()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Passes straight to RenderDirectLine on the document given; it does not change inizio or the
    ''' Y fields.
    ''' </summary>
    Public Sub DrawLine(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal color As Color, ByVal ix As Double)
        doc.RenderDirectLine(x1, y1, x2, y2, color, ix)
    End Sub

    ''' <summary>
    ''' Draws a yellow 4mm marker at a fixed 16mm from the left, so x1 has no effect. Only the sheet
    ''' on screen, frmTarifa.foglio, has markers.
    ''' </summary>
    Public Sub DrawHandle(ByVal dove As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal l As clsLavoro, ByVal cosa As String)

        ' POSTARIFA and any unlisted code get past these checks; the other four codes return
        ' without drawing or recording anything.
        If dove = POSPRINT Then Exit Sub
        If dove = POSWORD Then Exit Sub
        If dove = POSCORRI Then Exit Sub
        If dove = POSPONTE Then Exit Sub
        Dim doc As C1.C1Preview.C1PrintDocument = frmTarifa.foglio
        ' y1 is turned into a millimetre string, so 42 becomes 42mm.
        doc.RenderDirectRectangle(CType("16mm", C1.C1Preview.Unit), CType(y1 & "mm", C1.C1Preview.Unit), CType("4mm", C1.C1Preview.Unit), CType("4mm", C1.C1Preview.Unit), Color.Black, CType("0.2mm", C1.C1Preview.Unit), Color.Yellow)

        ' Stores the page being laid out and y1 in the cosa entry of the active parcella, so the
        ' marker's page and height can be found again later.
        l.parcelle(l.parcella_attiva).argomenti(cosa).minP = doc.CurrentPage.PageNo
        l.parcelle(l.parcella_attiva).argomenti(cosa).minY = y1

    End Sub

    ''' <summary>
    ''' Uses the same dove filter and fixed 16mm position as DrawHandle, but the marker is light
    ''' green, is drawn one millimetre lower, and is recorded on the parcella numbered num_parcella
    ''' rather than on the active one.
    ''' </summary>
    Public Sub DrawHandleGreen(ByVal dove As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer, ByVal cosa As String)
        If dove = POSPRINT Then Exit Sub
        If dove = POSWORD Then Exit Sub
        If dove = POSCORRI Then Exit Sub
        If dove = POSPONTE Then Exit Sub
        Dim doc As C1.C1Preview.C1PrintDocument = frmTarifa.foglio
        ' + binds before &, so y1 = 10 gives the string 11mm.
        doc.RenderDirectRectangle(CType("16mm", C1.C1Preview.Unit), CType(y1 + 1 & "mm", C1.C1Preview.Unit), CType("4mm", C1.C1Preview.Unit), CType("4mm", C1.C1Preview.Unit), Color.Black, CType("0.2mm", C1.C1Preview.Unit), Color.LightGreen)

        l.parcelle(num_parcella).minP = doc.CurrentPage.PageNo
        ' minY keeps the unshifted y1, one less than the millimetre value the marker was drawn at.
        l.parcelle(num_parcella).minY = y1
    End Sub

    ''' <summary>
    ''' Breaks the page on the print or tariff document and clears the row count; POSCORRI, POSWORD,
    ''' POSPONTE and any other code do nothing.
    ''' </summary>
    Public Sub NewPage(ByVal dove As Integer)

        Select Case dove
            Case POSPRINT
                Dim pd As C1.C1Preview.C1PrintDocument = frmPrint.foglio
                pd.NewPage()
                inizio = 0

            Case POSTARIFA
                Dim pd As C1.C1Preview.C1PrintDocument = frmTarifa.foglio
                pd.NewPage()
                inizio = 0

            Case POSCORRI

        End Select
        Dim i As Integer

    End Sub

    ''' <summary>
    ''' Writes every page to fn as RTF, then opens fn through Process.Start so that its associated
    ''' program shows it.
    ''' </summary>
    Public Sub ExportAll2Word(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal fn As String)
        doc.Export(fn, C1.C1Preview.Export.ExportProviders.RtfExportProvider, C1.C1Preview.OutputRange.All, True)
        Process.Start(fn)
    End Sub

    ''' <summary>
    ''' Same as ExportAll2Word, but with the PDF provider.
    ''' </summary>
    Public Sub ExportAll2Pdf(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal fn As String)
        doc.Export(fn, C1.C1Preview.Export.ExportProviders.PdfExportProvider, C1.C1Preview.OutputRange.All, True)
        Process.Start(fn)
    End Sub

    Public Sub ExportAll2Xls(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal fn As String)
    End Sub

    ''' <summary>
    ''' OutputRange(pagenum, pagenum) limits the export to the single page numbered pagenum.
    ''' </summary>
    Public Sub ExportThis2Word(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal pagenum As Integer, ByVal fn As String)
        Dim rng As New C1.C1Preview.OutputRange(pagenum, pagenum)
        doc.Export(fn, C1.C1Preview.Export.ExportProviders.RtfExportProvider, rng, True)
        Process.Start(fn)
    End Sub

    Public Sub ExportThis2Pdf(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal pagenum As Integer, ByVal fn As String)
        Dim rng As New C1.C1Preview.OutputRange(pagenum, pagenum)
        doc.Export(fn, C1.C1Preview.Export.ExportProviders.PdfExportProvider, rng, True)
        Process.Start(fn)
    End Sub

    ''' <summary>
    ''' Single-page counterpart that uses the Xls provider.
    ''' </summary>
    Public Sub ExportThis2Xls(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal pagenum As Integer, ByVal fn As String)
        Dim rng As New C1.C1Preview.OutputRange(pagenum, pagenum)
        doc.Export(fn, C1.C1Preview.Export.ExportProviders.XlsExportProvider, rng, True)
        Process.Start(fn)
    End Sub

    ''' <summary>
    ''' Renders a one-row table of up to nine texts into the flow of frmPrint.foglio, whatever
    ''' document OpenDoc chose, and changes neither inizio nor the Y fields.
    ''' </summary>
    Public Sub DrawTabFasi(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal s5 As String, ByVal s6 As String, ByVal s7 As String, ByVal s8 As String, ByVal s9 As String)
        Dim i As Integer
        Dim cursor As New C1.C1Preview.RenderTable(frmPrint.foglio)
        With cursor
            .Rows.Count = 1
            ' The 1pt top grid line draws a rule above the row.
            .Style.GridLines.Top = New C1.C1Preview.LineDef(CType("1pt", C1.C1Preview.Unit), Color.Black)
            .Cols.Count = 9
            ' Column 0 is zero wide, so the texts fill columns 1 to 9: 3cm, then 0.5cm, then seven
            ' right-aligned 1.5cm columns, 14cm in all.
            .Cols(0).Width = CType("0mm", C1.C1Preview.Unit)
            .Cols(1).Width = CType("3cm", C1.C1Preview.Unit)
            .Cols(2).Width = CType("0.5cm", C1.C1Preview.Unit)
            For i = 3 To 9
                .Cols(i).Width = CType("1.5cm", C1.C1Preview.Unit)
                .Cols(i).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            Next
            .Cells(1, 1).Text = s1
            .Cells(1, 2).Text = s2
            .Cells(1, 3).Text = s3
            .Cells(1, 4).Text = s4
            .Cells(1, 5).Text = s5
            .Cells(1, 6).Text = s6
            .Cells(1, 7).Text = s7
            .Cells(1, 8).Text = s8
            .Cells(1, 9).Text = s9

        End With

        frmPrint.foglio.RenderBlock(cursor)
    End Sub

    ''' <summary>
    ''' Draws one label-and-value row. For POSPONTE it passes the row to the RTF_ routines;
    ''' otherwise it builds a one-row C1 table on the chosen document and renders it in the flow.
    ''' tipo sets how s2 is decorated, bold sets the label font, and totale puts a rule above the
    ''' figures.
    ''' </summary>
    Public Sub DrawRow(ByVal bold As Boolean, ByVal tipo As Integer, ByVal dove As Integer, ByVal s1 As String, ByVal s2 As String, Optional ByVal totale As Boolean = False)
        Dim a As Integer
        Dim b As Integer
        '1 RIDISEGNA RIGA TABELLE NEL FOGLIO
        Dim line As C1.C1Preview.LineDef

        If dove = POSPONTE Then
            If s1 = vbCrLf Then
                RTF_NewLine()
                Exit Sub
            End If
            ' a and b are computed on s1 as passed, before Substr strips its CR LF pairs, and they
            ' go to RTF_DrawRow with every row.
            a = Check_LF0(s1)
            b = Check_LF1(s1)
            ' Removes every CR LF pair, so "Title" & vbCrLf becomes "Title".
            s1 = Substr(vbCrLf, "", s1)

            ' A row whose two texts are both blank becomes just a new line.
            If Trim(s1) = "" And Trim(s2) = "" Then
                RTF_NewLine()
                Exit Sub
            End If

            If Len(s1) > 0 Then
                ' A lone CR with no LF after it survives Substr; a label that starts with one
                ' becomes a new line, and its text is dropped.
                If Asc(s1) = 13 Then RTF_NewLine() : Exit Sub
            End If

            ' In each RTF row the second argument is the sign column and the third is the figure;
            ' an empty s2 leaves both blank.
            Select Case tipo
                Case DESCRI
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        RTF_DrawRow(s1, " ", s2, " ", bold, a, b, totale)
                    End If

                Case 1 'EURO
                    If s2 = "" Then
                        RTF_DrawRow(s1, "", "", " ", bold, a, b, totale)
                    Else
                        RTF_DrawRow(s1, "€", s2, " ", bold, a, b, totale)
                    End If

                Case EURO0
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        ' dd reads s2 and the figure gets four decimals, so 3 becomes 3.0000 %,
                        ' with the separator set by the current culture.
                        RTF_DrawRow(s1, " ", Format(dd(s2), "0.0000") & " %", " ", bold, a, b, totale)
                    End If

                Case INPER
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        RTF_DrawRow(s1, " ", "+ " & s2 & " %", " ", bold, a, b, totale)
                    End If
                Case DESCR0
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        ' CDbl, unlike dd, throws on an empty string, which the If above already
                        ' excludes.
                        RTF_DrawRow(s1, " ", Format(CDbl(s2), "0.0000"), " ", bold, a, b, totale)
                    End If

                Case NEGEUR
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        RTF_DrawRow(s1, "- €", s2, " ", bold, a, b, totale)
                    End If

                Case NEGPER
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        RTF_DrawRow(s1, " ", "- " & s2 & " %", " ", bold, a, b, totale)
                    End If

                Case PerC
                    If s2 = "" Then
                        RTF_DrawRow(s1, " ", " ", " ", bold, a, b, totale)
                    Else
                        RTF_DrawRow(s1, " ", Format(dd(s2), "0.00") & " %", " ", bold, a, b, totale)
                    End If
            End Select
        Else

            ' frmTarifa.foglio is again the default: only POSPRINT switches to the print document,
            ' so POSCORRI and POSWORD build on the tariff sheet.
            Dim sb As C1.C1Preview.C1PrintDocument = frmTarifa.foglio
            Select Case dove
                Case POSTARIFA
                    sb.PageLayout.PageSettings.LeftMargin = CType(0, C1.C1Preview.Unit)
                Case POSPRINT
                    sb = frmPrint.foglio
                Case POSCORRI
            End Select
            sb.DefaultUnit = CType(3, C1.C1Preview.UnitTypeEnum)

            sb.AllowNonReflowableDocs = True
            Dim ps As C1.C1Preview.C1PageSettings = sb.PageLayout.PageSettings
            ps.PaperKind = Printing.PaperKind.A4
            ' Every row applies the OpenDoc page settings again but always as portrait, whatever
            ' land OpenDoc was given.
            ps.Landscape = False
            If dove = POSWORD Or dove = POSPRINT Then
                ps.LeftMargin = CType("25.4mm", C1.C1Preview.Unit)
            Else
                ps.LeftMargin = CType("0", C1.C1Preview.Unit)
            End If
            ' Refreshed here, before the POSTARIFA column width below reads it.
            margine_sinistro = ps.LeftMargin
            ps = Nothing
            ' Create a default style.
            sb.Style.Font = New Font("Trebuchet MS", 10)
            Dim Regular As New Font(sb.Style.Font, FontStyle.Regular)
            Dim bolda As New Font(sb.Style.Font, FontStyle.Bold)
            Dim italic As New Font(sb.Style.Font, FontStyle.Italic)
            ' t1 is the only table that is filled and rendered, and its layout depends on dove.
            Dim t1 As New C1.C1Preview.RenderTable(sb)
            Dim t2 As New C1.C1Preview.RenderTable(frmPrint.foglio)
            Dim t3 As New C1.C1Preview.RenderTable(frmPrint.foglio)
            line = New C1.C1Preview.LineDef()


            'stampa della riga tabelle solo
            '--------------------------------

            With t1
                Select Case dove
                    Case POSTARIFA
                        ' Column 1 matches the 25.4mm paper margin; after it come the wrapping
                        ' label, a sign column, the right-aligned figure and a narrow trailing
                        ' column.
                        .Rows.Count = 1
                        .Cols.Count = 5
                        .Cols(1).Width = CType("25.4mm", C1.C1Preview.Unit)
                        ' The 25.4 subtracted is column 1 and the 40 the 5 + 30 + 5 width of
                        ' columns 3 to 5, so the text column takes what is left of the page.
                        .Cols(2).Width = CType(sb.PageLayout.PageSettings.Width.Value - CSng(margine_sinistro) - sb.PageLayout.PageSettings.LeftMargin.Value - sb.PageLayout.PageSettings.RightMargin.Value - 25.4 - 40, C1.C1Preview.Unit)
                        .Cols(2).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Top
                        .Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                        .Cols(2).Style.WordWrap = True
                        .Cols(3).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
                        .Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                        .Cols(3).Width = CType(5, C1.C1Preview.Unit)
                        .Cols(4).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
                        .Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                        .Cols(4).Width = CType(30, C1.C1Preview.Unit)
                        .Cols(5).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
                        .Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                        .Cols(5).Width = CType(5, C1.C1Preview.Unit)
                        .Cells(1, 2).Style.Font = Regular
                        If bold Then .Cells(1, 2).Style.Font = bolda
                        .Cells(1, 2).Text = s1
                        ' Figures appear only when dd(s2) > 0, so an empty, zero or negative value
                        ' leaves the figure cells blank, and a non-numeric one makes dd throw;
                        ' DESCRI shows any non-empty s2 as typed. For example, NEGEUR with 12.50
                        ' puts "- €" in column 3 and 12.50 in column 4.
                        Select Case tipo
                            Case DESCRI '0
                                If s2 <> "" Then .Cells(1, 4).Text = s2
                            Case 1 'EURO
                                If dd(s2) > 0 Then .Cells(1, 3).Text = "  €" : .Cells(1, 4).Text = s2
                            Case EURO0 '2
                                If dd(s2) > 0 Then .Cells(1, 4).Text = Format(dd(s2), "0.0000") & " %"
                            Case INPER '3
                                If dd(s2) > 0 Then .Cells(1, 4).Text = "+ " & s2 & " %"
                            Case DESCR0 '4
                                If dd(s2) > 0 Then .Cells(1, 4).Text = Format(CDbl(s2), "0.0000")
                            Case NEGEUR '5
                                If dd(s2) > 0 Then .Cells(1, 3).Text = "- €" : .Cells(1, 4).Text = s2
                            Case NEGPER '6
                                If dd(s2) > 0 Then .Cells(1, 4).Text = "- " & s2 & " %"
                            Case PerC '7
                                If dd(s2) > 0 Then .Cells(1, 4).Text = Format(dd(s2), "0.00") & " %"

                        End Select
                        ' With totale, a 0.1mm rule goes over the sign and figure cells, and over
                        ' the label too when tipo is 4.
                        If totale Then
                            If tipo = 4 Then
                                .Cells(1, 2).Style.Borders.Top = New C1.C1Preview.LineDef(CType("0.1mm", C1.C1Preview.Unit), Color.Black)
                            End If
                            .Cells(1, 3).Style.Borders.Top = New C1.C1Preview.LineDef(CType("0.1mm", C1.C1Preview.Unit), Color.Black)
                            .Cells(1, 4).Style.Borders.Top = New C1.C1Preview.LineDef(CType("0.1mm", C1.C1Preview.Unit), Color.Black)
                        End If


                    ' Same row without the margin column, because the print page has a real 25.4mm
                    ' margin, so every column index is one lower than on the sheet.
                    Case POSPRINT
                        .Rows.Count = 1
                        .Cols.Count = 4
                        ' Column 1 takes the width between the margins less the 5 + 30 + 5 of
                        ' columns 2 to 4.
                        .Cols(1).Width = CType(sb.PageLayout.PageSettings.Width.Value - sb.PageLayout.PageSettings.LeftMargin.Value - sb.PageLayout.PageSettings.RightMargin.Value - 40, C1.C1Preview.Unit)
                        .Cols(1).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Top
                        .Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                        .Cols(1).Style.WordWrap = True
                        .Cols(2).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
                        .Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                        .Cols(2).Width = CType(5, C1.C1Preview.Unit)
                        .Cols(3).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
                        .Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                        .Cols(3).Width = CType(30, C1.C1Preview.Unit)
                        .Cols(4).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
                        .Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                        .Cols(4).Width = CType(5, C1.C1Preview.Unit)
                        .Cells(1, 1).Style.Font = Regular
                        If bold Then .Cells(1, 1).Style.Font = bolda
                        .Cells(1, 1).Text = s1
                        Select Case tipo
                            Case DESCRI '0
                                If s2 <> "" Then .Cells(1, 3).Text = s2
                            Case 1 'EURO
                                If dd(s2) > 0 Then .Cells(1, 2).Text = "  €" : .Cells(1, 3).Text = s2
                            Case EURO0 '2
                                ' Here EURO0 shows s2 as given with " %" added, while the sheet
                                ' reformats it to four decimals.
                                If dd(s2) > 0 Then .Cells(1, 3).Text = s2 & " %"
                            Case INPER '3
                                If dd(s2) > 0 Then .Cells(1, 3).Text = "+ " & s2 & " %"
                            Case DESCR0 '4
                                If dd(s2) > 0 Then .Cells(1, 3).Text = Format(CDbl(s2), "0.0000")
                            Case NEGEUR '5
                                If dd(s2) > 0 Then .Cells(1, 2).Text = "- €" : .Cells(1, 3).Text = s2
                            Case NEGPER '6
                                If dd(s2) > 0 Then .Cells(1, 3).Text = "- " & s2 & " %"
                            Case PerC '7
                                If dd(s2) > 0 Then .Cells(1, 3).Text = Format(dd(s2), "0.00") & " %"

                        End Select
                        If totale Then
                            If tipo = 4 Then
                                .Cells(1, 1).Style.Borders.Top = New C1.C1Preview.LineDef(CType("0.1mm", C1.C1Preview.Unit), Color.Black)
                            End If
                            .Cells(1, 2).Style.Borders.Top = New C1.C1Preview.LineDef(CType("0.1mm", C1.C1Preview.Unit), Color.Black)
                            .Cells(1, 3).Style.Borders.Top = New C1.C1Preview.LineDef(CType("0.1mm", C1.C1Preview.Unit), Color.Black)
                        End If


                End Select

            End With

            ' Counts the row; OpenDoc and NewPage reset the count.
            inizio += 1
            sb.RenderBlock(t1)
            ' Read again after rendering, so it falls by the height this row took.
            Y_foglio_attuale = sb.AvailableBlockFlowHeight
        End If

    End Sub

End Module
