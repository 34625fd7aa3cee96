' Builds the fee statement for safety-on-site services of the active parcel of a clsLavoro,
' drawing each row with DrawRow and each argument's handle with DrawHandle, and storing the
' computed amounts back on that parcel. A single routine walks the parcel's arguments in a fixed
' order: descriptions, amount of works, partial share, class and category, phases, increments,
' risk surcharges and expense method, then the per-phase fees, expenses, contributions, VAT and
' withholding. Each stage reads totals that the stage before it left on the parcel, and the
' module-level ev_riporto follows the latest running total. With dove = 1 the routine opens and
' closes the document itself; with dove = 2 it draws into the frmPrint document. Three conflicting
' inputs stop the run after a message box and a macro that removes the offending argument.
Imports Microsoft.VisualBasic.ControlChars
Partial Module modTExec

    ''' <summary>
    ''' dove is compared only with 1 and 2, both here and further down. All amounts are read from
    ''' and written to l.parcelle(l.parcella_attiva). The job-level amount l.eImporto_delle_opere is
    ''' used in two places: for the linked share and for the expense percentage.
    ''' </summary>
    Public Sub T_Aggiorna_parcella_494(ByVal dove As Object, ByVal l As clsLavoro, ByVal num_parcella As Integer)
        'dove = 1 -> aggiorna il foglio attivo quando viene caricato il lavoro o al termine della scelta del termine di valutazione del bene
        'dove = 2 -> aggiorna il frmPrint quando viene aperto o viene scelto il termine di valutazione del bene'

        Dim Foglio As Object = frmTarifa.c1p.Document
        Dim b, e, f, g, h As Decimal
        Dim ri_parz, ri_tot As Decimal
        Dim incremento_classe_e_categoria, incremento_all_80_percento, percentuale_maggiorazioni As Double
        Dim perc As Double
        ' Only dove = 1 opens a document here. For that target, the CloseDoc calls at the early
        ' exits and at the end close it again. For dove = 2 the frmPrint document is drawn into
        ' and is not closed at the end.
        Select Case dove
            Case 1
                OpenDoc(dove, False)
            Case 2
                Foglio = frmPrint.c1p.Document
        End Select

        'Intestazione
        If l.parcelle(1).argomenti("OPE_OGGETTO").inserito = True Then Scrivi_intestazione(dove, l)

        ' Everything below works on the active parcel. Parcel 1 is consulted only for its
        ' OPE_OGGETTO flag, which also controls the header above and the linked-amount branch
        ' below.
        With l.parcelle(l.parcella_attiva)
            ' The surcharge flag and the carried total are cleared at the start of each pass so
            ' that a redraw starts fresh. The surcharge section sets the flag again only when its
            ' sum is positive, and later stages update ev_riporto.
            .esistono_maggiorazioni = False
            ev_riporto = 0
            'Elaborazioni parcella ###############################################################################################
            If .argomenti("SIC_OGGETTO").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_OGGETTO")
                DrawRow(False, 1, dove, "Oggetto della prestazione: " & NewLine & .oggetto & NewLine & NewLine, "", False)
            End If
            If .argomenti("SIC_RIFERIMENTI").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_RIFERIMENTI")
                DrawRow(False, 1, dove, "Descrizione della prestazione: " & NewLine & .Riferimenti & NewLine & NewLine, "", False)
            End If
            If .argomenti("SIC_IMPORTO_DELLE_OPERE").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_IMPORTO_DELLE_OPERE")
                ' When parcel 1 carries OPE_OGGETTO and a positive linked percentage, the parcel's
                ' amount is recomputed from the job total on every pass, replacing any stored
                ' value. For example, 500,000 at 40 % gives 200,000. Otherwise the parcel's own
                ' amount is printed unchanged.
                If l.parcelle(1).argomenti("OPE_OGGETTO").inserito = True And .Percentuale_Importo_Linkato > 0 Then
                    .eImporto_delle_opere = Euro(l.eImporto_delle_opere * .Percentuale_Importo_Linkato / 100)
                    ' Only the wording changes between the two branches. Percentages from 80 up to
                    ' but not including 90 take the elided article "all'", and every other value
                    ' takes "al".
                    If .percentuale_importo_linkato >= 80 And .percentuale_importo_linkato < 90 Then
                        DrawRow(False, 1, dove, "Importo delle opere riferibili a questa prestazione," & NewLine & " pari all'" & Euro(.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(.eImporto_delle_opere, "#,##0.00"), False)
                    Else
                        DrawRow(False, 1, dove, "Importo delle opere riferibili a questa prestazione," & NewLine & " pari al " & Euro(.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(.eImporto_delle_opere, "#,##0.00"), False)
                    End If
                Else
                    DrawRow(False, 1, dove, "Importo complessivo dell'opera: ", Format(.eImporto_delle_opere, "#,##0.00"), False)
                End If
            End If
            ' 100 means the whole amount. It stays at 100 when no partial amount is given or when
            ' the total is zero, which also avoids dividing by zero on the next line.
            .perc_parz = 100
            If .argomenti("SIC_IMPORTO_PARZIALE").inserito = True Then

                ' The partial amount is turned into a share of the parcel total. For example, a
                ' partial of 30,000 on a total of 120,000 gives perc_parz = 25. That share later
                ' scales every phase fee and every minimum.
                If .eImporto_delle_opere <> 0 Then .perc_parz = Euro(.eImporto_parziale / .eImporto_delle_opere * 100)
                ' A share above 100 is refused. The message is shown, the sheet is closed only for
                ' dove = 1, a macro removes SIC_IMPORTO_PARZIALE, and the routine ends without
                ' computing fees, so no totals on the parcel are updated on this pass.
                If .perc_parz > 100 Then
                    frmMsg.Label1.Text = "L'importo parziale delle opere non può superare il totale."
                    frmMsg.ShowDialog()
                    If dove = 1 Then CloseDoc(dove)
                    Esegui_macro("togli argomento " & QUOTE & "SIC_IMPORTO_PARZIALE" & QUOTE & " ")
                    Exit Sub
                Else
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_IMPORTO_PARZIALE")
                End If
                ' motivo_importo_parziale only selects the caption. The amount printed is the same
                ' in every case, and a value outside 0–2 prints no row at all.
                Select Case .motivo_importo_parziale
                    Case 0
                        DrawRow(False, 1, dove, "Importo delle opere relative allo Stato di Avanzamento dei Lavori", Format(.eImporto_parziale, "#,##0.00"), False)
                    Case 1
                        DrawRow(False, 1, dove, "Importo delle opere progettate e non eseguite (rif art. 22 Legge 143/49)", Format(.eImporto_parziale, "#,##0.00"), False)
                    Case 2
                        DrawRow(False, 1, dove, "Importo delle opere relative a questa fase", Format(.eImporto_parziale, "#,##0.00"), False)
                End Select
            End If
            e = .eImporto_delle_opere
            If .argomenti("SIC_IMPORTO_PARZIALE").inserito = True Then e = .eImporto_parziale

            DrawRow(False, 1, dove, vbCrLf, "", False)
            If .argomenti("SIC_CLASSE_E_CATEGORIA").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_CLASSE_E_CATEGORIA")
                DrawRow(False, 0, dove, "Classe e categoria delle opere: " & Substr("(*)", "", .Descrizione_classe_categoria), "", False)
                ' Class-and-category codes 0 to 26 are grouped into colonna_B values 0 to 12. For
                ' example, codes 8, 9 and 10 all give 5. Any other code leaves colonna_B as it
                ' was, and this routine does not read colonna_B again.
                Select Case .Classe_categoria

                    Case 0
                        l.parcelle(l.parcella_attiva).colonna_B = 0


                    Case 1, 2, 3, 4
                        l.parcelle(l.parcella_attiva).colonna_B = 1

                    Case 5
                        l.parcelle(l.parcella_attiva).colonna_B = 2

                    Case 6
                        l.parcelle(l.parcella_attiva).colonna_B = 3


                    Case 7
                        l.parcelle(l.parcella_attiva).colonna_B = 4

                    Case 8, 9, 10
                        l.parcelle(l.parcella_attiva).colonna_B = 5

                    Case 11, 12, 13
                        l.parcelle(l.parcella_attiva).colonna_B = 6

                    Case 14, 15, 16
                        l.parcelle(l.parcella_attiva).colonna_B = 7

                    Case 17
                        l.parcelle(l.parcella_attiva).colonna_B = 8

                    Case 18, 19
                        l.parcelle(l.parcella_attiva).colonna_B = 9

                    Case 20, 21, 22
                        l.parcelle(l.parcella_attiva).colonna_B = 10

                    Case 23
                        l.parcelle(l.parcella_attiva).colonna_B = 11

                    Case 24, 25, 26
                        l.parcelle(l.parcella_attiva).colonna_B = 12

                End Select
            End If
            ' The base percentage needs both the amount and the class. If either argument is
            ' missing, perc stays 0. The fee block below is then skipped anyway, because it checks
            ' the same two arguments.
            If .argomenti("SIC_IMPORTO_DELLE_OPERE").inserito = True And .argomenti("SIC_CLASSE_E_CATEGORIA").inserito = True Then
                perc = Calcola_percentuale(.eImporto_delle_opere, .Classe_categoria)
                .Percentuale = perc
                DrawRow(False, 7, dove, "Percentuale relativa alla prestazione completa, vedi tab.A del DM 4.04.2001: ", perc, False)
                DrawRow(False, 0, dove, " ", "", False)
            End If

            If .argomenti("SIC_FASI").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_FASI")
                ' The phase count is rebuilt from the five Fasi flags on each pass. It later
                ' decides whether the increments are allowed, whether the fee block runs, and
                ' whether a "Totale" row is printed.
                .num_fasi_494 = 0
                Dim percentuale As Double = 0
                ' Each ticked phase prints its rate from column 0 of B2. The fee block further
                ' down uses its own fixed factors (0.02, 0.0325, 0.0175, 0.15, 0.25), not these
                ' printed values.
                DrawRow(False, 1, dove, "Aliquote per le fasi della prestazione in materia di sicurezza nei cantieri, vedi tab. B2 del DM 4.04.2001: ", 0, False)
                If .Fasi_1 = 1 Then
                    DrawRow(False, 4, dove, "1) Prime indicazioni e prescrizioni", B2(1, 0), False)
                    percentuale = percentuale + B2(1, 0)
                    .num_fasi_494 = .num_fasi_494 + 1
                End If
                If .Fasi_2 = 1 Then
                    DrawRow(False, 4, dove, "2) Responsabile dei lavori in fase di progetto", B2(2, 0), False)
                    percentuale = percentuale + B2(2, 0)
                    .num_fasi_494 = .num_fasi_494 + 1
                End If
                If .Fasi_3 = 1 Then
                    DrawRow(False, 4, dove, "3) Responsabile dei lavori in fase di esecuzione", B2(3, 0), False)
                    percentuale = percentuale + B2(3, 0)
                    .num_fasi_494 = .num_fasi_494 + 1
                End If
                If .Fasi_4 = 1 Then
                    DrawRow(False, 4, dove, "4) Coordinatore per la progettazione", B2(4, 0), False)
                    percentuale = percentuale + B2(4, 0)
                    .num_fasi_494 = .num_fasi_494 + 1
                End If
                If .Fasi_5 = 1 Then
                    DrawRow(False, 4, dove, "5) Coordinatore per l'esecuzione", B2(5, 0), False)
                    percentuale = percentuale + B2(5, 0)
                    .num_fasi_494 = .num_fasi_494 + 1
                End If
            End If


            ' incremento
            If .argomenti("SIC_INCREMENTI").inserito = True Then
                ' Increments are accepted only if the execution coordinator phase is selected
                ' (num_fasi_494 = 5 implies Fasi_5 = 1), or if the design coordinator phase is
                ' selected together with Magg_1. In any other case the routine shows a message,
                ' closes the document, removes SIC_INCREMENTI through the macro and exits.
                If .num_fasi_494 = 5 Or (.Fasi_5 = 1) Or (.Fasi_4 = 1 And .Magg_1 = 1) Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_INCREMENTI")

                    DrawRow(False, 1, dove, "Incrementi percentuali per le prestazioni in materia di sicurezza nei cantieri, vedi tab.B2 del DM 4.04.2001: ", 0, False)
                    ' Each increment row is printed only when its flag is set and the phase it
                    ' applies to is selected. The printed rates come from row 5 of B2.
                    If .Magg_1 = 1 Then
                        If .num_fasi_494 = 5 Or (.Fasi_4 = 1) Or .Fasi_5 = 1 Then
                            DrawRow(False, 3, dove, "1) Incremento per edifici soggetti a vincolo (applicabile solo alle prestazioni dei coordinatori)", B2(5, 1), False)
                        End If
                    End If
                    If .Magg_2 = 1 Then
                        If .num_fasi_494 = 5 Or (.Fasi_5 = 1) Then
                            DrawRow(False, 3, dove, "2) Incremento per adeguamento del piano e del fascicolo (applicabile solo alle prestazioni del coordinatore per l'esecuzione), art. 5/1/b", B2(5, 2), False)
                        End If
                    End If
                    If .Magg_3 = 1 Then
                        If .num_fasi_494 = 5 Or (.Fasi_5 = 1) Then
                            DrawRow(False, 3, dove, "3) Incremento per coordinamento ed organizzazione attività ed informazione (applicabile solo alle prestazioni del coordinatore per l'esecuzione), art. 5/1/c", B2(5, 3), False)
                        End If
                    End If
                    ' The fee uses fixed figures here. The execution coordinator gets 15 for
                    ' Magg_1, 25 for Magg_2 and 15 for Magg_3, so all three give 55. The design
                    ' coordinator gets only 15, and only for Magg_1. Both values stay 0 when
                    ' SIC_INCREMENTI is absent, because locals start at zero.
                    incremento_classe_e_categoria = 0
                    incremento_all_80_percento = 0
                    If (.num_fasi_494 = 5 Or .Fasi_5 = 1) And .Magg_1 = 1 Then incremento_classe_e_categoria = incremento_classe_e_categoria + 15
                    If (.num_fasi_494 = 5 Or .Fasi_5 = 1) And .Magg_2 = 1 Then incremento_classe_e_categoria = incremento_classe_e_categoria + 25
                    If (.num_fasi_494 = 5 Or .Fasi_5 = 1) And .Magg_3 = 1 Then incremento_classe_e_categoria = incremento_classe_e_categoria + 15
                    ' This is a plain assignment rather than an accumulation, because only one
                    ' increment can apply to the design coordinator.
                    If (.num_fasi_494 = 5 Or .Fasi_4 = 1) And .Magg_1 = 1 Then incremento_all_80_percento = 15

                Else
                    frmMsg.Label1.Text = "Gli incrementi non sono applicabili perchè non sono state specificate le necessarie prestazioni dei coordinatori"
                    frmMsg.ShowDialog()
                    CloseDoc(dove)
                    Esegui_macro("togli argomento " & QUOTE & "SIC_INCREMENTI" & QUOTE & " ")
                    Exit Sub
                End If
            End If

            ' maggiorazioni
            If .argomenti("SIC_MAGGIORAZIONI").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_MAGGIORAZIONI")
                ' The surcharge percentage is the plain sum of the B2 row-5 rates, columns 4 to
                ' 13, for each ticked risk. Later it multiplies every phase fee as (100 + sum) /
                ' 100. Without SIC_MAGGIORAZIONI it stays 0.
                percentuale_maggiorazioni = 0
                DrawRow(False, 1, dove, "Maggiorazioni per fattori di rischio, vedi tab.B2 del DM 4.04.2001: ", 0, False)
                If .Magg_4 = 1 Then
                    DrawRow(False, 3, dove, "4) Maggiorazione per lavori che comportano rischi di seppellimento  o sprofondamento, di caduta dall'alto se aggravati dalla natura dell'attività e dei procedimenti o dalle condizioni ambientali in essere", B2(5, 4), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 4)
                End If
                If .Magg_5 = 1 Then
                    DrawRow(False, 3, dove, "5) Maggiorazione per lavori che espongono i lavoratori a sostanze chimiche o biologiche con particolari rischi per la sicurezza, e che richiedano specifiche misure ed interventi dei coordinatori", B2(5, 5), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 5)
                End If
                If .Magg_6 = 1 Then
                    DrawRow(False, 3, dove, "6) Maggiorazione per lavori in presenza di radiazioni ionizzanti che esigono designazione di zone controllate o sorvegliate e che richiedono specifiche misure o interventi dei coordinatori", B2(5, 6), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 6)
                End If
                If .Magg_7 = 1 Then
                    DrawRow(False, 3, dove, "7) Maggiorazione per lavori in prossimità di linee elettriche a conduttori nudi in tensione", B2(5, 7), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 7)
                End If
                If .Magg_8 = 1 Then
                    DrawRow(False, 3, dove, "8) Maggiorazione per lavori che espongono al rischio di annegamento ", B2(5, 8), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 8)
                End If
                If .Magg_9 = 1 Then
                    DrawRow(False, 3, dove, "9) Maggiorazione per lavori sotterranei", B2(5, 9), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 9)
                End If
                If .Magg_10 = 1 Then
                    DrawRow(False, 3, dove, "10) Maggiorazione per lavori subacquei", B2(5, 10), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 10)
                End If
                If .Magg_11 = 1 Then
                    DrawRow(False, 3, dove, "11) Maggiorazione per lavori in cassoni", B2(5, 11), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 11)
                End If
                If .Magg_12 = 1 Then
                    DrawRow(False, 3, dove, "12) Maggiorazione per lavori comportanti l'impiego di esplosivi", B2(5, 12), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 12)
                End If
                If .Magg_13 = 1 Then
                    DrawRow(False, 3, dove, "13) Maggiorazione per lavori di montaggio/smontaggio di elementi prefabbricati pesanti", B2(5, 13), False)
                    percentuale_maggiorazioni = percentuale_maggiorazioni + B2(5, 13)
                End If
                ' The flag is raised only when the ticked surcharges add up to more than zero.
                ' Ticking risks whose rates are all zero therefore leaves it False.
                If percentuale_maggiorazioni > 0 Then .esistono_maggiorazioni = True


            End If

            'spese DM 2001

            If .argomenti("SIC_SPESE_DM2001").inserito = True And .argomenti("SIC_SPESE_DOC").inserito = True Then
                ' Expenses can be charged either as a percentage or as documented amounts, not
                ' both. When both are present, SIC_SPESE_DOC is the one removed, and the routine
                ' stops before any fee is computed.
                frmMsg.Label1.Text = "Impossibile esporre spese sia documentate che a percentuale"
                frmMsg.ShowDialog()
                CloseDoc(dove)
                Esegui_macro("togli argomento " & QUOTE & "SIC_SPESE_DOC" & QUOTE & " ")
                Exit Sub

            End If
            DrawRow(False, 1, dove, vbCrLf, "", False)

            If .argomenti("SIC_SPESE_DM2001").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_SPESE_DM2001")
                If .argomenti("SIC_IMPORTO_DELLE_OPERE").inserito = True Then
                    ' The expense percentage is based on the whole job amount, not on this
                    ' parcel's amount, after scaling it by 1936.27. It is only recomputed when
                    ' SIC_IMPORTO_DELLE_OPERE is present; otherwise the stored percentage is
                    ' reused.
                    b = l.eImporto_delle_opere * 1936.27       'in lire
                    ' Sub-versions 2 and 3 test for zero first. A zero amount therefore goes
                    ' through the formula, which gives 15 + 15 × 100,000,000,000 / 99,950,000,000
                    ' ≈ 30.0075, instead of the flat 30. All other sub-versions send zero to the
                    ' "<= 50,000,000" case, which gives 30.
                    Select Case sotto_versione
                        Case 2, 3
                            Select Case b
                                Case 0
                                    .percentuale_spese_DM2001 = 15 + 15 * (100000000000.0 - b) / 99950000000.0
                                Case Is <= 50000000
                                    .percentuale_spese_DM2001 = 30
                                Case Is >= 100000000000
                                    .percentuale_spese_DM2001 = 15
                                Case Else
                                    ' Between the two bounds the percentage falls linearly from 30
                                    ' to 15. For example, a job of 100,000 becomes b = 193,627,000
                                    ' and gives 15 + 15 × 99,806,373,000 / 99,950,000,000 ≈
                                    ' 29.9784.
                                    .percentuale_spese_DM2001 = 15 + 15 * (100000000000.0 - b) / 99950000000.0

                            End Select
                        Case Else
                            Select Case b
                                'con la nuova tariffa
                                Case Is <= 50000000
                                    .percentuale_spese_DM2001 = 30
                                Case Is >= 100000000000
                                    .percentuale_spese_DM2001 = 15
                                Case Else
                                    .percentuale_spese_DM2001 = 15 + 15 * (100000000000.0 - b) / 99950000000.0
                            End Select

                    End Select
                    ' The percentage is passed through Quattro before it is printed and stored.
                    ' The stored value is what multiplies the fee in the expenses step below.
                    .percentuale_spese_DM2001 = Quattro(.percentuale_spese_DM2001)
                    DrawRow(False, 2, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001: ", .percentuale_spese_DM2001, False)
                    .percentuale_spese_DM2001 = .percentuale_spese_DM2001
                End If
            End If

            If .argomenti("SIC_SPESE_DOC").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_SPESE_DOC")
                DrawRow(False, 0, dove, "Rimborso delle spese e dei compensi accessori, come da documentazione allegata.", "", False)
            End If

            ' Fees are computed only when the amount, the class and at least one phase are all
            ' present. In that case eimponibile is reset to zero and rebuilt phase by phase;
            ' otherwise its stored value carries on into the expenses and balance.
            If .argomenti("SIC_IMPORTO_DELLE_OPERE").inserito = True And .argomenti("SIC_CLASSE_E_CATEGORIA").inserito = True And .num_fasi_494 > 0 Then

                DrawRow(False, 0, dove, vbCrLf & "DETERMINAZIONE DELL'ONORARIO" & vbCrLf, "", False)
                ' g is the base fee on the full parcel amount. For example, 2,000,000 × 1.2 % =
                ' 24,000. Any partial share is applied later through perc_parz, not through a
                ' smaller amount here.
                g = Euro(.eImporto_delle_opere * perc / 100)
                .Percentuale = perc
                .eimponibile = 0
                If .Fasi_1 = 1 Then
                    ' ri_parz is the full-share fee including surcharges, and it is used only to
                    ' compare against the minimum. ri_tot applies the partial share on top. For
                    ' example, with g = 24,000 and no surcharges, ri_parz is 480, and with
                    ' perc_parz = 50, ri_tot is 240.
                    ri_parz = Euro(g * 0.02 * (100 + percentuale_maggiorazioni) / 100)
                    ri_tot = Euro(g * 0.02 * (100 + percentuale_maggiorazioni) / 100 * .perc_parz / 100)
                    DrawRow(False, 0, dove, "Prime indicazioni e prescrizioni:", "", False)
                    ' The comparison uses the unrounded threshold. A fee of exactly 206.58 is
                    ' therefore not above it and falls back to the minimum. The printed formula
                    ' only mirrors the factors used; the percentages shown with "+" are applied as
                    ' multipliers.
                    If ri_parz > 206.5827596357946 Then
                        If percentuale_maggiorazioni = 0 Then
                            If .perc_parz = 100 Then
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,02 =", Format(ri_tot, "#,##0.00"), False)
                            Else
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,02 x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                            End If
                        Else
                            If .perc_parz = 100 Then
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,02 + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                            Else
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,02 + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                            End If
                        End If
                    Else
                        ' Below the threshold the fixed minimum replaces the fee. The minimum is
                        ' still scaled by the partial share; for example, 206.58 × 25 % = 51.65
                        ' before Euro.
                        ri_tot = Euro(206.58 * .perc_parz / 100)
                        If .perc_parz = 100 Then
                            DrawRow(False, 1, dove, "Importo minimo € 206,58 =", "206,58", False)
                        Else
                            DrawRow(False, 1, dove, "Importo minimo € 206,58 x " & .perc_parz & " % =", Format(Euro(206.58 * .perc_parz / 100), "#,##0.00"), False)
                        End If
                    End If
                    ' Phase 1 is the first phase added, so it assigns rather than adds. The later
                    ' phases accumulate onto this value.
                    .eimponibile = ri_tot

                End If

                If .Fasi_2 = 1 Then
                    ' Phase 2 follows the same pattern as phase 1, with factor 0.0325 and a
                    ' minimum of 258.23. For example, g = 24,000 gives 780, which is above the
                    ' minimum.
                    ri_parz = Euro(g * 0.0325 * (100 + percentuale_maggiorazioni) / 100)
                    ri_tot = Euro(g * 0.0325 * (100 + percentuale_maggiorazioni) / 100 * .perc_parz / 100)
                    DrawRow(False, 0, dove, "Responsabile dei lavori in fase di progetto:", "", False)
                    If ri_parz > 258.2284495447432 Then
                        If percentuale_maggiorazioni = 0 Then
                            If .perc_parz = 100 Then
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0325 =", Format(ri_tot, "#,##0.00"), False)
                            Else
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0325 x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                            End If
                        Else
                            If .perc_parz = 100 Then
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0325 + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                            Else
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0325 + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                            End If
                        End If
                    Else
                        ri_tot = Euro(258.23 * .perc_parz / 100)
                        If .perc_parz = 100 Then
                            DrawRow(False, 1, dove, "Importo minimo € 258,23 =", "258,23", False)
                        Else
                            DrawRow(False, 1, dove, "Importo minimo € 258,23 x " & .perc_parz & " % =", Format(Euro(258.23 * .perc_parz / 100), "#,##0.00"), False)
                        End If
                    End If
                    .eimponibile = .eimponibile + ri_tot
                End If
                If .Fasi_3 = 1 Then
                    ' Phase 3 uses factor 0.0175 and the same 258.23 minimum as phase 2. For
                    ' example, g = 24,000 gives 420, which is also above it.
                    ri_parz = Euro(g * 0.0175 * (100 + percentuale_maggiorazioni) / 100)
                    ri_tot = Euro(g * 0.0175 * (100 + percentuale_maggiorazioni) / 100 * .perc_parz / 100)
                    DrawRow(False, 0, dove, "Responsabile dei lavori in fase di esecuzione:", "", False)
                    If ri_parz > 258.2284495447432 Then
                        If percentuale_maggiorazioni = 0 Then
                            If .perc_parz = 100 Then
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0175 =", Format(ri_tot, "#,##0.00"), False)
                            Else
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0175 x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                            End If
                        Else
                            If .perc_parz = 100 Then
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0175 + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                            Else
                                DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,0175 + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                            End If
                        End If


                    Else
                        ri_tot = Euro(258.23 * .perc_parz / 100)
                        If .perc_parz = 100 Then
                            DrawRow(False, 1, dove, "Importo minimo € 258,23 =", "258,23", False)
                        Else
                            DrawRow(False, 1, dove, "Importo minimo € 258,23 x " & .perc_parz & " % =", Format(Euro(258.23 * .perc_parz / 100), "#,##0.00"), False)
                        End If

                    End If

                    .eimponibile = .eimponibile + ri_tot
                End If

                If .Fasi_4 = 1 Then
                    ' The design coordinator fee applies its increment and the surcharges one
                    ' after the other. For example, g = 24,000 × 0.15 = 3,600; with the 15
                    ' increment that becomes 4,140, and with 10 % surcharges 4,554, all before the
                    ' partial share.
                    ri_parz = Euro(g * 0.15 * (100 + incremento_all_80_percento) / 100 * (100 + percentuale_maggiorazioni) / 100)
                    ri_tot = Euro(g * 0.15 * (100 + incremento_all_80_percento) / 100 * (100 + percentuale_maggiorazioni) / 100 * .perc_parz / 100)
                    DrawRow(False, 0, dove, "Coordinatore per la progettazione:", "", False)
                    If ri_parz > 774.6853486342297 Then
                        If incremento_all_80_percento = 0 Then
                            If percentuale_maggiorazioni = 0 Then
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            Else
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "(€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "(€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            End If
                        Else
                            If percentuale_maggiorazioni = 0 Then
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 + " & incremento_all_80_percento & " % =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 + " & incremento_all_80_percento & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            Else
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 + " & incremento_all_80_percento & " % + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,15 + " & incremento_all_80_percento & " % + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            End If
                        End If
                    Else
                        ri_tot = Euro(774.69 * .perc_parz / 100)
                        If .perc_parz = 100 Then
                            DrawRow(False, 1, dove, "Importo minimo € 774,69 =", "774,69", False)
                        Else
                            DrawRow(False, 1, dove, "Importo minimo € 774,69 x " & .perc_parz & " % =", Format(Euro(774.69 * .perc_parz / 100), "#,##0.00"), False)
                        End If
                    End If
                    .eimponibile = .eimponibile + ri_tot

                End If
                If .Fasi_5 = 1 Then
                    ' The execution coordinator fee uses the summed increment. For example, g =
                    ' 24,000 × 0.25 = 6,000; with increments of 40 that becomes 8,400, with 10 %
                    ' surcharges 9,240, and with a 50 % partial share ri_tot = 4,620.
                    ri_parz = Euro(g * 0.25 * (100 + incremento_classe_e_categoria) / 100 * (100 + percentuale_maggiorazioni) / 100)
                    ri_tot = Euro(g * 0.25 * (100 + incremento_classe_e_categoria) / 100 * (100 + percentuale_maggiorazioni) / 100 * .perc_parz / 100)
                    DrawRow(False, 0, dove, "Coordinatore per l'esecuzione:", "", False)
                    ' The minimum of 1,291.14 is checked against the full-share value. A partial
                    ' share can therefore bring ri_tot below 1,291.14 without switching to the
                    ' minimum branch.
                    If ri_parz > 1291.1422477237163 Then

                        If incremento_classe_e_categoria = 0 Then
                            If percentuale_maggiorazioni = 0 Then
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            Else
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "(€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "(€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            End If
                        Else
                            If percentuale_maggiorazioni = 0 Then
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 + " & incremento_classe_e_categoria & " % =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 + " & incremento_classe_e_categoria & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If
                            Else
                                If .perc_parz = 100 Then
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 + " & incremento_classe_e_categoria & " % + " & percentuale_maggiorazioni & " % =", Format(ri_tot, "#,##0.00"), False)
                                Else
                                    DrawRow(False, 1, dove, "€ " & Format(.eImporto_delle_opere, "#,##0.00") & " x " & Format(perc, "#,##0.0000") & " % x 0,25 + " & incremento_classe_e_categoria & " % + " & percentuale_maggiorazioni & " % x " & .perc_parz & " % =", Format(ri_tot, "#,##0.00"), False)
                                End If

                            End If
                        End If
                    Else
                        ri_tot = Euro(1291.14 * .perc_parz / 100)
                        If .perc_parz = 100 Then
                            DrawRow(False, 1, dove, "Importo minimo € 1.291,14 =", "1.291,14", False)
                        Else
                            DrawRow(False, 1, dove, "Importo minimo € 1.291,14 x " & .perc_parz & " % =", Format(Euro(1291.14 * .perc_parz / 100), "#,##0.00"), False)
                        End If
                    End If
                    .eimponibile = .eimponibile + ri_tot
                End If

                ' A subtotal row is drawn only when more than one phase was added. With a single
                ' phase, the phase row already shows the total.
                If .num_fasi_494 > 1 Then DrawRow(False, 1, dove, "Totale:", Format(.eimponibile, "#,##0.00"), True)
            End If  'Classe e categoria


            ' From here eimponibile is the fee before expenses. eOnorario_base keeps that figure,
            ' while eimponibile grows as each expense and contribution stage below is added.
            f = .eimponibile
            '###############################################################################################################################

            .eOnorario_base = .eimponibile

            '#######################################################################
            If .argomenti("SIC_SPESE_DM2001").inserito = True Then
                ' Percentage expenses are applied only to a positive fee. For example, 10,000 at
                ' 29.9784 % gives b = 2,997.84 after Euro, and eimponibile becomes 12,997.84. With
                ' a zero fee, eSolo_spese and h keep their earlier values.
                If .eimponibile > 0 Then
                    DrawRow(False, 0, dove, "Spese e compensi accessori, a percentuale:", "", False)
                    b = Euro(.eimponibile * .percentuale_spese_DM2001 / 100)
                    DrawRow(False, 1, dove, "€ " & Format(.eimponibile, "#,##0.00") & " x " & .percentuale_spese_DM2001 & " % = ", Format(b, "#,##0.00"), False)
                    ev_riporto = .eimponibile + b        'al netto delle maggiorazioni e delle prestazioni accessorie
                    DrawRow(False, 1, dove, "", Format(.eimponibile + b, "#,##0.00"), True)
                    .eimponibile = .eimponibile + b  '"eimponibile" con spese incluse.
                    ev_riporto = .eimponibile
                    ' eSolo_spese keeps the expense amount on its own, separate from the fee,
                    ' while eimponibile now includes it.
                    l.parcelle(l.parcella_attiva).eSolo_spese = b
                    h = b
                End If
            Else
                ' When percentage expenses are not charged, the expense amount on its own is
                ' cleared.
                l.parcelle(l.parcella_attiva).eSolo_spese = 0
                h = 0
            End If
            '#######################################################################

            'spese doc
            If .argomenti("SIC_SPESE_DOC").inserito = True Then
                ' Documented expenses are added as entered, with no percentage. b is still 0 at
                ' this point, because it is only assigned inside the SIC_SPESE_DM2001 branches,
                ' and the check above prevents both expense methods from being present together.
                ' So eSolo_spese and h become 0 here.
                If .eimponibile > 0 Then
                    DrawRow(False, 0, dove, "Spese e compensi accessori, come da documentazione allegata:", "", False)
                    DrawRow(False, 1, dove, "€ " & Format(.eSpese_documentate, "#,##0.00") & " = ", Format(.eSpese_documentate, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.eimponibile + .eSpese_documentate, "#,##0.00"), True)
                    .eimponibile = .eimponibile + .eSpese_documentate  '"eimponibile" con spese incluse.
                    ev_riporto = .eimponibile
                    h = b
                    l.parcelle(l.parcella_attiva).eSolo_spese = b
                    l.parcelle(l.parcella_attiva).percentuale_spese_DM2001 = 0
                End If
            End If

            '###############################################################################################################################
            ' ritenute

            ' bilancio
            .eimponibile_per_ra = .eimponibile

            ' The balance starts from the fee plus expenses. For example, 10,000 with both
            ' contributions gives 10,400 and then 10,816. VAT at perc_iva = 0.22 adds 2,379.52,
            ' giving 13,195.52. The 20 % withholding is taken on 10,400, which is 2,080, leaving
            ' 11,115.52.
            .etotale = .eimponibile

            ev_riporto = .eimponibile


            If .argomenti("SIC_4").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_4")
                DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "", False)
                If .etotale > 0 Then
                    ' The 4 % contribution is the only addition that also raises the withholding
                    ' base, eimponibile_per_ra. The INARCASSA contribution and the VAT below
                    ' change only etotale.
                    .ec4 = Euro(.etotale * 0.04)
                    DrawRow(False, 1, dove, "€ " & Format(.etotale, "#,##0.00") & " x 4 % = ", Format(.ec4, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.etotale + .ec4, "#,##0.00"), True)
                    .etotale = .etotale + .ec4
                    .eimponibile_per_ra = .etotale
                End If
            Else : .ec4 = 0
            End If

            '##############################

            If .argomenti("SIC_INARCASSA").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_INARCASSA")
                DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "", False)
                If .etotale > 0 Then
                    ' This 4 % is computed on the running total, so when SIC_4 is also present it
                    ' includes that first contribution. It is 4 % of (eimponibile + ec4).
                    .einarcassa = Euro(.etotale * 0.04)
                    DrawRow(False, 1, dove, "€ " & Format(.etotale, "#,##0.00") & " x 4 % = ", Format(.einarcassa, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.etotale + .einarcassa, "#,##0.00"), True)
                    .etotale = .etotale + .einarcassa
                    ev_riporto = .etotale
                End If
            Else : .einarcassa = 0
            End If

            If .argomenti("SIC_IVA").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_IVA")
                DrawRow(False, 0, dove, "I.V.A. al " & Format(perc_iva * 100, "00") & "%:", "", False)
                If .etotale > 0 Then
                    ' VAT is applied to the total after both contributions. perc_iva is a
                    ' fraction, and it is shown as a two-digit percentage: 0.22 prints as "22".
                    .eiva = Euro(.etotale * perc_iva)
                    DrawRow(False, 1, dove, "€ " & Format(.etotale, "#,##0.00") & " x " & Format(perc_iva * 100, "00") & " % = ", Format(.eiva, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.etotale + .eiva, "#,##0.00"), True)
                    .etotale = .etotale + .eiva
                    ev_riporto = .etotale
                End If
            Else : .eiva = 0
            End If

            If .argomenti("SIC_RITENUTA").inserito = True Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "SIC_RITENUTA")
                DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "", False)
                If .etotale > 0 Then
                    ' The withholding is gated on etotale being positive but computed on
                    ' eimponibile_per_ra. That base holds the fee, the expenses and the SIC_4
                    ' contribution only, and the amount is subtracted from the total.
                    .eritenuta = Euro(.eimponibile_per_ra * 0.2)
                    DrawRow(False, 5, dove, "€ " & Format(.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(.eritenuta, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.etotale - .eritenuta, "#,##0.00"), True)
                    .etotale = .etotale - .eritenuta
                    ev_riporto = .etotale
                End If
            Else : .eritenuta = 0
            End If
            ' The warnings are drawn only on the working sheet, not in frmPrint. Each missing
            ' required argument adds one to the module-level problemi counter, and one warning
            ' covers both expense arguments being absent.
            If dove = 1 Then
                DrawRow(False, 1, dove, _
                    "" & vbCrLf, "", False)
                If Not .argomenti("SIC_IMPORTO_DELLE_OPERE").inserito Then
                    DrawRow(True, 0, dove, "NB: Inserite l'importo delle opere.", "", False)
                    problemi = problemi + 1
                End If
                If Not .argomenti("SIC_CLASSE_E_CATEGORIA").inserito Then
                    DrawRow(True, 0, dove, "NB: Inserite la classe e categoria delle opere.", "", False)
                    problemi = problemi + 1
                End If
                If Not .argomenti("SIC_FASI").inserito Then
                    DrawRow(True, 0, dove, "NB: Inserite l'elenco delle prestazioni.", "", False)
                    problemi = problemi + 1
                End If
                If Not .argomenti("SIC_SPESE_DM2001").inserito And Not .argomenti("SIC_SPESE_DOC").inserito Then
                    DrawRow(True, 0, dove, "NB: Inserite le spese.", "", False)
                    problemi = problemi + 1

                End If
            End If

            '###############################################################
            If dove = 1 Then CloseDoc(dove)
        End With
    End Sub


End Module
