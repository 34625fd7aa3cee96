' Renders a CTU fee statement and computes its amounts in one pass over the active parcel of a
' clsLavoro. Each section is drawn only when its argument key is marked as inserted. Each money
' step updates the parcel's fields in place: expenses raise eimponibile, then etotale grows by the
' 4% contribution, INARCASSA and VAT, and shrinks by the withholding. The module-level ev_riporto
' follows the running total after each step, and problemi counts missing inputs on the dove = 1
' pass. With dove = 1 the method opens the document first and closes it at the end, so every
' drawing call falls inside that bracket.
Partial Module modTExec

    Sub T_Aggiorna_parcella_CTU(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
        ' elab_word starts as frmTarifa's document and is replaced by frmPrint's document only
        ' when dove is 2.
        Dim elab_word As Object = frmTarifa.c1p.Document
        Dim imponibile As Decimal, exspe As Decimal, imponibile_CTU As Decimal

        ' dove picks the target: 1 opens the frmTarifa document through OpenDoc, which is closed
        ' again at the end, while 2 switches to frmPrint's document, which this method neither
        ' opens nor closes.
        Select Case dove
            Case 1
                OpenDoc(dove, False)
            Case 2
                elab_word = frmPrint.c1p.Document
        End Select
        ' The heading check reads the first parcel's OPE_OGGETTO flag, not the active parcel's, so
        ' the heading depends on parcel 1 whichever parcel is being drawn.
        If l.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
            Call Scrivi_intestazione(dove, l) 'in modCompensi
        End If

        ' Every field used below belongs to the active parcel, and resetting ev_riporto to zero
        ' keeps a running total from an earlier call from carrying into this one.
        With l.parcelle(l.parcella_attiva)

            .esistono_maggiorazioni = False
            ev_riporto = 0

            If .argomenti("CTU_OGGETTO").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_OGGETTO")
                DrawRow(False, 1, dove, "Oggetto della prestazione: " & vbNewLine & .oggetto & vbNewLine & vbNewLine, "", False)
            End If

            If .argomenti("CTU_RIFERIMENTI").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_RIFERIMENTI")
                DrawRow(False, 1, dove, "Descrizione della prestazione: " & vbNewLine & .Riferimenti & vbNewLine & vbNewLine, "", False)

            End If

            If .argomenti("CTU_IMPORTO_RIF").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_IMPORTO_RIF")
                DrawRow(False, 1, dove, "Valore del bene o della controversia", Format(.eImporto_delle_opere, "#,##0.00"), False)
            End If
            imponibile_CTU = .eImporto_delle_opere

            If .argomenti("CTU_TIPO_PREST").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_TIPO_PREST")

                DrawRow(False, 1, dove, "Tipologia della prestazione :", "", False)
                ' Only codes 1 to 9 print a description, so any other value leaves just the
                ' heading row.
                Select Case l.parcelle(l.parcella_attiva).tipo_Ctu
                    Case 1
                        DrawRow(False, 1, dove, "- Valutazione di aziende, enti patrimoniali, situazioni aziendali, patrimoni, avviamento, diritti a titolo di risarcimento di danni, diritti aziendali e industriali nonché relativi a beni mobili in genere (art.3)", "", False)
                    Case 2
                        DrawRow(False, 1, dove, "- Opere di pittura, scultura (art.9)", "", False)
                    Case 3
                        DrawRow(False, 1, dove, "- Costruzioni edilizie, impianti industriali, impianti di servizi generali, impianti elettrici, macchine isolate e loro parti, ferrovie, strade e canali, opere idrauliche, " & _
                                "acquedotti e fognature, ponti, manufatti isolati e strutture speciali, progetti di bonifica agraria e simili (art.11)", "", False)

                    Case 4
                        DrawRow(False, 1, dove, "- Verifica di rispondenza tecnica alle prescrizioni di progetto e/o di contratto, capitolati e norme, di collaudo di lavori e forniture, di misura e contabilità di " & _
                                "lavori, di aggiornamento e revisione dei prezzi (art.12)", "", False)
                    Case 5
                        DrawRow(False, 1, dove, "- Rilievi topografici, planimetrici e altimetrici, compresi le triangolazioni e poligonazione, la misura dei fondi rustici, i rilievi di strade, canali, fabbricati, " & _
                                "centri abitati e aree fabbricabili (art.12)", "", False)
                    Case 6
                        DrawRow(False, 1, dove, "- Estimo (art.13)", "", False)
                    Case 7
                        DrawRow(False, 1, dove, "- Cave e miniere, minerali, sostanze solide, liquide e gassose (art.14)", "", False)
                    Case 8
                        DrawRow(False, 1, dove, "- Funzioni contabili amministrative di case e beni rustici, di curatele di aziende agrarie, di equo canone, di fitto di fondi urbani e rustici, di redazione di " & _
                                "stima dei danni da incendio e grandine, di tabelle millesimali e riparto di spese condominiali (art.16)", "", False)
                    Case 9
                        DrawRow(False, 1, dove, "- Geomorfologia applicata, idrogeologia, geologia applicata e stabilità dei pendii (art.17)", "", False)

                End Select
            Else
            End If


            ' The heading appears only when both the amount and the type are present, the same two
            ' inputs whose absence is reported as problems at the end.
            If .argomenti("CTU_IMPORTO_RIF").inserito And .argomenti("CTU_TIPO_PREST").inserito Then
                DrawRow(False, 0, dove, vbNewLine & "DETERMINAZIONE DELL'ONORARIO" & vbNewLine, "", False)
            End If

            If .argomenti("CTU_SPESE_DM2001").inserito Then
                ' Example: a taxable amount of 1,000.00 with percentuale_spese_DM2001 = 10 gives
                ' exspe = Euro(100.00) = 100.00 and a subtotal of 1,100.00, which becomes the new
                ' eimponibile used by every later step.
                If .eimponibile > 0 Then
                    DrawRow(False, 0, dove, "Spese e compensi accessori, a percentuale:", "", False)
                    exspe = Euro((.eimponibile * .percentuale_spese_DM2001) / 100)

                    DrawRow(False, 1, dove, "€ " & Format(.eimponibile, "#,##0.00") & " x " & .percentuale_spese_DM2001 & " % = ", Format(exspe, "#,##0.00"), False)

                    ev_riporto = .eimponibile + exspe

                    DrawRow(False, 1, dove, "", Format(.eimponibile + exspe, "#,##0.00"), True)
                    .eimponibile = .eimponibile + exspe

                    ev_riporto = .eimponibile
                    l.parcelle(l.parcella_attiva).eSolo_spese = exspe
                    imponibile = exspe
                End If
            Else
                ' With percentage expenses switched off, eSolo_spese is cleared so no expense
                ' amount from an earlier calculation stays on the parcel.
                l.parcelle(l.parcella_attiva).eSolo_spese = 0
                imponibile = 0
            End If
            If .argomenti("CTU_SPESE_DOC").inserito Then
                ' Documented expenses are added only when the taxable amount is already positive,
                ' and eSolo_spese then keeps only the percentage amount, which is zero if that
                ' step did not run, while percentuale_spese_DM2001 is cleared.
                If .eimponibile > 0 Then

                    DrawRow(False, 0, dove, "Spese e compensi accessori, come da documentazione allegata:", "", False)
                    DrawRow(False, 1, dove, "€ " & Format(.eSpese_documentate, "#,##0.00") & " = ", Format(.eSpese_documentate, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.eimponibile + .eSpese_documentate, "#,##0.00"), True)
                    .eimponibile = .eimponibile + .eSpese_documentate
                    ev_riporto = .eimponibile
                    imponibile = exspe
                    l.parcelle(l.parcella_attiva).eSolo_spese = exspe
                    l.parcelle(l.parcella_attiva).percentuale_spese_DM2001 = 0
                End If
            End If

            ' The total and the withholding base start from the taxable amount with its expenses.
            ' The 4% is then taken on etotale: for example, 1,000.00 gives 40.00 and a total of
            ' 1,040.00.
            .eimponibile_per_ra = .eimponibile
            .etotale = .eimponibile
            ev_riporto = .eimponibile
            If .argomenti("CTU_4").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_4")

                DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "", False)
                ' A zero or negative total prints only the heading, and ec4 and eimponibile_per_ra
                ' keep the values they already had.
                If .etotale > 0 Then
                    .ec4 = Euro(.etotale * 0.04)
                    DrawRow(False, 1, dove, "€ " & Format(.etotale, "#,##0.00") & " x 4 % = ", Format(.ec4, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.etotale + .ec4, "#,##0.00"), True)
                    .etotale = .etotale + .ec4
                    ' The withholding base is fixed here, after the 4% and before INARCASSA and
                    ' VAT. If this step is skipped, eimponibile_per_ra stays the taxable amount.
                    .eimponibile_per_ra = .etotale

                End If

            Else
                ' Each switched-off section zeroes its own field, here and for INARCASSA, VAT and
                ' withholding, so the parcel never reports an amount that was not added to
                ' etotale.
                .ec4 = 0
            End If
            ' INARCASSA is taken on etotale after the 4% contribution, so the two compound:
            ' continuing the example, 1,040.00 gives 41.60 and a total of 1,081.60.
            If .argomenti("CTU_INARCASSA").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_INARCASSA")
                DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "", False)
                If .etotale > 0 Then
                    .einarcassa = Euro(.etotale * 0.04)
                    DrawRow(False, 1, dove, "€ " & Format(.etotale, "#,##0.00") & " x 4 % = ", Format(.einarcassa, "#,##0.00"), False)
                    DrawRow(False, 1, dove, "", Format(.etotale + .einarcassa, "#,##0.00"), True)
                    .etotale = .etotale + .einarcassa
                    ev_riporto = .etotale
                End If
            Else
                .einarcassa = 0
            End If


            ' VAT applies to the total that already includes both contributions: 1,081.60 x 20% =
            ' 216.32, giving 1,297.92.
            If .argomenti("CTU_IVA").inserito Then

                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_IVA")

                DrawRow(False, 0, dove, "I.V.A. al 20%:", "", False)
                If .etotale > 0 Then
                    .eiva = Euro(.etotale * 0.2)
                    DrawRow(False, 1, dove, "€ " & Format(.etotale, "#,##0.00") & " x 20 % = ", Format(.eiva, "#,##0.00"), False)

                    DrawRow(False, 1, dove, "", Format(.etotale + .eiva, "#,##0.00"), True)
                    .etotale = .etotale + .eiva
                    ev_riporto = .etotale


                End If

            Else
                .eiva = 0
            End If

            ' The withholding is computed on eimponibile_per_ra, not on etotale, although its
            ' guard tests etotale; in the example 1,040.00 x 20% = 208.00 is subtracted from
            ' 1,297.92, leaving 1,089.92.
            If .argomenti("CTU_RITENUTA").inserito Then
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "CTU_RITENUTA")

                DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "", False)
                If .etotale > 0 Then
                    .eritenuta = Euro(.eimponibile_per_ra * 0.2)
                    DrawRow(False, 5, dove, "€ " & Format(.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(.eritenuta, "#,##0.00"), False)

                    DrawRow(False, 1, dove, "", Format(.etotale - .eritenuta, "#,##0.00"), True)
                    ' etotale ends as the net amount after withholding, and ev_riporto carries
                    ' that same value out of the method.
                    .etotale = .etotale - .eritenuta
                    ev_riporto = .etotale

                End If

            Else
                .eritenuta = 0
            End If

            ' Missing-input warnings and the problemi count happen only on the dove = 1 pass, so
            ' printing to frmPrint neither shows nor counts them.
            If dove = 1 Then
                DrawRow(False, 1, dove, vbNewLine, "", False)
                If Not .argomenti("CTU_IMPORTO_RIF").inserito Then
                    DrawRow(True, 0, dove, "NB: Inserite l'importo delle opere.", "", False)
                    problemi = problemi + 1
                End If
                If Not .argomenti("CTU_TIPO_PREST").inserito Then
                    DrawRow(True, 0, dove, "NB: Inserite il tipo di perizia o consulenza tecnica.", "", False)
                    problemi = problemi + 1
                End If
            End If
            ' Closes the document opened by OpenDoc at the start, so a call with dove = 1 always
            ' leaves it closed.
            If dove = 1 Then CloseDoc(dove)
        End With

    End Sub


End Module
