' Builds the fee statement for the active parcel of a clsLavoro, row by row, on either the screen
' document or the print document, and stores the amounts it derives back on the parcel. It draws
' the descriptive rows and derives colonna_B from the class and category. It then sums the
' selected partial and integrative rates and computes the base fee, the increases, the expenses,
' the pension contributions, VAT and the withholding, in that fixed order. Each step reads the
' running totals left by the step before it. A failed consistency check shows frmMsg, closes the
' document, runs a macro that removes the offending argument, and stops the calculation.
' Module-level state is shared with the rest of the program: ev_riporto, problemi,
' Y_foglio_attuale, perc_iva and sotto_versione.
Partial Module modTExec

    ''' <summary>
    ''' Draws and computes the statement for l.parcelle(l.parcella_attiva), where dove is 1 for
    ''' frmTarifa's document (opened and closed here) or 2 for frmPrint's. Results are written both
    ''' through y and directly on the parcel: perc_parz, percentuale_prestazione_completa,
    ''' percentuale_spese_DM2001, eimponibile, etotale, ec4, einarcassa, eiva, eritenuta, colonna_B,
    ''' Fattore_parzializzazione, Fattore_integrazione, eOnorario_base and eSolo_spese. Each
    ''' argument block runs only when the parcel's argomenti entry for that key is marked inserito.
    ''' </summary>
    Public Sub T_Aggiorna_parcella_progetto(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
        ' Becomes True only when at least one executive-design item f) to i) is selected.
        ' PRO_STRALCIO later refuses to proceed without it.
        Dim ckDL As Boolean
        ' Both variables are late-bound Object, so member names on y are resolved only at run
        ' time. VB is case-insensitive, so spellings that differ only in case, such as
        ' Percentuale_Importo_Linkato and percentuale_importo_linkato, refer to the same member.
        Dim x, y As Object
        ' The screen document is the default target; dove = 2 switches it to the print form's
        ' document.
        x = frmTarifa.c1p.Document
        If dove = 1 Then
            OpenDoc(dove, False)     'apre il foglio C1p se viene richiesto
        ElseIf dove = 2 Then
            x = frmPrint.c1p.Document   'imposta il nome del C1p di destinazione
        End If

        ' mggg is a scratch Decimal reused many times, first for sums of rates and then for money
        ' amounts. Each use must set it before reading it. discrezionale is the amount every
        ' percentage fee is applied to, and peb, pis and i_a_vista are the separate bases for the
        ' increases.
        Dim mggg, discrezionale, peb, pis, ImportoDellaParcella, ptp, i_a_vista, solo_spese As Decimal
        ' densita_percentuali collects only the executive items f) to i). The stralcio increase is
        ' applied to that share alone.
        Dim densita_percentuali, somma_percentuali_integrative, somma_percentuali As Double

        ' The heading depends on the first parcel's OPE_OGGETTO, whichever parcel is active.
        If l.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
            Scrivi_intestazione(dove, l)
        End If

        y = l.parcelle(l.parcella_attiva)
        ' Reset first, so a validation exit leaves the carried-forward amount at zero. Every later
        ' total step overwrites it with the newest running amount.
        modTARIFA.ev_riporto = 0
        If y.argomenti("PRO_OGGETTO").inserito Then
            ' Every inserted argument gets a DrawHandle at the current vertical position,
            ' converted with mmY(Y_foglio_attuale) and tagged with the argument key, before its
            ' rows are drawn.
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_OGGETTO")
            DrawRow(False, 1, dove, "Oggetto della prestazione: " & vbCrLf & y.oggetto & vbCrLf & vbCrLf, "", False)
        End If
        If y.argomenti("PRO_RIFERIMENTI").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_RIFERIMENTI")
            DrawRow(False, 1, dove, "Descrizione della prestazione: " & vbCrLf & y.Riferimenti & vbCrLf & vbCrLf, "", False)
        End If

        If y.argomenti("PRO_IMPORTO_DELLE_OPERE").inserito Then
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_IMPORTO_DELLE_OPERE")
            ' The amount is linked to the whole work only when the first parcel carries
            ' OPE_OGGETTO and a positive percentage is set. It is then recomputed on every run,
            ' for example 200,000.00 × 40 / 100 = 80,000.00, overwriting any amount typed in.
            If l.parcelle(1).argomenti("OPE_OGGETTO").inserito And y.Percentuale_Importo_Linkato > 0 Then
                y.eImporto_delle_opere = Euro(l.eImporto_delle_opere * y.Percentuale_Importo_Linkato / 100)
                ' For percentages from 80 up to, but not including, 90, the elided "all'" is
                ' printed; every other value gets "al".
                If y.percentuale_importo_linkato >= 80 And y.percentuale_importo_linkato < 90 Then
                    DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria," & vbCrLf & " pari all'" & Euro(y.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(y.eImporto_delle_opere, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria," & vbCrLf & " pari al " & Euro(y.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(y.eImporto_delle_opere, "#,##0.00"), False)
                End If
            Else
                DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria: ", Format(y.eImporto_delle_opere, "#,##0.00"), False)
            End If
        End If
        ' Defaults to 100, meaning the whole amount, unless a partial amount is inserted.
        y.perc_parz = 100
        If y.argomenti("PRO_IMPORTO_PARZIALE").inserito Then
            ' The partial share expressed in percent, for example 30,000 / 120,000 × 100 = 25. It
            ' is skipped when the total is zero so the division never runs on zero, leaving
            ' perc_parz at 100.
            If y.eImporto_delle_opere <> 0 Then y.perc_parz = Euro(y.eImporto_parziale / y.eImporto_delle_opere * 100)
            ' A share above 100 means the partial amount exceeds the total.
            If y.perc_parz > 100 Then
                ' On each validation failure the sequence is: show the message, close the
                ' document (here only the screen's), drop the offending argument from the parcel,
                ' and leave.
                frmMsg.Label1.Text = "L'importo parziale delle opere non può superare il totale."
                frmMsg.ShowDialog()
                If dove = 1 Then CloseDoc(dove)
                ' The doubled quotes put the argument key inside literal quotes in the macro text.
                Esegui_macro("togli argomento ""PRO_IMPORTO_PARZIALE"" ")
                Exit Sub
            End If
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_IMPORTO_PARZIALE")
            ' Only reasons 0, 1 and 2 have a label. Any other value draws the handle but no row.
            Select Case y.motivo_importo_parziale
                Case 0
                    DrawRow(False, 1, dove, "Importo delle opere relative allo Stato di Avanzamento dei Lavori", Format(y.eImporto_parziale, "#,##0.00"), False)
                Case 1
                    DrawRow(False, 1, dove, "Importo delle opere progettate e non eseguite (rif art. 22 Legge 143/49)", Format(y.eImporto_parziale, "#,##0.00"), False)
                Case 2
                    DrawRow(False, 1, dove, "Importo delle opere relative a questa fase", Format(y.eImporto_parziale, "#,##0.00"), False)
            End Select
        End If
        ' Fees are applied to the partial amount when one is inserted, otherwise to the total. The
        ' low-amount warning and Calcola_percentuale still use the total, so the tariff percentage
        ' reflects the whole work while the fee is charged on the part.
        discrezionale = y.eImporto_delle_opere
        If y.argomenti("PRO_IMPORTO_PARZIALE").inserito Then
            discrezionale = y.eImporto_parziale
        End If

        ' This is a warning only and the calculation continues. Zero or negative amounts do not
        ' trigger it.
        If y.argomenti("PRO_IMPORTO_DELLE_OPERE").inserito And y.eImporto_delle_opere > 0 And y.eImporto_delle_opere < 25822.84 Then
            frmMsg.Label1.Text = "Per importi delle opere minori di € 25.822,84, gli onorari vanno calcolati non a percentuale ma a discrezione"
            frmMsg.ShowDialog()
        End If
        If y.argomenti("PRO_CLASSE_E_CATEGORIA").inserito Then
            DrawRow(False, 1, dove, vbCrLf, "", False)
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_CLASSE_E_CATEGORIA")
            DrawRow(False, 1, dove, "Classe e categoria delle opere: " & Substr("(*)", "", y.Descrizione_classe_categoria), "", False)
            ' Folds categories 0 to 26 into columns 0 to 12. For example, category 12 gives column
            ' 6 and category 25 gives column 12. A value outside 0 to 26, or a missing
            ' PRO_CLASSE_E_CATEGORIA argument, leaves colonna_B at whatever the parcel already
            ' held. Every b and B1 lookup below reads this column, so this block must run before
            ' the rate sections.
            Select Case y.Classe_categoria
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
        If y.argomenti("PRO_IMPORTO_DELLE_OPERE").inserito And y.argomenti("PRO_CLASSE_E_CATEGORIA").inserito Then
            ' Computed only when both the amount and the class are inserted. Otherwise
            ' percentuale_prestazione_completa keeps its stored value, which the later fee
            ' formulas still read.
            y.percentuale_prestazione_completa = Calcola_percentuale(y.eImporto_delle_opere, y.Classe_categoria)
            DrawRow(False, 2, dove, "Percentuale relativa alla prestazione completa, vedi tab.A del DM 4.04.2001: ", y.percentuale_prestazione_completa, False)
        End If

        If y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito And y.argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito Then
            ' Flags are 1 when the item is selected. Unlike the partial-amount check above, this
            ' one closes the document whichever destination dove names.
            If y.Parz_D = 1 And y.Inte_Q = 1 Then
                frmMsg.Label1.Text = "Nel progetto definitivo, l'aliquota parziale d) è incompatibile con l'aliquota integrativa q)."
                frmMsg.ShowDialog()
                CloseDoc(dove)
                Esegui_macro("togli argomento ""PRO_ALIQUOTE_INTEGRATIVE"" ")

                Exit Sub
            End If
        End If

        If y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito Then
            DrawRow(False, 1, dove, vbCrLf, "", False)
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_ALIQUOTE_PARZIALI")
            ' For each selected item, the value b gives for its row (1 to 11) and colonna_B is
            ' both drawn and added to somma_percentuali. A group heading appears when any flag in
            ' that group is nonzero.
            somma_percentuali = 0
            DrawRow(False, 4, dove, "Aliquote parziali, vedi tab.B del DM 4.04.2001: " & vbCrLf, "", False)
            If y.Parz_A + y.Parz_B > 0 Then DrawRow(False, 4, dove, "Progetto preliminare:", "", False)
            If y.Parz_A = 1 Then
                DrawRow(False, 4, dove, "a) Relazioni, planimetrie, schemi grafici", b(1, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(1, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_B = 1 Then
                DrawRow(False, 4, dove, "b) Calcolo sommario della spesa", b(2, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(2, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_C + y.Parz_D + y.Parz_E > 0 Then DrawRow(False, 4, dove, "Progetto definitivo:", "", False)
            If y.Parz_C = 1 Then
                DrawRow(False, 4, dove, "c) Rel. illustrativa, elaborati grafici per autorizzazioni", b(3, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(3, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_D = 1 Then
                DrawRow(False, 4, dove, "d) Disciplinare elementi tecnici", b(4, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(4, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_E = 1 Then
                DrawRow(False, 4, dove, "e) Computo metrico estimativo e quadro economico", b(5, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(5, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            ' The executive subtotal is reset and ckDL raised only here. When none of f) to i) is
            ' selected, densita_percentuali keeps its default of zero.
            If y.Parz_F + y.Parz_G + y.Parz_H + y.Parz_I > 0 Then
                DrawRow(False, 4, dove, "Progetto esecutivo:", "", False)
                ckDL = True
                densita_percentuali = 0
            End If
            If y.Parz_F = 1 Then
                DrawRow(False, 4, dove, "f) Rel. generale e specialistiche, elaborati grafici e calcoli esecutivi", b(6, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(6, l.parcelle(l.parcella_attiva).colonna_B)
                densita_percentuali = densita_percentuali + b(6, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_G = 1 Then
                DrawRow(False, 4, dove, "g) Particolari costruttivi e decorativi", b(7, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(7, l.parcelle(l.parcella_attiva).colonna_B)
                densita_percentuali = densita_percentuali + b(7, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_H = 1 Then
                DrawRow(False, 4, dove, "h) Computo metrico definitivo, quadro economico, elenco e analisi prezzi, quadro dell'incidenza percentuale della manodopera", b(8, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(8, l.parcelle(l.parcella_attiva).colonna_B)
                densita_percentuali = densita_percentuali + b(8, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_I = 1 Then
                DrawRow(False, 4, dove, "i) Schema di contratto, capitolato speciale d'appalto, cronoprogramma", b(9, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(9, l.parcelle(l.parcella_attiva).colonna_B)
                densita_percentuali = densita_percentuali + b(9, l.parcelle(l.parcella_attiva).colonna_B)
            End If

            If y.Parz_L + y.Parz_L1 > 0 Then DrawRow(False, 4, dove, "Direzione lavori:", "", False)
            If y.Parz_L = 1 Then
                DrawRow(False, 4, dove, "l) Direzione lavori, assistenza al collaudo, prove d'officina", b(10, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(10, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Parz_L1 = 1 Then
                DrawRow(False, 4, dove, "l1) Liquidazione", b(11, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali = somma_percentuali + b(11, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            ' The total row is drawn only when nonzero.
            If somma_percentuali <> 0 Then
                DrawRow(False, 4, dove, "Totale aliquote parziali", somma_percentuali, True)
            End If
            ' Stored even when zero, so a cleared selection also clears the parcel's factor.
            l.parcelle(l.parcella_attiva).Fattore_parzializzazione = somma_percentuali

        End If

        If y.argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito Then
            DrawRow(False, 1, dove, vbCrLf, "", False)
            DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_ALIQUOTE_INTEGRATIVE")
            ' Same pattern as the partial rates, with B1 rows 1 to 17 in the same colonna_B.
            somma_percentuali_integrative = 0
            DrawRow(False, 1, dove, "Aliquote integrative, vedi tab.B1 del DM 4.04.2001: " & vbCrLf, "", False)

            'PROGETTO PRELIMINARE
            If y.Inte_M + y.Inte_N + y.Inte_O1 + y.Inte_O2 + y.Inte_O3 + y.Inte_O4 + y.Inte_O5 > 0 Then DrawRow(False, 4, dove, "Progetto preliminare:", "", False)
            If y.Inte_M = 1 Then
                DrawRow(False, 4, dove, "m) Piano economico e finanziario di massima", B1(1, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(1, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_N = 1 Then
                DrawRow(False, 4, dove, "n) Capitolato speciale e prestazionale", B1(2, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(2, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_O1 = 1 Then
                DrawRow(False, 4, dove, "o1) Relazione di indagine geotecnica", B1(3, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(3, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_O2 = 1 Then
                DrawRow(False, 4, dove, "o2) Relazione di indagine idrologica", B1(4, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(4, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_O3 = 1 Then
                DrawRow(False, 4, dove, "o3) Relazione di indagine idraulica", B1(5, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(5, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_O4 = 1 Then
                DrawRow(False, 4, dove, "o4) Relazione di indagine sismica", B1(6, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(6, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_O5 = 1 Then
                DrawRow(False, 4, dove, "o5) Relazione di indagine archeologica", B1(7, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(7, l.parcelle(l.parcella_attiva).colonna_B)
            End If

            'PROGETTO DEFINITIVO
            If y.Inte_P + y.Inte_Q + y.Inte_R1 + y.Inte_R2 + y.Inte_R3 + y.Inte_R4 > 0 Then DrawRow(False, 4, dove, "Progetto definitivo:", "", False)
            If y.Inte_P = 1 Then
                DrawRow(False, 4, dove, "p) Studio di inserimento urbanistico", B1(8, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(8, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_Q = 1 Then
                DrawRow(False, 4, dove, "q) Schema di contratto, capitolato speciale d'appalto", B1(9, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(9, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_R1 = 1 Then
                DrawRow(False, 4, dove, "r1) Relazione di indagine geotecnica", B1(10, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(10, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_R2 = 1 Then
                DrawRow(False, 4, dove, "r2) Relazione di indagine idrologica", B1(11, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(11, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_R3 = 1 Then
                DrawRow(False, 4, dove, "r3) Relazione di indagine idraulica", B1(12, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(12, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_R4 = 1 Then
                DrawRow(False, 4, dove, "r4) Relazione di indagine sismica", B1(13, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(13, l.parcelle(l.parcella_attiva).colonna_B)
            End If

            'PROGETTO ESECUTIVO
            If y.Inte_S > 0 Then DrawRow(False, 4, dove, "Progetto esecutivo:", "", False)
            If y.Inte_S = 1 Then
                DrawRow(False, 4, dove, "s) Piano di manutenzione dell'opera", B1(14, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(14, l.parcelle(l.parcella_attiva).colonna_B)
            End If

            'DIREZIONE LAVORI
            If y.Inte_L2 + y.Inte_L3 + y.Inte_L4 > 0 Then DrawRow(False, 4, dove, "Direzione lavori:", "", False)
            If y.Inte_L2 = 1 Then
                DrawRow(False, 4, dove, "l2) Controllo aggiornamento elaborati di progetto, aggiornamento dei manuali d'uso e manutenzione", B1(15, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(15, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_L3 = 1 Then
                DrawRow(False, 4, dove, "l3) Coordinamento e supervisione dell'ufficio di direzione lavori", B1(16, l.parcelle(l.parcella_attiva).colonna_B), False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(16, l.parcelle(l.parcella_attiva).colonna_B)
            End If
            If y.Inte_L4 = 1 Then
                ' Zero or negative counts are coerced to 1 and written back to the parcel.
                If y.num_direttori_operativi <= 0 Then y.num_direttori_operativi = 1
                ' The l4) value is multiplied by the number of directors. For example, 3 directors
                ' add three times B1(17, colonna_B), both in the drawn row and in the sum.
                DrawRow(False, 4, dove, "l4) Ufficio della direzione lavori, per " & y.num_direttori_operativi & " addetti con qualifica di direttore operativo", B1(17, l.parcelle(l.parcella_attiva).colonna_B) * y.num_direttori_operativi, False)
                somma_percentuali_integrative = somma_percentuali_integrative + B1(17, l.parcelle(l.parcella_attiva).colonna_B) * y.num_direttori_operativi
            End If

            If somma_percentuali_integrative > 0 Then
                DrawRow(False, 4, dove, "Totale aliquote integrative", somma_percentuali_integrative, True)
            End If
            ' Stored even when zero, as for the partial factor.
            l.parcelle(l.parcella_attiva).Fattore_integrazione = somma_percentuali_integrative

        End If

        ' MAGGIORAZIONI
        If y.argomenti("PRO_ART_17").inserito Or y.argomenti("PRO_ART_21").inserito Or y.argomenti("PRO_URGENZA").inserito Or y.argomenti("PRO_STRALCIO").inserito Or y.argomenti("PRO_SOSPENSIONE_INCARICO").inserito Then DrawRow(False, 3, dove, vbCrLf & "Maggiorazioni :", "", False)

        ' i_a_vista is the base for the art.17 increase: discrezionale × the full-service
        ' percentage × the l) rate / 100. With partial rates inserted, it uses l) only when Parz_L
        ' = 1. Otherwise mggg is still at its default zero, so i_a_vista is 0 and no art.17 amount
        ' is added later. Example: 100,000 × 8 × 0.3 / 100 = 2,400.
        If y.argomenti("PRO_ART_17").inserito Then
            If y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito Then
                If y.Parz_L = 1 Then mggg = b(10, l.parcelle(l.parcella_attiva).colonna_B)
                i_a_vista = Euro(discrezionale * y.percentuale_prestazione_completa * mggg / 100)
            Else
                mggg = b(10, l.parcelle(l.parcella_attiva).colonna_B)
                i_a_vista = Euro(discrezionale * y.percentuale_prestazione_completa * mggg / 100)
            End If
        End If

        ' When this branch removes PRO_ART_17, everything from here to the end of the statement
        ' sits in the Else branch. The sub then finishes without drawing any fee or totals.
        If y.argomenti("PRO_ART_17").inserito And Not (y.Parz_L = 1 Or somma_percentuali = 0) Then
            frmMsg.Label1.Text = "Non sono indicate prestazioni di Direzione Lavori, la maggiorazione è inapplicabile"
            frmMsg.ShowDialog()
            CloseDoc(dove)
            Esegui_macro("togli argomento ""PRO_ART_17"" ")
        Else
            If y.argomenti("PRO_ART_17").inserito Then
                y.esistono_maggiorazioni = True
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_ART_17")
                DrawRow(False, 3, dove, "Maggiorazioni in base all'art.17 della Legge 143/1949, per Direzione Lavori particolarmente impegnativa:", y.Magg_DL_impegnativa, False)
            End If

            ' peb is the base for art.21 item 1, built from items a) and b). Without partial rates
            ' both are counted.
            If y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito Then
                mggg = 0
                If y.Parz_A = 1 Then mggg = mggg + b(1, l.parcelle(l.parcella_attiva).colonna_B)
                If y.Parz_B = 1 Then mggg = mggg + b(2, l.parcelle(l.parcella_attiva).colonna_B)
                peb = Euro(discrezionale * y.percentuale_prestazione_completa * mggg / 100)
            Else
                mggg = 0
                mggg = mggg + b(1, l.parcelle(l.parcella_attiva).colonna_B)
                mggg = mggg + b(2, l.parcelle(l.parcella_attiva).colonna_B)
                peb = Euro(discrezionale * y.percentuale_prestazione_completa * mggg / 100)
            End If

            ' pis is the base for art.21 item 3, built from items a), c) and l). Without partial
            ' rates all three are counted.
            If y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito Then
                mggg = 0
                If y.Parz_A = 1 Then mggg = mggg + b(1, l.parcelle(l.parcella_attiva).colonna_B)
                If y.Parz_C = 1 Then mggg = mggg + b(3, l.parcelle(l.parcella_attiva).colonna_B)
                If y.Parz_L = 1 Then mggg = mggg + b(10, l.parcelle(l.parcella_attiva).colonna_B)
                pis = Euro(discrezionale * y.percentuale_prestazione_completa * mggg / 100)
            Else
                mggg = 0
                mggg = mggg + b(1, l.parcelle(l.parcella_attiva).colonna_B)
                mggg = mggg + b(3, l.parcelle(l.parcella_attiva).colonna_B)
                mggg = mggg + b(10, l.parcelle(l.parcella_attiva).colonna_B)
                pis = Euro(discrezionale * y.percentuale_prestazione_completa * mggg / 100)
            End If

            ' Only the nonzero art.21 percentages are listed. The amounts are applied further
            ' down, once the base fee exists.
            If y.argomenti("PRO_ART_21").inserito Then
                y.esistono_maggiorazioni = True
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_ART_21")
                DrawRow(False, 0, dove, "Maggiorazioni in base all'art.21 della Legge 143/1949: ", "", False)
                If y.art_21_1 > 0 Then
                    DrawRow(False, 3, dove, " - per soluzioni diverse e distinte richieste dal committente, applicata alle sole voci a) e b) della tab.B (prog. preliminare):", y.art_21_1, False)
                End If
                If y.art_21_2 > 0 Then
                    DrawRow(False, 3, dove, " - elaborati superiori al normale, per difficoltà di progetto e di  esecuzione o per particolari prescrizioni di legge:", y.art_21_2, False)
                End If
                If y.art_21_3 > 0 Then
                    DrawRow(False, 3, dove, " - maggiori prestazioni di assistenza ai lavori dovute a interventi  di trasformazione di fabbricati e impianti, applicata alle prestazioni alle sole voci a), c) e l) della tab.B:", y.art_21_3, False)
                End If
            End If

            If y.argomenti("PRO_URGENZA").inserito Then
                y.esistono_maggiorazioni = True
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_URGENZA")
                ' Only the fixed text "15" is drawn here; the 15 % amount is computed in the fee
                ' section.
                DrawRow(False, 3, dove, "Diritti di urgenza, in base all'art.2 della Legge 143/1949", "15", False)
            End If

            ' Stralcio needs both a partial amount and at least one executive item. Either failure
            ' removes PRO_STRALCIO and exits.
            If y.argomenti("PRO_STRALCIO").inserito Then
                If y.argomenti("PRO_IMPORTO_PARZIALE").inserito Then
                    If ckDL Then
                        DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_STRALCIO")
                        DrawRow(False, 3, dove, "Maggiorazione per stralcio del progetto esecutivo, vedi art.10 DM 22608/1955:", "25", False)
                    Else
                        frmMsg.Label1.Text = "Impossibile inserire la maggiorazione per stralcio, non sono indicate le prestazioni del progetto esecutivo"
                        frmMsg.ShowDialog()
                        CloseDoc(dove)
                        Esegui_macro("togli argomento ""PRO_STRALCIO"" ")
                        Exit Sub
                    End If
                Else
                    frmMsg.Label1.Text = "Prima di inserire la maggiorazione per stralcio, indicate l'importo parziale delle opere stralciate"
                    frmMsg.ShowDialog()
                    CloseDoc(dove)
                    Esegui_macro("togli argomento ""PRO_STRALCIO"" ")
                    Exit Sub
                End If
            End If

            If y.argomenti("PRO_SOSPENSIONE_INCARICO").inserito Then
                y.esistono_maggiorazioni = True
                DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_SOSPENSIONE_INCARICO")
                DrawRow(False, 3, dove, "Maggiorazione per sospensione incarico, vedi art.18 della Legge n.143 del 2.03.1949:", "25", False)
            End If

            ' Percentage expenses and documented expenses exclude each other. The documented ones
            ' are removed, and the rest of the statement in the Else branch is not drawn.
            If y.argomenti("PRO_SPESE_DM2001").inserito And y.argomenti("PRO_SPESE_DOC").inserito Then
                frmMsg.Label1.Text = "Impossibile esporre spese sia documentate che a percentuale"
                frmMsg.ShowDialog()
                CloseDoc(dove)
                Esegui_macro("togli argomento ""PRO_SPESE_DOC"" ")
            Else
                DrawRow(False, 1, dove, vbCrLf, "", False)

                If y.argomenti("PRO_SPESE_DM2001").inserito Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_SPESE_DM2001")
                    If y.argomenti("PRO_IMPORTO_DELLE_OPERE").inserito Then
                        ' The parcel's total amount is scaled into mggg. Only the scaled value is
                        ' compared with the thresholds below.
                        mggg = l.parcelle(l.parcella_attiva).eImporto_delle_opere * 1936.27

                        Select Case sotto_versione
                            Case 2, 3
                                ' At or below 50,000,000 the rate is 30, at or above
                                ' 100,000,000,000 it is 15, and in between it falls linearly. Both
                                ' ends meet, since 15 + 15 × (1e11 − 5e7) / 99,950,000,000 = 30.
                                ' At a midpoint of 50,025,000,000 the rate is 15 + 15 × 0.5 =
                                ' 22.5.
                                Select Case mggg
                                    Case 0
                                        y.percentuale_spese_DM2001 = 15.0# + 15.0# * (100000000000.0# - mggg) / 99950000000.0#
                                    Case Is <= 50000000
                                        y.percentuale_spese_DM2001 = 30
                                    Case Is >= 100000000000D
                                        y.percentuale_spese_DM2001 = 15
                                    Case Else
                                        y.percentuale_spese_DM2001 = 15.0# + 15.0# * (100000000000.0# - mggg) / 99950000000.0#
                                End Select

                            Case Else
                                Select Case mggg
                                    Case Is <= 50000000
                                        y.percentuale_spese_DM2001 = 30
                                    Case Is >= 100000000000D
                                        y.percentuale_spese_DM2001 = 15
                                    Case Else
                                        y.percentuale_spese_DM2001 = 15.0# + 15.0# * (100000000000.0# - mggg) / 99950000000.0#
                                End Select
                        End Select

                        ' The percentage is passed through Quattro before being drawn and applied.
                        y.percentuale_spese_DM2001 = Quattro(y.percentuale_spese_DM2001)

                        DrawRow(False, 2, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001: ", y.percentuale_spese_DM2001, False)
                        y.percentuale_spese_DM2001 = y.percentuale_spese_DM2001
                    Else
                        ' Without an amount, the expense line is drawn with no percentage and
                        ' percentuale_spese_DM2001 is left unchanged.
                        DrawRow(False, 2, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001", "", False)
                    End If
                End If
                If y.argomenti("PRO_SPESE_DOC").inserito Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_SPESE_DOC")
                    DrawRow(False, 0, dove, "Rimborso delle spese e dei compensi accessori, come da documentazione allegata.", "", False)
                End If

                ' DETERMINAZIONE DEGLI ONORARI
                If y.argomenti("PRO_IMPORTO_DELLE_OPERE").inserito And y.argomenti("PRO_CLASSE_E_CATEGORIA").inserito And (somma_percentuali_integrative > 0 Or somma_percentuali > 0) Then
                    DrawRow(True, 0, dove, vbCrLf & "DETERMINAZIONE DELL'ONORARIO" & vbCrLf, "", False)
                    If Not y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito Then
                        If Not y.argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito Then
                            ImportoDellaParcella = Euro(discrezionale * y.percentuale_prestazione_completa / 100)
                            DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
                            DrawRow(False, 1, dove, "€ " & Format(discrezionale, "#,##0.00") & " x " & y.percentuale_prestazione_completa & " % = ", Format(ImportoDellaParcella, "#,##0.00"), False)
                        Else
                            ' Integrative rates only. Example: 100,000 × 8 × 0.5 / 100 = 4,000.
                            ImportoDellaParcella = Euro(discrezionale * y.percentuale_prestazione_completa * somma_percentuali_integrative / 100)
                            DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
                            DrawRow(False, 1, dove, "€ " & Format(discrezionale, "#,##0.00") & " x " & y.percentuale_prestazione_completa & " % x " & somma_percentuali_integrative & " = ", Format(ImportoDellaParcella, "#,##0.00"), False)
                        End If
                        y.eimponibile = ImportoDellaParcella
                        l.parcelle(l.parcella_attiva).eOnorario_base = ImportoDellaParcella
                        ev_riporto = y.eimponibile
                    Else
                        If Not y.argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito Then
                            ' Partial rates only. The formula is discrezionale × full percentage ×
                            ' somma_percentuali / 100, for example 100,000 × 8 × 0.5 / 100 =
                            ' 4,000.
                            ImportoDellaParcella = Euro(discrezionale * y.percentuale_prestazione_completa * somma_percentuali / 100)
                            DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
                            DrawRow(False, 1, dove, "€ " & Format(discrezionale, "#,##0.00") & " x " & y.percentuale_prestazione_completa & " % x " & Format(somma_percentuali, "0.00") & " = ", Format(ImportoDellaParcella, "#,##0.00"), False)
                        Else
                            ' Both rate sums are added before the product. Example: 100,000 × 8 ×
                            ' (0.5 + 0.1) / 100 = 4,800.
                            ImportoDellaParcella = Euro(discrezionale * y.percentuale_prestazione_completa * (somma_percentuali + somma_percentuali_integrative) / 100)
                            DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
                            DrawRow(False, 1, dove, "€ " & Format(discrezionale, "#,##0.00") & " x " & y.percentuale_prestazione_completa & " % x (" & somma_percentuali & "+" & somma_percentuali_integrative & ") = ", Format(ImportoDellaParcella, "#,##0.00"), False)
                        End If
                    End If
                    ' ImportoDellaParcella stays the unincreased base fee. The art.21 item 2,
                    ' urgency and suspension increases all apply to it, so increases never
                    ' compound on one another.
                    y.eimponibile = ImportoDellaParcella
                    l.parcelle(l.parcella_attiva).eOnorario_base = ImportoDellaParcella
                    ev_riporto = y.eimponibile
                Else
                    y.eimponibile = 0
                    l.parcelle(l.parcella_attiva).eOnorario_base = 0
                    l.parcelle(l.parcella_attiva).eSolo_spese = 0
                End If

                If y.argomenti("PRO_ART_17").inserito And y.eimponibile > 0 Then
                    DrawRow(False, 0, dove, "Maggiorazione in base all'art.17 della Legge 143/1949, per Direzione Lavori particolarmente impegnativa:", "", False)
                    If i_a_vista > 0 Then
                        ' Example: an i_a_vista of 2,400 with a 20 % increase adds 480, and the
                        ' new subtotal is drawn at once.
                        mggg = Euro(i_a_vista * y.Magg_DL_impegnativa / 100)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                        DrawRow(False, 1, dove, "€ " & Format(i_a_vista, "#,##0.00") & " x " & Format(y.Magg_DL_impegnativa, "0") & " % = ", Format(mggg, "#,##0.00"), False)
                        DrawRow(False, 1, dove, "", Format(y.eimponibile, "#,##0.00"), True)
                    End If
                End If

                If y.argomenti("PRO_ART_21").inserito And y.eimponibile > 0 Then
                    DrawRow(False, 0, dove, "Maggiorazioni in base all'art.21 della Legge 143/1949:", "", False)
                    ' Each art.21 item uses its own base: item 1 uses peb, item 2 uses the base
                    ' fee and item 3 uses pis. An item is skipped when its base or its percentage
                    ' is zero.
                    If peb > 0 And y.art_21_1 > 0 Then
                        mggg = Euro(peb * y.art_21_1 / 100)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                        DrawRow(False, 1, dove, "€ " & Format(peb, "#,##0.00") & " x " & Format(y.art_21_1, "0") & " % = ", Format(mggg, "#,##0.00"), False)
                    End If
                    If ImportoDellaParcella > 0 And y.art_21_2 > 0 Then
                        mggg = Euro(ImportoDellaParcella * y.art_21_2 / 100)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                        DrawRow(False, 1, dove, "€ " & Format(ImportoDellaParcella, "#,##0.00") & " x " & Format(y.art_21_2, "0") & " % = ", Format(mggg, "#,##0.00"), False)
                    End If
                    If pis > 0 And y.art_21_3 > 0 Then
                        mggg = Euro(pis * y.art_21_3 / 100)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                        DrawRow(False, 1, dove, "€ " & Format(pis, "#,##0.00") & " x " & Format(y.art_21_3, "0") & " % = ", Format(mggg, "#,##0.00"), False)
                    End If
                End If

                If y.argomenti("PRO_URGENZA").inserito Then
                    If y.eimponibile > 0 Then
                        DrawRow(False, 0, dove, "Diritti di urgenza, in base all'art.2 della Legge 143/1949:", "", False)
                        ' The urgency increase is 15 % of the base fee, for example 4,000 × 15 /
                        ' 100 = 600.
                        mggg = Euro(ImportoDellaParcella * 15 / 100)
                        DrawRow(False, 1, dove, "€ " & Format(ImportoDellaParcella, "#,##0.00") & " x 15 % = ", Format(mggg, "#,##0.00"), False)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                    End If
                End If

                If y.argomenti("PRO_STRALCIO").inserito Then
                    If y.eimponibile > 0 Then
                        DrawRow(False, 0, dove, "Maggiorazione per stralcio del progetto esecutivo:", "", False)
                        ' The stralcio increase is 25 % of the executive items' share:
                        ' discrezionale × percentage / 100 × densita_percentuali × 0.25. Example:
                        ' 100,000 × 8 / 100 × 0.4 × 0.25 = 800.
                        mggg = Euro(discrezionale * y.percentuale_prestazione_completa / 100 * densita_percentuali * 0.25)
                        DrawRow(False, 1, dove, "€ " & Format(discrezionale, "#,##0.00") & " x " & y.percentuale_prestazione_completa & " % x " & densita_percentuali & " x 25 % = ", Format(mggg, "#,##0.00"), False)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                    End If
                End If

                If y.argomenti("PRO_SOSPENSIONE_INCARICO").inserito Then
                    If y.eimponibile > 0 Then
                        DrawRow(False, 0, dove, "Maggiorazione per sospensione incarico:", "", False)
                        ' The suspension increase is 25 % of the base fee, for example 4,000 × 25
                        ' / 100 = 1,000.
                        mggg = Euro(ImportoDellaParcella * 25 / 100)
                        DrawRow(False, 1, dove, "€ " & Format(ImportoDellaParcella, "#,##0.00") & " x 25 % = ", Format(mggg, "#,##0.00"), False)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                    End If
                End If

                ' A subtotal is drawn only if some increase raised the amount above the base fee.
                If y.eimponibile - ImportoDellaParcella > 0 Then DrawRow(False, 1, dove, "", Format(y.eimponibile, "#,##0.00"), True)
                ' Percentage expenses apply to the fee including all increases. Example: 5,000 ×
                ' 22.5 / 100 = 1,125, giving 6,125. The expense amount is kept in eSolo_spese for
                ' the parcel.
                If y.argomenti("PRO_SPESE_DM2001").inserito Then
                    If y.eimponibile > 0 Then
                        DrawRow(False, 0, dove, "Spese e compensi accessori, a percentuale:", "", False)
                        mggg = Euro(y.eimponibile * y.percentuale_spese_DM2001 / 100)
                        DrawRow(False, 1, dove, "€ " & Format(y.eimponibile, "#,##0.00") & " x " & y.percentuale_spese_DM2001 & " % = ", Format(mggg, "#,##0.00"), False)
                        ev_riporto = y.eimponibile + mggg
                        DrawRow(False, 1, dove, "", Format(y.eimponibile + mggg, "#,##0.00"), True)
                        y.eimponibile = y.eimponibile + mggg
                        ev_riporto = y.eimponibile
                        l.parcelle(l.parcella_attiva).eSolo_spese = mggg
                        solo_spese = mggg
                    End If
                Else
                    l.parcelle(l.parcella_attiva).eSolo_spese = 0
                    solo_spese = 0
                End If

                ' Documented expenses are added as a fixed amount. The parcel's stored percentage
                ' is zeroed so the two kinds are not both carried.
                If y.argomenti("PRO_SPESE_DOC").inserito Then
                    If y.eimponibile > 0 Then
                        DrawRow(False, 0, dove, "Spese e compensi accessori, come da documentazione allegata:", "", False)
                        DrawRow(False, 1, dove, "€ " & Format(y.eSpese_documentate, "#,##0.00") & " = ", Format(y.eSpese_documentate, "#,##0.00"), False)
                        DrawRow(False, 1, dove, "", Format(y.eimponibile + y.eSpese_documentate, "#,##0.00"), True)
                        y.eimponibile = y.eimponibile + y.eSpese_documentate
                        ev_riporto = y.eimponibile
                        solo_spese = y.eSpese_documentate
                        l.parcelle(l.parcella_attiva).eSolo_spese = y.eSpese_documentate
                        l.parcelle(l.parcella_attiva).percentuale_spese_DM2001 = 0
                    End If
                End If

                If y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito Then
                    mggg = 0
                    If y.Parz_A = 1 Then mggg = mggg + b(1, l.parcelle(l.parcella_attiva).colonna_B)
                    If y.Parz_C = 1 Then mggg = mggg + b(3, l.parcelle(l.parcella_attiva).colonna_B)
                    If y.Parz_F = 1 Then mggg = mggg + b(6, l.parcelle(l.parcella_attiva).colonna_B)
                    If y.Parz_G = 1 Then mggg = mggg + b(7, l.parcelle(l.parcella_attiva).colonna_B)
                    ptp = Euro(y.eImporto_delle_opere * y.percentuale_prestazione_completa * mggg / 100)
                Else
                    mggg = 0
                    mggg = mggg + b(1, l.parcelle(l.parcella_attiva).colonna_B)
                    mggg = mggg + b(3, l.parcelle(l.parcella_attiva).colonna_B)
                    mggg = mggg + b(6, l.parcelle(l.parcella_attiva).colonna_B)
                    mggg = mggg + b(7, l.parcelle(l.parcella_attiva).colonna_B)
                    ptp = Euro(y.eImporto_delle_opere * y.percentuale_prestazione_completa * mggg / 100)
                End If

                ' From here eimponibile is frozen. etotale is the running total, and
                ' eimponibile_per_ra is the base for the withholding computed at the end.
                y.eimponibile_per_ra = y.eimponibile
                y.etotale = y.eimponibile
                ev_riporto = y.eimponibile

                If y.argomenti("PRO_4").inserito Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_4")
                    DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "", False)
                    ' The first 4 % is added to the total and also to the withholding base.
                    ' Example: 6,125 × 0.04 = 245, giving 6,370.
                    If y.etotale > 0 Then
                        y.ec4 = Euro(y.etotale * 0.04)
                        DrawRow(False, 1, dove, "€ " & Format(y.etotale, "#,##0.00") & " x 4 % = ", Format(y.ec4, "#,##0.00"), False)
                        DrawRow(False, 1, dove, "", Format(y.etotale + y.ec4, "#,##0.00"), True)
                        y.etotale = y.etotale + y.ec4
                        ev_riporto = y.etotale
                        y.eimponibile_per_ra = y.etotale
                    End If
                Else
                    y.ec4 = 0
                End If

                If y.argomenti("PRO_INARCASSA").inserito Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_INARCASSA")
                    DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "", False)
                    ' INARCASSA is 4 % of the running total, which already includes ec4 when both
                    ' are present. Example: 6,370 × 0.04 = 254.80. It does not enter the
                    ' withholding base.
                    If y.etotale > 0 Then
                        y.einarcassa = Euro(y.etotale * 0.04)
                        DrawRow(False, 1, dove, "€ " & Format(y.etotale, "#,##0.00") & " x 4 % = ", Format(y.einarcassa, "#,##0.00"), False)
                        DrawRow(False, 1, dove, "", Format(y.etotale + y.einarcassa, "#,##0.00"), True)
                        y.etotale = y.etotale + y.einarcassa
                        ev_riporto = y.etotale
                    End If
                Else
                    y.einarcassa = 0
                End If

                If y.argomenti("PRO_IVA").inserito Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_IVA")
                    ' perc_iva is held as a fraction, so it is multiplied by 100 and shown with
                    ' two digits in both the label and the calculation row.
                    DrawRow(False, 0, dove, "I.V.A. al " & Format(perc_iva * 100, "00") & "%:", "", False)
                    If y.etotale > 0 Then
                        ' VAT is applied to the total including the contributions, and the result
                        ' becomes the new running total.
                        y.eiva = Euro(y.etotale * perc_iva)
                        DrawRow(False, 1, dove, "€ " & Format(y.etotale, "#,##0.00") & " x " & Format(perc_iva * 100, "00") & " % = ", Format(y.eiva, "#,##0.00"), False)
                        DrawRow(False, 1, dove, "", Format(y.etotale + y.eiva, "#,##0.00"), True)
                        y.etotale = y.etotale + y.eiva
                        ev_riporto = y.etotale
                    End If
                Else
                    y.eiva = 0
                End If

                If y.argomenti("PRO_RITENUTA").inserito Then
                    DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRO_RITENUTA")
                    DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "", False)
                    ' The withholding is 20 % of eimponibile_per_ra, not of the running total, so
                    ' VAT and INARCASSA are excluded from its base. It is subtracted from the
                    ' running total, and ev_riporto ends as the net amount.
                    If y.etotale > 0 Then
                        y.eritenuta = Euro(y.eimponibile_per_ra * 0.2)
                        DrawRow(False, 5, dove, "€ " & Format(y.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(y.eritenuta, "#,##0.00"), False)
                        DrawRow(False, 1, dove, "", Format(y.etotale - y.eritenuta, "#,##0.00"), True)
                        y.etotale = y.etotale - y.eritenuta
                        ev_riporto = y.etotale
                    End If
                Else
                    y.eritenuta = 0
                End If

                ' Missing-input notes are drawn only on the screen document. Each note increments
                ' the module-level problemi counter, which is never reset here.
                If dove = 1 Then
                    DrawRow(False, 1, dove, vbCrLf, "", False)
                    If Not y.argomenti("PRO_IMPORTO_DELLE_OPERE").inserito Then
                        DrawRow(True, 0, dove, "NB: Inserite l'importo delle opere.", "", False)
                        problemi = problemi + 1
                    End If
                    If Not y.argomenti("PRO_CLASSE_E_CATEGORIA").inserito Then
                        DrawRow(True, 0, dove, "NB: Inserite la classe e categoria delle opere.", "", False)
                        problemi = problemi + 1
                    End If
                    If Not y.argomenti("PRO_ALIQUOTE_PARZIALI").inserito And Not y.argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito Then
                        DrawRow(True, 0, dove, "NB: Inserite le prestazioni.", "", False)
                        problemi = problemi + 1
                    End If
                    If Not y.argomenti("PRO_SPESE_DM2001").inserito And Not y.argomenti("PRO_SPESE_DOC").inserito Then
                        DrawRow(True, 0, dove, "NB: Inserite le spese.", "", False)
                        problemi = problemi + 1
                    End If
                End If
                y = Nothing
                ' Only the screen document is closed here. With dove = 2 the print document is
                ' left as it is.
                If dove = 1 Then CloseDoc(dove)
            End If
        End If
    End Sub

End Module
