' Renders fee-summary tables for the current job with the C1 preview engine, reading the figures
' shown from the shared Lavoro object. Both procedures follow the same sequence. They pick and
' open a target document and set a 6 pt Trebuchet base font with a bold copy for headings. They
' then build RenderTable blocks and render them top to bottom, call CloseDoc and, when printing to
' frmPrint.foglio, show frmPrint modally. Column 1 of every table is left empty at 25.4mm, so the
' content sits indented by that width.
Partial Module modTExec

    ''' <summary>
    ''' Prints the fee summary. dove picks the target: 2 prints to frmPrint.foglio, any other value
    ''' to the preview document on frmTarifa. All figures are read from Lavoro; l is left as it is
    ''' (its eImponibile, the summary's total, is what the engagement letter states).
    ''' </summary>
    Public Sub T_Mostra_riepilogo_CNI(dove As Integer, l As clsLavoro)

        ' Returns at once while modTARIFA reports an XML read in progress, so nothing is opened,
        ' rendered or shown during loading.
        If modTARIFA.sto_leggendo_in_XML Then Exit Sub

        ' Only target 2 opens a document here. For any other value rendering goes straight into
        ' the frmTarifa preview document, and CloseDoc is still called with the same dove at the
        ' end.
        Dim fm = frmTarifa.c1p.Document
        Select Case dove
            Case 2
                OpenDoc(dove, False)
                fm = frmPrint.foglio
        End Select

        ' The base font is set on the document style before any table is built, so every cell
        ' without its own font inherits 6 pt, and font_c derives its bold variant from this same
        ' font.
        fm.Style.Font = (New Font("Trebuchet MS", 6))

        Dim font_c As New Font(fm.Style.Font, FontStyle.Bold)

        'intestazione
        Dim TT0 As New C1.C1Preview.RenderTable(fm)
        With TT0

            .Rows.Count = 1
            .Cols.Count = 3

            ' Columns 2 and 3 total 190mm, the same width as columns 2 to 6 of the category table,
            ' so the label and value edges line up across the stacked blocks.
            .Cols(1).Width = "25.4mm"
            .Cols(2).Width = "95mm"
            .Cols(3).Width = "95mm"

            .Cells(1, 2).Style.Borders.Top = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 2).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Top = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)

            .Cells(1, 2).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Right = New C1.C1Preview.LineDef("0.1mm", Color.Black)

            .Cells(1, 2).Text = " OGGETTO DEI SERVIZI RELATIVI ALL'ARCHITETTURA E ALL'INGEGNERIA"
            .Cells(1, 2).Style.Font = font_c
            .Cells(1, 2).Style.BackColor = Color.LightYellow

            ' The trailing space keeps the right-aligned job name off the right border, just as
            ' the leading space in the labels keeps them off the left border.
            .Cells(1, 3).Text = Lavoro.Denominazione_lavoro & " "
            .Cells(1, 3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            .Cells(1, 3).Style.Font = font_c
            .Cells(1, 3).Style.BackColor = Color.LightYellow
        End With
        fm.RenderBlock(TT0)

        'costo complessivo
        Dim TT1 As New C1.C1Preview.RenderTable(fm)
        With TT1

            .Rows.Count = 1
            .Cols.Count = 3

            .Cols(1).Width = "25.4mm"
            .Cols(2).Width = "95mm"
            .Cols(3).Width = "95mm"

            .Cells(1, 2).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)

            .Cells(1, 2).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Right = New C1.C1Preview.LineDef("0.1mm", Color.Black)

            .Cells(1, 2).Text = " COSTO COMPLESSIVO DEI LAVORI"

            .Cells(1, 3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            ' Format follows the current culture's separators, e.g. 1234567.8 gives 1.234.567,80
            ' under an Italian locale.
            .Cells(1, 3).Text = "€ " & Format(Lavoro.eImporto_delle_opere, "#,##0.00")
        End With
        fm.RenderBlock(TT1)

        'valore costo complessivo
        Dim TT2bis As New C1.C1Preview.RenderTable(fm)
        With TT2bis


            ' Row 1 is the column header, and each later row k shows the parcella at the same
            ' index k.
            .Rows.Count = Lavoro.parcelle.Count
            .Cols.Count = 6

            ' Widths of columns 2 to 6 sum to 40+30+40+40+40 = 190mm.
            .Cols(1).Width = "25.4mm"
            .Cols(2).Width = "40mm"
            .Cols(3).Width = "30mm"
            .Cols(4).Width = "40mm"
            .Cols(5).Width = "40mm"
            .Cols(6).Width = "40mm"

            .Cells(1, 2).Style.BackColor = Color.LightYellow
            .Cells(1, 3).Style.BackColor = Color.LightYellow
            .Cells(1, 4).Style.BackColor = Color.LightYellow
            .Cells(1, 5).Style.BackColor = Color.LightYellow
            .Cells(1, 6).Style.BackColor = Color.LightYellow

            .Cells(1, 2).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 4).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 5).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 6).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)


            .Cells(1, 2).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            ' Column 4 gets no left border, so columns 3 and 4 read as one boxed area under the
            ' ID_OPERE heading that spans them.
            .Cells(1, 5).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 6).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 6).Style.Borders.Right = New C1.C1Preview.LineDef("0.1mm", Color.Black)

            .Cells(1, 2).Text = " CATEGORIE D'OPERA"
            .Cells(1, 3).Text = " ID_OPERE"
            ' Spanning columns 3 and 4 gives the heading 70mm, covering both the ID and the
            ' identification text placed there in each data row.
            .Cells(1, 3).SpanCols = 2
            .Cells(1, 3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            .Cells(1, 5).Text = " GRADO DI COMPLESSITA'"
            .Cells(1, 5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            .Cells(1, 6).Text = " COSTO SINGOLE CATEGORIE"
            .Cells(1, 6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left

            For k As Integer = 2 To Lavoro.parcelle.Count

                .Cells(k, 2).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 3).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 4).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 5).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 6).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)


                .Cells(k, 2).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 3).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 5).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 6).Style.Borders.Left = New C1.C1Preview.LineDef("0.1mm", Color.Black)
                .Cells(k, 6).Style.Borders.Right = New C1.C1Preview.LineDef("0.1mm", Color.Black)

                ' Each parcella's classe_gara selects its Z1_gara entry, which supplies the
                ' category, ID and identification texts; a statement with no class (0, as every
                ' kind but GARA) leaves them blank.
                If Lavoro.parcelle(k).classe_gara > 0 Then
                    .Cells(k, 2).Text = " " & Z1_gara(Lavoro.parcelle(k).classe_gara).categoria
                    .Cells(k, 3).Text = " " & Z1_gara(Lavoro.parcelle(k).classe_gara).ID_opere
                    .Cells(k, 4).Text = Z1_gara(Lavoro.parcelle(k).classe_gara).Identificazione
                End If
                .Cells(k, 5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                ' The complexity grade G is printed in every row, whatever the class.
                .Cells(k, 5).Text = Lavoro.parcelle(k).G
                .Cells(k, 6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                ' The per-category amount uses the same currency format as the overall cost above
                ' it.
                .Cells(k, 6).Text = "€ " & Format(Lavoro.parcelle(k).eImporto_delle_opere, "#,##0.00")
            Next
        End With
        ' Blocks render in the order they are passed, so the heading, total and category table
        ' stack vertically in that sequence.
        fm.RenderBlock(TT2bis)

        CloseDoc(dove)
        ' The dialog opens only after CloseDoc, so the print sheet is complete when shown.
        If dove = 2 Then frmPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Always targets frmPrint.foglio (as target 2 does above) and shows frmPrint modally at the
    ''' end. Unlike T_Mostra_riepilogo_CNI, it changes the passed clsLavoro, setting its eImponibile
    ''' to 0.
    ''' </summary>
    Public Sub T_Dividi_per_fasi(l As clsLavoro)


        OpenDoc(2, False)
        Dim fm = frmPrint.foglio

        fm.Style.Font = (New Font("Trebuchet MS", 6))

        Dim font_c As New Font(fm.Style.Font, FontStyle.Bold)
        l.eImponibile = 0

        'intestazione
        Dim TT0 As New C1.C1Preview.RenderTable(fm)

        With TT0


            ' Row count follows the number of parcelle in Lavoro, not in l.
            .Rows.Count = Lavoro.parcelle.Count
            .Cols.Count = 6

            ' Six equal 25.4mm columns give a table 152.4mm wide.
            .Cols(1).Width = "25.4mm"
            .Cols(2).Width = "25.4mm"
            .Cols(3).Width = "25.4mm"
            .Cols(4).Width = "25.4mm"
            .Cols(5).Width = "25.4mm"
            .Cols(6).Width = "25.4mm"

            .Cells(1, 2).Style.Borders.Top = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 2).Style.Borders.Bottom = New C1.C1Preview.LineDef("0.1mm", Color.Black)
            .Cells(1, 3).Style.Borders.Top = New C1.C1Preview.LineDef("0.1mm", Color.Black)

            .Cells(1, 2).Text = "PROVA"

        End With
        fm.RenderBlock(TT0)

        ' The document is closed on target 2 before the modal dialog opens, matching the print
        ' path of the summary procedure.
        CloseDoc(2)
        frmPrint.ShowDialog()
    End Sub
End Module
