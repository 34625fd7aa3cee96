' Builds a measurement-type fee note for the job's active parcel, writing rows to the chosen
' output target and storing each computed amount back on the parcel object. Control runs from top
' to bottom. First come the descriptive sections for the inserted arguments, then checks that can
' stop early. After that come the bracketed fee, the work-type surcharge and class reduction, and
' the expenses. Last come the 4 % contribution, INARCASSA, VAT and withholding, each one building
' on p.etotale. The module-level ev_riporto and problemi are updated along the way. Which optional
' blocks run depends only on which argument keys are marked inserito.
Partial Module modTExec
    ''' <summary>
    ''' dove selects the output target and also decides the open and close calls at the start and
    ''' end; the parcel that is worked on and updated is l.parcelle(l.parcella_attiva).
    ''' </summary>
    Public Sub T_Aggiorna_parcella_misura(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
        ' The bellanix target draws into the print form's document. The parcel target is
        ' opened first and closed at the end.
        Dim document As Object = frmTarifa.c1p.Document
        Select Case dove
            Case TIPO_DOCUMENTO.T_PARCELLA
                OpenDoc(dove, False)
            Case TIPO_DOCUMENTO.T_CORR
                document = frmPrint.c1p.Document
        End Select

        ' The heading depends on the first parcel's OPE_OGGETTO flag, not on the active parcel's,
        ' so every parcel of the job gets the same heading choice.
        Dim oggetto = l.parcelle(1)
        If oggetto.argomenti("OPE_OGGETTO").inserito Then Scrivi_intestazione(dove, l)
        Dim p As Object = l.parcelle(l.parcella_attiva)
        Dim importo As Decimal = 0
        ' eimponibile is reset first, so a run that exits at one of the checks below leaves the
        ' taxable amount at zero.
        p.eimponibile = 0

        If p.argomenti("MIS_OGGETTO").inserito Then
            ' Each optional section is tagged by calling DrawHandle with the argument key at the
            ' current sheet Y before its rows are drawn.
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_OGGETTO")
            DrawRow(False, 1, dove, "Oggetto della prestazione: " & vbCrLf & _
                    p.oggetto & vbCrLf & vbCrLf, "", False)
        End If
        If p.argomenti("MIS_RIFERIMENTI").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_RIFERIMENTI")
            DrawRow(False, 1, dove, "Descrizione della prestazione: " & vbCrLf & _
                    p.Riferimenti & vbCrLf & vbCrLf, "", False)
        End If
        If p.argomenti("MIS_IMPORTO_DELLE_OPERE").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_IMPORTO_DELLE_OPERE")
            ' The amount is linked from the work total only when the first parcel has OPE_OGGETTO
            ' and a linked percentage is set. Otherwise the parcel keeps its own amount. Example:
            ' 200,000 x 25 % = 50,000.
            If l.parcelle(1).argomenti("OPE_OGGETTO").inserito And p.Percentuale_Importo_Linkato > 0 Then
                ' The linked amount overwrites the parcel's stored eImporto_delle_opere, so the
                ' fee and the DM2001 percentage below are computed from the linked value.
                p.eImporto_delle_opere = Euro((l.eImporto_delle_opere * p.Percentuale_Importo_Linkato) / 100)

                ' Percentages from 80 up to (but not including) 90 are read aloud starting with a
                ' vowel, so the text uses the elided article "all'" instead of "al".
                If p.percentuale_importo_linkato >= 80 And p.percentuale_importo_linkato < 90 Then
                    DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria," & vbCrLf & _
                            " pari all'" & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria," & vbCrLf & _
                            " pari al " & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"), False)
                End If
            Else
                DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria: ", Format(p.eImporto_delle_opere, "#,##0.00"), False)
            End If
        End If
        ' perc_parz defaults to 100, meaning the whole amount, whenever no partial amount is
        ' given.
        p.perc_parz = 100
        If p.argomenti("MIS_IMPORTO_PARZIALE").inserito Then
            ' The division is skipped when the total is zero, so perc_parz stays 100. Example:
            ' 50,000 partial out of 200,000 total gives 25.
            If p.eImporto_delle_opere <> 0 Then p.perc_parz = Euro((p.eImporto_parziale / p.eImporto_delle_opere) * 100)
            ' A share above 100 stops the note. The screen's document is closed and the
            ' partial-amount argument is removed before leaving, so no totals are written for this
            ' run.
            If p.perc_parz > 100 Then
                frmMsg.Label1.Text = "L'importo parziale delle opere non può superare il totale."
                frmMsg.ShowDialog()
                If dove = 1 Then CloseDoc(dove)
                Esegui_macro("togli argomento ""MIS_IMPORTO_PARZIALE"" ")
                Exit Sub
            End If
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_IMPORTO_PARZIALE")
            ' motivo_importo_parziale only chooses the caption (0 = progress stage, 1 = designed
            ' but not executed, 2 = this phase); the arithmetic is the same for all three.
            Select Case p.motivo_importo_parziale
                Case 0
                    DrawRow(False, 1, dove, "Importo delle opere relative allo Stato di Avanzamento dei Lavori", _
                                             Format(p.eImporto_parziale, "#,##0.00"), False)
                Case 1
                    DrawRow(False, 1, dove, "Importo delle opere progettate e non eseguite (rif art. 22 Legge 143/49)", _
                                             Format(p.eImporto_parziale, "#,##0.00"), False)
                Case 2
                    DrawRow(False, 1, dove, "Importo delle opere relative a questa fase", _
                                             Format(p.eImporto_parziale, "#,##0.00"), False)
            End Select
            DrawRow(False, 1, dove, "pari al " & p.perc_parz & " % del totale delle opere.", "", False)
        End If
        'Righe successive alla definizione dell'importo dell'opera
        If p.argomenti("MIS_TIPO_OPERE").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_TIPO_OPERE")
            ' The values 20, 10 and 40 shown here are only display text; the same percentages are
            ' applied again to the fee in the Select on p.Tipo_di_intervento further down.
            Select Case p.Tipo_di_intervento
                Case 0
                    DrawRow(False, 1, dove, "Tipologia dell'intervento: Nuova costruzione", "", False)

                Case 1
                    DrawRow(False, 3, dove, "Tipologia dell'intervento: Riparazioni e trasformazioni", "20", False)
                Case 2
                    DrawRow(False, 3, dove, "Tipologia dell'intervento: Aggiunte e ampliamenti", "10", False)
                Case 3
                    DrawRow(False, 3, dove, "Tipologia dell'intervento: Manutenzione ordinaria", "40", False)

            End Select

            If p.Classe_diversa_da_1a = 1 Then
                DrawRow(False, 6, dove, "Riduzione per classe delle opere diversa dalla 1a", "30", False)
            End If
        End If

        ' Percentage-based and documented expenses cannot both be used. Here the document is
        ' closed whatever dove is, and MIS_SPESE_DOC is the argument removed.
        If p.argomenti("MIS_SPESE_L143").inserito And p.argomenti("MIS_SPESE_DOC").inserito Then
            frmMsg.Label1.Text = "Impossibile esporre spese sia documentate che a percentuale"
            frmMsg.ShowDialog()
            CloseDoc(dove)
            Esegui_macro("togli argomento ""MIS_SPESE_DOC"" ")
            Exit Sub
        End If
        DrawRow(False, 1, dove, vbCrLf, "", False)
        If p.argomenti("MIS_SPESE_L143").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_SPESE_L143")
            DrawRow(False, 3, dove, "Rimborso delle spese e dei compensi accessori, in percentuale, vedi art.13 comma 2 della legge 143/1949: ", p.percentuale_spese_L143, False)
        End If

        ' The DM2001 percentage is cleared before it is recomputed, so it stays 0 when
        ' sotto_versione is not 2 or 3, or when the argument is absent.
        p.percentuale_spese_DM2001 = 0
        ' The amount is scaled by 1936.27 so it can be compared with the bracket thresholds below;
        ' the fee is divided back by the same factor when it is stored.
        Dim oncalc As Decimal = p.eimporto_delle_opere * 1936.27
        Select Case sotto_versione
            Case 2, 3
                If p.argomenti("MIS_SPESE_DM2001").inserito Then
                    Dim calc As Decimal
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_SPESE_DM2001")
                    If p.argomenti("MIS_IMPORTO_DELLE_OPERE").inserito Then
                        Select Case sotto_versione
                            Case 2, 3
                                calc = oncalc
                                If calc = 0 Then
                                    ' For amounts between 50,000,000 and 100,000,000,000 the
                                    ' percentage falls linearly from 30 to 15. Example:
                                    ' 10,000,000,000 gives 15 + 15 × 90,000,000,000 /
                                    ' 99,950,000,000 ≈ 28.51 %.
                                    p.percentuale_spese_DM2001 = 15 + (15 * (100000000000 - CDbl(oncalc)) / 99950000000)
                                ElseIf calc <= 50000000 Then
                                    p.percentuale_spese_DM2001 = 30
                                ElseIf calc >= 100000000000 Then
                                    p.percentuale_spese_DM2001 = 15
                                Else
                                    p.percentuale_spese_DM2001 = 15 + (15 * (100000000000 - CDbl(oncalc)) / 99950000000)
                                End If
                            Case Else
                                calc = oncalc
                                If calc <= 50000000 Then
                                    p.percentuale_spese_DM2001 = 30
                                ElseIf calc >= 100000000000 Then
                                    p.percentuale_spese_DM2001 = 15
                                Else
                                    p.percentuale_spese_DM2001 = 15 + (15 * (100000000000 - CDbl(oncalc)) / 99950000000)
                                End If
                        End Select

                        DrawRow(False, 1, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001: ", p.percentuale_spese_DM2001 & " % ", False)
                    Else
                        p.percentuale_spese_DM2001 = 0
                        DrawRow(False, 1, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001: ", "", False)
                    End If
                End If


        End Select

        If p.argomenti("MIS_SPESE_DOC").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_SPESE_DOC")
            DrawRow(False, 1, dove, "Rimborso delle spese e dei compensi accessori, come da documentazione allegata.", "", False)
        End If
        ' The fee is computed only when both the work amount and the work type are present;
        ' otherwise only the descriptive rows and the later taxes on a zero base are produced.
        If p.argomenti("MIS_IMPORTO_DELLE_OPERE").inserito And p.argomenti("MIS_TIPO_OPERE").inserito Then
            DrawRow(True, 1, dove, vbCrLf & "DETERMINAZIONE DELL'ONORARIO" & vbCrLf, "", False)
            ' This reads the same active parcel as p, so it picks up any linked amount set above.
            oncalc = l.parcelle(l.parcella_attiva).eImporto_delle_opere * 1936.27

            Dim calc As Decimal = oncalc
            Dim onorario As Decimal

            ' The fee is cumulative over brackets: 1.83965 % up to 5,000,000, 1.68635 % up to
            ' 20,000,000, 1.53304 % up to 50,000,000, 1.22643 % up to 100,000,000, 1.07313 % up to
            ' 5,000,000,000, and 0.89426 % above that. Each nested If adds the full lower bracket
            ' before the remainder.
            If calc >= 5000000 Then
                ' 91,982.5 is the first bracket in full: 5,000,000 × 1.83965 / 100.
                onorario = 91982.5
                If calc >= 20000000 Then
                    onorario = onorario + (20000000 - 5000000) * 1.68635 / 100
                    If calc >= 50000000 Then
                        onorario = onorario + (50000000 - 20000000) * 1.53304 / 100
                        If calc >= 100000000 Then
                            onorario = onorario + (100000000 - 50000000) * 1.22643 / 100
                            If calc >= 5000000000.0 Then
                                onorario = onorario + (5000000000.0 - 100000000.0) * 1.07313 / 100
                                onorario = onorario + (calc - 5000000000.0) * 0.89426 / 100
                            Else
                                onorario = onorario + (calc - 100000000) * 1.07313 / 100

                            End If
                        Else
                            onorario = onorario + (calc - 50000000) * 1.22643 / 100
                        End If
                    Else
                        onorario = onorario + (calc - 20000000) * 1.53304 / 100
                    End If
                Else
                    ' Example: calc = 10,000,000 gives 91,982.5 + 5,000,000 × 1.68635 / 100 =
                    ' 176,300, which is stored as about 91.05 after division by 1936.27.
                    onorario = onorario + (calc - 5000000) * 1.68635 / 100
                End If
            Else
                onorario = CDbl(calc) * 1.83965 / 100
            End If
            ' econtabilità is the only value the fee rows below print; those rows do not recompute
            ' anything.
            p.econtabilità = Euro(onorario / 1936.27)

            ' Each bracket that is fully passed prints its width followed by "+", and the bracket
            ' holding the end of the amount prints the remainder with the total fee. The euro
            ' thresholds are the scaled thresholds above divided by 1936.27.
            DrawRow(False, 1, dove, "Compenso riferito all'importo totale delle opere:", "", False)
            If p.eImporto_delle_opere > 0 Then
                If p.eImporto_delle_opere <= 2582.28 Then
                    DrawRow(False, 1, dove, "  € " & Format(p.eImporto_delle_opere, "#,##0.00") & " x 1,83965 % = ", "€ " & Format(p.econtabilità, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "  € 2.582,28 x 1.83965 % + ", "", False)
                End If
            End If
            If p.eImporto_delle_opere - 2582.28 > 0 Then
                If p.eImporto_delle_opere - 2582.28 <= 7746.85 Then
                    DrawRow(False, 1, dove, "  € " & Format(p.eImporto_delle_opere - 2582.28, "##,###,###.00") & " x 1,68635 % = ", "€ " & Format(p.econtabilità, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "  € 7.746,85 x 1,68635 % + ", "", False)
                End If
            End If
            If p.eImporto_delle_opere - 10329.14 > 0 Then
                If p.eImporto_delle_opere - 10329.14 <= 15493.71 Then
                    DrawRow(False, 1, dove, "  € " & Format(p.eImporto_delle_opere - 10329.14, "##,###,###.00") & " x 1,53304 % = ", "€ " & Format(p.econtabilità, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "  € 15.493,71 x 1,53304 % + ", "", False)
                End If
            End If
            If p.eImporto_delle_opere - 25822.84 > 0 Then
                If p.eImporto_delle_opere - 25822.84 <= 25822.84 Then
                    DrawRow(False, 1, dove, "  € " & Format(p.eImporto_delle_opere - 25822.84, "##,###,###.00") & " x 1,22643 % = ", "€ " & Format(p.econtabilità, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "  € 25.822,84 x 1,22643 % + ", "", False)
                End If
            End If
            If p.eImporto_delle_opere - 51645.69 > 0 Then
                If p.eImporto_delle_opere - 51645.69 <= 2530638.81 Then
                    DrawRow(False, 1, dove, "  € " & Format(p.eImporto_delle_opere - 51645.69, "##,###,###.00") & " x 1,07313 % = ", "€ " & Format(p.econtabilità, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "  € 2.530.638,81 x 1,07313 % + ", "", False)
                End If
            End If
            If p.eImporto_delle_opere > 2582284.5 Then
                DrawRow(False, 1, dove, "  € " & Format(p.eImporto_delle_opere - 2582284.5, "##,###,###.00") & " x 0,89426 % = ", "€ " & Format(p.econtabilità, "#,##0.00"), False)

            End If

            If p.argomenti("MIS_IMPORTO_PARZIALE").inserito Then
                DrawRow(False, 1, dove, "Totale onorario per questa fase/S.A.L.:", "", False)

                ' The partial share scales the whole bracketed fee. Example: a fee of 10,000 at 25
                ' % becomes 2,500, and that replaces econtabilità.
                DrawRow(False, 1, dove, "€ " & Format(p.econtabilità, "##,###,###.00") & " x " & p.perc_parz & " % = ", "€ " & Format(Euro((p.econtabilità * p.perc_parz / 100)), "#,###.00"), False)
                p.econtabilità = Euro((p.econtabilità * p.perc_parz / 100))
            End If
            ' From here eimponibile is the running base that the surcharge, the reduction and the
            ' expenses change in turn.
            p.eimponibile = p.econtabilità
            If p.argomenti("MIS_TIPO_OPERE").inserito And p.Tipo_di_intervento > 0 Then
                Select Case p.Tipo_di_intervento
                    Case 1
                        p.perc_magg_tipo_int = 20
                    Case 2
                        p.perc_magg_tipo_int = 10
                    Case 3
                        p.perc_magg_tipo_int = 40
                End Select
                ' The surcharge is applied to the fee after any partial share. Example: 2,500 with
                ' type 1 (20 %) adds 500, giving 3,000.
                calc = Euro(p.eimponibile * p.perc_magg_tipo_int / 100)
                DrawRow(False, 1, dove, "Maggiorazione per tipologia di intervento (+" & p.perc_magg_tipo_int & " % )", "", False)
                DrawRow(False, 1, dove, "€ " & Format(p.eimponibile, "#,##0.00") & " x " & p.perc_magg_tipo_int & " % =", "€ " & Format(calc, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", "€ " & Format(p.eimponibile + calc, "#,##0.00"), True)
                p.eimponibile = p.eimponibile + calc
            End If
            If p.argomenti("MIS_TIPO_OPERE").inserito And p.Classe_diversa_da_1a > 0 Then
                ' The 30 % class reduction comes after the surcharge, so it is taken from the
                ' raised amount: 3,000 becomes 2,100.
                calc = Euro(p.eimponibile * 30 / 100)
                DrawRow(False, 1, dove, "Riduzione del 30% per classe delle opere diversa dalla Ia", "", False)
                DrawRow(False, 5, dove, "€ " & Format(p.eimponibile, "#,##0.00") & " x 30 % =", Format(calc, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", "€ " & Format(p.eimponibile - calc, "#,##0.00"), True)
                p.eimponibile = p.eimponibile - calc

            End If
            ' eimponibile_senza_spese stores the fee after surcharge and reduction, before any
            ' expense line is added.
            p.eimponibile_senza_spese = p.eimponibile
            Select Case sotto_versione
                Case 2, 3
                    ' DM2001 expenses are added only for sotto_versione 2 or 3 and only on a
                    ' positive base, using the percentage computed earlier.
                    If p.argomenti("MIS_SPESE_DM2001").inserito Then

                        If p.eimponibile > 0 Then
                            DrawRow(False, 1, dove, "Spese e compensi accessori, a percentuale:", "", False)
                            calc = Euro(p.eimponibile * p.percentuale_spese_DM2001 / 100)
                            DrawRow(False, 1, dove, "€ " & Format(p.eimponibile, "#,##0.00") & " x " & p.percentuale_spese_DM2001 & " % = ", "€ " & Format(calc, "#,##0.00"), False)
                            DrawRow(False, 1, dove, "", "€ " & Format(p.eimponibile + calc, "#,##0.00"), True)
                            p.eimponibile = p.eimponibile + calc
                            p.spese_direzione_lavori = calc
                        End If
                    End If
            End Select
            ' When both DM2001 and L143 expenses are present, the L143 percentage applies to a
            ' base that already includes the DM2001 amount, and spese_direzione_lavori keeps only
            ' the L143 value.
            If p.argomenti("MIS_SPESE_L143").inserito Then
                If p.eimponibile > 0 Then
                    DrawRow(False, 1, dove, "Spese e compensi accessori, a percentuale:", "", False)
                    calc = Euro(p.eimponibile * p.percentuale_spese_L143 / 100)
                    DrawRow(False, 1, dove, "€ " & Format(p.eimponibile, "#,##0.00") & " x " & p.percentuale_spese_L143 & " % = ", "€ " & Format(calc, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", "€ " & Format(p.eimponibile + calc, "#,##0.00"), True)
                    p.eimponibile = p.eimponibile + calc
                    p.spese_direzione_lavori = calc
                End If
            End If

            ' Documented expenses are added as a fixed amount with no percentage; the earlier
            ' check rules out having them together with L143.
            If p.argomenti("MIS_SPESE_DOC").inserito Then
                DrawRow(False, 1, dove, "Spese e compensi accessori, come da documentazione allegata:", "", False)
                DrawRow(False, 1, dove, "€ " & Format(p.eSpese_documentate, "#,##0.00") & " = ", "€ " & Format(p.eSpese_documentate, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", "€ " & Format(p.eimponibile + p.eSpese_documentate, "#,##0.00"), True)
                p.eimponibile = p.eimponibile + p.eSpese_documentate
                p.spese_direzione_lavori = p.eSpese_documentate
            End If

        End If
        ' eimponibile_per_ra and etotale both start from the taxable amount including expenses;
        ' only the 4 % contribution later raises the withholding base.
        p.eimponibile_per_ra = p.eimponibile
        p.etotale = p.eimponibile

        ' ev_riporto carries the running total to the document. It is updated after the 4 %
        ' contribution, INARCASSA, VAT and withholding.
        ev_riporto = p.eimponibile

        If p.argomenti("MIS_4").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_4")
            DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "", False)

            If p.etotale > 0 Then
                ' Example: a total of 1,000 gives ec4 = 40, and the total becomes 1,040. The
                ' withholding base follows this value.
                p.ec4 = Euro(p.etotale * 0.04)
                DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x 4 % = ", Format(p.ec4, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", Format(p.etotale + p.ec4, "#,##0.00"), True)

                p.etotale = p.etotale + p.ec4
                p.eimponibile_per_ra = p.etotale
                ev_riporto = p.etotale
            End If
        Else
            p.ec4 = 0
        End If
        If p.argomenti("MIS_INARCASSA").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_INARCASSA")
            DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "", False)
            If p.etotale > 0 Then
                ' INARCASSA is 4 % of the running total, so it includes any MIS_4 contribution:
                ' 1,040 gives 41.60.
                p.einarcassa = Euro(p.etotale * 0.04)
                DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x 4 % = ", Format(p.einarcassa, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", Format(p.etotale + p.einarcassa, "#,##0.00"), True)
                p.etotale = p.etotale + p.einarcassa
                ev_riporto = p.etotale
            End If
        Else
            p.einarcassa = 0
        End If
        If p.argomenti("MIS_IVA").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_IVA")
            ' perc_iva is held as a fraction; it is multiplied by 100 and shown as two digits in
            ' the caption.
            DrawRow(False, 0, dove, "I.V.A. al " & Format(perc_iva * 100, "00") & "%:", "", False)
            If p.etotale > 0 Then
                p.eiva = Euro(p.etotale * perc_iva)
                DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x " & Format(perc_iva * 100, "00") & " % = ", Format(p.eiva, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", Format(p.etotale + p.eiva, "#,##0.00"), True)
                p.etotale = p.etotale + p.eiva
                ev_riporto = p.etotale
            End If
        Else
            p.eiva = 0
        End If
        If p.argomenti("MIS_RITENUTA").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "MIS_RITENUTA")
            DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "", False)
            If p.etotale > 0 Then
                ' The withholding is taken on eimponibile_per_ra, not on the running total, so
                ' INARCASSA and VAT are excluded. Example: a base of 1,040 gives 208 to deduct.
                p.eritenuta = Euro(p.eimponibile_per_ra * 0.2)
                DrawRow(False, 5, dove, "€ " & Format(p.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(p.eritenuta, "#,##0.00"), False)
                DrawRow(False, 1, dove, "", Format(p.etotale - p.eritenuta, "#,##0.00"), True)
                p.etotale = p.etotale - p.eritenuta
                ev_riporto = p.etotale
            End If
        Else
            p.eritenuta = 0
        End If
        DrawRow(False, 1, dove, vbCrLf, "", False)

        ' Each missing required input adds a bold note and increases the module-level problemi
        ' counter by one.
        If Not p.argomenti("MIS_IMPORTO_DELLE_OPERE").inserito Then
            DrawRow(True, 0, dove, "NB: Inserite l'importo delle opere.", "", False)
            problemi = problemi + 1
        End If

        If Not p.argomenti("MIS_TIPO_OPERE").inserito Then
            DrawRow(True, 0, dove, "NB: Inserite il tipo delle opere.", "", False)
            problemi = problemi + 1
        End If

        ' With sotto_versione 2 or 3, DM2001 also counts as an expense choice. Other versions
        ' accept only documented or L143 expenses.
        Select Case sotto_versione
            Case 2, 3
                If (Not p.argomenti("MIS_SPESE_DOC").inserito) And (Not p.argomenti("MIS_SPESE_DM2001").inserito) And (Not p.argomenti("MIS_SPESE_L143").inserito) Then
                    DrawRow(True, 0, dove, "NB: Inserite le spese.", "", False)
                    problemi = problemi + 1
                End If
            Case Else
                If (Not p.argomenti("MIS_SPESE_DOC").inserito) And (Not p.argomenti("MIS_SPESE_L143").inserito) Then
                    DrawRow(True, 0, dove, "NB: Inserite le spese.", "", False)
                    problemi = problemi + 1
                End If
        End Select

        ' Only the parcel document is closed here.
        If dove = TIPO_DOCUMENTO.T_PARCELLA Then CloseDoc(dove)
        ' This clears only the local reference; the parcel object stays in l.parcelle with all the
        ' amounts written above.
        p = Nothing


    End Sub
End Module
